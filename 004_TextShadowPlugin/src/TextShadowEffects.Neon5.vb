' Builds, on every read of Neon5, a fresh XML document that describes one text-shadow preset as
' data. Its root element carries the preset's title, two colours, an image string and that image's
' format label as attributes. Nine child elements follow, each holding the offset, blur, spread,
' inset flag and colour of one shadow layer. All values are written as strings, so whatever reads
' the document must parse them back itself. Because nothing is cached, callers can edit the
' returned document without affecting later reads.
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' Each Get builds and returns a new XDocument, so two reads give two independent trees with
    ''' equal content.
    ''' </summary>
    Public ReadOnly Property Neon5() As XDocument
        Get
            Dim XDoc As XDocument
            ' XNamespace.Get with an empty string gives the empty namespace, so every element and
            ' attribute name below is unqualified and the output has no xmlns declarations.
            Dim xmlns As XNamespace = XNamespace.Get("")

            Dim parent As XElement
            Dim child As XElement

            Dim xname_parent As XName
            ' The XName objects are resolved once here and reused for every element and attribute.
            ' Renaming a string here changes that name in every layer at once.
            xname_parent = xmlns.GetName("Shadowitems")
            Dim xname_title As XName = xmlns.GetName("Title")
            Dim xname_forecolor As XName = xmlns.GetName("ForeColor")
            Dim xname_backcolor As XName = xmlns.GetName("BackColor")
            Dim xname_mimetype As XName = xmlns.GetName("Mimetype")
            Dim xname_image As XName = xmlns.GetName("Image")
            ' Shadowitem is the element name of each layer, and Shadowitems is the root that holds
            ' them.
            Dim xname_child As XName = xmlns.GetName("Shadowitem")
            Dim xname_inset As XName = xmlns.GetName("Inset")
            Dim xname_positionx As XName = xmlns.GetName("PositionX")
            Dim xname_positiony As XName = xmlns.GetName("PositionY")
            Dim xname_blur As XName = xmlns.GetName("Blur")
            Dim xname_spread As XName = xmlns.GetName("Spread")
            Dim xname_shadowcolor As XName = xmlns.GetName("ShadowColor")

            ' The declaration asks for version 1.0 and utf-8, and standalone is left out.
            ' XDocument.Save writes this declaration, but XDocument.ToString does not.
            XDoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' The root is filled completely before it is attached to the document, and only one
            ' root is ever added, as an XDocument requires.
            parent = New XElement(xname_parent)
            parent.Add(New XAttribute(xname_title, "Neon5"))
            ' ForeColor and BackColor are hex strings, while the layer colours below are signed
            ' integers. Readers must handle both forms.
            parent.Add(New XAttribute(xname_forecolor, "#FFFFFF"))
            parent.Add(New XAttribute(xname_backcolor, "#000000"))
            ' Mimetype travels next to Image so the consumer can tell how to treat the image text.
            ' The two values must be changed together.
            parent.Add(New XAttribute(xname_mimetype, "jpg"))
            ' The image is a long text literal stored verbatim as an attribute value, so it is
            ' embedded in the preset and read from no file.
            parent.Add(New XAttribute(xname_image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiilVS3QE/SgBKKd5T/wBxvyppUr1GKY9Qop3lueit+VHlv/cb8qLMLMbRTvKf+435UeU/9xvyoswsxtFO8t/7jflTaQBRQAW6DNSfZ5dufLbH0p2bCzexHRQVK9RilVS3QE/QUhCUU7y3/uN+VNII4IwaY9Qop3luf4W/KkMbL1Uj8KAsxKKKKQgooooAKKKKALOm6fNql5HbQKXkc4AFfSfwo+BNzqVoPK09bqc/fd1yB7V4b8M9Qt9O8VW0lyQEOVBPYmv0i/ZW8a6JpcEcd1bQ3rBsmGUkBx9QQf1r6fKcPGVqifvNtf1fufZZHhYTtVT95trp+vVnjh/Zt1Pb/wAgq2/79ivOvHHwBlgvoVuNM8h93/LJcBvav208D+D/AAN448OwapbaDFGHJR4y7nawxkZ3c9R+deOftI/A2y0nytZ02zX+zSQGjGT5Tfjzg4r2I1aGMr/U3eMtveStftoe9CthswxH1CV4z2tJRtddNOvY/OPQv2db+5sY2i0iBY8cbo8mrzfs3alkZ0q2/wC/Yr74+COu+Hb3VLPQNT0KC9NxKI1nLurrnAAwDjH4Z561qfFLxZ4V8L+LW0yx8MWu2zmKSNNJKfNIyCOHGBnnjnge4r2VhZxr/VXGV7X+za33nvrB1IYr6k4ScrXuuS1vv76H56/8M36n/wBAq2/79Cj/AIZv1L/oFW3/AH7FfrZ4A8EeDvGnhOw1c+HbeBrhTujEkhAIJHHze1cH8SPFnw7+Gvid9GvPCK3DqqsZEuXX7wB6fjXn0K8cTXlhaNOcpxvde7036nl4fExxeJlg8PSqSqRvdLk6aPqfmZcfs4amkLN/ZNuwx08sV4P8QfgrNba4scUIs2LYdO31FfuT4fh+G3xA8J6xd6NpUcN1a2skjQyMwdCEJDD5sEZ/+vXxZrPwph8efECFIrbzWaQKqKuSxJ6VE8K8cpwcGnB6qSSa+4ipg3mSqU3CSdNrmU0k19x8h+AP2e5LqJPs2mG6k7yzLkfgK9MH7M+s+Tn+z4AMfd8oV+pfw3+APhf4Z+G1vdXtoZ7iCLzJfMGY4gBnGP4jXJXf7QHhiHXvssfhXTGsQdvzQoJD79MD6YrLCy9tzQwkHJR3asl8r7mGDn7dyp4Cm5qG7Vor5X3Pyf8AHX7O8tvC/wBq0nyX/wCesK4pvw5/Z/uLq2222mrcNnmSZM1+y3iz4L+Evix4XTUdKtorOa5j8yJ0UBGP91l7cjHH618z6Da2Xwr8VSWOqaRHcJDIUltpcqD1HVSD+vbvW+Bo08wnKdH447qy5v8AI6Muw9LNKk6lBWqQ3i0lL/L5/fY+OW/Zu1MKT/ZVsf8AtmK828VfAN4dcgWbTPJk3crGuFav3E8L+AfBHirw/ZarbaDEsN1HuCs75HOCPveoNfPf7RXwTtvC+rRarZ2mdMlbchxnym7oT/LP9DWFKpQzCt9UV1LtJLddNOpzUauGzTEfUVeM10mo7rpp1Pz+0r9nPUbizR00i3RMcbowazvFv7PN7Z6ZK9xpEPlY5aNMEV+lXwG1Tw14o1G28P6hoFtPMVbbdB3D5AJ5AbHtwBXE/tIeKvDOlw6jY2ekwadDbGSLeHZmlPTJ3Hjp29e9d1ajKFSWGkmmle/u2t/wT069CVOrPCTjJOKu21Hlt06319D8YvGng+48L3zK6nyGJ2N/Subr2r476xZ3EYgjKmVpmcAdhXitfAY2jCjV5YPon6H5dmFCGHr8tN6WT9L9AooorgPNCiiigBUYowKnBFfYH7NN9NLNorl23N8p564NfH1fXX7Mv3tD+p/nX0eS/wASfovzR9Zw9/Gn6L80frV8OvGw+H/wi0/UnXfB/ahilX1QxjP48V7f/wASvxr4d/5Z32l30X1DKf5EH8QRXy/rEe/9m6P21TP/AJCFT/sx/GaKxl/4R+/uV+wyPiN3P+qf/A//AF/Wvdx2WfWKNTGUH+8jN6d15eaPpcyyf61h6uPw7/ewnK67pW280Z9p8M7v4b/HfRrdlL2U15HJBMOjIX/n61wH7QmV+KGpYOM3r/8AoRr7q1jw/Z63JZS3EatNZzLPDJjlSCD19Divhb9ob/kqGof9fr/+hGvRyvNJ5lWU5/HGFn567nrZLnM83xCqVNJwp8rff3t/mfXfwGG34W6OPZ//AEI15T8QvhbeePP2iIJWsmm0mEwPcSOp8vaqKSCffBFer/Af/kl+j/R//QjWNrHxkk8P/GKPwtdIjWNx5SI2MMjOowc9xk968DC1sVRzHFTwivK0/kr6teZ8vgq+Nw+bY2pgY3nap8lfVrzR88+JPEz/AAv+JXipNOWG2tLhrm0NuF2xiN9y4AGMYyCPoPpXXfsr6DDrHjS71aRPMW1hLxt23k4H6En8K8w+Pukt4g+JWsQQsQ322The/wAxr2b9kvzNC1rWtCu4mgu44cskoKurKwBUg9+f0r7PMalRZVOcY2k4Ru+rWi/U/QM1qVI5LUqRjaUqcbvq1ov1PTv2htUk0z4b3XlnHnyrG3+7y38wK/LLWPiDex/FRbdZW8nzNu3PvX6g/tLRtJ8N2IGcXC/+gtX5J6tYy/8AC3Au08zZ/WvkctnOngYez0vJ/ofDZTUnRy2m6btebv8AgfrN+zDqjah8O9jMWMU5xk5wCoOP515t+194bhtdX0nWo1VWukMcmByWTHP5ED8K7n9lHT2tfA11Oc/vZUX2+Vf/ALKuZ/bGv4nt9AsQ379TJKV/2SQB/wCgmuvLXKPEdobNu/8A4Dd/id2USlDiy1PZt3/8Bu/xN3wn8SI/AHw98BS3QzZXgmim9QA4ww9xmvX9c0XTfG/h2WyuQtzY3kYKupz1GVZT696+VfiZHt+BfgR848sXDf8Aj4rr/wBmH4xxX1rH4cvp9y5xayM33W/uH2Pb3+tRmOW81F4/DO1SM539FN2a80Z5rk/Nh5ZnhHarGpUulvZTlZrzX5GF8LfAN/8ADz49Q6ddoRH+8aKT+GRCpwwr5m/bLkZdYvlUkBrp84+tfpxfaDaX2pWWoSRD7ZZk+XL3wRgr9K/Mf9s/jXLz/r6f+ZrWhmUs0nKrNWkoxT82m/zNsNm0s4nOvUVpKEIy82pPX5n5hfECd5vFV+GYkLIQPaudre8df8jVqP8A11NYNfC4r+PP1Z+bY3/ean+J/mFFFFcpxBRRRQBqeG9Dk8QatDZxcFzyfQV92fs1/Cm7mazmhUtDb4C4HU18QeBdcTw/4igupR+7+630NffH7O/x+s/BtnEyTtCyndFPGcFfoa+qyd0oJTb1vr+h9rkLoU0pt+9fX00t8rn37qngfV1/Z8is/skrXDXf2lowp3LGU25I/D9a+M7iTUPhj4s824Zltpn78Y5r07/htCbH/Ix3uP8Aru1fN/7RHx4tPFwacTszb98lxIcszE5JJ7mvovrEqEJOUk25OStfr0PrFipYWnNynFtycly369Hc/T79nv4uQ+ONBh0+5mVr6GMeUxPMqAdPqP5fSvm745WEuqfFbVkiRndLx8BRn+I18z/s9/tGnwx9lka9I8shop1PQivV7v8AaV05fFkmuJqTx6lI7SG4hOxgzZyQR06npWuW/VsNiamJTS5o7ef+TNcp+p4TF1cWmkpx+H+9e/3M++vgnY3Gm/DTR4bmJoZQrHawwcFiRXhf7Rnwu8X658SxrWg6ddXMbJGUmtlLFWVQOo6HIrxtf2zp1AH/AAkl8f8Atu3+NH/DZ1x/0Ml9/wB/m/xrmwMK2Bx08dTqQblfR3tq7nJl1OvluY1MxpVabc+a6d7Wk7nvHwf/AGffEH/CVR+JPGT4dH88QyvvkmkznLde/Jzyf1rhLrx8fCPxzvNbgcGN7yRimcb0ZjkfiCa4Jv20J1jbPiO9PH/Pdv8AGvmj4q/tAreeIIbm0uBCu/hmONxru+uz9rUq4uUZ80eVRjokup6X9oT9tVrY+cZqceRRirJR67n68azHp/xW8AXUWnzrJHdRZjJ6pIOQreh7fjXw3qX7Nmq/8LADtpNwb0PwojJzz1HtXB/Cb9rq68OxxZvJbOTABZG+Vvr2Ir2tf25rvyd39sQdP+eMef5V5mDpzwXNCi4yg3dKV00/udzx8DSnlynToShODd0ptpxfyTufVvgnSbP4T/DyCPUpkt/KUy3DFv4yPuj1OABx6V8m/FLxNf8AxS8bSXUETtHuEcMS5O1BwB/nuTXknxW/bAuPEEbhr2W8cZwCcIv0HQVz/wAK/wBpyLSbgXclxJaXak7J4mKsM8HBHsTXXlrpZfWniasuarK+v2Ud2TujllepjK0lOtO+uvKr9D7K+JngPWJvgn4XtPscnmWqS+eoHMe8grkdq+P9L1XUPhd4uWK7kZIJJMqTxjmvS2/bQm2n/io77H/Xdv8AGvlv9oL43Wvie+F2s+wB9zTOeWbOc1P1mWHp+9JN3b0v1d3e5H1ueFpWnKMnzOWl/tNtp39T9avgj8UoPiF4dijllB1G3QbyTnzV7N9fWvgH9tDjXLz/AK+n/ma5X9nr9pxvCa20rXpjkjAMcynI/wDr/SuS/aS+Nlh4tumufPVlDGR5OmT1rhpQo4epUqU3ZTtp211+R51Gnh8LVqVaTsp207O938j4V8df8jVqP/XU1g1peI9QGqa1d3S/dkkJFZtfE4iSnWnJbNs/OsVJVK9Scdm3+YUUUVznKFFFFABXT+HfiFqfhuHyYWWSL+64ziuYorWlWnRlz03Zm9GvUw8+elKzPQv+F0at/wA8of8AvmsDxJ461LxKoS4cJEP4EGBXOUV01MdiaseSc20ddXMsXWg4VKjaZ0nhbxzfeGHIjxNCesb9K6C4+NGpvMGigiiT+7jNed0UU8biKUeSErIVLMcVRgqdOdkeh/8AC6NW/wCeUP8A3zR/wujVv+eUP/fNeeUVr/aWL/nZv/a+O/5+P8D0L/hdGrf88of++a5fxB4u1DxHcCS5kxt+6q8AVi0VjVxmIrR5ak20c9bMMViI8lSbaOs0H4laxoaLGsvnwj+CTmui/wCF4Xnl4+wxbvqa8xorSnmGJprlU9PPX8zWnmmMpR5Iz087P8zr9c+KGsa0jR+YLeI/wx8U3QfiVq2hweSjrNH2EgzXJUVn9dxHP7TndzP+0MV7T2vtHzHoX/C6NW/55Q/981zXiPxlqHiaRTdOAi9EUYFYVFFTG4itHknNtBWzDFV4clSo2jqvCvxCvvDKmNQLiH+4/ameLPHl74oKq6rBCvSNK5iio+tVnT9jze6Z/Xa7o+w5vd/r5hRRRXKcQUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAf/2Q=="))
            ' items1 through items9 are not new elements. Each is another reference to parent, so
            ' every layer is added to the same root, in source order.
            Dim items1 As XElement = parent
            ' child is reassigned to a brand-new XElement before each layer. A layer that has
            ' already been added keeps its own attributes when the variable moves on.
            child = New XElement(xname_child)
            ' Inset is the text "False" in every layer of this preset, so none of these layers is
            ' marked inset.
            child.Add(New XAttribute(xname_inset, "False"))
            child.Add(New XAttribute(xname_positionx, "0"))
            child.Add(New XAttribute(xname_positiony, "0"))
            child.Add(New XAttribute(xname_blur, "2"))
            child.Add(New XAttribute(xname_spread, "0"))
            ' ShadowColor is a signed integer written as decimal text, unlike the hex root
            ' colours. Readers need an integer parse that accepts a leading minus sign.
            child.Add(New XAttribute(xname_shadowcolor, "-1"))
            items1.Add(child)
            ' The first five layers all sit at offset 0,0 and differ only in blur, spread and
            ' colour. Their spread grows through 0, 2, 6, 7 and 15, so each layer reaches further
            ' out around the text than the one before.
            Dim items2 As XElement = parent
            child = New XElement(xname_child)
            child.Add(New XAttribute(xname_inset, "False"))
            child.Add(New XAttribute(xname_positionx, "0"))
            child.Add(New XAttribute(xname_positiony, "0"))
            child.Add(New XAttribute(xname_blur, "4"))
            child.Add(New XAttribute(xname_spread, "2"))
            child.Add(New XAttribute(xname_shadowcolor, "-2130706433"))
            items2.Add(child)
            Dim items3 As XElement = parent
            child = New XElement(xname_child)
            child.Add(New XAttribute(xname_inset, "False"))
            child.Add(New XAttribute(xname_positionx, "0"))
            child.Add(New XAttribute(xname_positiony, "0"))
            child.Add(New XAttribute(xname_blur, "6"))
            child.Add(New XAttribute(xname_spread, "6"))
            child.Add(New XAttribute(xname_shadowcolor, "-65281"))
            items3.Add(child)
            Dim items4 As XElement = parent
            child = New XElement(xname_child)
            child.Add(New XAttribute(xname_inset, "False"))
            child.Add(New XAttribute(xname_positionx, "0"))
            child.Add(New XAttribute(xname_positiony, "0"))
            child.Add(New XAttribute(xname_blur, "4"))
            child.Add(New XAttribute(xname_spread, "7"))
            child.Add(New XAttribute(xname_shadowcolor, "-1"))
            items4.Add(child)
            ' This fifth layer has the largest spread, 15, with a blur of 3, and it is the only
            ' layer with its colour value.
            Dim items5 As XElement = parent
            child = New XElement(xname_child)
            child.Add(New XAttribute(xname_inset, "False"))
            child.Add(New XAttribute(xname_positionx, "0"))
            child.Add(New XAttribute(xname_positiony, "0"))
            child.Add(New XAttribute(xname_blur, "3"))
            child.Add(New XAttribute(xname_spread, "15"))
            child.Add(New XAttribute(xname_shadowcolor, "-14540254"))
            items5.Add(child)
            ' Layers six to nine share blur 2, spread 9 and one colour value, and differ only in
            ' offset. Here x is -4.
            Dim items6 As XElement = parent
            child = New XElement(xname_child)
            child.Add(New XAttribute(xname_inset, "False"))
            ' PositionX is negative here, so this is the only layer moved along negative x. Layer
            ' seven mirrors it with +4.
            child.Add(New XAttribute(xname_positionx, "-4"))
            child.Add(New XAttribute(xname_positiony, "0"))
            child.Add(New XAttribute(xname_blur, "2"))
            child.Add(New XAttribute(xname_spread, "9"))
            child.Add(New XAttribute(xname_shadowcolor, "-65281"))
            items6.Add(child)
            ' This layer is the +4 x twin of layer six, so together they spread the same colour
            ' equally to both sides.
            Dim items7 As XElement = parent
            child = New XElement(xname_child)
            child.Add(New XAttribute(xname_inset, "False"))
            child.Add(New XAttribute(xname_positionx, "4"))
            child.Add(New XAttribute(xname_positiony, "0"))
            child.Add(New XAttribute(xname_blur, "2"))
            child.Add(New XAttribute(xname_spread, "9"))
            child.Add(New XAttribute(xname_shadowcolor, "-65281"))
            items7.Add(child)
            ' Layers eight and nine repeat the same pair on the y axis, with -4 here and +4 next.
            ' The four offset layers end up symmetric around the text.
            Dim items8 As XElement = parent
            child = New XElement(xname_child)
            child.Add(New XAttribute(xname_inset, "False"))
            child.Add(New XAttribute(xname_positionx, "0"))
            child.Add(New XAttribute(xname_positiony, "-4"))
            child.Add(New XAttribute(xname_blur, "2"))
            child.Add(New XAttribute(xname_spread, "9"))
            child.Add(New XAttribute(xname_shadowcolor, "-65281"))
            items8.Add(child)
            ' This layer is the last one added, so it is the final Shadowitem in document order.
            ' Any consumer that depends on layer order will see it last.
            Dim items9 As XElement = parent
            child = New XElement(xname_child)
            child.Add(New XAttribute(xname_inset, "False"))
            child.Add(New XAttribute(xname_positionx, "0"))
            child.Add(New XAttribute(xname_positiony, "4"))
            child.Add(New XAttribute(xname_blur, "2"))
            child.Add(New XAttribute(xname_spread, "9"))
            child.Add(New XAttribute(xname_shadowcolor, "-65281"))
            items9.Add(child)
            ' Attaching the finished root is the last step, and the document has no other content
            ' besides the declaration.
            XDoc.Add(parent)

            ' The caller gets the only reference to this new tree, so any edits it makes stay
            ' local to that copy.
            Return XDoc
        End Get
    End Property

End Class
