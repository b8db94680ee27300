' Builds shadow presets as new XML documents, one per read-only property. Each document has a
' Shadowitems root that carries display attributes and an embedded image string, followed by
' Shadowitem children that each describe one shadow layer by inset flag, X and Y offset, blur,
' spread and colour. Both getters follow the same sequence: resolve the names, create the document
' with its declaration, add the root attributes, append the layers in order, then attach the root.
' Neither getter reads or writes any field, so each read yields an independent tree. Every value
' is written as a string, so readers must parse numbers and booleans themselves.
Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' Describes five layers that step diagonally by one pixel per layer. Layer n has PositionX n
    ''' and PositionY -n for n from 1 to 5, so the third sits at (3, -3) and the fifth at (5, -5).
    ''' Every layer has zero blur and zero spread and is not inset, so the layers are hard-edged
    ''' copies at growing offsets.
    ''' </summary>
    Public ReadOnly Property Grey3DRightAbove As XDocument
        Get
            Dim mynamespace As XNamespace = XNamespace.Get("")
            ' Names are resolved once per call and reused for every element and attribute below. A
            ' reader must use the same spelling and namespace, because XName equality compares
            ' both.
            Dim mainelement As XName = mynamespace.GetName("Shadowitems")
            Dim subelement As XName = mynamespace.GetName("Shadowitem")

            ' Root attribute names: ForeColor and BackColor receive hex colour strings, and
            ' Mimetype travels with Image.
            Dim title As XName = mynamespace.GetName("Title")
            Dim forecolor As XName = mynamespace.GetName("ForeColor")
            Dim backcolor As XName = mynamespace.GetName("BackColor")
            Dim mime As XName = mynamespace.GetName("Mimetype")
            Dim image As XName = mynamespace.GetName("Image")
            ' Per-layer attribute names, shared by every Shadowitem child of this document.
            Dim inset As XName = mynamespace.GetName("Inset")
            Dim px As XName = mynamespace.GetName("PositionX")
            Dim py As XName = mynamespace.GetName("PositionY")
            Dim blurname As XName = mynamespace.GetName("Blur")
            Dim spread As XName = mynamespace.GetName("Spread")
            Dim shadowcolor As XName = mynamespace.GetName("ShadowColor")

            ' The declaration sets version 1.0 and UTF-8 encoding and leaves standalone unset. It
            ' is emitted when the document is saved, while XDocument.ToString omits it.
            Dim myxdoc As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' The root is built detached and attached only at the end, so all attributes and
            ' children are in place before the document receives it.
            Dim rootelement As XElement = New XElement(mainelement)
            ' Adding a second attribute with a name already present on the same element throws, so
            ' each name may appear at most once on the root.
            rootelement.Add(New XAttribute(title, "Grey3DRightAbove"))
            rootelement.Add(New XAttribute(forecolor, "#FFFFFF"))
            rootelement.Add(New XAttribute(backcolor, "#000000"))

            ' Mimetype holds the bare string jpg and sits beside Image so a reader can pair the
            ' two.
            rootelement.Add(New XAttribute(mime, "jpg"))
            ' The image text goes into the attribute verbatim, with no validation here; the XML
            ' writer escapes any characters that need it when the document is serialised.
            rootelement.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiirmnaLqOseZ9gsLq98vG/wCzwtJtznGcA4zg/lQBTorZ/wCEL8Q/9AHU/wDwDk/+Jo/4QvxD/wBAHU//AADk/wDiaAMaitn/AIQvxD/0AdT/APAOT/4mj/hC/EP/AEAdT/8AAOT/AOJoAxqK2f8AhC/EP/QB1P8A8A5P/iaP+EL8Q/8AQB1P/wAA5P8A4mgDGorZ/wCEL8Q/9AHU/wDwDk/+Jo/4QvxD/wBAHU//AADk/wDiaAMaitn/AIQvxD/0AdT/APAOT/4mj/hC/EP/AEAdT/8AAOT/AOJoAxqK2f8AhC/EP/QB1P8A8A5P/iaP+EL8Q/8AQB1P/wAA5P8A4mgDGorZ/wCEL8Q/9AHU/wDwDk/+Jo/4QvxD/wBAHU//AADk/wDiaAMaitn/AIQvxD/0AdT/APAOT/4mj/hC/EP/AEAdT/8AAOT/AOJoAxqK2f8AhC/EP/QB1P8A8A5P/iaxqACiiigAooooA6r4T+Bf+FofFTwb4N+2/wBmf8JFrVnpH23yvN+z/aJ0i8zZuXdt3527hnGMjrX69eFf+CS9n4R0eLT7L4kjYvzPI3h8bpGPVm/0nr/9YV+WH7J3/J03wb/7HPRv/S6Gv6U6APhL/h17/wBVKX/wnx/8k0f8Ovf+qlL/AOE+P/kmvu2igD4S/wCHXv8A1Upf/CfH/wAk0f8ADr3/AKqUv/hPj/5Jr7tooA+Ev+HXv/VSl/8ACfH/AMk0f8Ovf+qlL/4T4/8Akmvu2igD4S/4de/9VKX/AMJ8f/JNH/Dr3/qpS/8AhPj/AOSa+7aKAPhL/h17/wBVKX/wnx/8k0f8Ovf+qlL/AOE+P/kmvu2igD4S/wCHXv8A1Upf/CfH/wAk0f8ADr3/AKqUv/hPj/5Jr7tooA+Ev+HXv/VSl/8ACfH/AMk0f8Ovf+qlL/4T4/8Akmvu2igD4S/4de/9VKX/AMJ8f/JNH/Dr3/qpS/8AhPj/AOSa+7aKAPx+/aW+A3/DPPjiy8Of22Nf+1abHqH2r7H9m27pZY9m3e+ceVnOf4unHP5sV+v/APwUq/5Llon/AGLdv/6VXNfkBQAUUUUAFFFFAHqv7J3/ACdN8G/+xz0b/wBLoa/pTr+az9k7/k6b4N/9jno3/pdDX9KdABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfmt/wUq/5Llon/Yt2/8A6VXNfkBX6/8A/BSr/kuWif8AYt2//pVc1+QFABRRRQAUUUUAeq/snf8AJ03wb/7HPRv/AEuhr+lOv5rP2Tv+Tpvg3/2Oejf+l0Nf0p0AFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB+a3/BSr/kuWif9i3b/wDpVc1+QFfr/wD8FKv+S5aJ/wBi3b/+lVzX5AUAFFFFABRRRQB6r+yd/wAnTfBv/sc9G/8AS6Gv6U6/ms/ZO/5Om+Df/Y56N/6XQ1/SnQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH5rf8FKv+S5aJ/2Ldv/AOlVzX5AV+pf/BXD4k23gf41aFCiC51SbwxA0MLfdUfa7ob39sg8dTjHHJH5aUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH//Z"))
            ' Children keep the order in which they are added, so a reader iterating Shadowitem
            ' elements meets the one-pixel layer first and the five-pixel layer last.
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "1"), New XAttribute(py, "-1"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-1723052980")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "2"), New XAttribute(py, "-2"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-1303622580")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "3"), New XAttribute(py, "-3"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-867020206")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "4"), New XAttribute(py, "-4"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-431207348")))
            ' Last of the five layers at (5, -5). Each step carries its own ShadowColor, stored as
            ' a signed decimal integer in string form.
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "5"), New XAttribute(py, "-5"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-11776948")))

            ' A document accepts only one root element, so adding another element to myxdoc after
            ' this point would throw.
            myxdoc.Add(rootelement)
            ' A fresh document is created on every read, so callers may edit the result without
            ' affecting later reads.
            Return myxdoc
        End Get
    End Property
    ''' <summary>
    ''' Describes sixteen layers arranged in eight pairs. For k from 0 to 7 the pair is (-k, k+1)
    ''' then (-(k+1), k), so k = 2 gives (-2, 3) followed by (-3, 2). Within each pair the first
    ''' layer uses one ShadowColor and the second uses the other, giving two interleaved diagonal
    ''' lines that end at (-7, 8) and (-8, 7). As in the other preset, blur and spread are zero and
    ''' no layer is inset.
    ''' </summary>
    Public ReadOnly Property Light3DLeftBellow As XDocument
        Get
            ' The name setup repeats the other getter exactly, so renaming a name in only one
            ' getter would give the two presets different shapes.
            Dim mynamespace As XNamespace = XNamespace.Get("")
            Dim mainelement As XName = mynamespace.GetName("Shadowitems")
            Dim subelement As XName = mynamespace.GetName("Shadowitem")

            Dim title As XName = mynamespace.GetName("Title")
            Dim forecolor As XName = mynamespace.GetName("ForeColor")
            Dim backcolor As XName = mynamespace.GetName("BackColor")
            Dim mime As XName = mynamespace.GetName("Mimetype")
            Dim image As XName = mynamespace.GetName("Image")
            Dim inset As XName = mynamespace.GetName("Inset")
            Dim px As XName = mynamespace.GetName("PositionX")
            Dim py As XName = mynamespace.GetName("PositionY")
            Dim blurname As XName = mynamespace.GetName("Blur")
            Dim spread As XName = mynamespace.GetName("Spread")
            Dim shadowcolor As XName = mynamespace.GetName("ShadowColor")

            Dim myxdoc As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim rootelement As XElement = New XElement(mainelement)
            ' The Title string is spelled exactly like the property name.
            rootelement.Add(New XAttribute(title, "Light3DLeftBellow"))
            rootelement.Add(New XAttribute(forecolor, "#FFFFFF"))
            rootelement.Add(New XAttribute(backcolor, "#000000"))

            rootelement.Add(New XAttribute(mime, "jpg"))
            ' Same Mimetype and Image pairing as the other preset, but with its own image string.
            rootelement.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKK6v4S+E7Tx58VvBnhnUJJobDWtastNuJLZgsqxzTpGxQsCAwDHBIIz2NAHq37I/7G/if9q7xO8Frd/wDCN+FbaUQXniKe2M6LMwG2GKPcnmyfMrMNwCKckgsiv9p/8OMf+q2f+Wp/9219nfCvwXonw7tPDfhvw3psOkaJp0kUNtZ24O1F3gkknJZiSWZmJZmYsSSSa+hqbViU7n5V/wDDjH/qtn/lqf8A3bR/w4x/6rZ/5an/AN21+qlFIo/Kv/hxj/1Wz/y1P/u2j/hxj/1Wz/y1P/u2v1UooA/Kv/hxj/1Wz/y1P/u2j/hxj/1Wz/y1P/u2v1UooA/Kv/hxj/1Wz/y1P/u2j/hxj/1Wz/y1P/u2v1UooA/Kv/hxj/1Wz/y1P/u2j/hxj/1Wz/y1P/u2v1UooA/Kv/hxj/1Wz/y1P/u2j/hxj/1Wz/y1P/u2v1UooA/Kv/hxj/1Wz/y1P/u2j/hxj/1Wz/y1P/u2v1UooA/Kv/hxj/1Wz/y1P/u2j/hxj/1Wz/y1P/u2v1UooA/nW/bW/ZS/4Y9+KmleDf8AhKf+Et+3aNFq/wBt/s/7Fs3zzxeXs82TOPIzu3D72McZPgFff/8AwWr/AOTpvC3/AGJlr/6XX1fAFABRRRQAV6L+zd/ycR8Lf+xq0v8A9K4q86r0X9m7/k4j4W/9jVpf/pXFQB++/h//AJD2m/8AXzH/AOhivbK8T8P/APIe03/r5j/9DFe2VUiI7BRRRUlhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB+K3/Bav/k6bwt/2Jlr/AOl19XwBX3//AMFq/wDk6bwt/wBiZa/+l19XwBQAUUUUAFei/s3f8nEfC3/satL/APSuKvOq9F/Zu/5OI+Fv/Y1aX/6VxUAfvv4f/wCQ9pv/AF8x/wDoYr2yvE/D/wDyHtN/6+Y//QxXtlVIiOwUUUVJYUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfit/wWr/5Om8Lf9iZa/wDpdfV8AV9//wDBav8A5Om8Lf8AYmWv/pdfV8AUAFFFFABXov7N3/JxHwt/7GrS/wD0rirzqvRf2bv+TiPhb/2NWl/+lcVAH77+H/8AkPab/wBfMf8A6GK9srxPw/8A8h7Tf+vmP/0MV7ZVSIjsFFFFSWFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH4rf8Fq/+TpvC3/YmWv8A6XX1fAFff/8AwWr/AOTpvC3/AGJlr/6XX1fAFABRRRQAV3vwA1K00b48fDfUNQuobGwtPEumz3F1cyCOKGNbqNmd2YgKoAJJPAArgqKAP2u+JXxKk8VTNp+ns0WjxtyeQ1wwPDMOy+i/iecBeBr8j6K29pboc7o36n64UV+R9FP2nkL2PmfrhRX5H0Ue08g9j5n64UV+R9FHtPIPY+Z+uFFfkfRR7TyD2PmfrhRX5H0Ue08g9j5n64UV+R9FHtPIPY+Z+uFFfkfRR7TyD2PmfrhXC/F74vaL8HfDLanqbefeTbksdOjYCW6kA6D+6oyNz4woI6kqp/Mmil7TyBUe7Oi8f+P9a+Jnia513Xbn7RdzfKkagiKCME7Y41z8qjJ46kkkkkknnaKKxOnYKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/Z"))
            ' First layer of the k = 0 pair at X 0, Y 1, using the colour shared by every
            ' first-of-pair layer.
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "0"), New XAttribute(py, "1"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-8352365")))
            ' Second layer of the k = 0 pair at (-1, 0), using the alternate colour that every
            ' second-of-pair layer repeats.
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-1"), New XAttribute(py, "0"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-3288363")))
            ' Start of the k = 1 pair: X drops by one and Y rises by one compared with the k = 0
            ' first layer.
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-1"), New XAttribute(py, "2"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-8352365")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-2"), New XAttribute(py, "1"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-3288363")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-2"), New XAttribute(py, "3"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-8352365")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-3"), New XAttribute(py, "2"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-3288363")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-3"), New XAttribute(py, "4"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-8352365")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-4"), New XAttribute(py, "3"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-3288363")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-4"), New XAttribute(py, "5"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-8352365")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-5"), New XAttribute(py, "4"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-3288363")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-5"), New XAttribute(py, "6"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-8352365")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-6"), New XAttribute(py, "5"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-3288363")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-6"), New XAttribute(py, "7"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-8352365")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-7"), New XAttribute(py, "6"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-3288363")))
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-7"), New XAttribute(py, "8"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-8352365")))
            ' Closes the k = 7 pair at (-8, 7). Adding a pair means continuing both coordinate
            ' sequences and the colour alternation, or one of the two lines breaks.
            rootelement.Add(New XElement(subelement, New XAttribute(inset, "False"), New XAttribute(px, "-8"), New XAttribute(py, "7"), New XAttribute(blurname, "0"), New XAttribute(spread, "0"), New XAttribute(shadowcolor, "-3288363")))

            ' The root is attached only after all sixteen layers, so the document never holds a
            ' partly filled preset.
            myxdoc.Add(rootelement)
            ' Returns a new, independent document on each read, just as the other getter does.
            Return myxdoc
        End Get
    End Property

End Class
