' Builds an XML description of a shadow preset called GlowGoldDarker and hands it back as a new
' XDocument. The root Shadowitems element carries the preset's title, its fore and back colors, a
' picture format and the encoded picture text. Below it sit eight Shadowitem children, and the
' order they are added is their document order. Every child is an outer shadow with zero offset
' and zero spread. The children differ only in blur, which rises from 5 to 75, and in color value:
' the first three share one value and the last five share another.
Imports System.Drawing.Drawing2D


Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Nothing is cached. Each read builds the whole tree again, so a caller can change the
    ''' returned document without affecting what the next read returns.
    ''' </summary>
    Public ReadOnly Property GlowGoldDarker() As XDocument
        Get
            ' XNamespace.Get("") gives the empty namespace, so every XName below is a plain local
            ' name and the saved XML has no namespace prefix or xmlns attribute.
            Dim d As XDocument
            Dim head As XElement


            'Namespace
            Dim ns As XNamespace = XNamespace.Get("")

            'Root
            Dim XSEshadowitems As XName = ns.GetName("Shadowitems")

            'Atrributes
            Dim XSEtitle As XName = ns.GetName("Title")
            ' These names are only used for attributes on the root element. The shadow-item
            ' attribute names are declared separately below.
            Dim XSEforecolor As XName = ns.GetName("ForeColor")
            Dim XSEbackcolor As XName = ns.GetName("BackColor")
            Dim XSEmimetype As XName = ns.GetName("Mimetype")
            Dim XSEimage As XName = ns.GetName("Image")

            'Elements
            Dim XSEshadowitem As XName = ns.GetName("Shadowitem")

            'Elements Atrributes
            Dim XSEinset As XName = ns.GetName("Inset")
            ' All six attributes are added to every Shadowitem in this same order: Inset,
            ' PositionX, PositionY, Blur, Spread, ShadowColor.
            Dim XSEpositionX As XName = ns.GetName("PositionX")
            Dim XSEpositionY As XName = ns.GetName("PositionY")
            Dim XSEblur As XName = ns.GetName("Blur")
            Dim XSEspread As XName = ns.GetName("Spread")
            Dim XSEshadowcolor As XName = ns.GetName("ShadowColor")

            'Structure Definition
            d = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            ' The declaration asks for UTF-8 and leaves standalone unset. XDocument.Save writes
            ' the declaration, but XDocument.ToString leaves it out.
            With d
                ' The root is built detached and filled completely. It is attached to d only at
                ' the end of the With block.
                head = New XElement(XSEshadowitems)

                ' The title text is the same as the property name.
                head.Add(New XAttribute(XSEtitle, "GlowGoldDarker"))
                ' Both colors are written as "#RRGGBB" hex text. The per-item ShadowColor values
                ' use a different form: the text of a signed integer.
                head.Add(New XAttribute(XSEforecolor, "#FFFFFF"))
                head.Add(New XAttribute(XSEbackcolor, "#000000"))
                ' The format tag "jpg" sits beside the Image attribute, whose long value is stored
                ' exactly as given.
                head.Add(New XAttribute(XSEmimetype, "jpg"))
                head.Add(New XAttribute(XSEimage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8toYt1advYmTHFQWUW5hXaeH9J+0leM15WIr+yVzuo0ud2MW30NpP4TWnb+F5Hx+7NereH/Az3YXbDu/CvRdF+FE8oXFox/4Ca+PxWfQo6XPoqGVyqdD53t/BkrY/dtWhD4FlOP3bV9U6f8IZNozaN/3ya2I/hI4A/wBFb/vk183V4qinZHsQyJtHySvgKTH+qal/4QKT/nk1fXq/Cd8f8ep/75pf+FTv/wA+p/75rj/1rR0f2EfIP/CBSf8APJqP+ECk/wCeTV9ff8Knf/n1P/fNH/Cp3/59T/3zR/rWg/sI+Qf+ECk/55NR/wAIFJ/zyavr7/hU7/8APqf++aP+FTv/AM+p/wC+aP8AWtB/YR8g/wDCBSf88mo/4QKT/nk1fX3/AAqd/wDn1P8A3zR/wqd/+fU/980f61oP7CPkH/hApP8Ank1H/CBSf88mr6+/4VO//Pqf++aP+FTv/wA+p/75o/1rQf2EfIP/AAgUn/PJqgm8ByD/AJZNX2L/AMKnf/n1P/fNRSfCVz/y6t/3yaqPFauJ5Ez4xuPBMq5/dtWZceE5I/8Alm1faN58IXKn/RG/75Ncvq3wjnQMRaNj/dNelQ4ohN2bOKpkko6nyHceH3jz8hrMuNLMeeK+kNe+Hclru3QFfwrzPxF4d+z7vlxivq8Jm0a9rM8LEZfKlueUXFvtqmU56Vv6pb+Wx4rGZfmNfV058yueFOPKzW0yPdIteteA9M85k4rzDRY90y1718L9N83ZxXyudVvZ0mz3ctp89RI+q/2ZvhPB4z1qxs5hsjmlRGk27toJwTjvivu/Sf2X/DmlwhPNEpH8XkAf1r59/Y509bfWrU7efMTt7190V5HDWBwuY4adbEQ5ne2p351ia+DrRp0pWVjy5P2ffD8fTH/fof41IPgHoI9P+/Q/xr02ivrf7Byx/wDLhfieB/auN/5+s8z/AOFDaF6j/v0P8aP+FDaF6j/v0P8AGvTKKX9gZX/z4X4j/tbG/wDP1nmf/ChtC9R/36H+NH/ChtC9R/36H+NemUUf2Blf/PhfiH9rY7/n6zzP/hQ2heo/79D/ABo/4UNoXqP+/Q/xr0yij+wMr/58L8Q/tbHf8/WeZ/8AChtC9R/36H+NH/ChtC9R/wB+h/jXplFH9gZX/wA+F+If2tjv+frPM/8AhQ2heo/79D/Gj/hQ2heo/wC/Q/xr0yij+wMr/wCfC/EP7Wx3/P1nmf8AwobQvUf9+h/jSf8AChdBPp/36H+Nem0Uf2Blf/PhfiH9q43/AJ+s8wb4A6A3XH/fof41Uuv2b/Dl1GVYgZ/6Yj/GvWqKpZDli2or8Sf7Uxr3qM+Ef2mv2edP8F6cbiybz0eIuW8sJtOTx1Pp+tfnv4+0PyTN8tfsL+1Pbi48IuCM/um/rX5a/E7Sdnnnb61+b472eX5s6FFWjpofZYXnxeAVWpqz5L8QW/lyPx3rmmX5jxXceLLfy5pPrXGuvzGv0zCT5qaZ8XiI2nY3/D8e6dK+kvhJZ5EZx6V87+GY83EdfTXwliwsdfF8STtRZ9Hk0b1Efff7J8Ij1i1xx+8T+dfaFfG37K67dYtf+ui/zr7Jro4Gd8tl/iZlxP8A74vQKKKK/Rj48KKKKACiiigAooooAKKKKACiiigAooooAKKKKAPGf2lV3eFmH/TM/wBa/NT4o2Y8ufj1r9Lv2kOfDDf9cz/Wvzh+J0f7qbivwbiOTjn/AMkfqeTxvlXzZ8b+NrfbcScd64CRf3jcV6b48hxNL/vV5vMn7xvrX6ll8r0UfDYuNqjOi8Ln/SI6+nPhKw2x/hXy54bk23EfNfTHwjmG2PmvlOJY/uWe9k0v3iP0J/ZZP/E4tf8Aron86+x6+NP2VW3axa/9dE/nX2XXXwLplsv8TOfij/fF6BRRRX6OfHhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB47+0f/yLLf8AXM/1r85fiYw8uf6V+jH7SRx4Xb/rmf61+b3xPlAjn5r8D4lV8/8Akj9VyZ2yr5s+T/HrDzpfrXmk3+tb616B46mzPJz/ABV51K37xvrX6llsbUUfD4x/vGaWgybZ0r6L+E98E8vJ9K+adHk2yrzXt/w21LySgzivLz6j7Si0d2VVOWoj9OP2SboTaxa8/wDLRP519r1+fn7GviSM+JdPgZ+ZJo1HPq1foHS4Mh7PAzj/AHmHEcubFRl5BRRRX358oFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHi37TUgj8KuT/zzP8AWvzK+KOogrOM+tfo1+11rUWm+FxEzgSPCSF9ua/LP4kax5hn+avxbO6Htc8cl2R+k5ZU5MsS9T5/8Z3G+eTnvXCyN85rp/FFxvmk571yTt8xr9LwUOWkkfF4mV5sn06TbItem+DdU8hl5xXk9rJtIrpdJ1b7Pgg0sdQ9rFoMLV9nK59gfDP4py+GZI5YZMOMd6+lfDn7XWrR26RNKWA4+/X5u6X4yMGPm/Wut034kmHGX/WvzvEZXiqTbw8nH0Pr6WNoVEvaxTP0htP2rNSmUfvP/H6vL+09qTf8tP8Ax+vz3sfixsABk/WtiH4uDA/efrXz1XC5wnpWkevCvl7WtNH3oP2mtS/56f8Aj9L/AMNNal/z0/8AH6+FV+LS7f8AWfrS/wDC2l/56frXL9Xzn/n9I29pl3/PtH3T/wANNal/z0/8fo/4aa1L/np/4/Xwt/wtpf8Anp+tH/C2l/56frR9Xzn/AJ/SD2mXf8+0fdP/AA01qX/PT/x+j/hprUv+en/j9fC3/C2l/wCen60f8LaX/np+tH1fOf8An9IPaZd/z7R90/8ADTWpf89P/H6P+GmtS/56f+P18Lf8LaX/AJ6frR/wtpf+en60fV85/wCf0g9pl3/PtH3T/wANNal/z0/8fo/4aa1L/np/4/Xwt/wtpf8Anp+tH/C2l/56frR9Xzn/AJ/SD2mXf8+0fdP/AA01qX/PT/x+mN+05qS/8tP/AB+vhn/hbS/89P1qCX4tAf8ALT9aaw+c/wDP6QnVy5f8u0fcs37UupRqf3n/AI/WDqn7XOqQxsFkwf8Afr4mvPi3nOJP1rnNS+KHm5+f9a9LD4PNm/erS+85KuIwC+Gmj6N+J/x/vvFsMiXUxYH/AGs18xeM9eFx5nzdaxNT8eGbPz/rXHat4gNzn5q+pwOV1Iz56mrPCxWOhKPLDRGLrlx5kjfWufZ/mNXb648xjzWWzfMea/QqMOWNj5KpLmYyOTbVyK6K96KK6ZRTMU2W49Qde9W49WkXHNFFcsqcexvGci5Hrsq/xGrUfiKZcfOaKK5ZUYdjaNSXcsDxNNj71L/wk0396iisPYU+xr7WfcP+Emm/vUf8JNN/eooo9hT7D9rPuH/CTTf3qP8AhJpv71FFHsKfYPaz7h/wk0396j/hJpv71FFHsKfYPaz7h/wk0396j/hJpv71FFHsKfYPaz7h/wAJNN/eqKTxJN/fNFFNUKfYl1Z9yrJr8rfxGqkusyt1aiiumNGC6GTqS7lSXUnbvVOW8ZupoorqjCPYwlJlSWbdVYtzRRXTExZ//9k="))

                ' Every value below is text, for example "False" or "5", so whatever reads this
                ' XML has to parse the numbers and the boolean itself.
                Dim t1 As XElement
                t1 = New XElement(XSEshadowitem)

                'Phase 1/8
                t1.Add(New XAttribute(XSEinset, "False"))

                ' With both offsets at 0 the shadow is not shifted in either direction. All eight
                ' items keep this offset.
                t1.Add(New XAttribute(XSEpositionX, "0"))
                t1.Add(New XAttribute(XSEpositionY, "0"))

                ' The blur values go 5, 10, 15, 20, 35, 40, 50, 75 across the eight items. They
                ' always increase, but the steps are not equal; for example, 20 to 35 is a bigger
                ' jump than the steps before it.
                t1.Add(New XAttribute(XSEblur, "5"))
                ' Spread is 0 on every item, so the items differ only in blur and color.
                t1.Add(New XAttribute(XSEspread, "0"))
                ' "-1" is the color value shared by items one to three.
                t1.Add(New XAttribute(XSEshadowcolor, "-1"))

                ' Adding an item to head places it after those already added, so the items appear
                ' in the XML in blur order from smallest to largest.
                head.Add(t1)

                Dim t2 As XElement
                t2 = New XElement(XSEshadowitem)

                '2/8
                t2.Add(New XAttribute(XSEinset, "False"))

                t2.Add(New XAttribute(XSEpositionX, "0"))
                t2.Add(New XAttribute(XSEpositionY, "0"))

                ' Blur doubles the first item's 5.
                t2.Add(New XAttribute(XSEblur, "10"))
                t2.Add(New XAttribute(XSEspread, "0"))
                t2.Add(New XAttribute(XSEshadowcolor, "-1"))

                head.Add(t2)

                Dim t3 As XElement
                t3 = New XElement(XSEshadowitem)

                '3/8
                t3.Add(New XAttribute(XSEinset, "False"))

                t3.Add(New XAttribute(XSEpositionX, "0"))
                t3.Add(New XAttribute(XSEpositionY, "0"))

                ' This is the last item that uses the first color value.
                t3.Add(New XAttribute(XSEblur, "15"))
                t3.Add(New XAttribute(XSEspread, "0"))
                t3.Add(New XAttribute(XSEshadowcolor, "-1"))

                head.Add(t3)

                Dim t4 As XElement
                t4 = New XElement(XSEshadowitem)

                '4/8
                t4.Add(New XAttribute(XSEinset, "False"))

                t4.Add(New XAttribute(XSEpositionX, "0"))
                t4.Add(New XAttribute(XSEpositionY, "0"))

                t4.Add(New XAttribute(XSEblur, "20"))
                t4.Add(New XAttribute(XSEspread, "0"))
                ' From this item on the color value changes to "-26368", and the remaining five
                ' items keep it.
                t4.Add(New XAttribute(XSEshadowcolor, "-26368"))

                head.Add(t4)

                Dim t5 As XElement
                t5 = New XElement(XSEshadowitem)

                '5/8
                t5.Add(New XAttribute(XSEinset, "False"))

                t5.Add(New XAttribute(XSEpositionX, "0"))
                t5.Add(New XAttribute(XSEpositionY, "0"))

                ' Blur moves straight from 20 to 35 here, with no item at 25 or 30.
                t5.Add(New XAttribute(XSEblur, "35"))
                t5.Add(New XAttribute(XSEspread, "0"))
                t5.Add(New XAttribute(XSEshadowcolor, "-26368"))

                head.Add(t5)

                Dim t6 As XElement
                t6 = New XElement(XSEshadowitem)

                '6/8 Blur 40  = No Inset Blur
                t6.Add(New XAttribute(XSEinset, "False"))

                t6.Add(New XAttribute(XSEpositionX, "0"))
                t6.Add(New XAttribute(XSEpositionY, "0"))

                ' This item and the two after it keep the second color value; only their blur
                ' grows.
                t6.Add(New XAttribute(XSEblur, "40"))
                t6.Add(New XAttribute(XSEspread, "0"))
                t6.Add(New XAttribute(XSEshadowcolor, "-26368"))


                head.Add(t6)

                Dim t7 As XElement
                t7 = New XElement(XSEshadowitem)

                '7/8 Blur 50  = No Inset Blur
                t7.Add(New XAttribute(XSEinset, "False"))

                t7.Add(New XAttribute(XSEpositionX, "0"))
                t7.Add(New XAttribute(XSEpositionY, "0"))

                ' The blur step between items grows again here, to 10.
                t7.Add(New XAttribute(XSEblur, "50"))
                t7.Add(New XAttribute(XSEspread, "0"))
                t7.Add(New XAttribute(XSEshadowcolor, "-26368"))


                head.Add(t7)

                Dim t8 As XElement
                t8 = New XElement(XSEshadowitem)

                '8/8 Blur 75  = No Inset Blur
                t8.Add(New XAttribute(XSEinset, "False"))

                t8.Add(New XAttribute(XSEpositionX, "0"))
                t8.Add(New XAttribute(XSEpositionY, "0"))

                ' 75 is the widest blur, so this is the outermost item and it comes last in the
                ' document.
                t8.Add(New XAttribute(XSEblur, "75"))
                t8.Add(New XAttribute(XSEspread, "0"))
                t8.Add(New XAttribute(XSEshadowcolor, "-26368"))


                ' All eight items are now inside the root element, and they stay in the order they
                ' were added.
                head.Add(t8)

                ' Inside the With block, .Add is d.Add. Because an XDocument accepts only one root
                ' element, head is added exactly once, after it has been filled completely.
                .Add(head)
            End With
            ' The caller gets the new document, with its declaration and one root holding eight
            ' items.
            Return d
        End Get
    End Property

End Class
