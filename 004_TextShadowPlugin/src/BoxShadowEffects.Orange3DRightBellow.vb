' Builds an XML document that describes one box-shadow preset, rebuilding it on every read of the
' property. A root Shadowitems element carries the preset's title, foreground and background
' colors, an image format tag and the image data as attributes. Five Shadowitem children follow,
' each one shadow layer. Every value is stored as an attribute string, so whatever reads the
' document must parse booleans and numbers back from text.
Imports System.Xml.Linq
Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Each Get creates a new XDocument, so a caller can edit or re-parent the returned tree
    ''' without changing what the next read returns.
    ''' </summary>
    Public ReadOnly Property Orange3DRightBellow As XDocument
        Get
            ' With an empty namespace every XName below is unqualified, so the serialized elements
            ' and attributes carry no namespace declaration or prefix.
            Dim XNS As XNamespace = XNamespace.Get("")
            Dim _Shadowitems As XName = XNS.GetName("Shadowitems")
            Dim _Title As XName = XNS.GetName("Title")
            Dim _ForeColor As XName = XNS.GetName("ForeColor")
            Dim _BackColor As XName = XNS.GetName("BackColor")
            Dim _Mimetype As XName = XNS.GetName("Mimetype")
            Dim _Image As XName = XNS.GetName("Image")
            Dim _Shadowitem As XName = XNS.GetName("Shadowitem")
            Dim _Inset As XName = XNS.GetName("Inset")
            Dim _PositionX As XName = XNS.GetName("PositionX")
            Dim _PositionY As XName = XNS.GetName("PositionY")
            Dim _Blur As XName = XNS.GetName("Blur")
            Dim _Spread As XName = XNS.GetName("Spread")
            Dim _ShadowColor As XName = XNS.GetName("ShadowColor")
            ' The declaration sets version 1.0 and UTF-8 and passes Nothing for standalone, so no
            ' standalone attribute is written when the document is saved.
            Dim X = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' Inside this With block a leading dot means X, so the ".Add(root)" at the end
            ' attaches the finished root to the document.
            With X
                Dim root As XElement
                Dim element As XElement
                root = New XElement(_Shadowitems)
                ' The Title value matches the property name, which lets a reader tie the document
                ' back to this preset.
                root.Add(New XAttribute(_Title, "Orange3DRightBellow"))
                ' Colors are written as "#RRGGBB"-style hex text, here white foreground over black
                ' background.
                root.Add(New XAttribute(_ForeColor, "#FFFFFF"))
                root.Add(New XAttribute(_BackColor, "#000000"))
                ' Mimetype labels the format of the Image attribute that follows; the two are read
                ' as a pair.
                root.Add(New XAttribute(_Mimetype, "jpg"))

                ' The image data is stored inline as one long attribute string and written exactly
                ' as given, with no validation at this point.
                root.Add(New XAttribute(_Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOq+E/gX/haHxU8G+Dftv8AZn/CRa1Z6R9t8rzfs/2idIvM2bl3bd+du4ZxjI61+lX/AA4x/wCq2f8Alqf/AHbXwB+yd/ydN8G/+xz0b/0uhr+lOgD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/n1/bT/YZ1j9kPXNMii14+M9Du7NLiXVI9P+x/ZpWkkQRvH5snykICH3clsEDjd8w1+8H7cVlb6hrTW93BFc28mhhXimQOjAyTZBB4Ir8H6+byvNZY7FYvCzjb2Mkr909vmrHv5jlscHhsNiYyv7WN7dmt/vuFFFFfSHgBRRRQB6r+yd/wAnTfBv/sc9G/8AS6Gv6U6/ms/ZO/5Om+Df/Y56N/6XQ1/SnQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHx7+2t/yMa/9gVf/Rk1fgzX7zftrf8AIxr/ANgVf/Rk1fgzX59w7/yNs0/xx/KR9xnv/Isy7/DL80FFFFfoJ8OFFFFAHqv7J3/J03wb/wCxz0b/ANLoa/pTr+az9k7/AJOm+Df/AGOejf8ApdDX9KdABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfHv7a3/Ixr/2BV/8ARk1fgzX7zftrf8jGv/YFX/0ZNX4M1+fcO/8AI2zT/HH8pH3Ge/8AIsy7/DL80FFFFfoJ8OFFFFAHqv7J3/J03wb/AOxz0b/0uhr+lOv5rP2Tv+Tpvg3/ANjno3/pdDX9KdABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfHv7a3/Ixr/wBgVf8A0ZNX4M1+837a3/Ixr/2BV/8ARk1fgzX59w7/AMjbNP8AHH8pH3Ge/wDIsy7/AAy/NBRRRX6CfDhRRRQAV9U/Bn9tqfwd4XGkeLbS81qW22ra3tuVaRo8H5ZNzDJHGG6kdeRk/K1FePmeU4POKKo4yHMlqujXoz1MvzPFZXVdXCzs3o+z9Ufc/wDw8A8L/wDQA1j/AL5i/wDjlH/DwDwv/wBADWP++Yv/AI5XwxRXy3+omR/8+3/4Ez6T/XPOP51/4Cj7n/4eAeF/+gBrH/fMX/xyj/h4B4X/AOgBrH/fMX/xyvhiij/UTI/+fb/8CYf655x/Ov8AwFH3P/w8A8L/APQA1j/vmL/45R/w8A8L/wDQA1j/AL5i/wDjlfDFFH+omR/8+3/4Ew/1zzj+df8AgKPuf/h4B4X/AOgBrH/fMX/xyj/h4B4X/wCgBrH/AHzF/wDHK+GKKP8AUTI/+fb/APAmH+uecfzr/wABR9z/APDwDwv/ANADWP8AvmL/AOOUf8PAPC//AEANY/75i/8AjlfDFFH+omR/8+3/AOBMP9c84/nX/gKPuf8A4eAeF/8AoAax/wB8xf8Axyj/AIeAeF/+gBrH/fMX/wAcr4Yoo/1EyP8A59v/AMCYf655x/Ov/AUfc/8Aw8A8L/8AQA1j/vmL/wCOUf8ADwDwv/0ANY/75i/+OV8MUUf6iZH/AM+3/wCBMP8AXPOP51/4Cj7n/wCHgHhf/oAax/3zF/8AHKP+HgHhf/oAax/3zF/8cr4Yoo/1EyP/AJ9v/wACYf655x/Ov/AUfb+pft6eFdSsZ7ZtB1lRKhTcEh4yOv8ArK+IKKK+iynI8FkqmsHFrnte7vte35nhZnnGLzdweLkny3tpbe3+QUUUV754gUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB//Z"))

                ' Each With root block repeats one pattern: it assigns a new XElement to the
                ' shared element variable and adds it to root. Reassigning the variable does not
                ' detach the element already added, and block order fixes child order.
                With root
                    ' Across the five layers PositionX and PositionY step 1,1 then 2,2 up to 5,5,
                    ' each with zero blur, zero spread and the same color. Together they form a
                    ' hard-edged stepped shadow five units deep along both axes.
                    element = New XElement(_Shadowitem)
                    ' Inset is the text "False" rather than a Boolean, matching how every other
                    ' value here is stored as a string.
                    element.Add(New XAttribute(_Inset, "False"))
                    element.Add(New XAttribute(_PositionX, "1"))
                    element.Add(New XAttribute(_PositionY, "1"))
                    element.Add(New XAttribute(_Blur, "0"))
                    element.Add(New XAttribute(_Spread, "0"))
                    ' ShadowColor is a signed integer written in decimal, unlike the hex strings
                    ' used for ForeColor and BackColor, and it is identical in all five layers.
                    element.Add(New XAttribute(_ShadowColor, "-1291878400"))
                    .Add(element)
                End With

                With root
                    element = New XElement(_Shadowitem)
                    element.Add(New XAttribute(_Inset, "False"))
                    element.Add(New XAttribute(_PositionX, "2"))
                    element.Add(New XAttribute(_PositionY, "2"))
                    element.Add(New XAttribute(_Blur, "0"))
                    element.Add(New XAttribute(_Spread, "0"))
                    element.Add(New XAttribute(_ShadowColor, "-1291878400"))
                    .Add(element)
                End With

                With root
                    element = New XElement(_Shadowitem)
                    element.Add(New XAttribute(_Inset, "False"))
                    element.Add(New XAttribute(_PositionX, "3"))
                    element.Add(New XAttribute(_PositionY, "3"))
                    element.Add(New XAttribute(_Blur, "0"))
                    element.Add(New XAttribute(_Spread, "0"))
                    element.Add(New XAttribute(_ShadowColor, "-1291878400"))
                    .Add(element)
                End With

                With root
                    element = New XElement(_Shadowitem)
                    element.Add(New XAttribute(_Inset, "False"))
                    element.Add(New XAttribute(_PositionX, "4"))
                    element.Add(New XAttribute(_PositionY, "4"))
                    element.Add(New XAttribute(_Blur, "0"))
                    element.Add(New XAttribute(_Spread, "0"))
                    element.Add(New XAttribute(_ShadowColor, "-1291878400"))
                    .Add(element)
                End With

                With root
                    element = New XElement(_Shadowitem)
                    element.Add(New XAttribute(_Inset, "False"))
                    element.Add(New XAttribute(_PositionX, "5"))
                    element.Add(New XAttribute(_PositionY, "5"))
                    element.Add(New XAttribute(_Blur, "0"))
                    element.Add(New XAttribute(_Spread, "0"))
                    element.Add(New XAttribute(_ShadowColor, "-1291878400"))
                    .Add(element)
                End With

                ' Root is added to the document only after all five children are attached, so the
                ' document ends with exactly one root element holding the complete preset.
                .Add(root)

            End With

            ' X is the newly built document, returned to the caller who now holds the only
            ' reference to it.
            Return X
        End Get
    End Property

End Class
