' Builds, on each read of its single property, an XML document describing a layered shadow preset.
' The root Shadowitems element holds the preset's title, fore and back colours, an embedded base64
' image with its mimetype, and an ordered list of Shadowitem children. Every value, including
' numbers and booleans, is written as attribute text, so the consumer has to parse it back. No
' state is shared between calls: the property reads no fields and creates all names, elements and
' the document locally before returning it.
Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' Glow Left Above 3D Image Effect
    ''' </summary>
    Public ReadOnly Property GlowLeftAbove3D() As XDocument
        Get
            ' An empty namespace puts every name in no namespace. The saved XML therefore carries
            ' no xmlns declaration, and consumers can find elements and attributes by their bare
            ' local names.
            Dim xmlns As XNamespace = ""
            ' Each name is created once here and reused for every element and attribute below, so
            ' changing a spelling here renames it throughout the document.
            Dim shadowitemsName As XName = xmlns.GetName("Shadowitems")
            Dim titleName As XName = xmlns.GetName("Title")
            Dim foreColorName As XName = xmlns.GetName("ForeColor")
            Dim backColorName As XName = xmlns.GetName("BackColor")
            Dim mimetypeName As XName = xmlns.GetName("Mimetype")
            Dim imageName As XName = xmlns.GetName("Image")
            Dim shadowitemName As XName = xmlns.GetName("Shadowitem")
            Dim insetName As XName = xmlns.GetName("Inset")
            Dim positionXName As XName = xmlns.GetName("PositionX")
            Dim positionYName As XName = xmlns.GetName("PositionY")
            Dim blurName As XName = xmlns.GetName("Blur")
            Dim spreadName As XName = xmlns.GetName("Spread")
            Dim shadowColorName As XName = xmlns.GetName("ShadowColor")

            ' The declaration records version 1.0 and UTF-8, and passing Nothing for standalone
            ' leaves that field out when the document is saved. The document is created inside
            ' Get, so a caller that edits the returned tree does not affect what later reads
            ' return.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim shadowitems As New XElement(shadowitemsName)
            ' Title carries the same text as the property name. Root attributes hold preset-wide
            ' settings, while per-layer values live on the Shadowitem children added below.
            shadowitems.Add(New XAttribute(titleName, "GlowLeftAbove3D"))
            ' ForeColor and BackColor are hex text with a leading #, whereas each ShadowColor
            ' below is a signed decimal integer string, so the two kinds of colour need different
            ' parsing.
            shadowitems.Add(New XAttribute(foreColorName, "#FFFFFF"))
            shadowitems.Add(New XAttribute(backColorName, "#000000"))
            ' Mimetype holds a bare extension rather than a full media type and describes the
            ' format of the base64 text in the Image attribute that follows.
            shadowitems.Add(New XAttribute(mimetypeName, "jpg"))
            ' The image bytes are embedded inline as base64 text, which makes the document
            ' self-contained but large. Replacing the image means re-encoding new bytes to base64
            ' and keeping Mimetype consistent with them.
            shadowitems.Add(New XAttribute(imageName, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qq1NB02TUrjy413NnpWXXpvwH0+LUvExjlGVyK4cdW+r4edXsj0storEYqFJ9Wbmg/CfUrxFf7NlTXSf8KX1D/n2Ffc/wt+Edhrml24jT5unC+wr0b/hnuH+43/fIr8BxPHVRVWktj97o5dlWDgqeIfvH5pf8KX1D/n2FH/Cl9Q/59hX6W/8M9w/3G/75FH/AAz3D/cb/vkVy/69Vexv7HI/5kfml/wpfUP+fYUf8KX1D/n2Ffpb/wAM9w/3G/75FH/DPcP9xv8AvkUf69VewexyP+ZH5pf8KX1D/n2FH/Cl9Q/59hX6W/8ADPcP9xv++RR/wz3D/cb/AL5FH+vVXsHscj/mR+aX/Cl9Q/59hR/wpfUP+fYV+lv/AAz3D/cb/vkUf8M9w/3G/wC+RR/r1V7B7HI/5kfml/wpfUP+fYUf8KX1D/n2Ffpb/wAM9w/3G/75FH/DPcP9xv8AvkUf69VewexyP+ZH5pf8KX1D/n2FH/Cl9Q/59hX6W/8ADPcP9xv++RR/wz3D/cb/AL5FH+vVXsHscj/mR+aX/Cl9Q/59hR/wpfUP+fYV+lv/AAz3D/cb/vkUf8M9w/3G/wC+RR/r1V7B7HI/5kfml/wpfUP+fYUf8KX1D/n2Ffpb/wAM9w/3G/75FH/DPcP9xv8AvkUf69VewexyP+ZH5mXPwfvbaMs9tgYrgfEHhY2LOpTBFfq9r37OSXFjJsR8qpPQelfBPxy8Jp4Z8RXlkVO5Oefxr6zIOJ5ZlV5HucuNyrLcVhpTwsk2j5Y1GHyZ9tVa1fEShb4ge9ZVfs1N80Ez+fsVH2daUV0YV6v+zx/yNZ+q15RXq/7PH/I1n6rXlZx/uFX0PTyT/kYUvU/YP9knTotUuIYZhlAhb/0GvrH/AIQ6w/uV8sfscf8AIQi/65H/ANlr7Er8o4NyHLM0wlarjKCnJTau+1kfS8X16tPMuWErLlRhf8IdYf3KP+EOsP7lbtFfoH+p+Q/9Akfx/wAz4j61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZhf8ACHWH9yj/AIQ6w/uVu0Uf6n5D/wBAkfx/zD61X/nZ5X4+bRdNa50iKdE1ZbQXYt2OGaJmZdw9eUOa/IP9q7/koOo/7o/ma+5f279WvNF+MvhC6sLmS0uBZWyeZE2Dta5mBH0INfDX7V3/ACUHUf8AdH8zXx2IyTD5PncJYSKjCpH4V0aav990fqfCOIlWwmJjPVq34nx74k/4/wA/jWTWt4k/4/z+NZNfrdH+HE/L8b/vM/UK9X/Z4/5Gs/Va8or1f9nj/kaz9VrzM4/3Cr6Hfkn/ACMKXqfsb+xx/wAhCL/rkf8A2WvsSvjv9jj/AJCEX/XI/wDstfYlfDeH3+4V/wDr4/yR73GX/Iz/AO3UFFFFfqR8KFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHwT/wUC/5K14R/69LT/wBKpa+Jf2rv+Sg6j/uj+Zr7a/4KBf8AJWvCP/Xpaf8ApVLXxL+1d/yUHUf90fzNfA55/wAjXDf4ZfnE/UuDP93xfov1Pj3xJ/x/n8aya1vEn/H+fxrJr7ij/DifnWN/3mfqFer/ALPH/I1n6rXlFer/ALPH/I1n6rXmZx/uFX0O/JP+RhS9T9jf2OP+QhF/1yP/ALLX2JXx3+xx/wAhCL/rkf8A2WvsSvhvD7/cK/8A18f5I97jL/kZ/wDbqCiiiv1I+FCiiigAooooAKKKKACiiigAooooAKKKKACiiigD4J/4KBf8la8I/wDXpaf+lUtfEv7V3/JQdR/3R/M19tf8FAv+SteEf+vS0/8ASqWviX9q7/koOo/7o/ma+Bzz/ka4b/DL84n6lwZ/u+L9F+p8e+JP+P8AP41k1reJP+P8/jWTX3FH+HE/Osb/ALzP1CvV/wBnj/kaz9VryivTPgTqUem+J98pwuVrzs2i5YGql2O3JZKOPpN9z9mP2OP+QhF/1yP/ALLX2JXxJ+xL4osNV1iKCGZTL5THbn/dr7br4fgGEqeBrxkrP2j/ACR7/GElLMrr+VBRRRX6efDBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB8E/8FAv+SteEf8Ar0tP/SqWviX9q7/koOo/7o/ma+2P+CgziP4reE3Y4VbO1JP/AG9S18F/tSeJoLz4iakYZFkj2gBl+pr4TOqcp5phml9mX5xP0zhGtCjh8VzvdL9T5Z8Sf8f5/GsmtLXpfOvCaza+2o6U0fn+MaliJtdwq/o+qyaTcebGcNVCirlFTXLLY5oTdOSlHdHu3wt/au8XfCfWIdT0K+WC6iGBuyVI46j8BXX6l+2xrfiTVbjUNXgt/tMx3M1kvlhm7kjOM/SvlqiuOlg6VBt0la56FbMKmIjy1kpefX7z6e/4a6l/55Tf99ij/hrqX/nlN/32K+YaK67PucXPD+X8z6e/4a6l/wCeU3/fYo/4a6l/55Tf99ivmGiiz7hzw/l/M+nv+Gupf+eU3/fYo/4a6l/55Tf99ivmGiiz7hzw/l/M+nv+Gupf+eU3/fYo/wCGupf+eU3/AH2K+YaKLPuHPD+X8z6e/wCGupf+eU3/AH2KP+Gupf8AnlN/32K+YaKLPuHPD+X8z6e/4a6l/wCeU3/fYo/4a6l/55Tf99ivmGiiz7hzw/l/M+nv+Gupf+eU3/fYo/4a6l/55Tf99ivmGiiz7hzw/l/M+nv+Gupf+eU3/fYo/wCGupf+eU3/AH2K+YaKLPuHPD+X8z6P1j9qRdYs2hlglLdUYuPlbsa8e17xpPrl1JcXExllfqxNcjRWUqEJyU5atHTSxlSjBwp6J7ktzN50m6oqKK3SsrHFKTk7sKKKKZIUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH//2Q=="))

            ' The first six layers share Inset False, Blur 1 and Spread 0. PositionX and PositionY
            ' both step up by one per layer, from 0,0 to 5,5, which stacks the layers diagonally
            ' towards positive X and Y. Their ShadowColor values also fall from each layer to the
            ' next, for example -6710887 then -7829368.
            Dim shadowitem As New XElement(shadowitemName)
            ' Inset is written as the text False, the form Boolean.ToString produces, so
            ' Boolean.Parse can read it back; every layer in this preset uses False.
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "0"))
            shadowitem.Add(New XAttribute(positionYName, "0"))
            shadowitem.Add(New XAttribute(blurName, "1"))
            shadowitem.Add(New XAttribute(spreadName, "0"))
            shadowitem.Add(New XAttribute(shadowColorName, "-6710887"))
            shadowitems.Add(shadowitem)

            ' Reusing the variable is harmless because the previous element is already attached to
            ' shadowitems, which keeps its own reference. Children stay in the order they were
            ' added.
            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "1"))
            shadowitem.Add(New XAttribute(positionYName, "1"))
            shadowitem.Add(New XAttribute(blurName, "1"))
            shadowitem.Add(New XAttribute(spreadName, "0"))
            shadowitem.Add(New XAttribute(shadowColorName, "-7829368"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "2"))
            shadowitem.Add(New XAttribute(positionYName, "2"))
            shadowitem.Add(New XAttribute(blurName, "1"))
            shadowitem.Add(New XAttribute(spreadName, "0"))
            shadowitem.Add(New XAttribute(shadowColorName, "-8947849"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "3"))
            shadowitem.Add(New XAttribute(positionYName, "3"))
            shadowitem.Add(New XAttribute(blurName, "1"))
            shadowitem.Add(New XAttribute(spreadName, "0"))
            shadowitem.Add(New XAttribute(shadowColorName, "-10066330"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "4"))
            shadowitem.Add(New XAttribute(positionYName, "4"))
            shadowitem.Add(New XAttribute(blurName, "1"))
            shadowitem.Add(New XAttribute(spreadName, "0"))
            shadowitem.Add(New XAttribute(shadowColorName, "-11184811"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "5"))
            shadowitem.Add(New XAttribute(positionYName, "5"))
            shadowitem.Add(New XAttribute(blurName, "1"))
            shadowitem.Add(New XAttribute(spreadName, "0"))
            shadowitem.Add(New XAttribute(shadowColorName, "-12303292"))
            shadowitems.Add(shadowitem)

            ' After the diagonal stack the offset returns to 0,0 and only blur grows, from 2 here
            ' to 4 on the next layer, which also gains a spread of 2.
            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "0"))
            shadowitem.Add(New XAttribute(positionYName, "0"))
            shadowitem.Add(New XAttribute(blurName, "2"))
            shadowitem.Add(New XAttribute(spreadName, "0"))
            shadowitem.Add(New XAttribute(shadowColorName, "-1118482"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "0"))
            shadowitem.Add(New XAttribute(positionYName, "0"))
            shadowitem.Add(New XAttribute(blurName, "4"))
            shadowitem.Add(New XAttribute(spreadName, "2"))
            shadowitem.Add(New XAttribute(shadowColorName, "-1"))
            shadowitems.Add(shadowitem)

            ' From here PositionY is negative and its magnitude grows by two per layer (-2, -4,
            ' -6, -8). Blur (4, 6, 11, 18) and spread (2, 4, 6, 8) widen at the same time, so each
            ' later layer reaches further towards negative Y and spreads more than the one before.
            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "0"))
            shadowitem.Add(New XAttribute(positionYName, "-2"))
            shadowitem.Add(New XAttribute(blurName, "4"))
            shadowitem.Add(New XAttribute(spreadName, "2"))
            shadowitem.Add(New XAttribute(shadowColorName, "-205"))
            shadowitems.Add(shadowitem)

            ' Over this layer and the next two, PositionX alternates 2, -2, 2 rather than moving
            ' in one direction, so the horizontal offsets partly cancel across those layers.
            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "2"))
            shadowitem.Add(New XAttribute(positionYName, "-4"))
            shadowitem.Add(New XAttribute(blurName, "6"))
            shadowitem.Add(New XAttribute(spreadName, "4"))
            shadowitem.Add(New XAttribute(shadowColorName, "-8909"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "-2"))
            shadowitem.Add(New XAttribute(positionYName, "-6"))
            shadowitem.Add(New XAttribute(blurName, "11"))
            shadowitem.Add(New XAttribute(spreadName, "6"))
            shadowitem.Add(New XAttribute(shadowColorName, "-30720"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(shadowitemName)
            shadowitem.Add(New XAttribute(insetName, "False"))
            shadowitem.Add(New XAttribute(positionXName, "2"))
            shadowitem.Add(New XAttribute(positionYName, "-8"))
            shadowitem.Add(New XAttribute(blurName, "18"))
            shadowitem.Add(New XAttribute(spreadName, "8"))
            shadowitem.Add(New XAttribute(shadowColorName, "-56832"))
            shadowitems.Add(shadowitem)

            ' The root is attached only after all twelve children are in place, so the document
            ' holds this single element after the declaration.
            doc.Add(shadowitems)

            ' Nothing is cached, so each access repeats the whole construction above.
            Return doc
        End Get
    End Property
End Class
