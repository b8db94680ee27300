' Builds two ready-made shadow presets as new XML documents. Each document has one Shadowitems
' root that carries display settings and embedded image text, and one Shadowitem child that holds
' the shadow geometry and color. Both getters run the same steps in the same order: resolve every
' name from one namespace object, create a document with a version 1.0 UTF-8 declaration, fill the
' root's attributes, fill the child's attributes, attach the child to the root, then attach the
' root to the document. Every value is written as a string literal, so this code does not parse or
' validate colors, numbers or image text. No state is kept between calls.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Xml.Linq

Partial Public Class TextShadowEffects

#Region "標準搭載サンプル"
    ''' <summary>
    ''' IEスカイサンプル1
    ''' </summary>
    Public ReadOnly Property IEMilkySample() As XDocument
        Get
            ' Every XName below comes from this one namespace object, so the root, the child and
            ' all their attributes share the same namespace. Changing it here changes every name
            ' in the generated document.
            Dim [nameSpace] As XNamespace = XNamespace.Get("")
            ' This is the root element name. Title, ForeColor, BackColor, Mimetype and Image,
            ' resolved next, become attributes on this root, not child elements.
            Dim nsItems As XName = [nameSpace].GetName("Shadowitems")
            Dim nsItemsTitle As XName = [nameSpace].GetName("Title")
            Dim nsItemsForeColor As XName = [nameSpace].GetName("ForeColor")
            Dim nsItemsBackColor As XName = [nameSpace].GetName("BackColor")
            Dim nsItemsMimetype As XName = [nameSpace].GetName("Mimetype")
            Dim nsItemsImage As XName = [nameSpace].GetName("Image")
            ' This is the element name for one shadow layer. Inset through ShadowColor, resolved
            ' next, become its attributes. This preset adds exactly one such child.
            Dim nsItem As XName = [nameSpace].GetName("Shadowitem")
            Dim nsItemInset As XName = [nameSpace].GetName("Inset")
            Dim nsItemPositionX As XName = [nameSpace].GetName("PositionX")
            Dim nsItemPositonY As XName = [nameSpace].GetName("PositionY")
            Dim nsItemBlur As XName = [nameSpace].GetName("Blur")
            Dim nsItemSpread As XName = [nameSpace].GetName("Spread")
            Dim nsItemShadowColor As XName = [nameSpace].GetName("ShadowColor")
            ' A new document is built on every Get, so a caller can edit the result without
            ' changing what later reads return. Passing Nothing for standalone leaves that
            ' attribute out of the declaration. The declaration is written when the document is
            ' saved, but XDocument.ToString omits it.
            Dim doc As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With doc
                ' The root is created empty here, and its attributes are added one at a time
                ' below. Attributes serialize in the order they are added.
                Dim xeItems As XElement = New XElement(nsItems)
                With xeItems
                    ' Title is the one root attribute that names the preset. XElement throws if a
                    ' second attribute with the same name is added, so each name can appear only
                    ' once per element.
                    .Add(New XAttribute(nsItemsTitle, "IE-Milky-Sample"))
                    ' ForeColor #FFFFFF and BackColor #000000 are stored as hash-prefixed hex
                    ' strings. Nothing here converts or checks them.
                    .Add(New XAttribute(nsItemsForeColor, "#FFFFFF"))
                    .Add(New XAttribute(nsItemsBackColor, "#000000"))
                    ' Mimetype labels the Image text as jpg. The two attributes are written side
                    ' by side and are not cross-checked, so replacing one means keeping the other
                    ' consistent by hand.
                    .Add(New XAttribute(nsItemsMimetype, "jpg"))
                    ' The image is embedded as one long text literal and stored verbatim. Nothing
                    ' decodes it here, so a damaged literal would only cause a problem wherever
                    ' the attribute is later read.
                    .Add(New XAttribute(nsItemsImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiitDw/qVto+tWd7eaTaa7awSB5NNvnmSC4X+47QyRyAf7rqfemtxPRXM+iv2N/Y5/ZX/ZU/az+DNt4zt/hA+jX8N1Jp2pWB8Q6o6RXKKjHy3NyNyFZEYHtuweRXyZ/wAFJP2Fov2ZfFFr4s8E2MifDXWGWCODzXmOl3QXmFndmZkcKWVmJ53Kegyqt6MlGa3/AF2+/oVT/exco9P6f3HxLRXun7J2sfDy8+Jnhjwh8Qfhhp3jXTde1i3sDqJ1TULK9tfPdIl2+RcLEyKTu2tHuOSN4GMdH+1Zr3wp8C/HLWvCngP4N6Lp2j+FtYmsp5NT1fVrmTVDFvidZMXa+XGX+YCMh/kX58FlJL3XFd/0tf8ANfoCTkpPtb8b2/JnzRRX7DfsT/sifs4/tSfAPS/HGrfB220fVXuZ7K7t7LxBqpgMkTAb4w10WCkEHaSSORk9a+ev2oNS/Zg/Zr+OWv8Aw7b9mM+IV0n7OTqY8fanbGUSwRy/6r58Y34+8c4zxmnNezkoS3f/AA5NN+2g5w2W/wAnb8z8/qK/Tn4beBv2NP2jPgn8TNR8F/DW88L+PPDfhu91QaXqWt38kkZjt2ZJ4j9pZJY1k2g7gDnG5QGGfzNsLC51S+t7Kyt5bu8uZFhht4ELySyMQFVVHJJJAAHUmlqp8ltbJ/ff/I05f3Sq30u19yT/AFRBRX64fs//APBNf4a/s/8Awlufil+0Mi6zqOn2R1O60aWQ/YdNQAMI2VD/AKRNn5SpJQltoVsBj8z6t/wUF+Hw8b79L/ZW+E3/AAhaOVFleaDAdSlTJw32hU2IxGDjymx0yetOVoz9nfXr2Xz/AMjON5Q57afmfE9Ffrx43/YD+DP7ZnwPsfij8CrVfAuu6jbvcQaepK2Us6na9tNDkrAyshXdFhRndtcEGvyxsYG+F/xEktPF/hG31mXSLqS11Hw7rEtxAjOuUdHa3kjkVlPIKvjKjIYZBlP946U9Gv6/r/goq14e0hqv60/r9GcrRX7Xfs0/sXfspftJ/BXw58QdN+Ek2lxapG6zWM3iHU2ME0btHKgb7SNyh0bDYGRg4B4HwD/wUJ/Yxn/ZT+JwutDt55Ph1rztLpNw5L/ZJOr2buSSSo5Vm5Ze5KsaKj9lNQl/wP6fTp+AQXtIuUen9fh1/wCHPk+ivqD9htfhb8QPi54U+HHxF+FWm+JoNcumtE16HVtStL2KRgzIXWO5ELoCAuFRDg5JYjB88/aX8QeAdQ+Imq6R8Pfh3Y+BdE0e/ubSOWLUr69ub1Uk2K8puJnVfubgqKuN5BLYGCT5XFd7/ha/5oULTclta343t99n9x5FRRRTAKKKKACiiigAooooA+8/2af2jNe/Zd/Y78LeNtEH2mFPipcW2paczYS9tG0uIyRE9j8oZT2ZVOCMg/rLHJ8P/wBr/wCAoYCHxF4G8WWHKnhgD2PdJY3X6q6eor8P77/lG3pX/ZVLj/01R16F/wAEz/22D+zn4+/4Q3xXehPh14iuB5s0zYXS7sgKtxnsjYVX7AbW/hIPZWisRVnRl2hb/wAFQ0/y8/W5jd0VGrHzv/4E9fl+XocPrX7N3iD9lv8Abh8BeDdbDXFqPFOl3Gl6mFwl9aNeR7JB6NwVZezAjkYJ81/a0/5Oi+LX/Y1al/6UyV++fx+/Z38O/tAWvhG9vVjh1zwvrNprekaoq5aNopo5HiyOscqptI6Z2tyVFfgZ+1p/ydF8Wv8AsatS/wDSmSvLi5KUYT3XN817v9M9D3XTnOOzcP8A2/8ADsfrv/wSB/5M5s/+w5ffzSvj79pn4C6/+0H/AMFStZ8PaVo9xqOl/b9JfV7pYGa3tbQWkDStK+Cq5RWADfeJAHJr7B/4JA/8mc2f/Ycvv5pXnvxK/wCCgXjT4L/8FC774ba1cWupfDS5vdOsBbyW0aTaf9ot4SZUlUBmAkk3MH3fLkDHFepP/fKXe0bevKv6/Vbnk4Z/7FXvted32XtHqfnD448fX/wJ/aa+LreEraysbSTUfEHh46eISlstlPJPbmNUQrtCKVKAcBkTggYPsf8AwSU+Fll8Rf2srTU9RgFxa+FtNm1iNHUFDcBkiiznuplLj3jBr53/AGmAW/aS+KwAyT4t1bGP+vyWvsL/AII53kvgz9qjxf4X1u0n0rWLjQJ4DaXqGGaOaG4hZ4mjYBgwG8kHkbDx6YYHVQlLpF2+UW19zdzoxd1FxW3MvxaT+9K3nax9X/8ABZDxhc+Hf2UrLSbdyia94gtbOcD+KJI5Z8f99wx/lX4iV+zv/Ba6wln/AGcvB10ilorfxTGJD6brW4wfzH61+MVcVL46nr/7ajrqX5YX7fqz9iP+CJXiqe++Dnj/AMPyM7Q6brcd1FuOQongAKj05hz/AMCr58/4LNfCqy8IfHzw54xsYVg/4SzTG+1qoxvubZlRpD7mN4R/wD3r2T/gh3o7w+FfixqpWTy7i90+1DH7hMcczED3/ejP1FcP/wAFvvE9nefEL4X+H45A19p+mXl7Mn91J5Y0T8zbvXVjkvbUrP8Al/8ASNv67I5cG37KpbVa/wDpf+ehlfBX9q7VP2TP2e/2YteRZb3wxqN54jtNd02M8zW/26MiRBnHmxkllz1yy5AYmv02+Jnw98DftffAibR7uaPVvC3iSyS6sNStTlomK7obiI9mUkHB91YYJFfiR8bP+TG/2a/+vzxN/wClkde7f8Eq/wBtofC3xND8I/Gd8V8Ja1cf8Sa8mf5NOvHP+qOekcrH1wrnOMOxFqKxEXSlv0/DT9V5+qs5SeHUKsdtb/8AgUtf8/L018o+APwT8Sfs9/8ABRTwB4H8UWxh1HT/ABBF5c6qRFdwEMY54z3Rxz7HKnBBA+avid/yUrxZ/wBhe7/9HPX9E/xg/Zz8P/FXx/8ADzxzIi2firwXqkd5a3yjma3J/e28nqpB3L6MOOGbP87HxO/5KV4s/wCwvd/+jnrg5nz04T3XP81+7s/66+Rsoa1akV7r5PvXtLr8Uc1RRRXUZhRRRQAUUUUAFFFXdE1zUvDOr2mq6PqF1pWqWcgmtr6xmaGeCQch0dSGVh6g5pq19RO9tD7E1v4I+OLH/gmLouoyeGdS8lvHs2vSL9lffFYtYiBbh1xkRl4z8xGMMp6HNfF1eq/8NY/G/wD6LJ8QP/Covv8A47Xm2s61qHiPVrzVNWv7nVNTvJWnub28maaaeRjlnd2JZmJOSScmicnOpKfe34RUfyQ42UFF7q/4tv8AU/XH/glD+23/AMJno9t8FvGt8Drumwn/AIR2+uJOby2QZNqSTzJGMlcdYwR/Bk/m1+1p/wAnRfFr/satS/8ASmSvNvD+v6j4V1yw1nSL2bTtVsJ0ubW7t3KyQyoQyupHQggVsXXxO8V3PxCvPHaa/fWXjC6vJdQk1nTpTaXAuJCxkkRotuwks33cDkjpTqNVJxqPezT89tfXv9/UKb9nSnSWzaa8rJ6fjp/wEftx/wAEmNA1LQf2OdG/tKxuLA3mp3l3brcRlDJCzKFkAP8ACdpwe45HBr4c/wCCkn7Nvxc8QftgeJ/E/hn4feKdf0nUIrK4stS0HS57yPKW0UZy8KtsdXjbg4PAPQg18sf8NY/G/wD6LJ8QP/Covv8A47R/w1j8b/8AosnxA/8ACovv/jtFSTqVI1NrW/BW/QmhH2FOVPfmv+Mub/gH2B+xz/wTT+Jnjn4tad4++Mmm3OheHrO9GrXFvrMwk1HV7gP5m2RCWZVL8yNLhmBIAO4svyq3x91X4e/teav8WfDr77y38U3uqRRs2Fnhknk3xMecK8bsh9A3FZDftX/G5lKt8Y/H5B4IPii+/wDjteWMxdizEsxOST1NLmlGpCcXZRvZett/u9B8sHTnGWrlb7lfT8T98fihN4S/4KRfsZ67b+AtUguL+7hS5tbed1Wew1GEiRbedefLJIKFuhV9ykggn8O9U+EPjjRfHTeC7zwjrUPi0SeWNF+wyNdOf9mMAlgcZBXII5BIqv8AD/4neLfhRry6z4N8San4Z1QAKbnS7p4GdQQdj7Th1yBlWyDjkV9AJ/wVA/abSERD4nOVxjLaJppb/vo22ankgqjqR0T3X+T9O/ZFKUnBQl02f+f9dz9Nv2VfCOg/8E8P2OF1H4n6jBoeo3U0mr6tEZA7/apEUR2kQB+eQRxou1cjcHOcc1+Of7Sfx01f9pX41eIPHWpxNC+ozCOzsVYsLW2QbYYR6kKATjqxY4Gawfid8ZPHHxo1oat458Vap4nvVLGJtQuGdIA2Nwij+5GpwPlQAcdKwfDHirW/BOuW2teHdYv9A1i13GDUNLuntriLcpVtkiEMuVJBweQSKUr1avtanyS6f0tL9vndxtTp+zh13ffr91z69/aG+C3jfw9+wP8As+6hf+GdStrbS7jWpdQMluwayW6uVe3aZcZQOqkgtgcgdSAfi6vVf+Gsfjf/ANFk+IH/AIVF9/8AHa8wvr651O8uLy8uJbu7uJGlmuJ3LySOxyzMx5JJJJJ5JNPXnbWz/D/P10C/uRi91/m3+p+1/wDwS/8A22h8dPBK/Dnxhfl/H3h+2At7q4ky+q2agAPknLSx8B+5G1sklsfjf8Tv+SleLP8AsL3f/o56r+BfHWv/AAz8XaX4o8L6pPo2v6XMLi0vrcjdG446EEMCCQVYEMCQQQSKy9U1K51nUrvULyTzru7meeaTaF3OzFmOAABkk9OKVVe0rxrdbNP1bWv4a+froqT9nSlS8016JPT8dPL01rUUUVQgooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA//Z"))
                End With
                ' The child element is built fully before it is attached to the root.
                Dim xeItem As XElement = New XElement(nsItem)
                With xeItem
                    ' Inset is the text False rather than a Boolean, because every value in this
                    ' builder is passed as a string literal.
                    .Add(New XAttribute(nsItemInset, "False"))
                    ' PositionX 2, PositionY 2, Blur 10 and Spread 0 are stored as decimal
                    ' strings. Any numeric use has to parse them back into numbers.
                    .Add(New XAttribute(nsItemPositionX, "2"))
                    .Add(New XAttribute(nsItemPositonY, "2"))
                    .Add(New XAttribute(nsItemBlur, "10"))
                    .Add(New XAttribute(nsItemSpread, "0"))
                    ' ShadowColor uses a signed integer written as text, which is a different
                    ' format from the hex strings used for the root colors. Keep the two formats
                    ' apart when editing presets.
                    .Add(New XAttribute(nsItemShadowColor, "-16777216"))
                End With
                ' Attaches the finished child. A second shadow layer would need its own Shadowitem
                ' element added here, after the first.
                xeItems.Add(xeItem)
                ' Attaches the root to the document. An XDocument accepts only one root element,
                ' so adding another at this point would throw.
                .Add(xeItems)
            End With
            ' The caller receives a complete, unsaved document. Writing it to disk or reading its
            ' values is left to the caller.
            Return doc
        End Get
    End Property

    ''' <summary>
    ''' IEスカイサンプル2
    ''' </summary>
    Public ReadOnly Property IEMysteriousSample() As XDocument
        Get
            ' Uses the same name set and the same build sequence as IEMilkySample. A renamed
            ' element or attribute must be changed in both getters, or the two presets will stop
            ' sharing one structure.
            Dim [nameSpace] As XNamespace = XNamespace.Get("")
            Dim nsItems As XName = [nameSpace].GetName("Shadowitems")
            Dim nsItemsTitle As XName = [nameSpace].GetName("Title")
            Dim nsItemsForeColor As XName = [nameSpace].GetName("ForeColor")
            Dim nsItemsBackColor As XName = [nameSpace].GetName("BackColor")
            Dim nsItemsMimetype As XName = [nameSpace].GetName("Mimetype")
            Dim nsItemsImage As XName = [nameSpace].GetName("Image")
            Dim nsItem As XName = [nameSpace].GetName("Shadowitem")
            Dim nsItemInset As XName = [nameSpace].GetName("Inset")
            Dim nsItemPositionX As XName = [nameSpace].GetName("PositionX")
            Dim nsItemPositonY As XName = [nameSpace].GetName("PositionY")
            Dim nsItemBlur As XName = [nameSpace].GetName("Blur")
            Dim nsItemSpread As XName = [nameSpace].GetName("Spread")
            Dim nsItemShadowColor As XName = [nameSpace].GetName("ShadowColor")
            ' As in the other preset, a new document with the same declaration settings is created
            ' on each read.
            Dim doc As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With doc
                Dim xeItems As XElement = New XElement(nsItems)
                With xeItems
                    ' This title is the value that tells this preset apart from IE-Milky-Sample.
                    ' The foreground and background colors that follow match that preset exactly.
                    .Add(New XAttribute(nsItemsTitle, "IE-Mysterious-Sample"))
                    .Add(New XAttribute(nsItemsForeColor, "#FFFFFF"))
                    .Add(New XAttribute(nsItemsBackColor, "#000000"))
                    ' The jpg label pairs with the image literal on the next line, which is
                    ' different image text from the one in the other preset.
                    .Add(New XAttribute(nsItemsMimetype, "jpg"))
                    ' The literal is stored as-is, with no decoding or length check, just like the
                    ' image in the other preset.
                    .Add(New XAttribute(nsItemsImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACpobcyNgDNRL94V2fw9a1s/EFjdXmlWut20MgaTT715UhnH91zE6SAf7rqfemtxPRXMW30GaZchCaWbw/PHyUIr9pf2Xf2X/2cfj98KrPxTb/Cz+yLxZWtL2z/ALa1B0jnUKTsYz/MpV1I9M47V4n+2V+wnp/wz1hdc8IWTR+Eb7CLbb2kNlMByhZiWKtgsCSe47DKqXpy5Zf12+/oOHvq6PzATR5GbG2raeG52/gNfan7PPgXwVD4+0bw343+HNh4rsNV1KK1a+a/vrW7t/NZIxt8qdY2VSd2Cm45PzdMdz8b/Bvw58O/E2/0Pwj8LdKsNL0PUJLeRr7UdRne/wBm5GV/9JGxC3zDZhvlX5sEqSXu28/+B/n/AJArtN9v1v8A5M/PZfCtw38B/KpP+ERuB/yzP5V+1n7On7JvwO+L/wAL7HxFqXwxtdO1FpZIJ4rbV9QMRZDjcga4JAII4JOPU9a4z4sfCj4H/DPxtqGgp8DU1aG18v8A0z/hKL6EvuRWPyZbGN2PvdqclyvlYovni5R6f8MfkDJ4XnUfcP5VnXGkyQnBU1+zWkfAn9m74nfDfxlcaF8PptD8UaXo9zdpa3WqXjsjLExWVD55WRQ+Oo9MrgjP5zax8KJ7rUIrS0tZLi5mkEcUMSFndicBVA5JJIGBS15uWxdvcU76Xa+63+Z8+Q6XJI3C1oR+G53XhDX7Afs/f8E4vh98HfATeOvjJbrrmrW9v9tl0mRj9jsQACI2VT+/k7EElCTtCnG48fffHPwdD4l3WX7PXw2Tw0rYFrcaJCb115584JtUnjjY2PU9acrRlyX1/rqQruPNbQ/K2bw7NGOUNVP7HkDY2mv2r8ffsL/Cr9pD4bweNPhjYJ4P1m7iaWO1jytrJIOGhkiyREQyld0eBznDcV+f1v8ACP8A4QHxxs8Q+F7fWVsJ3hu9F1KSeFHYZVlZoZEdSDyCrYyBnIyDK+Jwloyvs88dUfL8Ph2eQZCGmTeH5ouqGv3L+Cv7Hf7OfxZ+G2jeKrT4Ytpovo2820l1m/cxSKxR1Def8wDKcHAyMHA6V8n/ALXf7EMPwl8WSXeg20j+E9RZpLIsS5t26tAzEknb2J5I9SCaJe5LlYR95XR+b8ejyscbTT5NDlRclTX33+yn8N/h7r/xF0PwV47+Gen6/BqU7QLrMeo39tdxuQSpZY5xEyggLgIpwckkjnh/2kPDvgybxNf2PgvwLZ+D9K066ngSSO+u7qe6VW2hpDNKyr93ICqMbiCW4py91pd/0tf80KPvXXb9b2++zPiua1aIkEYqCur8T6cLWZwBjmuVf71ACUUUUAFFFFAAvUV1ng+cJeR59a5Ot/wyxW6T60Afrp+yB8R7v4c/s56Fq9md0beMJ4LmAnCzRGzjLKffgEHsQK+85odD+KXgtopUTUNF1SDBVvQ/yZSPqCK/LT4S6u1h+xnpE27GPHUy/wDkhGa+kv2Zf2h4PDepx6Nqtwq6PesAZHPFvIeA/wDungH8D2rer79SUH2j/wCkRIXupSXn+bOT1n4ET/Df44eHbeSPzIU1e1mt7gLxLH56kN7HjBHYivMfjlbC1+LXjFyv3tXum/OVq/TPxd4NsfGEenyTqoubG5juracDJUqwYjPowH8j2r89P2j9JEfxD8SSgff1CdvzkNcut0n0v+hvpyya62/U+sv2JWD/AALtSP8An+uP5isn4ifD2bxv8ZpYYrVpoWmtzcSbMqkYRdxY9BwD169K0/2IBt+BNqP+n+4/mtdlrXxIu/DvxCbTrh0k0t5IoypUBo9yj5gR7nPOa6Z/xY+i/JHHR/hT9Zf+lM+KfH3iKb4cfEbxZJpMUEEckt/p5t9mI/IkLxlQqkYwCCOwKjjHFJ+xP4GsfGPx2h1G6hWWLRLWS/RWAK+blUTP0Llh7qKw/wBpB9vjzxIE6/2jcdP+urV3X/BP2WbQfjF4h0jU7eWyv5NNkjMFwpjkSRJYyyFSMg4zx1G01OH3TfZ/gm/zNa1+VpbXX4tL8j6a/a3uH/4VWtkp/d3l7Gko9VUM+P8AvpVr82vHWrRaTdGMYGDiv0m/auhaT4e2kgGQl6M/jG9flL8Yp5F1aTBP3v61hHeX9dEbSvZH6If8E6/E7az8OfEViWLJa6gsq88DzIwCB+KZ/GsD9tD4YWf/AAm1lr0EKo+pW+J8D70kZC7vrtKD8Kzv+CWdnL/whvjW+cPtlurWEE/dyiSMce/zj9K9T/a1u4JrjRrUkGWGCSRh6ByAP/QDW2IS5427L/0kxov3ZW8/zOa+FPjif4W/Dn4ayJubTppNRiu7cH76eep3Af3lySPqR3r6Q8V+GNF+KngubTrwLd6bfxB4pk6qcZSRfcH/AANfFHjzWBpfwa+G8gOAZ9TH5TLXon7Mn7QVvb6hF4Y1a4C2d0+LWV24hlJ+6f8AZY/kfqaVvaJxf9f10Lb9mlJf1qzzzwX8G7r4c/tIeGrW7h2yW2oqyyKPlkQg7XX2I/w7V8ofHWz+x+INd+XGbyc/+PtX7E+JPBdl4g1bR9UdQl/pk6yxSgclf4kPt3HuPc1+Uv7Tuji31jWXA63Mp/8AHzWOt4p9L/8Atv8AkNLWUl15fw5v8z4J8aSZu5B71xT/AHjXYeNV230g9649vvGtBCUUUUAFFFFABXSeF4S90nHeucX7wrtPAOv3vhnW7PU9MvrjTNRtZFlgvLOZopoXHRkdSCpHqDTVr6i9D9GfDPwr8VaX+wlot3Jol8iN4rl1ZlMDB0tTaCITMuMhCyfe6YIPQ5rx238XSaRdL85GD61U8N/tTfEn7Ivn/ErxbK2Osmu3RP6vXnPjrx9PrGpXN/eXs17e3EjSzXFxKZJJXJyWZjyST3NEm5Tcu9vwSX6DjpFLr/m2z9YP2MP2k7fxzpUHg3WLpf7Vto/9AmkbmeMDmPnqyjp6qP8AZ58I/aG1WKfx94kiyNyajOp/CRq+FvAPxivfC+qWt7ZXslpd20iywzRthkZTkEH1zXpsv7Q2r33iSTxD/a9xb65LO9y19ayeRIJGJLMpTG3OT0x1py95qX3hH3YuPpb8T9Tv2M9OutP+Bmn/AGm3kt/Pup5oxIpUshIwwB7HBx61hfHPw74iuPFl7cado+oXsUqxvFLZ27yjhAOqg4ORXwl4V/av8Zbx9o8ceIJh/wBNNVnb+bV2d1+1d4keH5fF2sKfVdRlB/8AQqJS5pKRNOPJFx73/F3PfPhx+y/4j8Y+PLTxD4ztnsdItrgXjw3jhri8kDbgrLyQC3LFsE9AOcjwjTfH03hP45aj4ysWzN/bFxdqrHh0eRsofYqxX8a5LUP2pPF53bfHHiBR6DVZ/wD4qvGte+KEcUxZZec5zmldqSa6X/G3+RVlytPd/wDB/wAz9hNW1DSP2hfhFenw/dxzSTxh443IDwTryI5B/Ce2fQ5GRX5nfFD4Va9c+Lm0Y6JfHWGfatitu7TMc9lAyR7iuJ+H37R+reEr9brSNYudMuehktpihYZzhsdR7Hiva0/bz+JckQCeL9ox/wA+FqT+ZizSsubmXULu1mfZv7Ongax/ZY+ANunii4jsL+4ka/vk3hiJnUBYVx95giKMDPIY9Oa+dPi38Vn8aa5e6lKdhnbbFCDnYg4Vfy/Umvn3xZ+0Jq/iu8N7r2uXWrXIzta5lLKmeoReijjooArhX+PF/o+rRX2lapc6bfQk+XdWc7RSpkEHaykEZBI49aG3OXNIFaMeVH1v8afCPiKw/Zx+HN/PpN3DFay373RaIgwLLKGiLjqoYDgn1HqK+W7bxtJpOoLmQjB9atw/tWfECWEk/ELxPnH/AEGrn/4uvEvGPjd7zUJrqW4ee4lcySSyOWZ2JyWJPJJPelrzNrYd/dSfT/hz9i/2Rf2jLf4reG00HVLoHxHp8Q2vI3N3CON3u69G9eD64+FP2mtaiutU1gAjIuZR/wCPmvnb4Z/HbVfAuuWWq6RqMlhqNnIJIZ4yMqw9jwQRkEEEEEg8GoviB8VJfEX2m4uJ/NnndpJG4GWYkk4HTk05e9NS8tfwFH3YuJ4d42YNfSY9a45vvGt7xFe/abh2z1NYB60AFFFFABRRRQAVbs7swMCDVSigDrLXxVLAm0Oar33iOW5zljXObj60bj60Aa0OsSRtkMa0ofFU0YHzn865al3H1oA7u08dXFv0kP51e/4WRdFf9a3515tvPrS+Y3rQB6DN8Qbl8/vD+dY994snuOrk/jXLeY3rSbj60AdJaeKJ4GyHP51u2/j64jXHmn86893GnCQjvQB3l348uJFI8w/nWRJ4ond8lz+dc0ZCe9JuPrQB2EXi+ZUx5h/Os++8QSXGSWJrn9x9aNx9aANaHWZI2yGIqW412SZcFjWHRk0ATTzGRiTUNFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB//2Q=="))
                End With
                Dim xeItem As XElement = New XElement(nsItem)
                ' The shadow values differ from IE-Milky-Sample. The offsets are 3 and 3 instead
                ' of 2 and 2, and Spread is 2 instead of 0. Inset stays False and Blur stays 10.
                With xeItem
                    .Add(New XAttribute(nsItemInset, "False"))
                    ' The offsets are decimal strings, and any numeric use has to parse them back.
                    ' The two equal values make the X and Y offsets the same.
                    .Add(New XAttribute(nsItemPositionX, "3"))
                    .Add(New XAttribute(nsItemPositonY, "3"))
                    .Add(New XAttribute(nsItemBlur, "10"))
                    ' Spread is the only shadow value here that is 0 in the other preset and
                    ' non-zero in this one.
                    .Add(New XAttribute(nsItemSpread, "2"))
                    ' ShadowColor is the text -1, compared with -16777216 in the other preset. It
                    ' is kept as a signed integer string and is not decoded here.
                    .Add(New XAttribute(nsItemShadowColor, "-1"))
                End With
                ' As before, the single child is attached only after all its attributes are set.
                xeItems.Add(xeItem)
                ' This is the only root the document gets. Adding a second root would throw.
                .Add(xeItems)
            End With
            ' A new document is returned on each read, so changes a caller makes are not seen by
            ' later reads of this property.
            Return doc
        End Get
    End Property
#End Region

End Class
