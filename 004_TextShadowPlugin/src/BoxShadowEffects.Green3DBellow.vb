' Builds, on each read, an XDocument describing a layered box-shadow preset. The root Shadowitems
' element carries attributes for the title, the fore and back colours, a Base64 image and its
' format, and it holds twenty-six Shadowitem children. Each child stores Inset, X and Y offsets,
' blur, spread and shadow colour as string attributes. Children 1 to 25 step the offset one unit
' along both axes, with no blur and one shared colour. Child 26 sits at offset 26 with a blur of 6
' and another colour. Nothing is cached, so callers may modify the returned document without
' affecting later reads.
Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' The getter takes no input and rebuilds the whole tree from literals each time it runs, so
    ''' every call yields equal content in a new object. Every value is written as text, so a
    ''' consumer must parse the strings "False", the offsets and the colours back into typed values
    ''' itself.
    ''' </summary>
    Public ReadOnly Property Green3DBellow As XDocument
        Get
            ' An empty namespace makes every XName below an unqualified local name, so the
            ' serialized XML carries no xmlns declarations. It also means lookups by plain
            ' strings, such as Element("Shadowitem"), match these nodes.
            Dim ns As XNamespace = ""
            ' Each name is created once and reused for every element and attribute, so a spelling
            ' change here renames that attribute in all twenty-six layers at once.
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

            ' The declaration records version 1.0 and utf-8 with standalone left unset. The
            ' document starts with no root element, and one is attached only at the end, once the
            ' tree is complete.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)

            ' This is the root element. The preset-level attributes go on it, and each shadow
            ' layer becomes one of its children in the order the layers are added.
            Dim xs As New XElement(Shadowitems)

            ' Title repeats the property's own name, so the preset can be identified from the XML
            ' alone once it is detached from this class.
            xs.Add(New XAttribute(Title, "Green3DBellow"))
            ' Fore and back colours are hex RGB strings. ShadowColor below is instead an integer
            ' in text form, so the two kinds of colour need different parsing.
            xs.Add(New XAttribute(ForeColor, "#FFFFFF"))
            xs.Add(New XAttribute(BackColor, "#FDF5E6"))
            ' Mimetype names the format of the Image payload that follows, so the two must be
            ' changed together if the image is replaced.
            xs.Add(New XAttribute(Mimetype, "jpg"))
            ' The image is stored as one Base64 string inside an attribute and written verbatim.
            ' Replacing it only needs a new Base64 payload in the format named by Mimetype.
            xs.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9O6KKK8c7QooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigBUXe6r0ycVb/ALP/AOmn/jtVof8AXR/7w/nWrXVRhGSd0ZTk47FP+z/+mn/jtH9n/wDTT/x2rlFdHsYdjLnkU/7P/wCmn/jtH9n/APTT/wAdq5RR7GHYOeRT/s//AKaf+O0f2f8A9NP/AB2rlFHsYdg55FP+z/8App/47R/Z/wD00/8AHauUUexh2DnkU/7P/wCmn/jtH9n/APTT/wAdq5RR7GHYOeRT/s//AKaf+O0f2f8A9NP/AB2rlFHsYdg55FP+z/8App/47R/Z/wD00/8AHauUUexh2DnkU/7P/wCmn/jtH9n/APTT/wAdq5RR7GHYOeRw15490Sw+Ikfgme78nXptPXUbeKUBVuIy8issZzy6+UWK9dpyMgNt6Gvhn9vi9uNN+OXh67tJ5LW6t9Dt5YZ4XKPG63NwVZWHIIIBBHTFey/sy/tNW/xXs4/D/iCSO18Y28fytgImoooyZEA4EgAyyD0LLxuVPOnZTcUYUcWpVXRnv0PoGiiikeiFFFFAD4f9dH/vD+datZUP+uj/AN4fzrVruw+zMKm6CiiiuoxCiiigAooooAKKKKACiiigAooooAKKKKACiiigD8+/+Cgv/JZtG/7AEP8A6UXNfNNne3Gm3kF3aTyWt1byLLDPC5R43U5VlYcgggEEdMV9Lf8ABQX/AJLNo3/YAh/9KLmvmOvFrfxGfMYn+NI/Qf8AZl/aat/ivZx+H/EEkdr4xt4/lbARNRRRkyIBwJABlkHoWXjcqfQNfj7Z3txpt5Bd2k8lrdW8iywzwuUeN1OVZWHIIIBBHTFfVfhv9v7U9P0KyttZ8Jx6xqcMeye/hv8A7MJyOj+WIWCkjGcHGckBQQBKl3PYwuYR5eWs9V1PteiiitD3B8P+uj/3h/OtWsqH/XR/7w/nWrXdh9mYVN0FFFFdRiFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH59/8FBf+SzaN/wBgCH/0oua+Y6+nP+Cgv/JZtG/7AEP/AKUXNfMdeLW/iM+YxP8AGkFFFFYnMfsRRRRXQfej4f8AXR/7w/nWrWVD/ro/94fzrVruw+zMKm6CiiiuoxCiiigAooooAKKKKACiiigAooooAKKKKACiiigD8+/+Cgv/ACWbRv8AsAQ/+lFzXzHX05/wUF/5LNo3/YAh/wDSi5r5jrxa38RnzGJ/jSCiiisTmP2IoooroPvQr4i/ao/ZX/4Rr7Z4z8GWf/En5m1HSYF/48+7TRKP+WXdlH+r6j5MiP7dopNXOevQhiIcsj8d6K+q/wBqj9lf/hGvtnjPwZZ/8SfmbUdJgX/jz7tNEo/5Zd2Uf6vqPkyI/lSsWrHyNajOhPkmFFFFIwCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA/Yiiiiug+9CiiigAr4c/ay/Zlt/BcV1448Kxx2+hNIv9oaYpCi0d2CiSEf882ZgCg+4SNvyHCFFTLY48ZTjUoy5lsmz5aooorE+OCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA/9k="))

            ' One variable is reused for every layer. This works because each element is added to
            ' xs before x is pointed at a new element, and the added element stays in the tree.
            Dim x As XElement

            ' First layer: offset 1 on both axes, with no blur, no spread and the staircase
            ' colour.
            x = New XElement(Shadowitem)
            ' Inset is the string "False" in every layer of this preset, so all of them are outer
            ' shadows and none is drawn inside the box.
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "1"))
            x.Add(New XAttribute(PositionY, "1"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            ' This negative integer string is repeated in each of the first twenty-five layers and
            ' no shared variable holds it. Changing the staircase colour therefore means editing
            ' every occurrence.
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            ' The order of these Add calls fixes the order of the Shadowitem children, and
            ' document order is the only ordering a reader of this XML can rely on.
            xs.Add(x)

            ' Each following block raises PositionX and PositionY by exactly one, so layer n sits
            ' at (n, n). For example, the tenth block writes 10 and 10. With zero blur and zero
            ' spread, neighbouring copies differ only by that one-unit step.
            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "2"))
            x.Add(New XAttribute(PositionY, "2"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "3"))
            x.Add(New XAttribute(PositionY, "3"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "4"))
            x.Add(New XAttribute(PositionY, "4"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "5"))
            x.Add(New XAttribute(PositionY, "5"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "6"))
            x.Add(New XAttribute(PositionY, "6"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "7"))
            x.Add(New XAttribute(PositionY, "7"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "8"))
            x.Add(New XAttribute(PositionY, "8"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "9"))
            x.Add(New XAttribute(PositionY, "9"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "10"))
            x.Add(New XAttribute(PositionY, "10"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "11"))
            x.Add(New XAttribute(PositionY, "11"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "12"))
            x.Add(New XAttribute(PositionY, "12"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "13"))
            x.Add(New XAttribute(PositionY, "13"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "14"))
            x.Add(New XAttribute(PositionY, "14"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "15"))
            x.Add(New XAttribute(PositionY, "15"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "16"))
            x.Add(New XAttribute(PositionY, "16"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "17"))
            x.Add(New XAttribute(PositionY, "17"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "18"))
            x.Add(New XAttribute(PositionY, "18"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "19"))
            x.Add(New XAttribute(PositionY, "19"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "20"))
            x.Add(New XAttribute(PositionY, "20"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "21"))
            x.Add(New XAttribute(PositionY, "21"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "22"))
            x.Add(New XAttribute(PositionY, "22"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "23"))
            x.Add(New XAttribute(PositionY, "23"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "24"))
            x.Add(New XAttribute(PositionY, "24"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            ' Layer 25 is the last step of the staircase. Adding steps means inserting blocks
            ' after this one and renumbering the final layer so its offset stays one past the last
            ' step.
            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "25"))
            x.Add(New XAttribute(PositionY, "25"))
            x.Add(New XAttribute(Blur, "0"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-11897779"))
            xs.Add(x)

            ' The final layer breaks the pattern. It sits one step beyond the staircase at (26,
            ' 26), uses a blur of 6 and a different colour, and is the only layer here with a
            ' nonzero blur.
            x = New XElement(Shadowitem)
            x.Add(New XAttribute(Inset, "False"))
            x.Add(New XAttribute(PositionX, "26"))
            x.Add(New XAttribute(PositionY, "26"))
            x.Add(New XAttribute(Blur, "6"))
            x.Add(New XAttribute(Spread, "0"))
            x.Add(New XAttribute(ShadowColor, "-16362996"))
            xs.Add(x)

            ' Attaching xs makes it the document's single root element. XDocument rejects a second
            ' root element, so any extra layer must go under xs, not onto doc.
            doc.Add(xs)

            ' The caller gets a new, unshared document; saving it writes the declaration followed
            ' by the Shadowitems tree.
            Return doc
        End Get
    End Property

End Class
