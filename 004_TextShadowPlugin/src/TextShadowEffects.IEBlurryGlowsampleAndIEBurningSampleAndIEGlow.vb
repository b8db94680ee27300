' Builds three preset shadow definitions as XML documents, one per read-only property, and each
' property builds its document anew on every Get, so a caller can change the returned XDocument
' without affecting later reads. Every property follows the same path: it makes unqualified XNames
' from an empty namespace, builds a Shadowitems root, appends Shadowitem children that each carry
' Inset, PositionX, PositionY, Blur, Spread and ShadowColor attributes, and then attaches the root
' to a document with a UTF-8 declaration. Only the blurry-glow sample also puts a title, fore and
' back colors, a Mimetype and an Image on the root. The properties share no state, so they can be
' read in any order.
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' IE-Blurry-glow-sample
    ''' </summary>
    Public ReadOnly Property IEBlurryGlowsample() As XDocument
        Get
            ' An empty namespace makes every XName below a plain local name, so the elements and
            ' attributes are written with no prefix or xmlns declaration, and a reader must look
            ' them up by bare name.
            Dim xns As XNamespace = ""

            ' The root name is the same in all three properties, so each preset has the same outer
            ' shape.
            Dim shadowitemsXName As XName = xns.GetName("Shadowitems")

            ' These five names are used only for root attributes, and only in this property; the
            ' other presets leave them out, so any reader must treat them as optional.
            Dim titleXName As XName = xns.GetName("Title")
            Dim foreColorXName As XName = xns.GetName("ForeColor")
            Dim backColorXName As XName = xns.GetName("BackColor")
            Dim mimetypeXName As XName = xns.GetName("Mimetype")
            Dim imageXName As XName = xns.GetName("Image")

            Dim shadowitemXName As XName = xns.GetName("Shadowitem")

            ' These are the per-layer attribute names; every Shadowitem built in this file carries
            ' all six of them.
            Dim insetXName As XName = xns.GetName("Inset")
            Dim positionXXName As XName = xns.GetName("PositionX")
            Dim positionYXName As XName = xns.GetName("PositionY")
            Dim blurXName As XName = xns.GetName("Blur")
            Dim spreadXName As XName = xns.GetName("Spread")
            Dim shadowColorXName As XName = xns.GetName("ShadowColor")

            ' The declaration sets version 1.0 and UTF-8 encoding; passing Nothing for standalone
            ' leaves that attribute out when the declaration is written.
            Dim result As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            With result
                ' The root is filled in completely first and is attached to the document only
                ' once, at the end of the With block.
                Dim shadowitemsXElement = New XElement(shadowitemsXName)
                ' All values are literal strings, so the XML text is exactly these characters and
                ' no culture-dependent number formatting is involved; Image and Mimetype are
                ' stored as given and are neither checked nor decoded here. Each attribute name
                ' may appear only once per element, because adding a duplicate XAttribute throws.
                shadowitemsXElement.Add(New XAttribute(titleXName, "IE-Blurry-Glow-sample"),
                                            New XAttribute(foreColorXName, "#FFFFFF"),
                                            New XAttribute(backColorXName, "#000000"),
                                            New XAttribute(mimetypeXName, "jpg"),
                                            New XAttribute(imageXName, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiinLGWoAbRUv2dvQ00wsO1ADKKkWBm7U77K3oaAIaKm+yv6Gj7K/oaAIaKla3Ze1RlCKAEop6ws3an/ZW9KAIaKe0LL2oELHtQAyipfs7YzimmFh2oAZRUghb0pGiK9qAGUUUUAFFFFABRRRQBJDH5jAV1Wg+GX1BlCrnPtXN2H+tXPrX0F8C47OPXLGe70+31WCNwz2d00ixSj+6xjZHA/3WBpiexzNv8J7qaHcIWIx6Vlah8Nbm2cgxMPwr9tfgh8Bfgz8UfANprUPgJNPm3GC4tv7Ru3VJAATtYy8ghgfxx2rxj9qT9j/TfB+pLrHh2z8vw/dEKIdzObaTH3SWJJBwSCT6j0ype47McfeV0fltp3w2nuP+WR/KtqP4R3DY/dN+VfePwN8C+E7TxRpui+KPBVnr9rfXscBu2u7qC4h3lUGPLlCFQecFcnJ+bpjsfidoHgTRfHt1pPh/wJp9pZaXePDI1zeXkrXW3KkN++G1c8/LhvlHzYyKHpbz/r9QWqb7f1+h+dMXwXupBxAx/Clk+C10n/LBvyr9nPhB8A/hh488EWmr3Xgi3tLpmaOWOG+uihZT1XMpIB9CTXM/EL4f/C3wX4hutMPwxjv0h2nz/wC2rmPdlQ33cn19ab0dhR95XR+OOqfCm5tVYmI/lXIXXg2eOYr5Zzn0r9rv+FR/Az4heBfFUum+Dm03X9O0u4uUgnvrksrLGxWRf3pV1DY6j0yOa+DYfg6dW1eOC3tmmlkcIkcakszE4AAHUk0teblLt7vP6r7rf5ny3pHw4ubvB8o/lW+PhLcGPPlH8q/Xf4P/ALEvgf4V+D28UfEW2TU763h+0y2Uh/0a1AAO0qp/ev2wSVJOAD1PE3nxx8Hr4i2Wvwe8D/2KrbfIm0uL7Sy+vmBdqn22nHqetN2UuW+pCu1zdD8qNS+GNzb5/dN+VU7L4d3E0m3yz+VftN4y/ZF+HPx18Dw+KPA1inhzUrmNpEgjGLd3HBiePkRkEEZTA74NfI2ifCGHwf4wCazoEOoi1laO4029aWNWIypBaJlYEHkYbqBnI4KXxcstGV05lqj4wX4R3TQ7hC35ViX3w3ubeQgxMPwr91Ph7+zX8G/G/g/T9Yh8DLaLcod9u+oXTFHBKsM+byMg4PcelfMf7TH7I9r4C8RNd6RbMdAvWL22ct5J6mIk8nHYnkj1INKXuuzBe8ro/M20+HE8q58s/lWZrngmWwUkxkfhX6Z/s8/DvwRqXizSfC/izwJZavFfSmEakl7dwXCMQSu4JMI2XoMBVOOcmvAf2so/CH/CQX1h4U8H2nhiwsLiaFZI7u5uJrkBtoZzLIyj7uQFUY3HJPFEvdaXf+v1FH3r+X/Bt+R8K3tqYHI6YqnW94iVVuHx61g0wCiiigAooooAmtW2yivb/g3qBh1CHnuK8Ot/9YK9e+Fu5byIj1FAH7C/s4+PJPCfwT0nUomyh1+SGWPPEiG3Qkf1+oFfU8sek+P/AAu0bql7pd/Fgg+n9GB/Iivz08E68+l/sq6bcbsEeLJU/wDJNDXrf7OX7QsGj6sukapcBdKvGA8xzxBJ0D/Q8A/ge1a1FzTcH2j/AOkxJ+FKS8/zZY1T4US+B/ido0DpviXUbeSGYDiRPNXB+vr71498XJmt/i14nHY6pcH/AMiGv0H8TeF7XxPDZtIFE9pPHcQTAZwVYEj6ED+R7V+f/wAbIf8Ai6viIjvqM/8A6MNc+t0n5/obfZbXl+p9ifswv5nwns2/6eJf5isbx54Pn8VfE77PFA0sTSwmd9uVSMKu4k9uAfrWv+y7x8JbIf8ATxL/ADFXvEXxOuPDPj6PTrgpJpskkcTAqA0e4D5gfqcnPauh/wARfL8jmh/Dlfz/ADPjz4geNLjwH8RvE40tIYkeW+08wFcR+TIXjKgAjGAQR2BUfSuo/Y88J23iD4ipqFxEJE02BrpQRkeZkKv5biR7gV5n8bbN7r4meJNoJ/4mlz0/66tXu37GtvJoPjDVNOvYZLW8a0ZDDMpR1dXXKlTyD149qij0b7foaVL2a6X/AMj0z9sLXH0f4RPEhwLu8jif3UKz/wA1FfmNdeMnXXtm7+LFfpP+2xavcfCm1ZBkJfrn8Y5K/LS60mb/AISTOD9/+orKO8v66I0lsj9QP2IdcfUvh3qdsxJWC7WRcngb0GR/47+tZf7T3hG2s/F1lrEcao19D+9wPvOhA3f98lR+FH7BunvbeDNdnYMBJLDGD2+VWP8A7NWj+1nrEMV5oloG/fRwySsPQMwA/wDQDWlb44/L8jOn8Mref5ml4E8b/wDCF+CfBkxO60na7jmjHdRKOR7j/H1r2LxBoWl/ELwvJZ3G25sLyMPHIvVT1V19x/8AWr4y8ceKG0r4O/D2cNjzJtRH5TLXefs0/tAW/wBuTw3qlwBa3L4tZWPEUh/hPsx/I/U0W57xY37iUv63Zn+HvhrceCfjToEFxHtaG+UhwOHXnDD2Nfnr+1ArQ+KtdH/T5N/6G1ftX4g8KW2uahpWoMAl5p86yxyY6r/Ep9u/1/Gvxf8A2sowvivXMf8AP3N/6Gayv70U/P8A9tKUfikutv8A24+K9dkLXD59ayK1Nc/4+H+tZdaEhRRRQAUUUUAWbFd0g+te2/Cm0VriImvEbSTy5Aa9W+Gvjy78Janaahp17Pp99bOJIbq1lMcsTDoyspBBHqKfqHofpZP8P/EGm/sa6ddHSbsR/wDCQyakw8ltyW5tvLErDGQm5fvdOQehr5msvHjaRqQ/e4Ab1rNb9sT4ifZMD4ieKN2Pvf21c5/9DrxDxZ8TL3XNZudRvb6e+vriRpZrm4lMkkrk5LMxOSSe5pSblNy72/BJfoC0il1/pn7I/sd/tKWvjrT4PB+r3S/2rBHmwmkbmeMDmPnqyjkeqj/Z5+f/AIwaxDJ8WfFEZYZTVLhfykNfBHgn406h4Zv7S+sb2S0vLWRZYZ4mw0bqchgfUGvQIf2kdan8VzeJDq88GuTXD3T31q/kSea5JZlKY25yfu4605e81L7/AMAj7sXH0t+J+xH7MdvND8JNOaaF4RLLJJH5ikFlJ4YexxXBfHbw34hvPGN1Np+jajewSLG8c1nbvKOFA6qDggivz+0v9tPxpHGPM8a67If9rVJj/wCzVauP20vGDDjxnri/TU5h/wCzUSfM0xQXLFrv/nc+2Phn+zrrniDxdb694rtpLOwhmF06Xbbp7p87sMOSATyxbk/jkeOQ/GxPDHxWv9ftJFZhqc1wqk8OjSNlT7FSR+NfNurftneOWiYJ458QLkfw6tOP/Z68Q1H4xTPdl/PJJOSc0rvmTWy/4H+Q7Llae7/4J+3+vXWi/tHfB2/Xw/eR3Dzxh40ZgHguF+YRyD+Enpn0ORkV+f8Af/CvU7XxcdLm0e8TVt+BZeQxlP0UDJHuOK+efh3+0zrfg2+S80fWbrS7oAAyWsxQsM5w2D8wyOh4r2xf+CjHxPWHb/wloxjvYWhP5+Vmiy5uZdQu7WZ+h/wx0zTv2ePg3HN4muY9PlJN1dKzAnzGA2xKP4m2qBgdwe3NfHPxR+MjfETxde6k52CZ9sMIOdkY4Vfrj9Sa+WviN+1N4g8c3hutc1y61ScE7DcSkqmeoReijgcKAK4/w78eNT0DWIdR0zVLrTL+Eny7qznaKVMgg7WUgjIJHHY0vilzSGvdjyo+9vjZ4U17Tf2cfh9fz6XdRQ2st89yWiIMCyyhoy46qGA4J9R6ivlXR/iI2k6oB5uPm9ayr/8AbG+IbW52fELxOjY6rrNwP/Z68F174i3F9qk15PcyT3E0jSSTSOWd2JyWYnkknnJo15m1sF/dSfQ/bj9k79o60+K2hroGpXSnxFYxZRnbm6hHG4erL39eD64/LH9qLXI7rxZrwDZxezj/AMiNXn3gP4+a14G1ix1jRdSl07VLGQS29xERlGHscggjIIIIIJBBBrh/H3xAuPE15dXdzN5txcSNLI+ANzMSScDgcntRNc01Pyd/wCPuwcfNW/E841ht1w31rNqxeS+ZITVemIKKKKACiiigBVbbVq3vnh+6aqUUAa/9uTbcbz+dVJtQeQ8mqdFAF2LUJI+jGrKa3Mv8Z/OsmigDeXxLOv8Ay0b86d/wlFx/fb865+igDbk8QzyD75P41Sk1ORmyWNUaKANS31qaHkOfzq5/wk0+3G8/nXP0UAa82uTS9XJ/Goo9WlU/eNZtFAGu2uTMuN5/Oqct88jZJNVKKALkeoOvRjTJrxpOpzVaigAJzRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAf/9k="))

                ' Image2XElement is the only shadow layer in this preset: a single Shadowitem with
                ' no offset, Blur 10 and Spread 3.
                Dim Image2XElement As New XElement(shadowitemXName)
                Image2XElement.Add(New XAttribute(insetXName, "False"),
                                     New XAttribute(positionXXName, "0"),
                                     New XAttribute(positionYXName, "0"),
                                     New XAttribute(blurXName, "10"),
                                     New XAttribute(spreadXName, "3"),
                                     New XAttribute(shadowColorXName, "-1"))
                ' The layer is added to the root, not to the document, which keeps Shadowitem a
                ' child of Shadowitems.
                shadowitemsXElement.Add(Image2XElement)

                ' Attaching the finished root makes it the document's single root element; adding
                ' a second element at document level would throw an InvalidOperationException.
                .Add(shadowitemsXElement)
            End With

            ' A new tree is returned on every read, so two reads give equal but separate
            ' documents.
            Return result
        End Get
    End Property

    ''' <summary>
    ''' IE-Burning-sample
    ''' </summary>
    Public ReadOnly Property IEBurningSample() As XDocument
        Get
            ' These are the same empty-namespace names as in the blurry-glow sample, without the
            ' Title, color, Mimetype and Image names, so this document has a bare Shadowitems
            ' root.
            Dim xns As XNamespace = ""
            Dim shadowitemsXName As XName = xns.GetName("Shadowitems")
            Dim shadowitemXName As XName = xns.GetName("Shadowitem")
            Dim insetXName As XName = xns.GetName("Inset")
            Dim positionXXName As XName = xns.GetName("PositionX")
            Dim positionYXName As XName = xns.GetName("PositionY")
            Dim blurXName As XName = xns.GetName("Blur")
            Dim spreadXName As XName = xns.GetName("Spread")
            Dim shadowColorXName As XName = xns.GetName("ShadowColor")

            ' The declaration matches the one above, so all three presets are written with the
            ' same header.
            Dim result As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With result
                Dim shadowitemsXElement = New XElement(shadowitemsXName)
                ' One variable is reused for every layer. Each assignment creates a fresh element,
                ' and the previous element stays in the tree because Add has already parented it
                ' to the root.
                Dim shadowitemXElement As XElement

                ' Five layers follow in order. Across them PositionY steps 0, -5, -10, -15, -18,
                ' Blur rises 4, 4, 6, 11, 18, PositionX goes 0, 0, 2, -2, 2, and Spread stays 0
                ' throughout.
                shadowitemXElement = New XElement(shadowitemXName)
                shadowitemXElement.Add(New XAttribute(insetXName, "False"),
                                       New XAttribute(positionXXName, "0"),
                                       New XAttribute(positionYXName, "0"),
                                       New XAttribute(blurXName, "4"),
                                       New XAttribute(spreadXName, "0"),
                                       New XAttribute(shadowColorXName, "-3355444"))
                ' The document order of the Shadowitem elements follows the order of these Add
                ' calls, so moving a block changes the sequence a reader sees.
                shadowitemsXElement.Add(shadowitemXElement)

                ' The second layer keeps the first layer's Blur of 4 and differs by a PositionY of
                ' -5 and its ShadowColor.
                shadowitemXElement = New XElement(shadowitemXName)
                shadowitemXElement.Add(New XAttribute(insetXName, "False"),
                                       New XAttribute(positionXXName, "0"),
                                       New XAttribute(positionYXName, "-5"),
                                       New XAttribute(blurXName, "4"),
                                       New XAttribute(spreadXName, "0"),
                                       New XAttribute(shadowColorXName, "-205"))
                shadowitemsXElement.Add(shadowitemXElement)

                ' The third layer is the first with a non-zero PositionX (2), and its Blur grows
                ' to 6.
                shadowitemXElement = New XElement(shadowitemXName)
                shadowitemXElement.Add(New XAttribute(insetXName, "False"),
                                       New XAttribute(positionXXName, "2"),
                                       New XAttribute(positionYXName, "-10"),
                                       New XAttribute(blurXName, "6"),
                                       New XAttribute(spreadXName, "0"),
                                       New XAttribute(shadowColorXName, "-8909"))
                shadowitemsXElement.Add(shadowitemXElement)

                ' The fourth layer is the only one with a negative PositionX (-2), which sets it
                ' opposite the X offset of 2 used by the third and fifth layers.
                shadowitemXElement = New XElement(shadowitemXName)
                shadowitemXElement.Add(New XAttribute(insetXName, "False"),
                                       New XAttribute(positionXXName, "-2"),
                                       New XAttribute(positionYXName, "-15"),
                                       New XAttribute(blurXName, "11"),
                                       New XAttribute(spreadXName, "0"),
                                       New XAttribute(shadowColorXName, "-30720"))
                shadowitemsXElement.Add(shadowitemXElement)

                shadowitemXElement = New XElement(shadowitemXName)
                ' The last layer has the largest magnitudes in this preset, with Blur 18 and
                ' PositionY -18.
                shadowitemXElement.Add(New XAttribute(insetXName, "False"),
                                       New XAttribute(positionXXName, "2"),
                                       New XAttribute(positionYXName, "-18"),
                                       New XAttribute(blurXName, "18"),
                                       New XAttribute(spreadXName, "0"),
                                       New XAttribute(shadowColorXName, "-56832"))
                shadowitemsXElement.Add(shadowitemXElement)

                ' As in the first preset, the root joins the document only after all five layers
                ' are in place.
                .Add(shadowitemsXElement)
            End With

            ' The document is built anew on each read, like the others.
            Return result
        End Get
    End Property

    ''' <summary>
    ''' IE-Glow
    ''' </summary>
    Public ReadOnly Property IEGlow() As XDocument
        Get
            ' These are the same unqualified names as in IEBurningSample, and this preset also has
            ' no root-level attributes.
            Dim xns As XNamespace = ""
            Dim shadowitemsXName As XName = xns.GetName("Shadowitems")
            Dim shadowitemXName As XName = xns.GetName("Shadowitem")
            Dim insetXName As XName = xns.GetName("Inset")
            Dim positionXXName As XName = xns.GetName("PositionX")
            Dim positionYXName As XName = xns.GetName("PositionY")
            Dim blurXName As XName = xns.GetName("Blur")
            Dim spreadXName As XName = xns.GetName("Spread")
            Dim shadowColorXName As XName = xns.GetName("ShadowColor")

            Dim result As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With result
                Dim shadowitemsXElement = New XElement(shadowitemsXName)
                ' As above, one variable holds each new layer in turn, and Add has already
                ' parented the earlier one to the root.
                Dim shadowitemXElement As XElement

                ' Both layers sit at offset 0,0, so they differ only in Blur (27, then 50), Spread
                ' (5, then 12) and ShadowColor.
                shadowitemXElement = New XElement(shadowitemXName)
                ' ShadowColor is kept as text. Every ShadowColor in this file lies within the
                ' 32-bit signed integer range; the one with the largest magnitude is -1242434304,
                ' here.
                shadowitemXElement.Add(New XAttribute(insetXName, "False"),
                                        New XAttribute(positionXXName, "0"),
                                        New XAttribute(positionYXName, "0"),
                                        New XAttribute(blurXName, "27"),
                                        New XAttribute(spreadXName, "5"),
                                        New XAttribute(shadowColorXName, "-1242434304"))
                shadowitemsXElement.Add(shadowitemXElement)

                shadowitemXElement = New XElement(shadowitemXName)
                ' The second layer raises Blur from 27 to 50 and Spread from 5 to 12.
                shadowitemXElement.Add(New XAttribute(insetXName, "False"),
                                        New XAttribute(positionXXName, "0"),
                                        New XAttribute(positionYXName, "0"),
                                        New XAttribute(blurXName, "50"),
                                        New XAttribute(spreadXName, "12"),
                                        New XAttribute(shadowColorXName, "-62203"))
                shadowitemsXElement.Add(shadowitemXElement)

                ' Only now is the root attached, which makes it the single document element.
                .Add(shadowitemsXElement)
            End With

            ' Each read returns its own document, so changes a caller makes never reach the next
            ' read.
            Return result

        End Get
    End Property
End Class
