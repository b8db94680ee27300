' Builds two preset shadow descriptions as LINQ to XML documents, each exposed by a read-only
' property that constructs a fresh XDocument on every read. Both properties follow the same
' sequence: resolve element and attribute names, create a document with an XML declaration, and
' fill a single Shadowitems root with display attributes and an embedded preview image. They then
' append one Shadowitem child per shadow layer. The layer elements keep the order in which they
' are added, so anyone enumerating Shadowitem children sees them in the order written here. No
' state is shared between the properties or between reads, so a caller may modify a returned
' document without affecting later reads.
Imports System.Xml.XPath
Imports System.Xml.Linq
Imports System.ComponentModel.Composition

Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Yields the preset titled "RedLeyers", with white ForeColor and BackColor and five layers.
    ''' All layers are non-inset and sit at PositionX 0, stacked downward by a rising PositionY.
    ''' </summary>
    Public ReadOnly Property RedLeyers() As XDocument
        Get
            Const Xmlns As String = ""
            Dim nsd As XNamespace = XNamespace.Get(Xmlns)
            ' Names are resolved once per read and reused for every element and attribute below,
            ' so all of them share the same namespace.
            Dim Shadowitems As XName = nsd.GetName("Shadowitems")

            Dim Title As XName = nsd.GetName("Title")
            Dim ForeColor As XName = nsd.GetName("ForeColor")
            Dim BackColor As XName = nsd.GetName("BackColor")
            Dim Mimetype As XName = nsd.GetName("Mimetype")
            Dim Image As XName = nsd.GetName("Image")
            ' Shadowitem names the per-layer child and differs from the Shadowitems root by one
            ' letter, so a typo in either string silently produces a different element.
            Dim Shadowitem As XName = nsd.GetName("Shadowitem")

            Dim Inset As XName = nsd.GetName("Inset")
            Dim PositionX As XName = nsd.GetName("PositionX")
            Dim PositionY As XName = nsd.GetName("PositionY")
            ' The local is called oBlur, but the attribute written is "Blur", so code reading the
            ' XML must look up "Blur".
            Dim oBlur As XName = nsd.GetName("Blur")
            Dim Spread As XName = nsd.GetName("Spread")
            Dim ShadowColor As XName = nsd.GetName("ShadowColor")

            ' Passing Nothing as standalone leaves that field out of the declaration. LINQ to XML
            ' writes the declaration when the document is saved, while XDocument.ToString omits
            ' it.
            Dim xdoc As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' Display settings go on the root as attributes and layers go in as child elements.
            ' Title repeats the property name, so the preset can be identified from the XML alone.
            Dim element As XElement = New XElement(Shadowitems)
            element.Add(New XAttribute(Title, "RedLeyers"))
            element.Add(New XAttribute(ForeColor, "#FFFFFF"))
            element.Add(New XAttribute(BackColor, "#FFFFFF"))
            element.Add(New XAttribute(Mimetype, "jpg"))
            ' The preview is stored as base64 attribute text that agrees with the Mimetype value.
            ' It is never decoded here.
            element.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9U6KKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPKPjF8dv8AhU/jn4ceHf7D/tX/AITDUTp/2n7X5P2T97BHv27G3/6/OMr93rzx6vXyj+2F/wAly/Zx/wCxjP8A6U2NfV1c9OcpVJxeyt+R9fm2Aw2GynLcVSjadWNRzd3q41ZRWjdlZJLS33hRRRXQfIBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB5N4k+PS+Hf2ifC/wtbRRN/bmnNf/ANrG82eTgXBCeVsO7Jt8Z3j7/Tjn1mvjj4y/8pDPhb/2BYf/AEbf19j1z0pSk5p9H+iPrc+wOGwdHL54ePK6tBTlq3eXPUi3q9NIrRWWmwUUUV0HyQUUUUAfKP7YX/Jcv2cf+xjP/pTY19XV8o/thf8AJcv2cf8AsYz/AOlNjX1dXJS/i1PVfkj77Pf+RDk3+Cr/AOnphRRRXWfAhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB8cfGX/AJSGfC3/ALAsP/o2/r7Hr44+Mv8AykM+Fv8A2BYf/Rt/X2PXLR+Kp6/oj7zij/dsq/7B4/8Ap2qFFFFdR8GFFFFAHyj+2F/yXL9nH/sYz/6U2NfV1fKP7YX/ACXL9nH/ALGM/wDpTY19XVyUv4tT1X5I++z3/kQ5N/gq/wDp6YUUUV1nwIUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfHHxl/wCUhnwt/wCwLD/6Nv6+x6+OPjL/AMpDPhb/ANgWH/0bf19j1y0fiqev6I+84o/3bKv+weP/AKdqhRRRXUfBhRRRQB8o/thf8ly/Zx/7GM/+lNjX1dXyj+2F/wAly/Zx/wCxjP8A6U2NfV1clL+LU9V+SPvs9/5EOTf4Kv8A6emFFFFdZ8CFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHxx8Zf8AlIZ8Lf8AsCw/+jb+vsevjj4y/wDKQz4W/wDYFh/9G39fY9ctH4qnr+iPvOKP92yr/sHj/wCnaoUUUV1HwYUUUUAfA3/BVbU7Gxt/hrDfTeUlwuqoPlY5GLQHoPevzo8nw5/0En/79P8A4V+/viDw3pnirTjYavZR39mWDmGYZXcOhrmP+FG+Av8AoV7H/vk/41xyo1OdzhUcb9j9dybj6OV5ZQy2rgoVVS5rN3v70nLo+7Pwp8nw5/0En/79P/hR5Phz/oJP/wB+n/wr91v+FG+Av+hXsf8Avk/40f8ACjfAX/Qr2P8A3yf8aPZV/wDn8z2P+Il4f/oW0/vl/mfhT5Phz/oJP/36f/CjyfDn/QSf/v0/+Ffut/wo3wF/0K9j/wB8n/Gj/hRvgL/oV7H/AL5P+NHsq/8Az+Yf8RLw/wD0Laf3y/zPwp8nw5/0En/79P8A4UeT4c/6CT/9+n/wr91v+FG+Av8AoV7H/vk/40f8KN8Bf9CvY/8AfJ/xo9lX/wCfzD/iJeH/AOhbT++X+Z+FPk+HP+gk/wD36f8Awo8nw5/0En/79P8A4V+63/CjfAX/AEK9j/3yf8aP+FG+Av8AoV7H/vk/40eyr/8AP5h/xEvD/wDQtp/fL/M/CnyfDn/QSf8A79P/AIUeT4c/6CT/APfp/wDCv3W/4Ub4C/6Fex/75P8AjR/wo3wF/wBCvY/98n/Gj2Vf/n8w/wCIl4f/AKFtP75f5n4U+T4c/wCgk/8A36f/AAo8nw5/0En/AO/T/wCFfut/wo3wF/0K9j/3yf8AGj/hRvgL/oV7H/vk/wCNHsq//P5h/wARLw//AELaf3y/zPwp8nw5/wBBJ/8Av0/+FHk+HP8AoJP/AN+n/wAK/db/AIUb4C/6Fex/75P+NH/CjfAX/Qr2P/fJ/wAaPZV/+fzD/iJeH/6FtP75f5n4U+T4c/6CT/8Afp/8KPJ8Of8AQSf/AL9P/hX7rf8ACjfAX/Qr2P8A3yf8aP8AhRvgL/oV7H/vk/40eyr/APP5h/xEvD/9C2n98v8AM/KX9h6+0i3/AGlfA1pZ3jTSTXrsFaNh0gkzyR6Cv2UrkNJ+EPg3Q9Rt7+w8PWdreW7b4po1O5G9RzXX1rRpumnzSu27n55xRxF/rJiqWI9iqShBQSV7WUpS6/4gooorc+NCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/9k="))
            ' Every layer value is a string, so this layer serializes as <Shadowitem Inset="False"
            ' PositionX="0" PositionY="2" Blur="0" Spread="0" ShadowColor="-8388544" />. Inset
            ' uses the text that Boolean.ToString produces, so Boolean.Parse can read it back.
            element.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "2"), New XAttribute(oBlur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-8388544")))
            ' ShadowColor values are signed integer strings written as-is, and no conversion
            ' happens in this code, so editing a color means replacing the whole number.
            element.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "3"), New XAttribute(oBlur, "2"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-2142502874")))
            ' From this layer on, Spread is 3 while PositionY keeps rising (3, 5, 6), so each
            ' later layer reaches further below the previous ones.
            element.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "3"), New XAttribute(oBlur, "0"), New XAttribute(Spread, "3"), New XAttribute(ShadowColor, "-65494")))
            element.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "5"), New XAttribute(oBlur, "0"), New XAttribute(Spread, "3"), New XAttribute(ShadowColor, "-8388587")))
            element.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "6"), New XAttribute(oBlur, "2"), New XAttribute(Spread, "3"), New XAttribute(ShadowColor, "-2142502899")))

            ' The root is attached only after all layers are in place. An XDocument accepts a
            ' single root element, so adding a second one here would throw.
            xdoc.Add(element)
            ' Each Get builds and returns a new document, so a caller that reads the property
            ' repeatedly should cache the result.
            Return xdoc
        End Get
    End Property
    ''' <summary>
    ''' Yields the preset titled "Shadow3layers", with white ForeColor on a black BackColor and
    ''' three non-inset layers. All three layers have zero Spread and share one ShadowColor.
    ''' </summary>
    Public ReadOnly Property Shadow3layers() As XDocument
        Get
            Const Xmlns As String = ""
            Dim nsd As XNamespace = XNamespace.Get(Xmlns)
            Dim Shadowitems As XName = nsd.GetName("Shadowitems")

            Dim Title As XName = nsd.GetName("Title")
            Dim ForeColor As XName = nsd.GetName("ForeColor")
            Dim BackColor As XName = nsd.GetName("BackColor")
            Dim Mimetype As XName = nsd.GetName("Mimetype")
            Dim Image As XName = nsd.GetName("Image")
            Dim Shadowitem As XName = nsd.GetName("Shadowitem")

            Dim Inset As XName = nsd.GetName("Inset")
            Dim PositionX As XName = nsd.GetName("PositionX")
            Dim PositionY As XName = nsd.GetName("PositionY")
            Dim oBlur As XName = nsd.GetName("Blur")
            Dim Spread As XName = nsd.GetName("Spread")
            Dim ShadowColor As XName = nsd.GetName("ShadowColor")

            Dim xdoc As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            Dim element As XElement = New XElement(Shadowitems)
            element.Add(New XAttribute(Title, "Shadow3layers"))
            element.Add(New XAttribute(ForeColor, "#FFFFFF"))
            ' Apart from Title and Image, BackColor is the only root attribute whose value differs
            ' from RedLeyers.
            element.Add(New XAttribute(BackColor, "#000000"))
            element.Add(New XAttribute(Mimetype, "jpg"))
            element.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACipYrWWb/Vxs30q3H4f1GUZSzkYewoAz6K0/8AhGdU/wCfGX8qP+EZ1T/nxl/KgDMorT/4RnVP+fGX8qP+EZ1T/nxl/KgDMorT/wCEZ1T/AJ8Zfyo/4RnVP+fGX8qAMyitP/hGdU/58Zfyo/4RnVP+fGX8qAMyitP/AIRnVP8Anxl/Kj/hGdU/58ZfyoAzKK0/+EZ1T/nxl/Kj/hGdU/58ZfyoAzKK0/8AhGdU/wCfGX8qP+EZ1T/nxl/KgDMorT/4RnVP+fGX8qRvDepqMmylA+lAGbRViXT7mH/WQsv1qvQAUUUUAFFFFAH0/wDscfBSH4weMtJ0m4Pkw3d1FA8/l7/LVmALbcjOAc4yOnWv1U0X/gnP4J0q1WJ9Q+0sBgv9iVc/hvNfD3/BLyFG8baOxUbvtUPP4iv2WoA+Wv8Ah334G/57/wDkov8A8VR/w778Df8APf8A8lF/+Kr6looA+Wv+Hffgb/nv/wCSi/8AxVH/AA778Df89/8AyUX/AOKr6looA+Wv+Hffgb/nv/5KL/8AFUf8O+/A3/Pf/wAlF/8Aiq+paKAPlr/h334G/wCe/wD5KL/8VR/w778Df89//JRf/iq+paKAPlr/AId9+Bv+e/8A5KL/APFUf8O+/A3/AD3/APJRf/iq+paKAPlr/h334G/57/8Akov/AMVR/wAO+/A3/Pf/AMlF/wDiq+paKAPlr/h334G/57/+Si//ABVH/DvvwN/z3/8AJRf/AIqvqWigD5a/4d9+Bv8Anv8A+Si//FVDef8ABPPwPdW7xC78ssPvC0U4/wDHq+q6KAPxk/bw/Y8sfgPHa3OmXp1G0uYhIZDbiLYxZl24DNnhQc+/Svz1mXbNIvoxH61+3f8AwVMiST4e2RZQSAv/AKE1fiPe/wDH5P8A9dG/nQBDRRRQAUUUUAfor/wS7/5HTR/+vmH+Yr9k6/Gz/gl3/wAjpo//AF8w/wAxX7J0AFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB8L/8FSf+SeWf0X/0Jq/EW9/4/J/+ujfzr9uv+CpP/JPLP6L/AOhNX4i3v/H5P/10b+dAENFFFABRRRQB+iv/AAS7/wCR00f/AK+Yf5iv2Tr8bP8Agl3/AMjpo/8A18w/zFfsnQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHwv/wAFSf8Aknln9F/9CavxFvf+Pyf/AK6N/Ov26/4Kk/8AJPLP6L/6E1fiLe/8fk//AF0b+dAENFFFABRRRQB+iv8AwS7/AOR00f8A6+Yf5iv2Tr8TP+CZ/iyHS/iV4cspGAa4v7eJfqzgCv2zoAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigD4X/AOCpP/JPLP6L/wChNX4i3v8Ax+T/APXRv51+0f8AwVc8QQ6f4P02yLqJpI1cLnnG9xn9K/Fu6bddTH1dj+tAEVFFFABRRRQB1/gn4gXfg24intJWikjIIIr6I0D/AIKDeONFsktl1RtiDAHlk18kUUAfZX/Dx3xz/wBBRv8Av2aP+Hjvjn/oKN/37NfGtFAH2V/w8d8c/wDQUb/v2aP+Hjvjn/oKN/37NfGtFAH2V/w8d8c/9BRv+/Zo/wCHjvjn/oKN/wB+zXxrRQB9lf8ADx3xz/0FG/79mj/h4745/wCgo3/fs18a0UAfZX/Dx3xz/wBBRv8Av2aP+Hjvjn/oKN/37NfGtFAH2V/w8d8c/wDQUb/v2aP+Hjvjn/oKN/37NfGtFAH2V/w8d8c/9BRv+/Zo/wCHjvjn/oKN/wB+zXxrRQB9lf8ADx3xz/0FG/79morr/gox46ngZF1RgT/0zP8AjXx1RQB678Tv2htf+KBJ1e9e55yMgivI2bcxPqc0lFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB//Z"))
            ' The three layers are offset by (1,1), (-1,-1) and (0,0), with Blur rising from 7 to
            ' 11 to 17, so the blurred layers sit on both sides of the center rather than to one
            ' side.
            element.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "1"), New XAttribute(PositionY, "1"), New XAttribute(oBlur, "7"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1")))
            element.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "-1"), New XAttribute(PositionY, "-1"), New XAttribute(oBlur, "11"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1")))
            element.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "0"), New XAttribute(oBlur, "17"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1")))
            ' As in RedLeyers, the root is added only after all of its layers are built.
            xdoc.Add(element)

            Return xdoc
        End Get
    End Property

End Class
