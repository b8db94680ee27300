' Builds the XML description of one named shadow preset and returns it as a new document each time
' the property is read. The getter first creates the element and attribute names. It then builds a
' root element carrying the preset's title, two colours and an embedded preview picture, and
' appends eleven shadow layers to it in a fixed order. Finally it attaches the root to a document
' with an XML declaration. Nothing is cached or shared between reads, so every call repeats the
' whole construction and hands the caller an independent document.
Partial Public Class BoxShadowEffects
    Public ReadOnly Property DropShadowLeftBellow As XDocument
        Get
            Dim ns = XNamespace.Get("")
            ' Each XName is created once here and reused for every element and attribute below, so
            ' a renamed tag or attribute only needs changing in this block.
            Dim Shadowitems As XName = ns.GetName("Shadowitems")
            Dim Title As XName = ns.GetName("Title")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim Mimetype As XName = ns.GetName("Mimetype")
            Dim Image As XName = ns.GetName("Image")
            Dim Shadowitem As XName = ns.GetName("Shadowitem")
            Dim Inset As XName = ns.GetName("Inset")
            Dim PositionX As XName = ns.GetName("PositionX")
            Dim PositionY As XName = ns.GetName("PositionY")
            Dim Blur As XName = ns.GetName("Blur")
            Dim Spread As XName = ns.GetName("Spread")
            Dim ShadowColor As XName = ns.GetName("ShadowColor")

            ' Passing Nothing for standalone leaves that attribute out of the declaration; the
            ' declaration itself only appears when the document is saved, not in its ToString
            ' output.
            Dim BoxShadows As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' Every preset setting is stored as an attribute on this root element rather than as a
            ' child element, and the shadow layers are its only children.
            Dim root = New XElement(Shadowitems)
            ' The Title text matches the property name, so renaming the property does not change
            ' what a reader of the XML sees.
            root.Add(New XAttribute(Title, "DropShadowLeftBellow"))
            ' The root colours are written as hex strings, while each layer's ShadowColor below is
            ' a signed decimal integer written as text, so code reading this document must handle
            ' both forms.
            root.Add(New XAttribute(ForeColor, "#FFFFFF"))
            root.Add(New XAttribute(BackColor, "#FFA07A"))
            root.Add(New XAttribute(Mimetype, "jpg"))
            ' The picture is stored verbatim as attribute text, and Mimetype above names its
            ' format; replacing the picture with one in a different format means changing both
            ' attributes together.
            root.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD6Vooor8iP6ICiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKyPFniiw8GeHb7WNSmSG1tYmkYu23cQCQoPqelNJt2Qm1FXZdvNYstLvNGhvZHjXVNVs9JiMaBm825nSFDgkZAL7jz0U4yeK9p/4Z/wD+o9/5J/8A2yvzt8M/tgaT8aPip8LfDVh4fvNNmfxpo05nuJkZdqXkZxgd8kV+uNfW5bltKpCX1iGt+7/Rn55nWd16NWKwVS0bdlv80eQf8M//APUe/wDJP/7ZR/wz/wD9R7/yT/8Atlev0V7H9k4L/n3+L/zPnf8AWHM/+fv/AJLH/I8g/wCGf/8AqPf+Sf8A9so/4Z//AOo9/wCSf/2yvX6KP7JwX/Pv8X/mH+sOZ/8AP3/yWP8AkeQf8M//APUe/wDJP/7ZR/wz/wD9R7/yT/8Atlev0Uf2Tgv+ff4v/MP9Ycz/AOfv/ksf8jyD/hn/AP6j3/kn/wDbKP8Ahn//AKj3/kn/APbK9foo/snBf8+/xf8AmH+sOZ/8/f8AyWP+R5B/wz//ANR7/wAk/wD7ZR/wz/8A9R7/AMk//tlev0Uf2Tgv+ff4v/MP9Ycz/wCfv/ksf8jyD/hn/wD6j3/kn/8AbKP+Gf8A/qPf+Sf/ANsr1+ij+ycF/wA+/wAX/mH+sOZ/8/f/ACWP+R5B/wAM/wD/AFHv/JP/AO2Uf8M//wDUe/8AJP8A+2V6/RR/ZOC/59/i/wDMP9Ycz/5+/wDksf8AI8g/4Z//AOo9/wCSf/2yj/hn/wD6j3/kn/8AbK9foo/snBf8+/xf+Yf6w5n/AM/f/JY/5HzL488H/wDCE6vDY/a/tvmQLN5nleXjLMMYyf7v61zdej/Hf/kbrP8A68U/9GSV5xXw2Npxo4idOCskz9TyytUxGDp1arvJrUKKKK4j0wrxD9sz/k3/AMQfWP8A9Cr2+vEP2zP+Tf8AxB9Y/wD0KujD/wAaHqjjxn+7VPRnwv8Aso/8nNfCn/sadL/9K4q/oVr+er9lH/k5r4U/9jTpf/pXFX9CtfoeD+0fjWYfY+YUUUV6R5AUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAeEfHf/kbrP8A68U/9GSV5xXo/wAd/wDkbrP/AK8U/wDRklecV+Z5l/vdT1P2/Jv+RfR9Aooorzj2QrxD9sz/AJN/8QfWP/0Kvb68Q/bM/wCTf/EH1j/9Crow/wDGh6o48Z/u1T0Z8L/so/8AJzXwp/7GnS//AErir+hWv56v2Uf+TmvhT/2NOl/+lcVf0K1+h4P7R+NZh9j5hRRRXpHkBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB4R8d/+Rus/+vFP/RklecV6P8d/+Rus/wDrxT/0ZJXnFfmeZf73U9T9vyb/AJF9H0CiiivOPZCvEP2zP+Tf/EH1j/8AQq9vrxD9sz/k3/xB9Y//AEKujD/xoeqOPGf7tU9GfC/7KP8Ayc18Kf8AsadL/wDSuKv6Fa/nq/ZR/wCTmvhT/wBjTpf/AKVxV/QrX6Hg/tH41mH2PmFFFFekeQFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHhHx3/wCRus/+vFP/AEZJXnFej/Hf/kbrP/rxT/0ZJXnFfmeZf73U9T9vyb/kX0fQKKKK849kK8Q/bM/5N/8AEH1j/wDQq9vrD8aeC9J+IHh640TW7c3WnXGPMjDFc4ORzWtKShUjJ9Gc+IpurSlTju00fjlBO9vJvThsYqx/a1x/eFfpj/wxj8Kf+gA3/f8Aaj/hjH4U/wDQAb/v+1e88woS1aZ8gsnxcdFJfe/8j8zv7WuP7wo/ta4/vCv0x/4Yx+FP/QAb/v8AtR/wxj8Kf+gA3/f9qn69h/5WV/ZGM/nX3v8AyPzO/ta4/vCj+1rj+8K/TH/hjH4U/wDQAb/v+1H/AAxj8Kf+gA3/AH/aj69h/wCVh/ZGM/nX3v8AyPzO/ta4/vCj+1rj+8K/TH/hjH4U/wDQAb/v+1H/AAxj8Kf+gA3/AH/aj69h/wCVh/ZGM/nX3v8AyPzO/ta4/vCj+1rj+8K/TH/hjH4U/wDQAb/v+1H/AAxj8Kf+gA3/AH/aj69h/wCVh/ZGM/nX3v8AyPzO/ta4/vCj+1rj+8K/TH/hjH4U/wDQAb/v+1H/AAxj8Kf+gA3/AH/aj69h/wCVh/ZGM/nX3v8AyPzO/ta4/vCj+1rj+8K/TH/hjH4U/wDQAb/v+1H/AAxj8Kf+gA3/AH/aj69h/wCVh/ZGM/nX3v8AyPzO/ta4/vCj+1rj+8K/TH/hjH4U/wDQAb/v+1H/AAxj8Kf+gA3/AH/aj69h/wCVh/ZGM/nX3v8AyPzO/ta4/vCvqP8AY/8AgX4a+NOg6/qHiQ3ry2N0kESWs/lqVZMknjJOfevo7/hjH4U/9ABv+/7V614X8J6T4N0mHTtHsYbG1iUKFiQAtgYBYgcn3Nc+IxlOUOWkrM7cHldanV5q7TXYj8G+EdN8BeGbDQNIiaHTrJCkSMctyxYknuSSST3Jraoorxm76s+nSUVZBRRRQMKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA//2Q=="))

            ' The same variable is pointed at a fresh element for each layer, so adding the next
            ' layer never alters one already attached to root.
            Dim inner = New XElement(Shadowitem)
            ' All values, including this Boolean-looking "False", are written as strings, and any
            ' reader has to parse them back itself.
            inner.Add(New XAttribute(Inset, "False"))
            ' The first layer has zero offset and a blur of 1; the offsets then grow layer by
            ' layer.
            inner.Add(New XAttribute(PositionX, "0"))
            inner.Add(New XAttribute(PositionY, "0"))
            inner.Add(New XAttribute(Blur, "1"))
            inner.Add(New XAttribute(Spread, "0"))
            inner.Add(New XAttribute(ShadowColor, "-10739968"))
            root.Add(inner)

            ' Across all layers PositionX is always the negative of PositionY, for example -1 and
            ' 1 here, -8 and 8 in the sixth layer and -15 and 15 in the last two.
            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-1"))
            inner.Add(New XAttribute(PositionY, "1"))
            inner.Add(New XAttribute(Blur, "0"))
            inner.Add(New XAttribute(Spread, "0"))
            inner.Add(New XAttribute(ShadowColor, "-11396352"))
            root.Add(inner)

            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-2"))
            inner.Add(New XAttribute(PositionY, "2"))
            inner.Add(New XAttribute(Blur, "2"))
            inner.Add(New XAttribute(Spread, "0"))
            inner.Add(New XAttribute(ShadowColor, "-12118016"))
            root.Add(inner)

            ' From this layer on, some layers get a negative Spread (-2 here, then -3, -6, -7 and
            ' -8), while the sixth and seventh layers go back to 0.
            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-4"))
            inner.Add(New XAttribute(PositionY, "4"))
            inner.Add(New XAttribute(Blur, "2"))
            inner.Add(New XAttribute(Spread, "-2"))
            ' The ShadowColor values fall with every layer, from -10739968 in the first layer down
            ' to -15071232 in the tenth, so reordering layers breaks that sequence.
            inner.Add(New XAttribute(ShadowColor, "-12774400"))
            root.Add(inner)

            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-6"))
            inner.Add(New XAttribute(PositionY, "6"))
            inner.Add(New XAttribute(Blur, "3"))
            inner.Add(New XAttribute(Spread, "-3"))
            inner.Add(New XAttribute(ShadowColor, "-13430528"))
            root.Add(inner)

            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-8"))
            inner.Add(New XAttribute(PositionY, "8"))
            inner.Add(New XAttribute(Blur, "2"))
            inner.Add(New XAttribute(Spread, "0"))
            inner.Add(New XAttribute(ShadowColor, "-13758720"))
            root.Add(inner)

            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-10"))
            inner.Add(New XAttribute(PositionY, "10"))
            inner.Add(New XAttribute(Blur, "3"))
            inner.Add(New XAttribute(Spread, "0"))
            inner.Add(New XAttribute(ShadowColor, "-14086656"))
            root.Add(inner)

            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-12"))
            inner.Add(New XAttribute(PositionY, "12"))
            inner.Add(New XAttribute(Blur, "2"))
            inner.Add(New XAttribute(Spread, "-6"))
            inner.Add(New XAttribute(ShadowColor, "-14414848"))
            root.Add(inner)

            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-14"))
            inner.Add(New XAttribute(PositionY, "14"))
            inner.Add(New XAttribute(Blur, "2"))
            inner.Add(New XAttribute(Spread, "-7"))
            inner.Add(New XAttribute(ShadowColor, "-14743040"))
            root.Add(inner)

            ' This tenth layer and the eleventh share the same offsets and spread (-15, 15, -8),
            ' so the largest offset is used twice.
            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-15"))
            inner.Add(New XAttribute(PositionY, "15"))
            inner.Add(New XAttribute(Blur, "2"))
            inner.Add(New XAttribute(Spread, "-8"))
            inner.Add(New XAttribute(ShadowColor, "-15071232"))
            root.Add(inner)

            ' The last layer repeats the previous position but has zero blur and a positive
            ' ShadowColor, unlike every earlier layer; the XML keeps layers in the order they were
            ' added.
            inner = New XElement(Shadowitem)
            inner.Add(New XAttribute(Inset, "False"))
            inner.Add(New XAttribute(PositionX, "-15"))
            inner.Add(New XAttribute(PositionY, "15"))
            inner.Add(New XAttribute(Blur, "0"))
            inner.Add(New XAttribute(Spread, "-8"))
            inner.Add(New XAttribute(ShadowColor, "1076237581"))
            root.Add(inner)

            ' An XDocument accepts only one root element, so adding a second element at this level
            ' would throw.
            BoxShadows.Add(root)

            ' Because a new document is built on every read, callers may edit the result freely
            ' without affecting what later reads return, but each read rebuilds all eleven layers
            ' and the embedded picture text.
            Return BoxShadows
        End Get
    End Property
End Class
