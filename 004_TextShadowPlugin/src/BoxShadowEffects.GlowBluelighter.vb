' Supplies one named box-shadow preset as an XML document that is built from scratch on every read
' of the property, so each caller gets its own tree. The root Shadowitems element carries the
' preset's title, foreground and background colors, and a preview image with its type. The root
' holds eight Shadowitem children, one per shadow layer, in the order they are added. Every value
' is stored as an attribute string, so whatever reads the document must parse booleans and numbers
' itself.
Partial Public Class BoxShadowEffects
    Public ReadOnly Property GlowBluelighter As XDocument
        Get
            ' An empty namespace makes every XName below a plain local name, so the written XML
            ' carries no namespace prefixes or xmlns declarations.
            Dim ns As XNamespace = ""
            ' Shadowitems names the root and Shadowitem, without the trailing s, names each layer;
            ' the two differ by one letter, so keep them apart when editing.
            Dim NSitems As XName = ns + "Shadowitems"
            Dim NStitle As XName = ns + "Title"
            Dim NSforeColor As XName = ns + "ForeColor"
            Dim NSbackColor As XName = ns + "BackColor"
            Dim NSmimetype As XName = ns + "Mimetype"
            Dim NSimage As XName = ns + "Image"
            Dim NSitem As XName = ns + "Shadowitem"
            ' The names from here down are the per-layer attributes written onto each Shadowitem
            ' element.
            Dim NSInset As XName = ns + "Inset"
            Dim NSpositionX As XName = ns + "PositionX"
            Dim NSpositionY As XName = ns + "PositionY"
            Dim NSblur As XName = ns + "Blur"
            Dim NSspread As XName = ns + "Spread"
            Dim NSshadowColor As XName = ns + "ShadowColor"

            Dim xmlShadowitems As XDocument
            Dim xShadowitems As XElement
            Dim xShadowitem As XElement
            ' The declaration gives version 1.0 and utf-8 and passes Nothing for standalone, so no
            ' standalone attribute is written; the Nothing content adds no node, leaving the
            ' document empty until the root is attached at the end.
            xmlShadowitems = New XDocument( _
            New XDeclaration("1.0", "utf-8", Nothing), _
                Nothing)

            ' xmlChild is the same document object, not a copy, so adding the root through it at
            ' the end fills the document that is returned.
            Dim xmlChild As XDocument = xmlShadowitems
            xShadowitems = New XElement(NSitems)
            ' Preset-level settings live on the root as attributes: the title repeats the property
            ' name, and the two colors are hex strings, unlike the layer colors further down.
            xShadowitems.Add(New XAttribute(NStitle, "GlowBluelighter"))
            xShadowitems.Add(New XAttribute(NSforeColor, "#FFFFFF"))
            xShadowitems.Add(New XAttribute(NSbackColor, "#000000"))
            xShadowitems.Add(New XAttribute(NSmimetype, "jpg"))
            ' The image data is one long attribute string whose format is named by the Mimetype
            ' value above, and it is rebuilt into the tree on every read along with everything
            ' else.
            xShadowitems.Add(New XAttribute(NSimage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8s403VdhtC2OKitY8sK6bR9P84jivRoUfaOxw1qvs1czIdLZuxq9Dobt/Ca7/AEbwq1yBtjLfQV2ml/Du4lAItXP/AAE19Rh8nnU6HztbNI0+p41D4bdv4DVyPwrJ/wA82r32z+Gs20ZtX/74NaUfw4lGP9Ff/vk17tPh2TR4888SPndfCb4+41L/AMInJ/cavo1fh1Lj/j1f/vg0v/CuZf8An1f/AL5NdP8Aq6zD+3UfOP8Awicn9xqP+ETk/uNX0d/wrmX/AJ9X/wC+TR/wrmX/AJ9X/wC+TR/q6w/t1Hzj/wAInJ/caj/hE5P7jV9Hf8K5l/59X/75NH/CuZf+fV/++TR/q6w/t1Hzj/wicn9xqP8AhE5P7jV9Hf8ACuZf+fV/++TR/wAK5l/59X/75NH+rrD+3UfOP/CJyf3Go/4ROT+41fR3/CuZf+fV/wDvk0f8K5l/59X/AO+TR/q6w/t1Hzj/AMInJ/caopPCb/8APNq+k/8AhXMv/Pq//fJqN/hzL/z6v/3yaT4dY1nqPmabwvIv8BqjN4fdc/Ia+m7j4bSnP+iv/wB8msHUvhvOoJ+yvj/cNcFbh+UUdlLO4yPnSbR2XPymqM1iV7V7Vq/gyS33FoSv1FcNrGj+Tu+XFfO4nLZUdz3cPj1V2OAmh21XxWtfQ7WNZrJzXzlSNnY92EuZXNCxjyy16F4UsfMK8ZrhdNj3SLXrPgWy8wrxX0WVUvaVEjwsyqclNs+n/wBlv4RwfEHxNYadN+7jnnSJpdm7YGYAtjjOPTNfodpP7GvhXS7dY2uPPYfxG2Az/wCPV8u/sK2Yh8W2Rxz50f8AOv0jr0c+xeIwNeNKjPlVjhyXDUMXRlUqxu7niK/so+Fl6OP+/A/xp/8Awyr4X/v/APkAf417XRXzf9sY/wD5+s97+y8F/wA+0eK/8Mr+GP7/AP5AH+NH/DK/hj+//wCQB/jXtVFP+2cw/wCfzD+ysF/z6R4r/wAMr+GP7/8A5AH+NH/DK/hj+/8A+QB/jXtVFH9s5h/z+Yf2Vgv+fSPFf+GV/DH9/wD8gD/Gj/hlfwx/f/8AIA/xr2qij+2cw/5/MP7KwX/PpHiv/DK/hj+//wCQB/jR/wAMr+GP7/8A5AH+Ne1UUf2zmH/P5h/ZWC/59I8V/wCGV/DH9/8A8gD/ABo/4ZX8Mf3/APyAP8a9qoo/tnMP+fzD+ysF/wA+keK/8Mr+GP7/AP5AH+NJ/wAMreF/7/8A5AH+Ne10Uf2zmH/P5h/ZWC/59I8Tb9lPwu38f/kAf41Wuv2RfClzGUL4z38gf417rRUvOMe96rH/AGXgltTR+cH7Wn7Mum/DjTxc2En2mGSEyFvKCbTk8dT6dfevz38W6X5RkwK/ZP8AbXhE3gcgjP7lv61+THjnT9vmnFfd4PnxmWqtVd2fG4rkwmPdKnoj571iHbI3HesNl+Y11XiCHbI/HeuaZfmNfA4mNptH2mHleCNfR0zMte1/D23+5xXjmhrmZK9w+HsfypX1WRQvVR85nErU2fe37EsezxVZ/wDXaP8AnX6I1+ef7FYx4rs/+uyf+hV+hlY8XK2OXojbhl3wb9Qooor4Y+vCiiigAooooAKKKKACiiigAooooAKKKKACiiigD50/bKXd4LP/AFyb+tflb48txsl4r9VP2xv+RNP/AFyb+tflv45j+SWv2LI482TfNn5bnErZr8kfNviiHbM/1rkWX5jXceLI/wB9J9a4uRf3jV+e42NqrPt8JL92jZ0M/vkr3H4esNqV4Ror7Zkr2/4eyfKnNfR5DL96jws5X7tn6AfsWf8AI2Wf/XaP/wBCr9C6/PL9ils+K7P/AK7J/wChV+htcvF/+/L0R08Mf7m/UKKKK+GPrwooooAKKKKACiiigAooooAKKKKACiiigAooooA+d/2xv+RNP/XJv61+XXjgjZLX6iftj/8AImn/AK5N/Wvy08dSfJLzX7JkLtk3zZ+V5yv+FX5I+fvFjDzX+tcTKf3jV1/iqT99J9a42TlzX57jpfvWfcYNfu0XNJk2yrXs3w+uwuzJrxHTpNsi16j4KvfLK816OT1eSqjhzSnz02fpH+xDMJPFdn3/AH0f/oVfotX5h/sL+Io4/HOl27tgy3MSL9S2K/TyjimXPjIy8hcOR5cLKPmFFFFfGH1YUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfOX7Zsnl+Cyf+mLf1r8pvHl4NsvNfqB+3RrcOn+EUt2cCV4GYL7ZYf0r8mvG2pb/N+av1bKavs8oSfdn5vmVP2mZtryPIvEk26V/rXKM3zGt3XJt0jc96512+Y18FipXqM+0w8bQRNZybWFdx4bv/JK5Nef28mCK29P1Dycc08JW9nJMWKpe0jY+lvhx8TLjwrcJNbvhwQeDivpHw/+2h4itbVITMzBeBmT/wCtX5+2HiQw4G6uhsvGpjx83619vRzDD1ElWin6nyFXBV6bfspNeh+g1v8AtmeIJFGZD/38/wDrVaX9sLX2/wCWh/7+V8GWnxB2gDf+taMfxCHHz17VPEZY1rSieTOhmCelRn3L/wANfa//AM9D/wB/KP8Ahr7X/wDnof8Av5/9aviJfiEMff8A1pf+FhD+/wDrXT7bK/8An1Ex9lmP/Pxn25/w19r/APz0P/fz/wCtR/w19r//AD0P/fz/AOtXxH/wsIf3/wBaP+FhD+/+tHtsr/59RD2WY/8APxn25/w19r//AD0P/fz/AOtR/wANfa//AM9D/wB/P/rV8R/8LCH9/wDWj/hYQ/v/AK0e2yv/AJ9RD2WY/wDPxn25/wANfa//AM9D/wB/P/rUf8Nfa/8A89D/AN/P/rV8R/8ACwh/f/Wj/hYQ/v8A60e2yv8A59RD2WY/8/Gfbn/DX2v/APPQ/wDfz/61H/DX2v8A/PQ/9/P/AK1fEf8AwsIf3/1o/wCFhD+/+tHtsr/59RD2WY/8/Gfbn/DX2v8A/PQ/9/P/AK1NP7YGvj/lof8Av5XxL/wsIf3/ANaik+IQ/v8A61LrZX/z6iNUsx/5+M+2ZP2xtfQf6w/9/KydQ/bV8RJGwEhB/wCun/1q+L7j4hdfnrFvfHRkz8361xVsTlq+GnE66WHx7etRnv3xQ/aB1TxxHIt7Mz5B6tmvnXxLqwm381mX3isyZ+b9a5vUNYM2ea+dxmYQlHkhoj3MLgZxlzT1ZmapNuc/Wsdm+Y1au5txPNUGY5r4mrLmlc+tpx5UIrYqxHOR3oorCLZs0WI7xh3qzHqDr3oorojOXcwlCJYj1WRe9WI9ZkH8VFFdEas11MHTj2Jl1qXH3jR/bUv940UVr7afcz9lDsH9tS/3jR/bUv8AeNFFP20+4vZQ7B/bUv8AeNH9tS/3jRRR7afcPZQ7B/bUv940f21L/eNFFHtp9w9lDsH9tS/3jR/bUv8AeNFFHtp9w9lDsH9tS/3jUba1Kf4qKKTrT7lKlDsQPq8h/iqvJqTnvRRWEqku5tGnHsV5L1jnmq0lyW70UVzyk2bRiiu8m6ot1FFc7Zsj/9k="))

            ' Each layer is a fresh element; reusing the variable is fine because an element
            ' already added stays on the root and is not touched again. All eight layers share no
            ' inset, zero offsets and zero spread, so only blur and color vary between them.
            xShadowitem = New XElement(NSitem)
            xShadowitem.Add(New XAttribute(NSInset, "False"))
            xShadowitem.Add(New XAttribute(NSpositionX, "0"))
            xShadowitem.Add(New XAttribute(NSpositionY, "0"))
            xShadowitem.Add(New XAttribute(NSblur, "5"))
            xShadowitem.Add(New XAttribute(NSspread, "0"))
            ' Layer colors are signed whole numbers stored as text rather than the hex form used
            ' on the root, so a reader has to parse them as integers.
            xShadowitem.Add(New XAttribute(NSshadowColor, "-1"))
            xShadowitems.Add(xShadowitem)

            ' Blur rises from layer to layer: 5, 10 and 15 for the first three, then 20, 35, 40,
            ' 50 and 75, each value larger than the one before.
            xShadowitem = New XElement(NSitem)
            xShadowitem.Add(New XAttribute(NSInset, "False"))
            xShadowitem.Add(New XAttribute(NSpositionX, "0"))
            xShadowitem.Add(New XAttribute(NSpositionY, "0"))
            xShadowitem.Add(New XAttribute(NSblur, "10"))
            xShadowitem.Add(New XAttribute(NSspread, "0"))
            xShadowitem.Add(New XAttribute(NSshadowColor, "-1"))
            xShadowitems.Add(xShadowitem)

            xShadowitem = New XElement(NSitem)
            xShadowitem.Add(New XAttribute(NSInset, "False"))
            xShadowitem.Add(New XAttribute(NSpositionX, "0"))
            xShadowitem.Add(New XAttribute(NSpositionY, "0"))
            xShadowitem.Add(New XAttribute(NSblur, "15"))
            xShadowitem.Add(New XAttribute(NSspread, "0"))
            xShadowitem.Add(New XAttribute(NSshadowColor, "-1"))
            xShadowitems.Add(xShadowitem)

            ' From this layer on, ShadowColor switches to a second number and keeps it for the
            ' last five layers, so the first three and the last five form two color groups.
            xShadowitem = New XElement(NSitem)
            xShadowitem.Add(New XAttribute(NSInset, "False"))
            xShadowitem.Add(New XAttribute(NSpositionX, "0"))
            xShadowitem.Add(New XAttribute(NSpositionY, "0"))
            xShadowitem.Add(New XAttribute(NSblur, "20"))
            xShadowitem.Add(New XAttribute(NSspread, "0"))
            xShadowitem.Add(New XAttribute(NSshadowColor, "-14512641"))
            xShadowitems.Add(xShadowitem)

            xShadowitem = New XElement(NSitem)
            xShadowitem.Add(New XAttribute(NSInset, "False"))
            xShadowitem.Add(New XAttribute(NSpositionX, "0"))
            xShadowitem.Add(New XAttribute(NSpositionY, "0"))
            xShadowitem.Add(New XAttribute(NSblur, "35"))
            xShadowitem.Add(New XAttribute(NSspread, "0"))
            xShadowitem.Add(New XAttribute(NSshadowColor, "-14512641"))
            xShadowitems.Add(xShadowitem)

            xShadowitem = New XElement(NSitem)
            xShadowitem.Add(New XAttribute(NSInset, "False"))
            xShadowitem.Add(New XAttribute(NSpositionX, "0"))
            xShadowitem.Add(New XAttribute(NSpositionY, "0"))
            xShadowitem.Add(New XAttribute(NSblur, "40"))
            xShadowitem.Add(New XAttribute(NSspread, "0"))
            xShadowitem.Add(New XAttribute(NSshadowColor, "-14512641"))
            xShadowitems.Add(xShadowitem)

            xShadowitem = New XElement(NSitem)
            xShadowitem.Add(New XAttribute(NSInset, "False"))
            xShadowitem.Add(New XAttribute(NSpositionX, "0"))
            xShadowitem.Add(New XAttribute(NSpositionY, "0"))
            xShadowitem.Add(New XAttribute(NSblur, "50"))
            xShadowitem.Add(New XAttribute(NSspread, "0"))
            xShadowitem.Add(New XAttribute(NSshadowColor, "-14512641"))
            xShadowitems.Add(xShadowitem)

            ' This is the last and widest layer, with blur 75; a new layer needs another block
            ' like this one, and where its Add call sits decides its place in the list.
            xShadowitem = New XElement(NSitem)
            xShadowitem.Add(New XAttribute(NSInset, "False"))
            xShadowitem.Add(New XAttribute(NSpositionX, "0"))
            xShadowitem.Add(New XAttribute(NSpositionY, "0"))
            xShadowitem.Add(New XAttribute(NSblur, "75"))
            xShadowitem.Add(New XAttribute(NSspread, "0"))
            xShadowitem.Add(New XAttribute(NSshadowColor, "-14512641"))
            xShadowitems.Add(xShadowitem)
            ' The root is added only after all its layers are on it; an XDocument accepts a single
            ' root element, so adding a second element at this level would throw.
            xmlChild.Add(xShadowitems)

            ' The document is built anew on each access, so repeated reads cost a full rebuild,
            ' including the image string, and changes a caller makes never appear in later reads.
            Return xmlShadowitems
        End Get
    End Property
End Class
