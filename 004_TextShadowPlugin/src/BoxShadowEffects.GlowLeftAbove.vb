' Supplies a named box-shadow preset as an XML document that is built fresh on every read of the
' property. A root Shadowitems element carries the preset's title, foreground and background
' colors, and an embedded preview image with its format. Twelve Shadowitem children each carry one
' layer's inset flag, X and Y offsets, blur, spread and color. Every value is written as text, so
' whatever reads the document must parse the numbers and the "False" flags itself. Because nothing
' is cached, a caller may edit the returned document without affecting later reads.
Partial Public Class BoxShadowEffects

    Public ReadOnly Property GlowLeftAbove As XDocument
        Get
            ' An empty namespace makes every XName below a plain local name, so the serialized
            ' elements and attributes carry no namespace prefix or xmlns declaration.
            Dim ns As XNamespace = ""
            ' The names are created once here and reused for every layer. Changing a spelling here
            ' renames it in every element that uses it, and any reader that matches on these names
            ' would have to follow.
            Dim XShadowitems As XName = ns.GetName("Shadowitems")
            Dim Xtitle As XName = ns.GetName("Title")
            Dim XForeColor As XName = ns.GetName("ForeColor")
            Dim XBackColor As XName = ns.GetName("BackColor")
            Dim XMimetype As XName = ns.GetName("Mimetype")
            Dim XImage As XName = ns.GetName("Image")
            Dim XShadowitem As XName = ns.GetName("Shadowitem")
            Dim XInset As XName = ns.GetName("Inset")
            Dim XPositionX As XName = ns.GetName("PositionX")
            Dim XPositionY As XName = ns.GetName("PositionY")
            Dim XBlur As XName = ns.GetName("Blur")
            Dim XSpread As XName = ns.GetName("Spread")
            Dim XShadowColor As XName = ns.GetName("ShadowColor")
            ' Only the version and encoding are given; passing Nothing for standalone leaves that
            ' attribute out of the declaration. The declaration is written when the document is
            ' saved, but it does not appear in ToString output.
            Dim mdoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' The root element is filled in separately and attached to the document only at the
            ' end. An XDocument accepts just one root element, so adding a second one would throw.
            Dim ShadowElement As XElement = New XElement(XShadowitems)
            'Name
            ShadowElement.Add(New XAttribute(Xtitle, "GlowLeftAbove"))
            'Foreground
            ShadowElement.Add(New XAttribute(XForeColor, "#FFFFFF"))
            'Background
            ShadowElement.Add(New XAttribute(XBackColor, "#000000"))
            ' Mimetype names the format of the Image attribute's content. That content is stored
            ' inline as one long string rather than as a reference to a file.
            ShadowElement.Add(New XAttribute(XMimetype, "jpg"))
            ShadowElement.Add(New XAttribute(XImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qq1NB02TUrjy413NnpWXXpvwH0+LUvExjlGVyK4cdW+r4edXsj0storEYqFJ9Wbmg/CfUrxFf7NlTXSf8KX1D/n2Ffc/wt+Edhrml24jT5unC+wr0b/hnuH+43/fIr8BxPHVRVWktj97o5dlWDgqeIfvH5pf8KX1D/n2FH/Cl9Q/59hX6W/8M9w/3G/75FH/AAz3D/cb/vkVy/69Vexv7HI/5kfml/wpfUP+fYUf8KX1D/n2Ffpb/wAM9w/3G/75FH/DPcP9xv8AvkUf69VewexyP+ZH5pf8KX1D/n2FH/Cl9Q/59hX6W/8ADPcP9xv++RR/wz3D/cb/AL5FH+vVXsHscj/mR+aX/Cl9Q/59hR/wpfUP+fYV+lv/AAz3D/cb/vkUf8M9w/3G/wC+RR/r1V7B7HI/5kfml/wpfUP+fYUf8KX1D/n2Ffpb/wAM9w/3G/75FH/DPcP9xv8AvkUf69VewexyP+ZH5pf8KX1D/n2FH/Cl9Q/59hX6W/8ADPcP9xv++RR/wz3D/cb/AL5FH+vVXsHscj/mR+aX/Cl9Q/59hR/wpfUP+fYV+lv/AAz3D/cb/vkUf8M9w/3G/wC+RR/r1V7B7HI/5kfml/wpfUP+fYUf8KX1D/n2Ffpb/wAM9w/3G/75FH/DPcP9xv8AvkUf69VewexyP+ZH5mXPwfvbaMs9tgYrgfEHhY2LOpTBFfq9r37OSXFjJsR8qpPQelfBPxy8Jp4Z8RXlkVO5Oefxr6zIOJ5ZlV5HucuNyrLcVhpTwsk2j5Y1GHyZ9tVa1fEShb4ge9ZVfs1N80Ez+fsVH2daUV0YV6v+zx/yNZ+q15RXq/7PH/I1n6rXlZx/uFX0PTyT/kYUvU/YP9knTotUuIYZhlAhb/0GvrH/AIQ6w/uV8sfscf8AIQi/65H/ANlr7Er8o4NyHLM0wlarjKCnJTau+1kfS8X16tPMuWErLlRhf8IdYf3KP+EOsP7lbtFfoH+p+Q/9Akfx/wAz4j61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZ554+0C103QbiSFcOEP61+OX7V3/JQdR/3R/M1+z/AMTv+Rduf9z/ABr8YP2rv+Sg6j/uj+Zr88eAw2W8SzoYSChDki7LzP1jhOpKpgK8pu7Pj3xJ/wAf5/GsmtbxJ/x/n8aya/baP8OJ+VY3/eZ+oV6v+zx/yNZ+q15RXq/7PH/I1n6rXmZx/uFX0O/JP+RhS9T9jf2OP+QhF/1yP/stfYlfHf7HH/IQi/65H/2WvsSvhvD7/cK//Xx/kj3uMv8AkZ/9uoKKKK/Uj4UKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOO+J3/Iu3P8Auf41+MH7V3/JQdR/3R/M1+z/AMTv+Rduf9z/ABr8YP2rv+Sg6j/uj+Zr8bx3/JV1P8ET9f4R/wCRfXPj3xJ/x/n8aya1vEn/AB/n8aya/XqP8OJ+W43/AHmfqFer/s8f8jWfqteUV6v+zx/yNZ+q15mcf7hV9DvyT/kYUvU/Y39jj/kIRf8AXI/+y19iV8d/scf8hCL/AK5H/wBlr7Er4bw+/wBwr/8AXx/kj3uMv+Rn/wBuoKKKK/Uj4UKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOO+J3/Iu3P+5/jX4wftXf8lB1H/dH8zX7P/E7/kXbn/c/xr8YP2rv+Sg6j/uj+Zr8bx3/ACVdT/BE/X+Ef+RfXPj3xJ/x/n8aya1vEn/H+fxrJr9eo/w4n5bjf95n6hXq/wCzx/yNZ+q15RXpnwJ1KPTfE++U4XK152bRcsDVS7HbkslHH0m+5+zH7HH/ACEIv+uR/wDZa+xK+JP2JfFFhqusRQQzKZfKY7c/7tfbdfD8AwlTwNeMlZ+0f5I9/jCSlmV1/Kgooor9PPhgooooAKKKKACiiigAooooAKKKKACiiigAooooA474nf8AIu3P+5/jX4wftXf8lB1H/dH8zX7MfFq9gsPC91LcSrEgT7zH61+Jf7UniaC8+ImpGGRZI9oAZfqa/H8ZTlLiqo0vsRP1nhWtCjl9Zz0ufLPiT/j/AD+NZNaWvS+deE1m1+t0dKaPzLGNSxE2u4Vf0fVZNJuPNjOGqhRVyiprllsc0JunJSjuj3b4W/tXeLvhPrEOp6FfLBdRDA3ZKkcdR+Ar33R/+CsPxNt1ddRmtbj+60Ue0/Q5NfBlFcEcBRp35Fa/bQ9WWaVp29olJ+aufoL/AMPaPHP92P8A75H+NH/D2jxz/dj/AO+R/jX59UVp9Uh3f3sj+0JfyR+5H6C/8PaPHP8Adj/75H+NH/D2jxz/AHY/++R/jX59UUfVId397D+0JfyR+5H6C/8AD2jxz/dj/wC+R/jR/wAPaPHP92P/AL5H+Nfn1RR9Uh3f3sP7Ql/JH7kfoL/w9o8c/wB2P/vkf40f8PaPHP8Adj/75H+Nfn1RR9Uh3f3sP7Ql/JH7kfoL/wAPaPHP92P/AL5H+NH/AA9o8c/3Y/8Avkf41+fVFH1SHd/ew/tCX8kfuR+gv/D2jxz/AHY/++R/jR/w9o8c/wB2P/vkf41+fVFH1SHd/ew/tCX8kfuR+gv/AA9o8c/3Y/8Avkf40f8AD2jxz/dj/wC+R/jX59UUfVId397D+0JfyR+5H6C/8PaPHP8Adj/75H+NH/D2jxz/AHY/++R/jX59UUfVId397D+0JfyR+5H3B8QP+Clviv4h6BLpWoMyQsCR5OFOe3evk3XvGk+uXUlxcTGWV+rE1yNFRHA0Yz9ol73fqaPNcQ6fso2Uey0JbmbzpN1RUUV3pWVjyJScndhRRRTJCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA//9k="))
            ' One variable is reused for all layers. Each New below creates a distinct element, so
            ' reassigning the variable never alters a layer that was already added. Adding the
            ' same attribute name twice to one element throws, so each block sets each name
            ' exactly once.
            Dim ItemElement As XElement
            ' The first six layers form one group. Y moves further negative (0, 0, -2, -4, -6,
            ' -8), while blur grows 2, 4, 4, 6, 11, 18 and spread grows 0, 2, 2, 4, 6, 8.
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "0"))
            ItemElement.Add(New XAttribute(XPositionY, "0"))
            ItemElement.Add(New XAttribute(XBlur, "2"))
            ItemElement.Add(New XAttribute(XSpread, "0"))
            ' Layer colors are stored as signed integer text, unlike the hex strings used for
            ' ForeColor and BackColor. A reader therefore needs a different parse for the two
            ' forms.
            ItemElement.Add(New XAttribute(XShadowColor, "-1118482"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "0"))
            ItemElement.Add(New XAttribute(XPositionY, "0"))
            ItemElement.Add(New XAttribute(XBlur, "4"))
            ItemElement.Add(New XAttribute(XSpread, "2"))
            ItemElement.Add(New XAttribute(XShadowColor, "-1"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "0"))
            ItemElement.Add(New XAttribute(XPositionY, "-2"))
            ItemElement.Add(New XAttribute(XBlur, "4"))
            ItemElement.Add(New XAttribute(XSpread, "2"))
            ItemElement.Add(New XAttribute(XShadowColor, "-205"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ' Across these outer layers X alternates between 2, -2 and 2 while Y keeps decreasing.
            ' Each wider layer is therefore shifted to the opposite side from the one before it.
            ItemElement.Add(New XAttribute(XPositionX, "2"))
            ItemElement.Add(New XAttribute(XPositionY, "-4"))
            ItemElement.Add(New XAttribute(XBlur, "6"))
            ItemElement.Add(New XAttribute(XSpread, "4"))
            ItemElement.Add(New XAttribute(XShadowColor, "-8909"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "-2"))
            ItemElement.Add(New XAttribute(XPositionY, "-6"))
            ItemElement.Add(New XAttribute(XBlur, "11"))
            ItemElement.Add(New XAttribute(XSpread, "6"))
            ItemElement.Add(New XAttribute(XShadowColor, "-30720"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "2"))
            ItemElement.Add(New XAttribute(XPositionY, "-8"))
            ItemElement.Add(New XAttribute(XBlur, "18"))
            ItemElement.Add(New XAttribute(XSpread, "8"))
            ItemElement.Add(New XAttribute(XShadowColor, "-56832"))
            ShadowElement.Add(ItemElement)
            ' The last six layers form a second group with blur 1 and spread 0. Both offsets step
            ' up by one per layer, from (0, 0) to (5, 5).
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "0"))
            ItemElement.Add(New XAttribute(XPositionY, "0"))
            ItemElement.Add(New XAttribute(XBlur, "1"))
            ItemElement.Add(New XAttribute(XSpread, "0"))
            ' Down this group the color value falls by a constant 1,118,481 per layer. For
            ' example, -6710887 minus 1118481 gives the next value, -7829368, and the steps
            ' continue down to -12303292.
            ItemElement.Add(New XAttribute(XShadowColor, "-6710887"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "1"))
            ItemElement.Add(New XAttribute(XPositionY, "1"))
            ItemElement.Add(New XAttribute(XBlur, "1"))
            ItemElement.Add(New XAttribute(XSpread, "0"))
            ItemElement.Add(New XAttribute(XShadowColor, "-7829368"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "2"))
            ItemElement.Add(New XAttribute(XPositionY, "2"))
            ItemElement.Add(New XAttribute(XBlur, "1"))
            ItemElement.Add(New XAttribute(XSpread, "0"))
            ItemElement.Add(New XAttribute(XShadowColor, "-8947849"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "3"))
            ItemElement.Add(New XAttribute(XPositionY, "3"))
            ItemElement.Add(New XAttribute(XBlur, "1"))
            ItemElement.Add(New XAttribute(XSpread, "0"))
            ItemElement.Add(New XAttribute(XShadowColor, "-10066330"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "4"))
            ItemElement.Add(New XAttribute(XPositionY, "4"))
            ItemElement.Add(New XAttribute(XBlur, "1"))
            ItemElement.Add(New XAttribute(XSpread, "0"))
            ItemElement.Add(New XAttribute(XShadowColor, "-11184811"))
            ShadowElement.Add(ItemElement)
            ItemElement = New XElement(XShadowitem)
            ItemElement.Add(New XAttribute(XInset, "False"))
            ItemElement.Add(New XAttribute(XPositionX, "5"))
            ItemElement.Add(New XAttribute(XPositionY, "5"))
            ItemElement.Add(New XAttribute(XBlur, "1"))
            ItemElement.Add(New XAttribute(XSpread, "0"))
            ItemElement.Add(New XAttribute(XShadowColor, "-12303292"))
            ShadowElement.Add(ItemElement)
            ' Layers are appended in the order written, and LINQ to XML keeps that order. A
            ' consumer that walks the children therefore sees the first group before the second,
            ' and reordering the blocks changes that sequence.
            mdoc.Add(ShadowElement)
            ' The document is returned without being saved, so serialization and the written
            ' declaration happen only if the caller saves it.
            Return mdoc
        End Get
    End Property
End Class
