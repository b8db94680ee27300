' Builds two fixed shadow presets for BoxShadowEffects. Each is a read-only property that
' assembles a new XDocument every time it is read. Both follow the same path: they create names in
' the empty namespace, give one Shadowitems root its title, color, mimetype and image attributes,
' and append one Shadowitem child per layer in source order. The root is attached to the document
' only at the end, just before it is returned. The two properties share no state, so they can be
' read in any order, and every value, numeric or Boolean, is stored as text that a reader must
' parse.
Imports System
Imports System.Xml.Linq

Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' Returns a preset of eight layers that share the same inset flag, blur, spread and color and
    ''' differ only in offset. Together the offsets place exactly one layer at each of the eight
    ''' positions one unit away from the origin, horizontally, vertically or diagonally.
    ''' </summary>
    Public ReadOnly Property GreenShadowborder() As XDocument
        Get
            ' XNamespace.Get("") gives the empty namespace, so every name built from it is
            ' unqualified and serializes with no prefix.
            Dim xsn As XNamespace = XNamespace.Get("")
            ' These names are rebuilt on each read and reused for every layer. Lookups in LINQ to
            ' XML are case-sensitive, so a reader must use exactly these local names, for example
            ' "PositionX" and not "positionx".
            Dim xnShadowitems As XName = xsn.GetName("Shadowitems")
            Dim xntitle As XName = xsn.GetName("Title")
            Dim xnfc As XName = xsn.GetName("ForeColor")
            Dim xnbc As XName = xsn.GetName("BackColor")
            Dim xnmt As XName = xsn.GetName("Mimetype")
            Dim xnimg As XName = xsn.GetName("Image")
            Dim xnShadowitem As XName = xsn.GetName("Shadowitem")
            ' Inset through ShadowColor are attributes of each Shadowitem child, while Title
            ' through Image above belong only to the Shadowitems root.
            Dim xninset As XName = xsn.GetName("Inset")
            Dim xnpositionx As XName = xsn.GetName("PositionX")
            Dim xnpositiony As XName = xsn.GetName("PositionY")
            Dim xnblur As XName = xsn.GetName("Blur")
            Dim xnspread As XName = xsn.GetName("Spread")
            Dim xnsc As XName = xsn.GetName("ShadowColor")

            ' The declaration records version 1.0 and utf-8 with no standalone value.
            ' XDocument.ToString leaves the declaration out, whereas Save writes it.
            Dim docNew As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            With docNew
                ' The root is filled completely before the single Add to the document at the end,
                ' so the document holds no element until then.
                Dim xml = New XElement(xnShadowitems)
                ' The title text is identical to this property's name, casing included.
                xml.Add(New XAttribute(xntitle, "GreenShadowborder"))
                ' ForeColor and BackColor are '#'-prefixed six-digit hex text. ShadowColor on the
                ' layers is a signed decimal integer string, so the two kinds of color need
                ' different parsing.
                xml.Add(New XAttribute(xnfc, "#FFFFFF"))
                xml.Add(New XAttribute(xnbc, "#000000"))
                ' Mimetype labels the Image attribute's content as "jpg". The image string is
                ' stored exactly as written, and nothing here checks or converts it.
                xml.Add(New XAttribute(xnmt, "jpg"))
                xml.Add(New XAttribute(xnimg, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPY/wBkv4Naf8evjdong/VLiS1sbxlEkkYJYAyInYj+/nqOlfqH/wAObfhd/wBBe6P/AGzm/wDj9fAH/BNH/k7Lwx/vR/8ApRBX9ANeA6CxeMqxqylaKja05R3vf4Wr/M8V0VisVVjUlK0VG1pSjvf+Vo/P3/hzb8Lv+gvdf9+5v/kij/hzb8Lv+gvdf9+5v/kiv0Coro/svD/zT/8ABtX/AOTNv7Oo/wA0/wDwZU/+SPz9/wCHNvwu/wCgvdf9+5v/AJIo/wCHNvwu/wCgvdf9+5v/AJIr9AqKP7Lw/wDNP/wbV/8Akw/s6j/NP/wZU/8Akj8/f+HNvwu/6C91/wB+5v8A5Io/4c2/C7/oL3X/AH7m/wDkiv0Coo/svD/zT/8ABtX/AOTD+zqP80//AAZU/wDkj8/f+HNvwu/6C91/37m/+SKP+HNvwu/6C91/37m/+SK/QKij+y8P/NP/AMG1f/kw/s6j/NP/AMGVP/kj8/f+HNvwu/6C91/37m/+SKP+HNvwu/6C91/37m/+SK/QKij+y8P/ADT/APBtX/5MP7Oo/wA0/wDwZU/+SPz9/wCHNvwu/wCgvdf9+5v/AJIo/wCHNvwu/wCgvdf9+5v/AJIr9AqKP7Lw/wDNP/wbV/8Akw/s6j/NP/wZU/8Akj8/f+HNvwu/6C91/wB+5v8A5Io/4c2/C7/oL3X/AH7m/wDkiv0Coo/svD/zT/8ABtX/AOTD+zqP80//AAZU/wDkj8/f+HNvwu/6C91/37m/+SKP+HNvwu/6C91/37m/+SK/QKij+y8P/NP/AMG1f/kw/s6j/NP/AMGVP/kj8I/+Chn7Gvhv9lO68P8A/CO3013FqCqZBKrDaT5uANzsf+Wfr3r4zr9Uf+C2H+t8F/7sf/tzX5XU8tb9nODbajKSV227J93dv5jwDfJODbfLKSV227J93q/mFFFFesemFFFFAH1P/wAE0f8Ak7Lwx/vR/wDpRBX9ANfz/f8ABNH/AJOy8Mf70f8A6UQV/QDXkYf/AH7EekPyZ5dD/fK//bv5MKKKK9c9QKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPyo/4LYf63wX/ux/8AtzX5XV+qP/BbD/W+C/8Adj/9ua/K6vIy3at/jl+Z5eA2q/45fmFFFFeueoFFFFAH1P8A8E0f+TsvDH+9H/6UQV/QDX8/3/BNH/k7Lwx/vR/+lEFf0A15GH/37EekPyZ5dD/fK/8A27+TCiiivXPUCiiigAooooAKKKKACiiigAooooAKKKKACiiigD8qP+C2H+t8F/7sf/tzX5XV+qP/AAWw/wBb4L/3Y/8A25r8rq8jLdq3+OX5nl4Dar/jl+YUUUV656gUUUUAfU//AATR/wCTsvDH+9H/AOlEFf0A1/P5/wAE05FT9rLwsGYDc8YGe5+0Q8V/QHXkYf8A37EekPyZ5lD/AHyv/wBu/kwooor1z0wooooAKKKKACiiigAooooAKKKKACiiigAooooA/Kj/AILYf63wX/ux/wDtzX5XV+p//BbGRftHgpMjeUjO3vjNzzX5YV5GXbVv8cvzPMwG1X/HL8wooor1z0wooooA0fD/AIi1LwrqkWpaTeSWN9F9yaI/MK9BH7UHxRAx/wAJfd/9+Yf/AIivLaK4a+BwmKkpYijGb84p/mjjrYPDYh81alGT80n+Z6l/w1D8Uv8Aob7r/vzD/wDEUf8ADUPxS/6G+6/78w//ABFeW0Vzf2Plv/QND/wCP+Rz/wBl5f8A9A8P/AY/5HqX/DUPxS/6G+6/78w//EUf8NQ/FL/ob7r/AL8w/wDxFeW0Uf2Plv8A0DQ/8Aj/AJB/ZeX/APQPD/wGP+R6l/w1D8Uv+hvuv+/MP/xFH/DUPxS/6G+6/wC/MP8A8RXltFH9j5b/ANA0P/AI/wCQf2Xl/wD0Dw/8Bj/kepf8NQ/FL/ob7r/vzD/8RR/w1D8Uv+hvuv8AvzD/APEV5bRR/Y+W/wDQND/wCP8AkH9l5f8A9A8P/AY/5HqX/DUPxS/6G+6/78w//EUf8NQ/FL/ob7r/AL8w/wDxFeW0Uf2Plv8A0DQ/8Aj/AJB/ZeX/APQPD/wGP+R6l/w1D8Uv+hvuv+/MP/xFH/DUPxS/6G+6/wC/MP8A8RXltFH9j5b/ANA0P/AI/wCQf2Xl/wD0Dw/8Bj/kepf8NQ/FL/ob7r/vzD/8RR/w1D8Uv+hvuv8AvzD/APEV5bRR/Y+W/wDQND/wCP8AkH9l5f8A9A8P/AY/5HqX/DUPxS/6G+6/78w//EUf8NQ/FL/ob7r/AL8w/wDxFeW0Uf2Plv8A0DQ/8Aj/AJB/ZeX/APQPD/wGP+R0vjP4leJviFJDJ4i1ifVGh/1fmhQF+gUAVzVFFelSo06EFTpRUYrolZfcjvp0qdGKhSiopdErIKKKK1NQooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigD/9k="))
                ' One variable serves every layer. Each block assigns a new XElement before
                ' filling it, so reassigning the variable never alters a layer that is already
                ' attached to the root.
                Dim xmlitem As XElement
                With xml
                    ' Document order follows the blocks: (1,1), (0,1), (-1,1), (-1,0), (-1,-1),
                    ' (0,-1), (1,-1), (1,0). This walks once around all eight neighboring offsets
                    ' and never uses (0,0).
                    xmlitem = New XElement(xnShadowitem)
                    ' "False" is the spelling Boolean.ToString produces, so Boolean.Parse reads it
                    ' back as False. Every layer in this preset carries the same value.
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "1"))
                    xmlitem.Add(New XAttribute(xnpositiony, "1"))
                    ' Every layer here uses blur 4 and spread 0.
                    xmlitem.Add(New XAttribute(xnblur, "4"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    ' The same signed integer string appears on all eight layers. A reader must
                    ' parse it as a decimal integer, not as '#' hex text like the root's colors.
                    xmlitem.Add(New XAttribute(xnsc, "-13573376"))
                    ' Inside With xml, .Add targets the root, so the finished layer becomes the
                    ' root's next child after the ones added before it.
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "0"))
                    xmlitem.Add(New XAttribute(xnpositiony, "1"))
                    xmlitem.Add(New XAttribute(xnblur, "4"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-13573376"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "-1"))
                    xmlitem.Add(New XAttribute(xnpositiony, "1"))
                    xmlitem.Add(New XAttribute(xnblur, "4"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-13573376"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    ' This layer and the one that follows share X = -1 and step Y from 0 to -1.
                    ' This continues the walk down the left side before it turns along the bottom
                    ' row.
                    xmlitem.Add(New XAttribute(xnpositionx, "-1"))
                    xmlitem.Add(New XAttribute(xnpositiony, "0"))
                    xmlitem.Add(New XAttribute(xnblur, "4"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-13573376"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "-1"))
                    xmlitem.Add(New XAttribute(xnpositiony, "-1"))
                    xmlitem.Add(New XAttribute(xnblur, "4"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-13573376"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    ' Offset (0,-1) mirrors the second layer's (0,1) across the X axis. Each
                    ' offset in this preset is paired with its negation, so the set is symmetric
                    ' about the origin.
                    xmlitem.Add(New XAttribute(xnpositionx, "0"))
                    xmlitem.Add(New XAttribute(xnpositiony, "-1"))
                    xmlitem.Add(New XAttribute(xnblur, "4"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-13573376"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "1"))
                    xmlitem.Add(New XAttribute(xnpositiony, "-1"))
                    xmlitem.Add(New XAttribute(xnblur, "4"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-13573376"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "1"))
                    xmlitem.Add(New XAttribute(xnpositiony, "0"))
                    xmlitem.Add(New XAttribute(xnblur, "4"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-13573376"))
                    .Add(xmlitem)
                End With
                ' Inside With docNew, .Add attaches the finished root. An XDocument allows only
                ' one root element, so a second element Add here would throw.
                .Add(xml)
            End With
            ' Because the document is built fresh on every read, a caller that edits the returned
            ' tree does not change what the next read returns.
            Return docNew
        End Get
    End Property

    ''' <summary>
    ''' Returns a preset of six layers that move steadily away from the origin toward positive X and
    ''' Y. All six use blur 1 and spread 0, and each has its own color value.
    ''' </summary>
    Public ReadOnly Property grey3D() As XDocument
        Get
            ' These names are built separately from the ones in GreenShadowborder, so renaming an
            ' element or attribute means changing both properties.
            Dim xsn As XNamespace = XNamespace.Get("")
            Dim xnShadowitems As XName = xsn.GetName("Shadowitems")
            Dim xntitle As XName = xsn.GetName("Title")
            Dim xnfc As XName = xsn.GetName("ForeColor")
            Dim xnbc As XName = xsn.GetName("BackColor")
            Dim xnmt As XName = xsn.GetName("Mimetype")
            Dim xnimg As XName = xsn.GetName("Image")
            Dim xnShadowitem As XName = xsn.GetName("Shadowitem")
            Dim xninset As XName = xsn.GetName("Inset")
            Dim xnpositionx As XName = xsn.GetName("PositionX")
            Dim xnpositiony As XName = xsn.GetName("PositionY")
            Dim xnblur As XName = xsn.GetName("Blur")
            Dim xnspread As XName = xsn.GetName("Spread")
            Dim xnsc As XName = xsn.GetName("ShadowColor")

            ' Same declaration as the other preset: version 1.0, utf-8, no standalone value.
            Dim docNew As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            With docNew
                ' The root again receives all its attributes and all six layers before it is added
                ' to the document.
                Dim xml = New XElement(xnShadowitems)
                ' The title text "grey3D" matches this property's name exactly, lowercase g
                ' included.
                xml.Add(New XAttribute(xntitle, "grey3D"))
                xml.Add(New XAttribute(xnfc, "#FFFFFF"))
                xml.Add(New XAttribute(xnbc, "#000000"))
                xml.Add(New XAttribute(xnmt, "jpg"))
                ' Mimetype again says "jpg", and this property's image string is stored as written
                ' with no checking.
                xml.Add(New XAttribute(xnimg, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOq+E/gX/haHxU8G+Dftv8AZn/CRa1Z6R9t8rzfs/2idIvM2bl3bd+du4ZxjI61+lX/AA4x/wCq2f8Alqf/AHbXwB+yd/ydN8G/+xz0b/0uhr+lOgD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/nn/AG1v2Mb/APY98Z6PpH/CQN4v0zUNOS8/tQad9jEcpllQwlPNk6CNW3bhndjHGT831+y3/BTzT7bVPFGmW13ClxA+jxbo5BkH9/NX45apGsOpXcaLtRZnVVHYBjxQBWooooAKKKKAPVf2Tv8Ak6b4N/8AY56N/wCl0Nf0p1/NZ+yd/wAnTfBv/sc9G/8AS6Gv6U6ACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA/PT/gpb/yOWkf9giL/wBHz1+Nusf8he+/67v/AOhGv2S/4KW/8jlpH/YIi/8AR89fjbrH/IXvv+u7/wDoRoAqUUUUAFFFFAHqv7J3/J03wb/7HPRv/S6Gv6U6/ms/ZO/5Om+Df/Y56N/6XQ1/SnQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH56f8ABS3/AJHLSP8AsERf+j56/G3WP+Qvff8AXd//AEI1+yX/AAUt/wCRy0j/ALBEX/o+evxt1j/kL33/AF3f/wBCNAFSiiigAooooA9V/ZO/5Om+Df8A2Oejf+l0Nf0p1/NZ+yd/ydN8G/8Asc9G/wDS6Gv6U6ACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA/PT/gpb/yOWkf9giL/ANHz1+Nusf8AIXvv+u7/APoRr9kv+Clv/I5aR/2CIv8A0fPX426x/wAhe+/67v8A+hGgCpRRRQAUUUUAFey/Dv8Aab8Q+DdJi0u8eTUbKEYiZn/eIvZcnqK8aooA+lP+GxLr/nxuf+/go/4bEuv+fG5/7+CvmuigD6U/4bEuv+fG5/7+Cj/hsS6/58bn/v4K+a6KAPpT/hsS6/58bn/v4KP+GxLr/nxuf+/gr5rooA+lP+GxLr/nxuf+/go/4bEuv+fG5/7+CvmuigD6U/4bEuv+fG5/7+Cj/hsS6/58bn/v4K+a6KAPpT/hsS6/58bn/v4KP+GxLr/nxuf+/gr5rooA+lP+GxLr/nxuf+/go/4bEuv+fG5/7+CvmuigD6U/4bEuv+fG5/7+Cj/hsS6/58bn/v4K+a6KAPofV/2rP7btGt7rTbh0P/TReK+fr64F1e3E4G0SSM4B7ZOahooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/Z"))
                Dim xmlitem As XElement
                ' Offsets run (0,0), (1,1), (2,2), (3,3), (4,4) and then (6,5). The first five
                ' each grow by one on both axes, and the last grows by two on X and one on Y.
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "0"))
                    ' This first layer has offset (0,0), so it is the only layer in either preset
                    ' with no displacement.
                    xmlitem.Add(New XAttribute(xnpositiony, "0"))
                    xmlitem.Add(New XAttribute(xnblur, "1"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    ' Color values fall with each layer: -6710887, -7829368, -8947849, -10066330,
                    ' -11184811, -12303292. No two layers here share a color, unlike
                    ' GreenShadowborder.
                    xmlitem.Add(New XAttribute(xnsc, "-6710887"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "1"))
                    xmlitem.Add(New XAttribute(xnpositiony, "1"))
                    xmlitem.Add(New XAttribute(xnblur, "1"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    ' Blur stays at 1 on every layer, so across the six layers only offset and
                    ' color change.
                    xmlitem.Add(New XAttribute(xnsc, "-7829368"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "2"))
                    xmlitem.Add(New XAttribute(xnpositiony, "2"))
                    xmlitem.Add(New XAttribute(xnblur, "1"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-8947849"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    ' The third and fourth layers continue the equal-step diagonal: X and Y are
                    ' both 3 here and both 4 in the next block.
                    xmlitem.Add(New XAttribute(xnpositionx, "3"))
                    xmlitem.Add(New XAttribute(xnpositiony, "3"))
                    xmlitem.Add(New XAttribute(xnblur, "1"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-10066330"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    xmlitem.Add(New XAttribute(xnpositionx, "4"))
                    xmlitem.Add(New XAttribute(xnpositiony, "4"))
                    xmlitem.Add(New XAttribute(xnblur, "1"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    xmlitem.Add(New XAttribute(xnsc, "-11184811"))
                    .Add(xmlitem)
                End With
                With xml
                    xmlitem = New XElement(xnShadowitem)
                    xmlitem.Add(New XAttribute(xninset, "False"))
                    ' The final layer has X 6 and Y 5. It is the only layer in this preset whose
                    ' two offsets differ.
                    xmlitem.Add(New XAttribute(xnpositionx, "6"))
                    xmlitem.Add(New XAttribute(xnpositiony, "5"))
                    xmlitem.Add(New XAttribute(xnblur, "1"))
                    xmlitem.Add(New XAttribute(xnspread, "0"))
                    ' This is the lowest color value in the preset, set on the layer furthest from
                    ' the origin.
                    xmlitem.Add(New XAttribute(xnsc, "-12303292"))
                    .Add(xmlitem)
                End With
                ' As in GreenShadowborder, .Add inside With docNew attaches the finished root
                ' after all six layers are in place.
                .Add(xml)
            End With
            ' A new document is returned on each read, so changing one result never changes the
            ' next one.
            Return docNew
        End Get
    End Property
End Class
