' Builds preset shadow definitions as XML documents, one read-only property per preset, with every
' value written as a literal string. Each getter creates an empty document with a 1.0 utf-8
' declaration and builds a Shadowitems root. The root's attributes hold a title, two colors, a
' mime type and an image text. The getter then appends one Shadowitem child per shadow layer, each
' with Inset, PositionX, PositionY, Blur, Spread and ShadowColor attributes. No state is shared
' between the getters or between calls: each read returns a newly built document, so callers may
' edit the result without affecting later reads.
Partial Public Class BoxShadowEffects

#Region "Shadows"

    ''' <summary>
    ''' Returns a new document on every read, holding eight layers that all sit at offset 0,0 with
    ''' spread 0 and blur rising 10, 20, 30, 40, 70, 80, 100, 150. The first three layers share one
    ''' ShadowColor value and the last five share another. Because the whole tree is rebuilt, two
    ''' reads yield two separate document objects.
    ''' </summary>
    Public ReadOnly Property GlowYellow As XDocument
        Get
            ' Getting the empty namespace gives names with no namespace, so the output carries no
            ' xmlns declaration and readers look up plain local names such as Shadowitem.
            Dim ns As XNamespace = XNamespace.Get("")

            ' XName values are atomized, so these locals compare equal to any name built elsewhere
            ' from the same string, which lets a reader match them with plain strings.
            Dim xn_Shadowitems As XName = ns.GetName("Shadowitems")
            Dim xn_Title As XName = ns.GetName("Title")
            Dim xn_ForeColor As XName = ns.GetName("ForeColor")
            Dim xn_BackColor As XName = ns.GetName("BackColor")
            Dim xn_Mimetype As XName = ns.GetName("Mimetype")
            Dim xn_Image As XName = ns.GetName("Image")
            Dim xn_Shadowitem As XName = ns.GetName("Shadowitem")
            Dim xn_Inset As XName = ns.GetName("Inset")
            Dim xn_PositionX As XName = ns.GetName("PositionX")
            Dim xn_PositionY As XName = ns.GetName("PositionY")
            Dim xn_Blur As XName = ns.GetName("Blur")
            Dim xn_Spread As XName = ns.GetName("Spread")
            Dim xn_ShadowColor As XName = ns.GetName("ShadowColor")

            ' The standalone argument is Nothing, so no standalone pseudo-attribute is written;
            ' the declaration appears when the document is saved through Save or a writer, not in
            ' ToString output.
            Dim valueToserialize As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' Both variables refer to the same document object, so adding to serialized below
            ' fills the document created on the previous line.
            Dim serialized As XDocument = valueToserialize

            ' The root collects the preset's header attributes and all its layers; it is attached
            ' to the document only at the end, after every child has been added.
            Dim xe_Shadowitems As XElement = New XElement(xn_Shadowitems)
            ' Title repeats the property's name. Adding a second attribute with the same name to
            ' this element would throw InvalidOperationException, so each header attribute appears
            ' once.
            xe_Shadowitems.Add(New XAttribute(xn_Title, "GlowYellow"))
            ' ForeColor and BackColor are stored as hash-prefixed six-digit hex strings, while
            ' each layer's ShadowColor is a signed decimal string, so a reader must parse the two
            ' forms differently.
            xe_Shadowitems.Add(New XAttribute(xn_ForeColor, "#FFFFFF"))
            xe_Shadowitems.Add(New XAttribute(xn_BackColor, "#000000"))
            ' Mimetype labels the format of the Image text that follows. The two values are
            ' written independently, so replacing the image means keeping this label in step by
            ' hand.
            xe_Shadowitems.Add(New XAttribute(xn_Mimetype, "jpg"))
            ' The Image value is one literal string copied into the attribute as is; nothing here
            ' validates or decodes it.
            xe_Shadowitems.Add(New XAttribute(xn_Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD4o0nTd+3iuz0rRN235araBp27bxXpvhjQftDKNtfkuNxfKe7Tp3MnTPDZbH7v9K6vTfCpbH7v9K9H8NeATchMRZr0vQ/hS8gX9wPyr5Cvi6svhR3xpxW54np/hFjj91+ldDY+Dzx+7/SvfrD4SsijMA/Ktq2+FxTH7kV4NapintE6YqHc8Ct/B/H+r/Sr8Xg//pn+le/w/DUqP9SPyqyvw7x/yyH5V5Uvrj+yzdez7nz8vhD/AGP0qdPCP+x+le+j4ekf8saevw//AOmVYuOM/lL/AHfc8C/4RH/Y/Sj/AIRH/Y/Svf8A/hX5/wCeVH/Cvz/zyqeXGfysL0+54B/wiP8AsfpTW8I/7H6V9A/8K/P/ADypG+H/AP0yo5cZ/KwvT7nzy3hD/Y/SoZPB/H+r/Svolvh6f+eNMPw7P/PIflWiWM/lF+77nzZN4P6/u/0rIvfBx5/d/pX1JJ8Ny3/LKqFx8MS3/LEflXVTljF9kzfs+58lX/g8jP7r9K5rUPCZGf3f6V9h3nwnLA/uBXKaz8JXUMfIFezRrYmO8TnlGHc+PtS8Mlc/u65LVNB25+XFfVXiL4ctbhsxfpXk3ijwyLXf8mK+gw2OkmlI5Z00fPmraTt3fLXLyWP7xuO9esa9pe3dxXDT2P75+O9fbYXEc0bnnThZnpXhnT92zivaPAmjCSRBtrzXwna7gnFe9/DfTfMmTj0r4HMq75rHqUYn0B8JPAceqXFrC67VdlUttzjJxmvozT/hbp+nqAHDkd/Lx/WuH+Dumrbvbtt5yv8AOvba/ROHMtw1bC+1qwuzycXWnGfLFnPR+C7KPpj/AL5qUeErRfT/AL5rcor67+zMH/z7Rwe2qdzF/wCEWtfb/vml/wCEXtvb/vmtmip/svBf8+kP21TuY3/CL23t/wB80f8ACM23t/3zWzRR/ZeC/wCfSD21T+Yxv+EZtvb/AL5o/wCEZtvb/vmtmij+y8F/z6Qe3qfzGN/wjNt7f980f8Izbe3/AHzWzRR/ZeC/59IPb1P5jG/4Re29v++aP+EXtvb/AL5rZoo/svBf8+kHtqn8xi/8Iva+3/fNNbwnaN6f981uUU/7LwX/AD6QvbVO5gN4Os29P++apXfw60+6UgkD/gH/ANeusooeV4NqzpoPbVO587/Ff4Y22lwkw4lDR792zbjk8dT6V8gfETQRDJL8vev0R+JdqLnTnyM/u8fzr4q+KmlhZZ/l71+PcSYengcXakrI9/BydSHvHyV4n03a0nFec3NmftD8d69p8XWe1pOK8uuoP9Ik+tdeX1uaBFWOp6X4OtcqnFfQ3wzs8Sx8eleHeCoQVjyK+ifhtbgSJ+FfEZpU989GhHQ+r/hbHtWH/gNerV5j8NV2rD+FenV+5cLu+AR83jf4oUUUV9ecAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAct46XdYP8A7n+NfIXxUtQ0k/HevsHxoM2Lf7v+NfKPxOhy031r8K43ny4pH0uWq8D5S8ZWe1peK8jvLf8A0mT617p41txulrxu9hH2qTjvXFllS9M0rLU9F8EuNkdfRHw3YeYn4V80eC7rCpzX0P8ADW6zInPpXzeaQftPmdlF6H2H8Nz8sP4V6ZXl3wyfcsP/AAGvUa/duFv+Rej5nG/xQooor7A88KKKKACiiigAooooAKKKKACiiigAooooAKKKKAOb8Z/8eTf7tfK/xMYbpvrX1N42bbYt/uf418l/FC42vN9a/B+OI3xSPpst+A+ePGzjdLXjV6w+1SfWvVPGl180vNePXlwftUmD3rgyuDVM0rbnS+ELraqc19B/DO/AmjyfSvmLwteBdnNe5/DzVRHMnzelYZnR965dGWh98fCi4EiwDP92vXa+ePgnryy3dpEW+86L+Zr6Hr9e4XkpYGy6M8LG/xAooor7A88KKKKACiiigAooooAKKKKACiiigAooooAKKKKAOT8fyCPT3J/uf418b/FbUB5k4z3r6t+L2qrY2JQthjFn9TXxH8TtZEkk3zd6/EOMLVMZyrofSYDSnc8V8YXmWk5ryi7uP8ASJPrXc+K74M0nNeZXV0PtD896jLqXLAKsrsu+HdQ2hOa9d8Ga55Lp82K+etD1Lbt5r0HQte8naQ1dWYYXmvoRSmfZfgP4hjTRGRJzx3r2/QPjOPLVWkX/vqvgXRfGTx7f3mK7fSfH0i4/e/rXzixGKwf8J2OvlhU+I+77X4sxyKD5i/nV6P4nRt/Gv518Yad8RZMD99XQWfxCdsfva5amf5jHqzSOFos+t1+I6N/Gv508fESP++Pzr5dt/HrEf62rkfjpsf62uCXE2ZLqzX6nRPpj/hYSf3x+dH/AAsBP76/nXzavjhv+eoqRfGzf89ay/1ozLux/UqJ9H/8LAT++Pzo/wCFgJ/fH5185f8ACbN/z1FH/CbN/wA9RS/1ozLuw+pUT6N/4WAn98fnR/wsBP76/nXzl/wmzf8APUUjeNm/560f60Zl3YfUqJ9G/wDCwk/vj86T/hYcf98fnXze3jhv+eoqJvHTf89apcT5l3YvqVE+kz8RkH8a/nUEnxMjX/lov5180y+PHGf3tZd58QHXP70VvDiTMpdWS8HRPp+b4rRID+8X865/VvjMsSttkXP+9XzHffESQA/vq5XVPiFI2f31elTzvMais2zJ4eij23xx8VjqEcimQYPvXzp448RC4aQ7s5NZGseNnk3Zl/WuB13xIZt2XzW9OlVxM+apqyHKMFZGX4j1Lcz8159cXgMz89609b1Tfu5rjZrzMrHPevt8Hh+WJ51Sd2VNN1Ipjk11Wna0VxyaKK9XEU4u5hBs6bT/ABCVxya6Sw8TMuOTRRXzlehTfQ64yZ0Fj4sIxya37Pxgwxy2aKK8Cth6fY6oyZtW3jI46tV+LxicdWooryZ4Wl2OiM5FmPxgfVqnXxgfVqKK5nhaXYvnY7/hLvdqP+Eu92oorL6tS7D55B/wl3u1I3i8+rUUU1haXYOeRC/jA+rVXk8YH1aiito4Wl2FzMpT+MjzyayLzxiTnlqKK7qeGpX2MpTkYN94tY55Nc/feKGbPJoor2qGHp9jmlNnOah4jLZ5Nc1qOuFs8miivoMPRgtkcspM5bUtULZ5Nc/JfMXODRRX0VGEbHG22f/Z"))
            ' Each layer element gets the same six attributes in the same order. All values are
            ' strings, so a consumer converts them, for example "False" to a Boolean and "10" to a
            ' number.
            Dim xe_Shadowitem As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem.Add(New XAttribute(xn_PositionY, "0"))
            xe_Shadowitem.Add(New XAttribute(xn_Blur, "10"))
            xe_Shadowitem.Add(New XAttribute(xn_Spread, "0"))
            ' ShadowColor is written as a signed integer string; this first layer and the next two
            ' share the value "-1".
            xe_Shadowitem.Add(New XAttribute(xn_ShadowColor, "-1"))
            ' Layers are appended in document order, so this tightest blur of 10 comes first and
            ' the child order runs from smallest to largest blur.
            xe_Shadowitems.Add(xe_Shadowitem)
            Dim xe_Shadowitem_1 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_1.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_1.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem_1.Add(New XAttribute(xn_PositionY, "0"))
            ' Blur doubles from the first layer's 10 to 20 here while offset and spread stay at 0,
            ' so this layer differs from the previous one only in blur.
            xe_Shadowitem_1.Add(New XAttribute(xn_Blur, "20"))
            xe_Shadowitem_1.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_1.Add(New XAttribute(xn_ShadowColor, "-1"))
            xe_Shadowitems.Add(xe_Shadowitem_1)
            Dim xe_Shadowitem_2 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_2.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_2.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem_2.Add(New XAttribute(xn_PositionY, "0"))
            xe_Shadowitem_2.Add(New XAttribute(xn_Blur, "30"))
            xe_Shadowitem_2.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_2.Add(New XAttribute(xn_ShadowColor, "-1"))
            xe_Shadowitems.Add(xe_Shadowitem_2)
            Dim xe_Shadowitem_3 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_3.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_3.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem_3.Add(New XAttribute(xn_PositionY, "0"))
            ' From this fourth layer on, the color switches to "-8933" and blur continues 40, 70,
            ' 80, 100, 150, so the five widest layers share one color and the three narrowest
            ' share the other.
            xe_Shadowitem_3.Add(New XAttribute(xn_Blur, "40"))
            xe_Shadowitem_3.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_3.Add(New XAttribute(xn_ShadowColor, "-8933"))
            xe_Shadowitems.Add(xe_Shadowitem_3)
            Dim xe_Shadowitem_4 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_4.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_4.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem_4.Add(New XAttribute(xn_PositionY, "0"))
            xe_Shadowitem_4.Add(New XAttribute(xn_Blur, "70"))
            xe_Shadowitem_4.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_4.Add(New XAttribute(xn_ShadowColor, "-8933"))
            xe_Shadowitems.Add(xe_Shadowitem_4)
            Dim xe_Shadowitem_5 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_5.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_5.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem_5.Add(New XAttribute(xn_PositionY, "0"))
            xe_Shadowitem_5.Add(New XAttribute(xn_Blur, "80"))
            xe_Shadowitem_5.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_5.Add(New XAttribute(xn_ShadowColor, "-8933"))
            xe_Shadowitems.Add(xe_Shadowitem_5)
            Dim xe_Shadowitem_6 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_6.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_6.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem_6.Add(New XAttribute(xn_PositionY, "0"))
            xe_Shadowitem_6.Add(New XAttribute(xn_Blur, "100"))
            xe_Shadowitem_6.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_6.Add(New XAttribute(xn_ShadowColor, "-8933"))
            xe_Shadowitems.Add(xe_Shadowitem_6)
            Dim xe_Shadowitem_7 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_7.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_7.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem_7.Add(New XAttribute(xn_PositionY, "0"))
            ' The last and widest layer uses blur 150, fifteen times the first layer's 10.
            xe_Shadowitem_7.Add(New XAttribute(xn_Blur, "150"))
            xe_Shadowitem_7.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_7.Add(New XAttribute(xn_ShadowColor, "-8933"))
            xe_Shadowitems.Add(xe_Shadowitem_7)
            ' The finished root becomes the document's only element. An XDocument accepts a single
            ' root element, so adding a second element here would throw InvalidOperationException.
            serialized.Add(xe_Shadowitems)

            ' The caller receives the document itself; since a new one is built per read, changes
            ' the caller makes stay local to that instance.
            Return serialized

        End Get
    End Property

    ''' <summary>
    ''' Builds a seven-layer preset in the same shape as GlowYellow, but with shifted offsets:
    ''' PositionY goes 0, -10, -20, -40, -60, -80, -90 while PositionX moves between -20 and 20.
    ''' Blur rises by 10 per layer, from 20 on the first layer to 80 on the last, and every layer
    ''' has its own ShadowColor value.
    ''' </summary>
    Public ReadOnly Property GlowYellowAbove As XDocument
        Get
            ' Same empty-namespace setup as GlowYellow. The two getters share no code, so a change
            ' to an element or attribute name must be made in both.
            Dim ns As XNamespace = XNamespace.Get("")

            Dim xn_Shadowitems As XName = ns.GetName("Shadowitems")
            Dim xn_Title As XName = ns.GetName("Title")
            Dim xn_ForeColor As XName = ns.GetName("ForeColor")
            Dim xn_BackColor As XName = ns.GetName("BackColor")
            Dim xn_Mimetype As XName = ns.GetName("Mimetype")
            Dim xn_Image As XName = ns.GetName("Image")
            Dim xn_Shadowitem As XName = ns.GetName("Shadowitem")
            Dim xn_Inset As XName = ns.GetName("Inset")
            Dim xn_PositionX As XName = ns.GetName("PositionX")
            Dim xn_PositionY As XName = ns.GetName("PositionY")
            Dim xn_Blur As XName = ns.GetName("Blur")
            Dim xn_Spread As XName = ns.GetName("Spread")
            Dim xn_ShadowColor As XName = ns.GetName("ShadowColor")

            Dim valueToserialize As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            Dim serialized As XDocument = valueToserialize

            ' Header attributes match GlowYellow's except for Title and Image, so Title is what
            ' tells the two presets apart.
            Dim xe_Shadowitems As XElement = New XElement(xn_Shadowitems)
            xe_Shadowitems.Add(New XAttribute(xn_Title, "GlowYellowAbove"))
            xe_Shadowitems.Add(New XAttribute(xn_ForeColor, "#FFFFFF"))
            xe_Shadowitems.Add(New XAttribute(xn_BackColor, "#000000"))
            xe_Shadowitems.Add(New XAttribute(xn_Mimetype, "jpg"))
            ' This Image string is a separate literal from GlowYellow's; each preset carries its
            ' own copy.
            xe_Shadowitems.Add(New XAttribute(xn_Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDxzwvY7gnFeqeH9L3beK47wfp+8JxXtHhfRd4T5a/nrMK3K2fuWFk7IfZ6MdqfLW9Z6Hux8tdRY+GXaOPCV0dh4Vl4/d18r7Tneh6c8R7NbnHWfhzdj5a2LfwuNv3K7qx8LyDGY63Lfw2wTmOtFSlLoeVVzLl6nmaeGAP4KsJ4bH92vSv+Edb+5Th4fb+5SeGl2MP7U8zzb/hG/wDZo/4Rv/Zr0r+wX/uUf2C/9yp+qy7D/tRdzzX/AIRv/Zo/4Rv/AGa9K/sF/wC5R/YL/wByj6rLsH9qLuea/wDCN/7NH/CN/wCzXpX9gv8A3KP7Bf8AuUfVZdg/tRdzzX/hG/8AZo/4Rv8A2a9K/sF/7lH9gv8A3KPqsuwf2ou55fN4cH9yqM3hv/Yr1mTw+x/gqpJ4bc5+Sj6rLsaRzRdzyKbw3/sfpVKbw3z9yvYJPC8h/wCWdVJPCkn/ADzp/VZdjqjmy7njOpeH9sJ+WvNvE2j7A/y19La34baOFvkrx/xjo/lrJ8tdOHp8kjd472sdz5m8XW/l7+K8vnb9831r2X4gW3lCSvFbgjzn+tfe4H4D57FSvI988FTcR817t4QkyEr588Ezf6uve/Br52V8xmkdWdWDndI978H6T/al1YWxbZ50iRl8Z27iBnHfrXslr8K4rYD/AImG/wD7YY/9mrzX4aqG1LSTjnz4/wD0IV9DV9bwjk+CxuHnUxMOZp6atdPJo+Tz/HV6NaMKUrK3kclF4Aij/wCXrP8A2y/+vVtPB0ajHn5/7Z//AF66Kiv0FZBlsdqX4y/zPkJY3ES3l+Rz3/CIx/8APf8A8h//AF6P+ERj/wCe/wD5D/8Ar10NFP8AsHLv+fX4y/zJ+tVv5jnv+ERj/wCe/wD5D/8Ar0f8IjH/AM9//If/ANeuhoo/sHLv+fX4y/zD61W/mOe/4RGP/nv/AOQ//r0f8IjH/wA9/wDyH/8AXroaKP7By7/n1+Mv8w+tVv5jnv8AhEY/+e//AJD/APr0f8IjH/z3/wDIf/166Gij+wcu/wCfX4y/zD61W/mOe/4RGP8A57/+Q/8A69H/AAiMf/Pf/wAh/wD166Gij+wcu/59fjL/ADD61W/mOe/4Q+L/AJ7/APjn/wBemnwbEf8Alv8A+Q//AK9dHRR/YOXf8+vxf+YfW638xzZ8FxH/AJb/APkP/wCvTG8Dwt/y3x/2z/8Ar109FH9g5b/z6/GX+Y/rlf8AmPJ/G3heLT/kD+ZuTdnbjuR/SvnXx9p0cfncjvX1P8SCAVJ/55f1NfKPxJvNrz89zX5Rm2Dp0MbOnSVopn2mWYmcqSc2fMHxRjSNZjn1r5+uJF85ue9e1fFbUPlm59a+e5r/APetz3r2MDRfIehWrI+gfBEv+rr3/wAEvnZXzp4IuEHl5YV9A+CLqL93+8FfN5tHc6sDPY+qPhn/AMhDSf8ArvH/AOhCvoWvnb4Y3EbahpIDgnz4/wD0IV9E195wT/ulT1X5HyPEX+8R9Aooor9GPkwooooAKKKKACiiigAooooAKKKKACiiigAooooA8/8Aie21V/65f1NfHXxQvNslxz3NfX/xYbai/wDXH+pr4j+LF5tmuee5r8jzSnz5hU9T6nA1OWkj5c+LGofLNz618/yX37xua9b+LOocTc+teAyX/wA55r6HA4f92bVa+p9C+E9d8vZ81ez+E/Fnl7Pn/WvlXQtd8vb82K9D0LxZ5e35/wBa8bH4DnvodWFxXKfo38D/ABH9s17QU3Z3XUI/8fFfZFfnJ+zJ4j+2eMPC6b87r+3H5yLX6N19Hw1Q+r0Jx8zw83q+1qp+QUUUV9ieEFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHmfxgbbGv/AFx/qa+Dfi/ebbi557mvt348aymmhEbGTb7uf95q/PH4weKo5bq6Ax1Nfm2LpOePqO3U9mlU5aaPl74tah/rufWvBjf89a9R+KeqGfzsH1rxHzW9a+ywdBKmcdSs7neWOueXj5v1robHxZ5ePn/WvJVupV6NUi6jOvR61ng4zFHEOJ+mP7HPiT7Z8QfBqbs7tUtB+cq1+t1fhR+xJ4xmj+Mnw7tWk4l17T4sfW4jH9a/deqwlD2CkkZVajqNNhRRRXoGAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfLH7Yev/2TqdtHuxusFb/yJJ/hX5lfEjxh5+oXY3/xHvX2j/wUl8eDw14+0qxMmwyaJHLjPrPOP/Za/LrxV40+2ahcnzM5b1r56WF5sROdup1KdopGZ411L7T5nOa86rb1bUvtG7nNYle3Sjyxsc8ndhRRRWxJ1vh3xZ/ZG359uK9R8P8Ax8OkqB9p28Y+9XgNFZypxluO59M/8NMN/wA/Z/76pf8Ahplv+fxv++6+ZaKz9hDsO7Ppr/hpp/8An8b/AL7o/wCGmn/5/G/77r5loo9hDsF2fTX/AA00/wDz+N/33R/w00//AD+N/wB918y0Uewh2C7Ppr/hpp/+fxv++6P+Gmn/AOfxv++6+ZaKPYQ7Bdn01/w00/8Az+N/33R/w00//P43/fdfMtFHsIdguz6a/wCGmn/5/G/77o/4aaf/AJ/G/wC+6+ZaKPYQ7Bdn01/w00//AD+N/wB90f8ADTT/APP43/fdfMtFHsIdguz6a/4aaf8A5/G/77qlqn7Rr31v5f2tj/wOvnKij2EOwrs9D8R/EV9X3fv2bP8AtVwNxO00zvuJyc9aioraMVHYQZJ70UUVQBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH//2Q=="))
            Dim xe_Shadowitem As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem.Add(New XAttribute(xn_PositionX, "0"))
            xe_Shadowitem.Add(New XAttribute(xn_PositionY, "0"))
            ' Only this first layer sits at offset 0,0; every later layer has a nonzero PositionY.
            xe_Shadowitem.Add(New XAttribute(xn_Blur, "20"))
            xe_Shadowitem.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem.Add(New XAttribute(xn_ShadowColor, "-66359"))
            xe_Shadowitems.Add(xe_Shadowitem)
            Dim xe_Shadowitem_1 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_1.Add(New XAttribute(xn_Inset, "False"))
            ' Example: this second layer is offset 10 on X and -10 on Y with blur 30, ten more
            ' than the first layer's 20.
            xe_Shadowitem_1.Add(New XAttribute(xn_PositionX, "10"))
            xe_Shadowitem_1.Add(New XAttribute(xn_PositionY, "-10"))
            xe_Shadowitem_1.Add(New XAttribute(xn_Blur, "30"))
            xe_Shadowitem_1.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_1.Add(New XAttribute(xn_ShadowColor, "-70523"))
            xe_Shadowitems.Add(xe_Shadowitem_1)
            Dim xe_Shadowitem_2 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_2.Add(New XAttribute(xn_Inset, "False"))
            ' From here X offsets alternate in sign (-20, 20, -20) before ending at 0 and 10,
            ' while PositionY keeps getting more negative.
            xe_Shadowitem_2.Add(New XAttribute(xn_PositionX, "-20"))
            xe_Shadowitem_2.Add(New XAttribute(xn_PositionY, "-20"))
            xe_Shadowitem_2.Add(New XAttribute(xn_Blur, "40"))
            xe_Shadowitem_2.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_2.Add(New XAttribute(xn_ShadowColor, "-20940"))
            xe_Shadowitems.Add(xe_Shadowitem_2)
            Dim xe_Shadowitem_3 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_3.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_3.Add(New XAttribute(xn_PositionX, "20"))
            xe_Shadowitem_3.Add(New XAttribute(xn_PositionY, "-40"))
            xe_Shadowitem_3.Add(New XAttribute(xn_Blur, "50"))
            xe_Shadowitem_3.Add(New XAttribute(xn_Spread, "0"))
            ' Each layer's ShadowColor is different, from "-66359" on the first to "-12248306" on
            ' the last. The values are kept as strings and are not range-checked here.
            xe_Shadowitem_3.Add(New XAttribute(xn_ShadowColor, "-1280500"))
            xe_Shadowitems.Add(xe_Shadowitem_3)
            Dim xe_Shadowitem_4 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_4.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_4.Add(New XAttribute(xn_PositionX, "-20"))
            xe_Shadowitem_4.Add(New XAttribute(xn_PositionY, "-60"))
            xe_Shadowitem_4.Add(New XAttribute(xn_Blur, "60"))
            xe_Shadowitem_4.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_4.Add(New XAttribute(xn_ShadowColor, "-3324410"))
            xe_Shadowitems.Add(xe_Shadowitem_4)
            Dim xe_Shadowitem_5 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_5.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_5.Add(New XAttribute(xn_PositionX, "0"))
            ' This layer and the next hold the most negative Y offsets, -80 and -90, paired with
            ' the largest blurs, 70 and 80.
            xe_Shadowitem_5.Add(New XAttribute(xn_PositionY, "-80"))
            xe_Shadowitem_5.Add(New XAttribute(xn_Blur, "70"))
            xe_Shadowitem_5.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_5.Add(New XAttribute(xn_ShadowColor, "-6867178"))
            xe_Shadowitems.Add(xe_Shadowitem_5)
            Dim xe_Shadowitem_6 As XElement = New XElement(xn_Shadowitem)
            xe_Shadowitem_6.Add(New XAttribute(xn_Inset, "False"))
            xe_Shadowitem_6.Add(New XAttribute(xn_PositionX, "10"))
            xe_Shadowitem_6.Add(New XAttribute(xn_PositionY, "-90"))
            xe_Shadowitem_6.Add(New XAttribute(xn_Blur, "80"))
            xe_Shadowitem_6.Add(New XAttribute(xn_Spread, "0"))
            xe_Shadowitem_6.Add(New XAttribute(xn_ShadowColor, "-12248306"))
            xe_Shadowitems.Add(xe_Shadowitem_6)
            ' As in GlowYellow, the root is attached last, after all seven layers, as the
            ' document's single root element.
            serialized.Add(xe_Shadowitems)

            ' Each read returns a distinct document built from scratch, so callers never share an
            ' instance.
            Return serialized

        End Get
    End Property

#End Region

End Class
