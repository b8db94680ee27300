' Builds a fresh XML document for one named preset of stacked box shadows each time the property
' is read. The root element carries the preset's title, fore and back colors, and an embedded
' image with its type, followed by eight shadow entries. Names are created first in an empty
' namespace, then the root is filled with attributes, each shadow element is built and appended in
' turn, and only then is the root attached to the document. Every value is stored as a string, so
' whatever reads the document must parse them back. No state is kept between reads.
Imports System.Xml.Linq

Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' Each Get allocates a new XDocument, so a caller may edit the result without changing what
    ''' the next read returns.
    ''' </summary>
    Public ReadOnly Property GreenGlowes() As XDocument

        Get
            Dim xmlDoc As XDocument
            ' XNamespace.Get("") returns the empty namespace, so every name below is unqualified
            ' and the output carries no xmlns declaration.
            Dim ns As XNamespace = XNamespace.Get("")
            'Root
            Dim Shadowitems As XName = ns.GetName("Shadowitems")
            'attributes
            Dim Title As XName = ns.GetName("Title")
            ' Root attribute names; XML names are case-sensitive, so a reader must look them up
            ' with exactly this spelling.
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim Mimetype As XName = ns.GetName("Mimetype")
            Dim Image As XName = ns.GetName("Image")
            'Filters
            Dim Shadowitem As XName = ns.GetName("Shadowitem")
            'attributes
            Dim Inset As XName = ns.GetName("Inset")
            ' Per-shadow attribute names, which must also match the reader's lookups exactly.
            Dim PositionX As XName = ns.GetName("PositionX")
            Dim PositionY As XName = ns.GetName("PositionY")
            Dim Blur As XName = ns.GetName("Blur")
            Dim Spread As XName = ns.GetName("Spread")
            Dim ShadowColor As XName = ns.GetName("ShadowColor")

            ' The declaration writes version 1.0 and utf-8; vbNullString is Nothing, so the
            ' standalone attribute is left out of the declaration.
            xmlDoc = New XDocument((New XDeclaration("1.0", "utf-8", vbNullString)))

            Dim rootElement As New XElement(Shadowitems)
            ' The title is the only root value that identifies this preset by name; the other root
            ' attributes follow the same layout with different values.
            rootElement.Add(New XAttribute(Title, "GreenGlowes"))
            ' Fore and back colors use #RRGGBB hex text, which differs from the signed integer
            ' text used for ShadowColor on each shadow entry, so the two need different parsing.
            rootElement.Add(New XAttribute(ForeColor, "#FFFFFF"))
            rootElement.Add(New XAttribute(BackColor, "#000000"))
            ' Mimetype names the format of the payload held in the Image attribute that follows.
            rootElement.Add(New XAttribute(Mimetype, "jpg"))
            ' Image holds the picture as one Base64 string; changing, wrapping or trimming any
            ' character would make it fail to decode.
            rootElement.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8uIY84FaNvYl8cVDaR7mFddoel/aGXjJrz61TkVzy69b2auZNvo7vjg1p2/hyR8fKfyr0rQfBL3SqRGT+FegaP8LJZgv7k/lXz1fNYU92fKYnOqdHdng1v4RlbHyN+VX4fBkvHyN+VfTOn/CN9ozEfyrWi+EpH/LL9K8WefQXU+fqcTU09GfLa+CZdv3G/Knf8ITL/cb8q+rU+FOB/qv0pf8AhVP/AEy/Sub+3odzk/1mh3PlH/hCZf7jflR/whMv9xvyr6u/4VT/ANMv0o/4VT/0y/Sl/b8e4f6zQ7nyj/whMv8Acb8qP+EJl/uN+VfV3/Cqf+mX6Uf8Kp/6ZfpR/b8e4f6zQ7nyj/whMv8Acb8qP+EJl/uN+VfV3/Cqf+mX6Uf8Kp/6ZfpR/b8e4f6zQ7nyj/whMv8Acb8qP+EJl/uN+VfV3/Cqf+mX6Uf8Kp/6ZfpR/b8e4f6zQ7nyj/whMv8Acb8qrzeC5f7jflX1t/wqn/pl+lQS/Ccn/ll+lVHP4dyo8Tw7nyFP4PlXqjflWdP4ZkTOVP5V9e3nwjYqcRH8q5fVfhNLGGxCfyrupZ5Tl1PRo8SUp6XPli40N07H8qzLjT2TORX0Brnw9ktlY+WR+Feca9oP2Xd8uK9/D4+NXZn0+FzOFfZnmk0O0niqrR8mtu/g2uRWWy/Ma92Ero+kpz5kamnR7mWvT/Bem+dJGMd6870mPdInHevbPhxp/mTQ8d68LManJTZ83mtb2dNs+mv2c/hPD468TaXpcx8mO5kSNpQu7aCwGccZxmvvDTf2NPDGnxKpvZJWH8Xk4/8AZq+eP2QdNW38baQ2Od6f+hCv0KrxMjweGzGlUqYiHM1K3U+d4cwGDzajVq4qnzNStrf/ADPEI/2UvDcfS5f/AL9f/ZVKP2WvDw/5eX/79f8A2Ve1UV9D/YGWf8+F+P8AmfVf6r5O/wDmHX4/5ni3/DLvh7/n5f8A79f/AGVL/wAMu+Hv+fl/+/X/ANlXtFFL/V/K/wDnwvx/zF/qvk3/AEDr8f8AM8X/AOGXfD3/AD8v/wB+v/sqP+GXfD3/AD8v/wB+v/sq9ooo/wBX8r/58L8f8w/1Xyb/AKB1+P8AmeL/APDLvh7/AJ+X/wC/X/2VH/DLvh7/AJ+X/wC/X/2Ve0UUf6v5X/z4X4/5h/qvk3/QOvx/zPF/+GXfD3/Py/8A36/+yo/4Zd8Pf8/L/wDfr/7KvaKKP9X8r/58L8f8w/1Xyb/oHX4/5ni//DLvh7/n5f8A79f/AGVH/DLvh7/n5f8A79f/AGVe0UUf6v5X/wA+F+P+Yf6r5N/0Dr8f8zxf/hl3w9/z8v8A9+v/ALKk/wCGW/D3/Py//fr/AOyr2mij/V/K/wDnwvx/zD/VfJv+gdfj/meJN+yt4cbrcv8A9+v/ALKqlz+yH4YulIa5fn/pl/8AZV7xRVLIcsjtRX4/5lLhnKI7Ydfj/mfnb+1D+zhYfDeOCSwmN1DPGX3NHsKnJGOpz25r4K+IGi/Z5JPlxya/Xj9sS1F1odmCM/u2/nX5f/FbSfLeU7e5r4+pyYTMp4ekrRVtD4Kq6eBzephaKtFWsvkfLeswbZmFYDL8xrr/ABFBtuH47muYkU7zX3lGV4n6Zh5Xgjc0OPM0f1r6C+FtqDJCcd68I8Px5mj+tfRHwth+aH6183nEv3bPks+naiz7r/ZXhEfjLSf99P8A0IV94V8L/svLt8Y6V/vp/wChCvuis+EXfC1f8X6GPArvgq3+N/kgooor7s/SwooooAKKKKACiiigAooooAKKKKACiiigAooooA+fv2sV3aPaD/pm386/Nj4tWgPm8dzX6VftWc6Taf8AXNv51+cnxXiyJfqa/IsylbOp/L8j8JzeXLxDU+X5HyL4qg23Tj3NcdIn7xq7/wAXQ/6U/wBTXDyr+8av0HCyvBH6lg5Xpo3/AA8w86P619FfC1xuh+tfNmgyYmj+tfQ/wsm+eHnvXg5xH92z5nP4/umffX7MB/4rLSv99P8A0IV9zV8KfsuNu8ZaT/vp/wChCvuup4Q/3Wr/AIv0J4E/3Kt/jf5IKKKK+8P0wKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPAv2q/+QTaf9c2/nX50/FZxiT6mv0U/auONJtP+ubfzr84fixL/rOe5r8gzNXzufy/I/B84jfiKp8vyPl3xgwN1J9TXCTN+8biuw8WzZun57muKlf9431r9AwsfcR+pYKNqaLujS7Zo/rXvXwwvgk0PPevnrS5NsifWvYPh/qPlTRc964s0p81NnnZxS56TR+kv7J90JvGWkf76f8AoQr74r83f2O/EEbePtEid8F5o0H1LACv0irm4Wh7PD1U/wCb9Di4Lpunha0X/P8AoFFFFfan6IFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHz1+1tJ5ei2h/6Zt/OvzO+LWoDdKM9zX6Lftr6xFp+kWMJcCRoWYD2ya/Lv4nax50kvPc1+XY2i55xUl6fkfjOYUPaZ/Vl6fkeFeJ5910/Pc1yUjfvDzW7r0++4Y5rm5GG4193h42gj9KwsbQRLYy7WWvQfCupeQ6HPQ15nbybSK6DTdT8nHNGJpe0jYMXR9pFo+rfh58R5NDkilhlKOvQg19F+Hf2ptcjgSM6lKQPWQ1+eOm+LGhxhyK6fT/AIgyQ4/emvjMRldS7dNteh+fYrJqt26UnG/Y/RW1/aY1iZRnUJP++zV1f2jdXb/l/k/77NfAFj8UpEx++ataH4qtx++NeJPLcYnpUl9589UynME9KsvvZ93L+0Rq7f8AL+//AH2aX/hofV/+f9/++zXw7H8VG2/64inf8LUb/nua5/7Pxv8Az8l95y/2ZmP/AD9l97PuD/hofV/+f9/++zR/w0Pq/wDz/v8A99mvh/8A4Wo3/Pc0f8LUb/nuaPqGN/5+S+9i/szMf+fsvvZ9wf8ADQ+r/wDP+/8A32aP+Gh9X/5/3/77NfD/APwtRv8AnuaP+FqN/wA9zR9Qxv8Az8l97D+zMx/5+y+9n3B/w0Pq/wDz/v8A99mj/hofV/8An/f/AL7NfD//AAtRv+e5o/4Wo3/Pc0fUMb/z8l97D+zMx/5+y+9n3B/w0Pq//P8Av/32aP8AhofV/wDn/f8A77NfD/8AwtRv+e5o/wCFqN/z3NH1DG/8/Jfew/szMf8An7L72fcH/DQ+r/8AP+//AH2ajb9ovV1/5f5P++zXxH/wtRv+e5qrN8VG/wCexprL8b/z8l95UcrzF/8AL2X3s+3Zv2ktXjyf7Qk/77NYOq/tTa3Ch26jJ/32a+L7z4qOwOJmrn7/AOJEkuf3zV20ctxd9akvvZ6NDKMdf3qsvvZ9C/Ej43X3ilX+2XTzHsXYmvm7xnrn2pnO7NYmo+NHmzmQ1y2pa2bjPzZr6TB5e6UuaWrPrcvyp0Zc0tWZWqT7pGrFaT5jVm8uNzHmqDNyea+upxsj7qlDlVhkclWo7grRRW0kbySLUd4R3NW49QYdzRRXPKKOaUEW49UcfxGrUesOv8TUUVhKETllTj2LK60+PvNTv7ak/vN+dFFZeziY+xh2D+2pP7zfnR/bUn95vzooo9nEPYw7B/bUn95vzo/tqT+8350UUeziHsYdg/tqT+8350f21J/eb86KKPZxD2MOwf21J/eb86P7ak/vN+dFFHs4h7GHYP7af+8351BJrLn+JqKKapx7DVKHYqyaq5/iaqkmoM2eTRRW0YROiNOPYqSXxPc1VkuSaKK6IxR1RiipJLVctzRRW6OiKP/Z"))
            ' One variable is reused for all eight entries; reassigning it does not remove an
            ' earlier element, because Add has already attached that element to the root.
            Dim shadowitemGroup As XElement

            shadowitemGroup = New XElement(Shadowitem)
            ' Inset is stored as the text "False", which Boolean.Parse accepts because it ignores
            ' case.
            shadowitemGroup.Add(New XAttribute(Inset, "False"))
            ' Offsets and spread are 0 in every entry, so the entries differ only in blur and
            ' color and each one spreads evenly around the box.
            shadowitemGroup.Add(New XAttribute(PositionX, "0"))
            shadowitemGroup.Add(New XAttribute(PositionY, "0"))
            shadowitemGroup.Add(New XAttribute(Blur, "3"))
            shadowitemGroup.Add(New XAttribute(Spread, "0"))
            ' The first three entries share ShadowColor "-1", stored as text.
            shadowitemGroup.Add(New XAttribute(ShadowColor, "-1"))
            ' Add order becomes document order, so a reader that walks the children gets blur
            ' radii rising through 3, 7, 11, 17, 27, 37, 47 and 77.
            rootElement.Add(shadowitemGroup)

            shadowitemGroup = New XElement(Shadowitem)
            shadowitemGroup.Add(New XAttribute(Inset, "False"))
            shadowitemGroup.Add(New XAttribute(PositionX, "0"))
            shadowitemGroup.Add(New XAttribute(PositionY, "0"))
            ' The second entry repeats the first except that blur grows from 3 to 7.
            shadowitemGroup.Add(New XAttribute(Blur, "7"))
            shadowitemGroup.Add(New XAttribute(Spread, "0"))
            shadowitemGroup.Add(New XAttribute(ShadowColor, "-1"))
            rootElement.Add(shadowitemGroup)


            shadowitemGroup = New XElement(Shadowitem)
            shadowitemGroup.Add(New XAttribute(Inset, "False"))
            shadowitemGroup.Add(New XAttribute(PositionX, "0"))
            shadowitemGroup.Add(New XAttribute(PositionY, "0"))
            ' The third entry has blur 11, the last one to use color "-1".
            shadowitemGroup.Add(New XAttribute(Blur, "11"))
            shadowitemGroup.Add(New XAttribute(Spread, "0"))
            shadowitemGroup.Add(New XAttribute(ShadowColor, "-1"))
            rootElement.Add(shadowitemGroup)

            shadowitemGroup = New XElement(Shadowitem)
            shadowitemGroup.Add(New XAttribute(Inset, "False"))
            shadowitemGroup.Add(New XAttribute(PositionX, "0"))
            shadowitemGroup.Add(New XAttribute(PositionY, "0"))
            shadowitemGroup.Add(New XAttribute(Blur, "17"))
            shadowitemGroup.Add(New XAttribute(Spread, "0"))
            ' From the fourth entry onward the color switches to "-13762771", shared by the
            ' remaining five. The three tightest layers therefore use one color and the five
            ' widest use another.
            shadowitemGroup.Add(New XAttribute(ShadowColor, "-13762771"))
            rootElement.Add(shadowitemGroup)

            shadowitemGroup = New XElement(Shadowitem)
            shadowitemGroup.Add(New XAttribute(Inset, "False"))
            shadowitemGroup.Add(New XAttribute(PositionX, "0"))
            shadowitemGroup.Add(New XAttribute(PositionY, "0"))
            shadowitemGroup.Add(New XAttribute(Blur, "27"))
            shadowitemGroup.Add(New XAttribute(Spread, "0"))
            shadowitemGroup.Add(New XAttribute(ShadowColor, "-13762771"))
            rootElement.Add(shadowitemGroup)

            shadowitemGroup = New XElement(Shadowitem)
            shadowitemGroup.Add(New XAttribute(Inset, "False"))
            shadowitemGroup.Add(New XAttribute(PositionX, "0"))
            shadowitemGroup.Add(New XAttribute(PositionY, "0"))
            shadowitemGroup.Add(New XAttribute(Blur, "37"))
            shadowitemGroup.Add(New XAttribute(Spread, "0"))
            shadowitemGroup.Add(New XAttribute(ShadowColor, "-13762771"))
            rootElement.Add(shadowitemGroup)

            shadowitemGroup = New XElement(Shadowitem)
            shadowitemGroup.Add(New XAttribute(Inset, "False"))
            shadowitemGroup.Add(New XAttribute(PositionX, "0"))
            shadowitemGroup.Add(New XAttribute(PositionY, "0"))
            ' Blur rises by 10 per entry from 17 to 47, then jumps by 30 to the final entry.
            shadowitemGroup.Add(New XAttribute(Blur, "47"))
            shadowitemGroup.Add(New XAttribute(Spread, "0"))
            shadowitemGroup.Add(New XAttribute(ShadowColor, "-13762771"))
            rootElement.Add(shadowitemGroup)

            shadowitemGroup = New XElement(Shadowitem)
            shadowitemGroup.Add(New XAttribute(Inset, "False"))
            shadowitemGroup.Add(New XAttribute(PositionX, "0"))
            shadowitemGroup.Add(New XAttribute(PositionY, "0"))
            ' The eighth and widest layer has blur 77 and is the last child appended.
            shadowitemGroup.Add(New XAttribute(Blur, "77"))
            shadowitemGroup.Add(New XAttribute(Spread, "0"))
            shadowitemGroup.Add(New XAttribute(ShadowColor, "-13762771"))
            rootElement.Add(shadowitemGroup)

            ' The root is added only after all of its children. An XDocument may hold a single
            ' root element, so adding a second one here would throw InvalidOperationException.
            xmlDoc.Add(rootElement)

            ' The document returned includes the declaration, which appears when it is written
            ' with Save or an XmlWriter. ToString leaves the declaration out.
            Return xmlDoc


        End Get
    End Property
End Class
