' Builds two ready-made glow presets as XML documents for the TextShadowEffects class. Each preset
' is a read-only property that assembles a fresh XDocument every time it is read. Each getter
' creates the element and attribute names it needs and fills one Shadowitems root with descriptive
' attributes: title, foreground and background colors, and an image string with its Mimetype
' label. It then appends Shadowitem children, one per shadow layer. Glow7White surrounds the text
' with eight identical one-step offsets, while Glow8White stacks three layers of growing blur; the
' getters share no state, so they can be read in any order.
Imports System.Xml.Linq

Partial Public Class TextShadowEffects
    ''' <summary>
    ''' Returns a new document on every access, so a caller that edits the result never alters what
    ''' the next caller gets; the cost is rebuilding the whole tree, image string included, each
    ''' time.
    ''' </summary>
    Public ReadOnly Property Glow7White As XDocument
        Get
            ' Every name below comes from this one namespace object, so all elements and
            ' attributes in this getter share a namespace; a consumer must look them up with
            ' exactly matching names, since XName comparison is case-sensitive and "PositionX"
            ' would not match "Positionx".
            Dim xns As XNamespace = XNamespace.Get("")
            Dim _shadowitems As XName = xns.GetName("Shadowitems")
            Dim _title As XName = xns.GetName("Title")
            Dim _forecolor As XName = xns.GetName("ForeColor")
            Dim _backcolor As XName = xns.GetName("BackColor")
            Dim _mimetype As XName = xns.GetName("Mimetype")
            Dim _image As XName = xns.GetName("Image")
            ' Shadowitem is the repeated child name; one element with this name is added per
            ' shadow layer, and the layers stay in the order they are added.
            Dim _shadowitem As XName = xns.GetName("Shadowitem")
            ' Inset through ShadowColor are the six attributes every layer carries; all values are
            ' stored as text, so a reader must parse "False" as a Boolean, the offsets, blur and
            ' spread as numbers, and the color as a signed integer string.
            Dim _inset As XName = xns.GetName("Inset")
            Dim _positionx As XName = xns.GetName("PositionX")
            Dim _positiony As XName = xns.GetName("PositionY")
            Dim _blur As XName = xns.GetName("Blur")
            Dim _spread As XName = xns.GetName("Spread")
            Dim _shadowcolor As XName = xns.GetName("ShadowColor")
            ' The declaration records version 1.0 and utf-8 with no standalone flag; it appears
            ' when the document is saved, while ToString on the document leaves the declaration
            ' out.
            Dim effect = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' Inside this block the leading-dot call targets effect; nothing is attached to the
            ' document until the root is fully populated.
            With effect
                ' Shadowitems becomes the single root; an XDocument accepts only one root element,
                ' so adding a second element to effect would throw.
                Dim _sitems As New XElement(_shadowitems)
                ' An attribute name may appear only once per element; adding Title or any of these
                ' a second time to _sitems throws rather than overwriting, so a change here means
                ' editing the string, not adding another attribute.
                _sitems.Add(New XAttribute(_title, "Glow7White"))
                ' Foreground and background are hex color strings, unlike ShadowColor on the
                ' layers below, which is a signed integer string; a reader has to handle both
                ' formats.
                _sitems.Add(New XAttribute(_forecolor, "#FFFFFF"))
                _sitems.Add(New XAttribute(_backcolor, "#000000"))
                ' The Mimetype value is stored beside Image only as a label; nothing in this
                ' getter checks that it agrees with the image text.
                _sitems.Add(New XAttribute(_mimetype, "jpg"))
                ' The image text is copied verbatim into the attribute and is by far the longest
                ' value in the document, so it dominates the size of the saved XML.
                _sitems.Add(New XAttribute(_image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACtHRvDupeIZxDp1nJdyn+GPGazq+lf2G9U02w+K2mrqSW9xE8yr9nuiwSTJxglSD+RFAHmMP7OPxMuLfzovBupSRYzuVAR/OuU1/wPr/hZ9mraTdWDZxiZMV/S/wCGPC+gXGiwPb6XDDGVAKBmYDj1Jrwn9rD9k3w/8VvB16LawihvNhaJ0XkMKAPwk8P/AAs8WeKlDaToV1fhuhiAP9a1rj9n/wCIdq22bwpfRt6MFH9a/Wf9gvwJp3huHUvDuuaNa3N9ZXPlm4dpVmAIAAwG246n7ueTz0r3v4xWnhrQbiyJ0yxiT7WsR895f3ucjacMOMnPHPA56imB+E1v+zf8TbxA8Hg3UpVPdFU/1qX/AIZj+Kf/AEI+q/8Afsf41/RX4V8I6F/Y1vJFpcEO5eVjLEfhkk1Dr1joOksxm0qFlXGWMpXtSA/nR1D9nf4k6VAZrvwdqcEQ6s0Y/wAa4PUNLu9JuWt7y3e3nXrHIMGv6apfDfhrxFotwv8AZ0RHlM21iTjjr15r8wPit+xvF8Tv2rbaysoAmkCPzp/LXjORxQHS58AeB/gz4x+IsgTQdDub7PRlQ4/OvVYf2AfjPNb+cPDiBcZ2tNg/yr9yvhP8AfCvwl8OW9raadArRINzbB2H61o6h468P6brUWnyppsU0hwsLhRI30//AFUAfzyeOP2c/iD8O0Z9b8O3NvGvWRVLL+dcbovhDWfEU5h03TpryXONkY5zX9K/iz4YeHPiDockNzp8EkcyEYZARXxTp37L+kfBP452eoRWEE+j3sxU2s+5U3HPdSCCOo56jnI4oA/K7/hnD4mfZ/PHgzUzFjO8Rgj+dcdrfhHWvDc4h1PTbixlJxtmTHNf026X4T0GbTYjFpkSRMv3Mk49utfLf7Zv7Hui/Ejwrc3mmWMcGoQ/vYmjTnI5xQB+KGg/B7xn4ojEmleHry+Q8hogCP51F4g+E/i7wqrNq2g3dgq9TKB/jX7SfsJeENIh8EjTNU0W1lv7WZoJLjdKspIJ+8N23jpwB+NcT/wUn0vQtF+G7T21lbae5cxiQM5eT2OSR27DvQC1PxlPHBop0xzK5HTcabQAUUUUAFFFFABW94CuZbTxvoEsLtHIL+DDKcH/AFi1g1s+C/8AkctB/wCv+3/9GLQB/SB8INcf/hXGjTO25shG3Hr+7U16R+6v7Xs8UgrwTwjfSaf8G9KnjOGWfP8A5BFT/s9/tA6Z8RJtU0v7QgvbC5eCWMnkEHrVPe3p+SDzNyP4U2nh74hPrdnGIpbqSMy7eA+COa+Xv2+J5Y5vDQWRlH/CSQDg/wDTWvvm4tVuQhP3kYMrV8I/8FDrUQt4QcD/AFniG3P/AJEFQPofafw/OfCOnE9fKX+QrK8beEU8ZTGxlZlhLoX28fLxn9K1fh//AMijp3/XJf5CrN9ri6bqGyeRUgJVctxjOKtbqxH2Xc+UP2lvjdcfsw6Hc6jG0ZtZrmWCOGQHYqSFgAACMbQwx9B9K6n9jW6j+IOh/wDCcToHnvl3I5HO3jFeCf8ABTTw/cfFDwjHomkDz7uG/wAsqc42tz/KvoT9hHw9feDfgvo+hapbSWeo2cXkzQTIUdHU4Ksp5B9qmOyKZ7/4oufsukyv07/kCa/BL9pD48a/dftXX2pRalcRQ6ZqSRRxrIQu0MM8Zr95/GkZk0OYDrgj/wAdNfzkftBaXPF+0P4ptGQiWTVSFHfkjFID+hb4IeIG8TfDrSL9m3NNbxuT9VFY/wAdvCUOvaRDMVxNDIsqMOoKn/Cmfsw6fLpvwf8AD8MoIdbOIHP+7XQ/FS/istDZpGA+Xv7mmwRL4S1gweG9IZzncrqw9cNiuruLeHUrRo3AeKRf8mvFfEmtSaL8O9LvoTgxx3D/AJMDUn7Nvx70r4u+GhJb3CNPE7RSR7uVYEg0B5mx4V+Gdr4L8ZXNzZRCFbqcSuqjAJ9a+AP+CuEjjwPpC7mA+39M/Wv1PmtVmkik6PGcg/0r8t/+Cv8AD5PgzRcDG69z/OkHc/KWiiimAUUUUAFFFFABXpf7P/w6n+IXxH0S2imWFI7yKRmI7BwfWvNK9W/Z6+LkPwd8Z2uus88U1u4eOS3ZldT6gjkGgD99dP8ABD2vwrtLElsIfM3be3l7c/SvyR1T4ha3+yr+1NrGprfedpF9qBeSMHA2kj3r6Bt/+CtPhtdFEUk2rG82Y3fvDzj1xXwP+0p8a7X40+LJ9Zg85pZpDI8k5JZie5J5zR1uHQ/f34KfFjTPip4PsNTsLhJlmjDDac9ulfOf7dHhtvF114PtIZ1iaLXIZW3eiuCe9fmt+yp+25rPwH06bTJ5pJrMEND833SK9Q8Zf8FFh4m8SaZrLT3Vrd2k/nCW1YxuCeuCvTIJHHrQHQ/Y7wTbm18M2EZ/hjGD68da5D4xeC9Q8Y6LdWVhPcWk0gGye3Ull46jHevhTw7/AMFdvB1np8UeoLqk8yrhm2yMSfqRV6f/AIK8eAZui6xH/uxvT63A+uvhr+z9Do2y71+ebV7wyec8t6d7u2c5OfU9c1U1X4laP8PfiJbWM9zHA+pzu6hmAyxJJ/nXyPf/APBXrwVHYuLSHVpZ8fLvVxXw3+0V+2Fq/wAXfG2n63pjy2K2L74hkg0gP6BJGg17S2MLh0kXI571+f3xX/4Jz2njv9oO28Zx3pt7dp1nns/LyXYHP9K8V/Z4/wCCqA8O6dbab4wjlBiUJ9pj5yPevpqH/gqL8LZrXzT4mSNsZ8to1z/KgD7H8O6XB4T8O21pkRxwoB+Qxj9K+bf2gPiZHr3i3RvCen3iLc3F0pmCsCQg7da+YvjV/wAFXNDbS7i28KCW/unUqszcKPpXx78Mf2xtU0D4pN4z1q8u/tu8lHt5GVkU5BAK88gkfjR6gftZ4y8Fy3Xwyt7RmZPLglDMV6buRmvyR+D/AMWdX/ZK+PV7YXt8bjRb2/k3rnhQzk56+9fQl3/wVo8NyaI0Uc2rLeFMbgZAQcdc4r88vjz8VLb4p+Lp9YtvN3zSNKzyklixOSSTznNHUOh/RT8NfH1h8QPDdnqNlOsyTRh1ZTnIxX5x/wDBYaZH8G6CoYFhedK+cP2W/wBv7V/gr4dGkX8sk8cBzAxOce3NcZ+15+1UP2iEslTcFhfeQfWgD5jooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/Z"))
                ' First of eight layers; all eight share blur 5, spread 0 and the same color and
                ' differ only in offset. Together they cover every neighbor of the text at
                ' distance one. This one sits directly above: PositionX 0, PositionY -1.
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "0"), _
                    New XAttribute(_positiony, "-1"), _
                    New XAttribute(_blur, "5"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1118482")
                ))
                ' Mirror of the previous layer, directly below at (0, 1); without this pair the
                ' glow would lean to one vertical side.
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "0"), _
                    New XAttribute(_positiony, "1"), _
                    New XAttribute(_blur, "5"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1118482")
                ))
                ' The horizontal pair starts here, left at (-1, 0), with right at (1, 0) next;
                ' these complete the four straight neighbors.
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "-1"), _
                    New XAttribute(_positiony, "0"), _
                    New XAttribute(_blur, "5"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1118482")
                ))
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "1"), _
                    New XAttribute(_positiony, "0"), _
                    New XAttribute(_blur, "5"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1118482")
                ))
                ' The diagonals start here: (-1, -1), then (-1, 1), (1, -1) and (1, 1); dropping
                ' any one would leave that corner without glow.
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "-1"), _
                    New XAttribute(_positiony, "-1"), _
                    New XAttribute(_blur, "5"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1118482")
                ))
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "-1"), _
                    New XAttribute(_positiony, "1"), _
                    New XAttribute(_blur, "5"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1118482")
                ))
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "1"), _
                    New XAttribute(_positiony, "-1"), _
                    New XAttribute(_blur, "5"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1118482")
                ))
                ' Last diagonal, (1, 1); with it the offsets cover all nine combinations of -1, 0
                ' and 1 for X and Y except (0, 0).
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "1"), _
                    New XAttribute(_positiony, "1"), _
                    New XAttribute(_blur, "5"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1118482")
                ))

                ' The root is attached only after all attributes and children are in place, so the
                ' returned document never holds a partly built root.
                .Add(_sitems)
            End With
            ' The caller receives the only reference to this document; no field keeps it.
            Return effect
        End Get
    End Property
    ''' <summary>
    ''' Uses the same layout and attribute names as Glow7White, but with three layers of different
    ''' offsets and blurs instead of eight uniform ones; the colors and Mimetype match, while the
    ''' title and image text differ.
    ''' </summary>
    Public ReadOnly Property Glow8White As XDocument
        Get
            ' These name objects repeat the ones in Glow7White because each getter stands alone;
            ' renaming an attribute means changing it in both getters, or the two presets will no
            ' longer share a format.
            Dim xns As XNamespace = XNamespace.Get("")
            Dim _shadowitems As XName = xns.GetName("Shadowitems")
            Dim _title As XName = xns.GetName("Title")
            Dim _forecolor As XName = xns.GetName("ForeColor")
            Dim _backcolor As XName = xns.GetName("BackColor")
            Dim _mimetype As XName = xns.GetName("Mimetype")
            Dim _image As XName = xns.GetName("Image")
            Dim _shadowitem As XName = xns.GetName("Shadowitem")
            Dim _inset As XName = xns.GetName("Inset")
            Dim _positionx As XName = xns.GetName("PositionX")
            Dim _positiony As XName = xns.GetName("PositionY")
            Dim _blur As XName = xns.GetName("Blur")
            Dim _spread As XName = xns.GetName("Spread")
            Dim _shadowcolor As XName = xns.GetName("ShadowColor")
            Dim effect = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With effect
                Dim _sitems As New XElement(_shadowitems)
                ' The title is the readable way to tell this preset from Glow7White, since the
                ' rest of the root attributes other than Image are identical.
                _sitems.Add(New XAttribute(_title, "Glow8White"))
                _sitems.Add(New XAttribute(_forecolor, "#FFFFFF"))
                _sitems.Add(New XAttribute(_backcolor, "#000000"))
                _sitems.Add(New XAttribute(_mimetype, "jpg"))
                ' As in the other preset, the image text is inserted as is, and nothing here
                ' checks its content against the Mimetype label.
                _sitems.Add(New XAttribute(_image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACigAnpTxC7dFNADKKk+zyf3DSi1lP8BoAioqT7LL/cNOWzmbpGTQBDRVj+z7j/AJ5NR/Z9z/zxagCvRUzWcy9Y2FILWU/wGgCKipxYzN0Snf2fcf8APM0AVqKsf2fP/cprWcy/8szQBDRUn2eT+4aX7LN/zzNAEVFPNvIvVSKTyX/u0ANopWRl6jFJQAUUUUAFFFFAEttzKo969K8H+DRrm0LDvJrzaz/4+E+or6i/Zxhhh1rT57iwg1KBZRvtblnWOUZ6MY2VgPowNMTMqL4C3U8e9NPZl9QBVKf4M3FlnfaMv1Wv2l+Efwh+GXjjwXa6pD4OSwkb93Nb/bbhwrgAnBMnIwQfxrzz47/suaZp9x9v0W0EemTceSCWMLY6ZJJIPXJ96UvddmNe8rn5BXPw3lSbatpv59BXRaD8H5ryME6f29BX3X8Nfhv4Y0/xtZ6N4p8EWfiCyvr+OA3bXd1b3EIcqo2+XKqFQecFcnJ+bpjvPFfgrwfpnjW+0zw34FsrGw0u7eFmuLy8la62ZUhszDaueflweBzjIoelvP8Ar9QWqb7f1+h+fEPwNnk6adu+gFX5PgLIsBY6W2cegr9d/hj8D/h/4m8J22o3PhCC0u2LJIkV5clMg9RukJAPpmsX4g+BfAXhK8nt/wDhXy6hFGFPmDVbiLOQD0Gf503o7CXvK6Pxs1v4Sz2zt/xL2T8Ky0+F8i4LQFfqK/YSz+F/wZ+IXgnxHPp/hGTTdcsdOnuFguL24YqwQlXX96Q4DY6j6jmvlhfg2dUktkhtjI8kgVVRcliTwAPWl1sXb3eb+un+Z8haL8IprqZAlruB9q7pf2e7iSz8xbJc4r9RvhX+yV4T8A6Cms+LbVdRvo4/Oa1b/UwY52kD77dueOcYPWqd7440W31pYoPhz4Z/szOPKksI/OI9d4XAP/ATTejsStrn5Ia18GbuzmIa0wB6Co9P+Db3nAtS3tiv2P8AGH7M/gn4peHU1nw7ZJot/MhdY0GInboUZOikEYyuB3wa+eNP+DsXhHxNEb/R4r5IXKS2dyZEVuoIJRlYEdeD1A6jil15XoHS6PgC6/Z7u1UuunsV9cVkzfBuezyHtSv1FfuH4S+CPw38R+HbS/j8KrbrMvzQtdzttYHBGd/IyOteF/HL9l+y0XUpLjS7b/iWXGWiHXyz3Qn27E9R+ND0dmC1Vz8jtQ+Gs6khLPd+ArndS8Gz2MbNJaGPH0r9TPgv8K/B1/4y07w14u8CWmrwXk7QjUkvbuC4RjkruCShGUcDAVT3ya+ev2stB8MLc6pb+FPBtr4X0/T55olkju7m4muQG2hnMsjKPu5AVRjcck8Upe60u/8AX6hH3r+X9fofA2ow+TnjHNZ9bviCLy93+9WFTAKKKKACiiigCaz/AOPhP94fzr6W+COpS2MtmynB80fzr5ntV3XEf+8K96+GrSQx2ZUt/rh2/wBqgD9lP2evHT6b8K9OvC25W1iS3dT/ABL5KHFfRLLaa9phVgs9rcJ0/wA9xXwF8OfEkul/s46ZchiD/wAJbLGfp9kQ19GfBv4vQtdR6fdzD7PMq4Zj9xvX6VpU1m4+n/pKYlok/wCt2Z3ib4ZSaJ460uZF/djUbeVHA6r5i1yGsWFwvjzxM2flbULgjjt5hr6v1bSIdXjh8wDfDIssb+hBB/XFfO3jKyW38Vaw/TfcyH82NY9V8/0NOj+X6ns3wnUr4Ntw3XzH/nWZ408N3PiLX0giGYWkj807cgJxuz+Ga1vhX/yJ8H/XRqtav4obRtYjilKm2d1QgjBXOOc/WtftIxXwv5nx/wCJPEmo+DfHHib7AsSQma9sxCUwghdnTaAMdAQR7gV6f+zn4bh1TUrW+uIw5tYzMuR/HwAf1z+FeRfFSDzvGXiTYxJ+33A/8iNXvX7N6NprzWNwjwXKwlGilBV1ZSMqQeQev5VNPZPyLntbzPQvi/fNZ+DZtpx5kiqfoAT/ADAr4vvtdvJvEmFlIVW9fevsf42wtL4N47TDP/fLV8Wz2Lxa/ITnk/1qV1G+h9ifAO+kuPC9zC5LeXKGH4qP8KqfGDw/Eb+2vkUK8q/Nx1I7/limfs7wldC1CU5wzxp7cAn+tXPjVqkdnFYxlsOAzEexx/hVT3X9dCY7Mj8I+Kv7D8P+HfMP7qZrhHX1xIOfqM16NqFha+INMeCUCW3mXIYfoRXyp4s8VNpvgXwRco5AkuL8flKtenfBn4rQ6lO2lXU3ysR5TMfuse30P86Pi0H8KT/rcxbf4dy+HviZo0pXAjvlbcBwV5wa+Bv2nLO4ih8TBmP/AB8y4/77NfrhqGkw6hPazsMS28gdW/mK/Lr9sfT1sY9dIGN00h/8eNZvdfP9BpfE+9v1/wAz81PF0JiTJ67q5Wus8an7uP71cnViCiiigAooooAmtP8Aj4T/AHhXtnw/uMm1UvtAkB/WvErb/XL9a9S+H/jC58K6pZajYahNpl9ayCWG6tZmilicdGVlIKkeoprzF6H6cWXgXX9N/ZB0zUH02+WE+JJNTb9w25LY2wjErL1CFl+905B6HNeZ+H/iydD16PFwSoC14pb/ALYnj1Yfn+J3igt/ta7c5/8ARleceIPitc65rFxqdzqMt/eXEhkmuZ5TJJI5JJZmJyST3NEm5Tcu9vwSX6DWkUuv/Bufs3+zf+0BYePbVNBvbpBqUY/0ZmYZmUDOz3YDP4D2rgPid4wgTxTrMQlAaK8lQ/g5Fflr4O/aD1Lwvfw3NpfS2t1bzLLDNG+GRlOQR+NevaT+1NqeoarPrc2sSwazLM9y15bv5L+YxJZl2Y25yemOtD1aYLRNH62fBWSSb4f2M0iOglZnTeuNy54P0rkPjPpes3WoT/YLDULlXVWR7O3eQcDHVQcHNfBmjftra3axAXPjLU5D/wBNNRkJ/Vq1bj9srUbyMsvjXUov9zUZR/JqG7u4oqysfUPwp+AGu6r4iTWvFUU9tZpP9peO8YGa5bO7DDJIBPUtyfxyOVsvjDF4e8Z6hqsEob/iYSzBWPDKzkkfiDivlnWv2ydctomSPx7rbk+mqzf/ABdeQat8ePtDHyLjdk8nPWlrdNdP6/Qelnfdn7Ptq2m/FzwDPLot0k3nJlVyN0Ug52OOx7fQ5FfKOt+FdRi8VLYm2uFvi2Ba+UxkP0GOfwr5K+G/7VGoeF7iKWx1afT5xgF4ZSmR1wfUex4r3yP9uzxVJYhx4rjU472tvn/0CjS90GtrM+3fBtvafCf4exy67cJaOSZp9zc7yOEHqcADA75r5c+M3xuj8Q6zvjl2K7bUjU5wvQCvlz4jftaaj4hvGm1HWptQlBO3zZcqueoVeij2AFeU2/7QGpWeuw6pp+sXOl3sBJjurS4aGVMgg7WUgjIJHB6Gjd3YbKyPu34q6Brml/AX4f6pdWF5BDbzX0lyzQkGESyhoy4/hDAcE+o9RXivgz4wHRPEEgNySu7jmvG7v9sbxwsZx8S/Egb21u4/+LryLUPidNd6lPfPePczzOZJJpJCzOxOSxJ5JJ70vtNrYd/dSfQ/bj9n345WHxM0kafNcr/bFsmQGYZnjH8Q9SO/4H1r8/f2zvFEGoR6wqOCwmkU8+jGvmvwP+01rPgbULXUdL1GSx1Gzl8yGaMjKkex4IPQgjBBIPFc38Q/jNN40t7qS5n8y4mdpHbgbmJyTgcDk9qJayUkKOiaPGPFknmMPrXN1ra5cecwOc81k0wCiiigAooooAcjbWzVpbxQOc1TooAu/bV96mj1by1IBNZlFAF86kd27cavW/iJoeNzVhUUAdP/AMJUrAZLflU6+MUVMDd+VcjRQB0c/iZZTn5vypqeJtvHNc9RQB0i+JjuB8xh+NWP+EwbGPNbH1NcnRQB0sniQSHJkJqCbxAGXAJrBooAvvqAdskmpU1bYmATWXRQBck1BmOcmm/bm9TVWigCWaYy4zUVFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB//Z"))
                ' Three stacked layers with blur growing 7, 11 and 17; this first one is offset
                ' one step right and down at (1, 1). All three use the color "-1" and spread 0.
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "1"), _
                    New XAttribute(_positiony, "1"), _
                    New XAttribute(_blur, "7"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1")
                ))
                ' The opposite offset, (-1, -1), with the wider blur of 11, so the two shifted
                ' layers lean in opposite directions and roughly balance each other.
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "-1"), _
                    New XAttribute(_positiony, "-1"), _
                    New XAttribute(_blur, "11"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1")
                ))
                ' A centered layer at (0, 0) with the widest blur, 17; because it has no offset,
                ' it spreads evenly on all sides around the two tighter layers.
                _sitems.Add(New XElement(_shadowitem, _
                    New XAttribute(_inset, "False"), _
                    New XAttribute(_positionx, "0"), _
                    New XAttribute(_positiony, "0"), _
                    New XAttribute(_blur, "17"), _
                    New XAttribute(_spread, "0"), _
                    New XAttribute(_shadowcolor, "-1")
                ))

                ' As in Glow7White, the root is attached last, only after its attributes and three
                ' layers are complete.
                .Add(_sitems)
            End With
            ' As with Glow7White, a fresh document goes back to the caller and no reference to it
            ' is kept.
            Return effect
        End Get
    End Property
End Class
