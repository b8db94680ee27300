' Builds two preset box-shadow definitions as LINQ to XML documents, each exposed as a read-only
' property a caller reads to get a ready-made preset. Each getter creates its XName values and a
' new document with an XML declaration. That document gets one Shadowitems root carrying a title,
' two colors, a mimetype and an embedded image text, followed by a fixed list of Shadowitem
' children; each child describes one shadow layer by inset flag, X and Y offset, blur, spread and
' color. No state is shared between the two properties or across calls, so every read returns a
' new, independent document. All values are written as strings, which leaves parsing and range
' checks to whatever reads the XML.
Option Strict On
Imports System.Drawing
Imports System.Windows.Forms

Imports System.Xml.Serialization
Imports System.Xml.Linq
Imports System.ComponentModel.Composition



Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Returns the DarkBox preset: four blurred layers of one color, offset by 2 in each diagonal
    ''' direction. Every access rebuilds the whole document, including the large image text, so a
    ''' caller that reads it often may want to keep the result.
    ''' </summary>
    Public ReadOnly Property DarkBox As XDocument
        Get
            ' Every element and attribute name below comes from this one namespace object.
            ' DarkWhiteBox repeats the same set of names, so renaming a key means changing the
            ' string here and in the matching line there.
            Dim ns As XNamespace = XNamespace.Get("")
            Dim root As XName = ns.GetName("Shadowitems")
            Dim t As XName = ns.GetName("Title")
            Dim fc As XName = ns.GetName("ForeColor")
            Dim bc As XName = ns.GetName("BackColor")

            Dim mt As XName = ns.GetName("Mimetype")
            Dim img As XName = ns.GetName("Image")
            Dim shi As XName = ns.GetName("Shadowitem")
            Dim i As XName = ns.GetName("Inset")
            Dim px As XName = ns.GetName("PositionX")
            Dim PY As XName = ns.GetName("PositionY")
            Dim b As XName = ns.GetName("Blur")
            Dim sp As XName = ns.GetName("Spread")
            Dim scl As XName = ns.GetName("ShadowColor")


            ' XDocument.Save and XML writers emit this declaration, but XDocument.ToString leaves
            ' it out, so a consumer comparing serialized text must know which path produced it.
            Dim XDoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With XDoc
                Dim XRoot As XElement
                Dim XEl As XElement
                XRoot = New XElement(root)
                ' Root attributes describe the preset as a whole; Title is the value a consumer
                ' can show or match on, and here it equals the property name.
                XRoot.Add(New XAttribute(t, "DarkBox"))
                XRoot.Add(New XAttribute(fc, "#FFFFFF"))
                XRoot.Add(New XAttribute(bc, "#FDF5E6"))
                XRoot.Add(New XAttribute(mt, "jpg"))
                ' The image text is stored verbatim with no check, and Mimetype above is the only
                ' hint of its format, so replacing the picture means changing both attributes
                ' together.
                XRoot.Add(New XAttribute(img, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9O6KKK8c7QooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigDifiz4n1DwxoGm/2Vc29lf6lq9jpMVxcw+akZuJ1i3bNy7sbs4yM46isi6+GvxemnZ4fi1o9vGekf/CHq2PxN3VP9or/AJBfgH/sedB/9LY69xrtowjKN2jCpJp6Hiv/AAq/4x/9Fh0j/wAIxf8A5Lo/4Vf8Y/8AosOkf+EYv/yXXtVFb+zh2M+Z9zxX/hV/xj/6LDpH/hGL/wDJdH/Cr/jH/wBFh0j/AMIxf/kuvaqKPZw7BzPueK/8Kv8AjH/0WHSP/CMX/wCS6P8AhV/xj/6LDpH/AIRi/wDyXXtVFHs4dg5n3PFf+FX/ABj/AOiw6R/4Ri//ACXR/wAKv+Mf/RYdI/8ACMX/AOS69qoo9nDsHM+54r/wq/4x/wDRYdI/8Ixf/kuj/hV/xj/6LDpH/hGL/wDJde1UUezh2Dmfc8V/4Vf8Y/8AosOkf+EYv/yXR/wq/wCMf/RYdI/8Ixf/AJLr2qij2cOwcz7niv8Awq/4x/8ARYdI/wDCMX/5Lo/4Vf8AGP8A6LDpH/hGL/8AJde1UUezh2Dmfc8V/wCFX/GP/osOkf8AhGL/APJdH/Cr/jH/ANFh0j/wjF/+S69qoo9nDsHM+587eH/HnjDwz+0Ta/DPxLrmn+IYrjw6utJfW2m/YXLGaWMps8yTOPKznP8AF0459xr5s8Yf8pFvC/8A2IZ/9KrqvpOuGtFRlZHRBtrUKKKKxLCiiigDyb9or/kF+Af+x50H/wBLY69xrw79or/kF+Af+x50H/0tjr3GvQofAc9TcKKKK6DIKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPlTxh/ykW8L/wDYhn/0quq+k6+bPGH/ACkW8L/9iGf/AEquq+k68+v8Z009gooornNAooooA8m/aK/5BfgH/sedB/8AS2Ovca8O/aK/5BfgH/sedB/9LY69xr0KHwHPU3CiiiugyCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5U8Yf8pFvC/8A2IZ/9KrqvpOvmzxh/wApFvC//Yhn/wBKrqvpOvPr/GdNPYKKKK5zQKKKKAPJv2iv+QX4B/7HnQf/AEtjr3GvFP2grSW60vwN5S7vK8a6FI/sovY8n9a9rr0KHwHPU3CiiiugyCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5U8Yf8pFvC/8A2IZ/9KrqvpOvnHxZayzf8FDvD06LmOHwH87embq6Ar6Orz6/xnTT2Ciiiuc0CiiigDnPH/gDRfid4XuvD3iC2N3pdzjzYQxXODkcivCbv/gnb8Gbqdpf7K1GHd/BDfMFH0GK+maKpSlHZisnufMH/DuX4M/9A/Vv/Bg3+FH/AA7l+DP/AED9W/8ABg3+FfT9FV7SfcXKux8wf8O5fgz/ANA/Vv8AwYN/hR/w7l+DP/QP1b/wYN/hX0/RR7SfcOVdj5g/4dy/Bn/oH6t/4MG/wo/4dy/Bn/oH6t/4MG/wr6foo9pPuHKux8wf8O5fgz/0D9W/8GDf4Uf8O5fgz/0D9W/8GDf4V9P0Ue0n3DlXY+YP+HcvwZ/6B+rf+DBv8KP+HcvwZ/6B+rf+DBv8K+n6KPaT7hyrsfMH/DuX4M/9A/Vv/Bg3+FH/AA7l+DP/AED9W/8ABg3+FfT9FHtJ9w5V2PmD/h3L8Gf+gfq3/gwb/Cj/AIdy/Bn/AKB+rf8Agwb/AAr6foo9pPuHKux8wf8ADuX4M/8AQP1b/wAGDf4Uf8O5fgz/ANA/Vv8AwYN/hX0/RR7SfcOVdjyf4Ufsv/D74Law+qeFtKktL94fIaaScuWU+ua9YooqG29WVsFFFFIAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigD/9k="))
                With XRoot
                    ' XEl is reused for every layer, but each block assigns a fresh XElement
                    ' before adding it, so layers already added to XRoot are not altered by later
                    ' blocks.
                    XEl = New XElement(shi)
                    ' Every layer in both presets sets Inset to the text False, a form
                    ' Boolean.Parse accepts, so no layer here is marked as inset.
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "2"))
                    XEl.Add(New XAttribute(PY, "2"))
                    ' Blur 3 and Spread 0 are the same in all four DarkBox layers; only the
                    ' offsets differ between blocks.
                    XEl.Add(New XAttribute(b, "3"))
                    XEl.Add(New XAttribute(sp, "0"))
                    ' ShadowColor is written as a signed decimal integer in text form, the same
                    ' value in all four DarkBox layers. A reader must parse it as an integer, not
                    ' as a # hex color like ForeColor and BackColor.
                    XEl.Add(New XAttribute(scl, "-13421773"))
                    ' Inside the With block the leading dot binds to XRoot, so the layer becomes
                    ' the next Shadowitem child; children keep the order in which they are added.
                    .Add(XEl)
                End With
                With XRoot
                    ' The second layer mirrors the first: offsets (2, 2) become (-2, -2), which
                    ' places the blur on opposite corners.
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "-2"))
                    XEl.Add(New XAttribute(PY, "-2"))
                    XEl.Add(New XAttribute(b, "3"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-13421773"))
                    .Add(XEl)
                End With
                With XRoot
                    ' The last two layers use the remaining sign combinations, (-2, 2) here and
                    ' (2, -2) next. Together with the first two, this covers all four diagonal
                    ' directions once, with identical blur and spread.
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "-2"))
                    XEl.Add(New XAttribute(PY, "2"))
                    XEl.Add(New XAttribute(b, "3"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-13421773"))
                    .Add(XEl)
                End With
                With XRoot
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "2"))
                    XEl.Add(New XAttribute(PY, "-2"))
                    XEl.Add(New XAttribute(b, "3"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-13421773"))
                    .Add(XEl)
                End With
                ' The root joins the document only after all its children are built. An XDocument
                ' accepts a single root element, so adding a second one here would throw.
                .Add(XRoot)
            End With

            ' The caller receives the only reference to this new document, so editing it has no
            ' effect on the next read of DarkBox.
            Return XDoc
        End Get

    End Property

    ''' <summary>
    ''' Returns the DarkWhiteBox preset: eight layers, all with blur 0. It is built the same way as
    ''' DarkBox, but with a different title, BackColor, image and layer list.
    ''' </summary>
    Public ReadOnly Property DarkWhiteBox() As XDocument
        Get
            Dim ns As XNamespace = XNamespace.Get("")
            Dim root As XName = ns.GetName("Shadowitems")
            Dim t As XName = ns.GetName("Title")
            Dim fc As XName = ns.GetName("ForeColor")
            Dim bc As XName = ns.GetName("BackColor")

            Dim mt As XName = ns.GetName("Mimetype")
            Dim img As XName = ns.GetName("Image")
            Dim shi As XName = ns.GetName("Shadowitem")
            Dim i As XName = ns.GetName("Inset")
            Dim px As XName = ns.GetName("PositionX")
            Dim PY As XName = ns.GetName("PositionY")
            Dim b As XName = ns.GetName("Blur")
            Dim sp As XName = ns.GetName("Spread")
            Dim scl As XName = ns.GetName("ShadowColor")


            Dim XDoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With XDoc
                Dim XRoot As XElement
                Dim XEl As XElement
                XRoot = New XElement(root)
                ' Title, BackColor and Image differ from DarkBox, while ForeColor and Mimetype
                ' keep the same values.
                XRoot.Add(New XAttribute(t, "DarkWhiteBox"))
                XRoot.Add(New XAttribute(fc, "#FFFFFF"))
                XRoot.Add(New XAttribute(bc, "#A0522D"))
                XRoot.Add(New XAttribute(mt, "jpg"))
                XRoot.Add(New XAttribute(img, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDzeiiivyo/cAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigDlte0S/8YfEj4d+E7LWbjQ/+Eh1aLS3vLcsfK86aGISFAy79u8nGRnpkZzX1n/w6d13/ovGo/8Agkk/+Ta+ZfD/APych8DP+xssP/Sy2r9q6+8yynCWEg3FdfzZ+YZzWqRx9RRk0tOvkj87v+HTuu/9F41H/wAEkn/ybR/w6d13/ovGo/8Agkk/+Ta/RGivU9jT/lX3Hi+3rfzv72fnd/w6d13/AKLxqP8A4JJP/k2j/h07rv8A0XjUf/BJJ/8AJtfojRR7Gn/KvuD29b+d/ez87v8Ah07rv/ReNR/8Ekn/AMm0f8Ondd/6LxqP/gkk/wDk2v0Roo9jT/lX3B7et/O/vZ+d3/Dp3Xf+i8aj/wCCST/5No/4dO67/wBF41H/AMEkn/ybX6I0Uexp/wAq+4Pb1v5397Pzu/4dO67/ANF41H/wSSf/ACbR/wAOndd/6LxqP/gkk/8Ak2v0Roo9jT/lX3B7et/O/vZ+d3/Dp3Xf+i8aj/4JJP8A5No/4dO67/0XjUf/AASSf/JtfojRR7Gn/KvuD29b+d/ez87v+HTuu/8AReNR/wDBJJ/8m0f8Ondd/wCi8aj/AOCST/5Nr9EaKPY0/wCVfcHt6387+9n53f8ADp3Xf+i8aj/4JJP/AJNo/wCHTuu/9F41H/wSSf8AybX6I0Uexp/yr7g9vW/nf3s/F343fAvVv2Zvj94b8GXPje88YQX+k/2o08sL2yjc1zGIzGZZM4MAbOf4unGTPX1v8ZLG31L/AIKofCCzvLeK6tLjwfdRTW86B45EaHVgysp4IIJBB65rw/8AaI8DaX8N/jN4k8PaKksel2skTwRzSbzGJIY5Sm48kKXIGcnAGSTkn5XOsNyuNaOi2/Nn23D2M51PDzu5fFfy0R5xRRRXzJ9mFFFFAGf4f/5OQ+Bn/Y2WH/pZbV+1dfip4f8A+TkPgZ/2Nlh/6WW1ftXX6Blf+5w+f5s/K87/AORhU+X/AKSgooor1TwwooooAKKKKACiiigAooooAKKKKACiiigAooooA+Iviv8A8pXPgz/2Kdx/6K1avKP2xv8Ak47xd/25/wDpHBXq/wAV/wDlK58Gf+xTuP8A0Vq1eUftjf8AJx3i7/tz/wDSOCvn87/3eP8Ai/Rn1XDn+9y/wv8ANHjFFFFfFH6MFFFFAGf4f/5OQ+Bn/Y2WH/pZbV+1dfip4f8A+TkPgZ/2Nlh/6WW1ftXX6Blf+5w+f5s/K87/AORhU+X/AKSgooor1TwwooooAKKKKACiiigAooooAKKKKACiiigAooooA+Iviv8A8pXPgz/2Kdx/6K1avKP2xv8Ak47xd/25/wDpHBXq/wAV/wDlK58Gf+xTuP8A0Vq1eUftjf8AJx3i7/tz/wDSOCvn87/3eP8Ai/Rn1XDn+9y/wv8ANHjFFFFfFH6MFFFFAGf4f/5OQ+Bn/Y2WH/pZbV+1dfip4f8A+TkPgZ/2Nlh/6WW1ftXX6Blf+5w+f5s/K87/AORhU+X/AKSgooor1TwwooooAKKKKACiiigAooooAKKKKACiiigAooooA+Iviv8A8pXPgz/2Kdx/6K1avKP2xv8Ak47xd/25/wDpHBXq/wAV/wDlK58Gf+xTuP8A0Vq1eUftjf8AJx3i7/tz/wDSOCvn87/3eP8Ai/Rn1XDn+9y/wv8ANHjFFFFfFH6MFFFFAHPeLvA9h4z+yfbZbiL7Nv2fZ2UZ3bc5yp/uiu4+Af7MnwT8b6lc6R498SeJPDd62ZLPUItQtIbN1C5Mchkt22PwSGLbWzt4YDfkUV6GHx9fDWUX7q6dDycXleGxnM5xtJ9ep9Ff8O9/2XP+iwaj/wCFPpf/AMj0f8O9/wBlz/osGo/+FPpf/wAj1860V6v9uVP5EeJ/q1S/5+P7kfRX/Dvf9lz/AKLBqP8A4U+l/wDyPR/w73/Zc/6LBqP/AIU+l/8AyPXzrRR/blT+RB/q1S/5+P7kfRX/AA73/Zc/6LBqP/hT6X/8j0f8O9/2XP8AosGo/wDhT6X/API9fOtFH9uVP5EH+rVL/n4/uR9Ff8O9/wBlz/osGo/+FPpf/wAj0f8ADvf9lz/osGo/+FPpf/yPXzrRR/blT+RB/q1S/wCfj+5H0V/w73/Zc/6LBqP/AIU+l/8AyPR/w73/AGXP+iwaj/4U+l//ACPXzrRR/blT+RB/q1S/5+P7kfRX/Dvf9lz/AKLBqP8A4U+l/wDyPR/w73/Zc/6LBqP/AIU+l/8AyPXzrRR/blT+RB/q1S/5+P7kfRX/AA73/Zc/6LBqP/hT6X/8j0f8O9/2XP8AosGo/wDhT6X/API9fOtFH9uVP5EH+rVL/n4/uR9Ff8O9/wBlz/osGo/+FPpf/wAj0f8ADvf9lz/osGo/+FPpf/yPXzrRR/blT+RB/q1S/wCfj+5H2F8Ff2Vf2dPgT8TNG8c6B8V3vNW0rzvJh1LxHpzwN5sMkLblSJGPyyMRhhyB16V4v+1ZreneIvj54o1DSr+11Owm+y+VdWcyzRPi1hU7XUkHBBBweoIryWiuHGZlPGU1TlG1nc9LL8ohgKrqxm3dW/L/ACCiiivIPfCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/2Q=="))
                With XRoot
                    ' The first four layers sit at offset 3 in every diagonal combination, (-3,
                    ' -3), (3, -3), (-3, 3) and (3, 3). All use blur 0, spread 0 and one shared
                    ' color value, so they form a sharp ring of copies around the content.
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "-3"))
                    XEl.Add(New XAttribute(PY, "-3"))
                    XEl.Add(New XAttribute(b, "0"))
                    XEl.Add(New XAttribute(sp, "0"))
                    ' This color value differs both from the one used throughout DarkBox and from
                    ' the -1 used by the last four layers of this preset.
                    XEl.Add(New XAttribute(scl, "-14540254"))
                    .Add(XEl)
                End With
                With XRoot
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "3"))
                    XEl.Add(New XAttribute(PY, "-3"))
                    XEl.Add(New XAttribute(b, "0"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-14540254"))
                    .Add(XEl)
                End With
                With XRoot
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "-3"))
                    XEl.Add(New XAttribute(PY, "3"))
                    XEl.Add(New XAttribute(b, "0"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-14540254"))
                    .Add(XEl)
                End With
                With XRoot
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "3"))
                    XEl.Add(New XAttribute(PY, "3"))
                    XEl.Add(New XAttribute(b, "0"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-14540254"))
                    .Add(XEl)
                End With
                ' Layers five to eight step the offset from (4, 4) to (7, 7), one unit at a time
                ' along the positive diagonal. Together they continue past the (3, 3) layer as a
                ' solid, unblurred trail.
                With XRoot
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "4"))
                    XEl.Add(New XAttribute(PY, "4"))
                    XEl.Add(New XAttribute(b, "0"))
                    XEl.Add(New XAttribute(sp, "0"))
                    ' All four trailing layers share ShadowColor -1, while the first four use
                    ' -14540254, so changing the trail's color means editing each of these four
                    ' blocks.
                    XEl.Add(New XAttribute(scl, "-1"))
                    .Add(XEl)
                End With
                With XRoot
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "5"))
                    XEl.Add(New XAttribute(PY, "5"))
                    XEl.Add(New XAttribute(b, "0"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-1"))
                    .Add(XEl)
                End With
                With XRoot
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "6"))
                    XEl.Add(New XAttribute(PY, "6"))
                    XEl.Add(New XAttribute(b, "0"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-1"))
                    .Add(XEl)
                End With
                ' This is the last layer, with the largest offset, (7, 7). Lengthening the trail
                ' means appending blocks with offset 8 and up after this one, since children stay
                ' in insertion order.
                With XRoot
                    XEl = New XElement(shi)
                    XEl.Add(New XAttribute(i, "False"))
                    XEl.Add(New XAttribute(px, "7"))
                    XEl.Add(New XAttribute(PY, "7"))
                    XEl.Add(New XAttribute(b, "0"))
                    XEl.Add(New XAttribute(sp, "0"))
                    XEl.Add(New XAttribute(scl, "-1"))
                    .Add(XEl)
                End With
                ' As in DarkBox, the single root is attached only once all eight Shadowitem
                ' children are in place.
                .Add(XRoot)
            End With

            ' A new document is returned on each read, so callers may edit or save it without
            ' affecting later reads of DarkWhiteBox.
            Return XDoc
        End Get
    End Property

End Class
