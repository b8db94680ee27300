' Supplies two box-shadow presets as freshly built XML documents, each exposed as a read-only
' property of the partial BoxShadowEffects class. Each getter first creates the element and
' attribute names it needs. It then creates a document with an XML 1.0, UTF-8 declaration and
' fills a single Shadowitems root with descriptive attributes: title, colors, mimetype and image
' text. Last, it appends one Shadowitem child per shadow layer. Every layer stores Inset,
' PositionX, PositionY, Blur, Spread and ShadowColor as strings, so whatever reads the document
' has to parse them back. The two getters share no state, and every read of either property yields
' a new, independent document.
Imports System.ComponentModel.Composition
Imports System.Drawing
Imports System.Xml.Linq

Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Preset of four layers, all with PositionX 0 and Spread 0, that move further down and get
    ''' more blurred in step: PositionY runs 3, 5, 7, 9 while Blur runs 3, 4, 6, 9.
    ''' </summary>
    Public ReadOnly Property DropBellowGrey() As XDocument
        Get
            Dim ns As XNamespace = ""
            ' The names are created once as XName values and reused for every element and
            ' attribute below. XML names are case-sensitive, so the mixed casing of "Shadowitems"
            ' and "Shadowitem" must match exactly what any reader looks up.
            Dim xShadowItems = ns.GetName("Shadowitems")
            Dim xTitle = ns.GetName("Title")
            Dim xForeColor = ns.GetName("ForeColor")
            Dim xBackColor = ns.GetName("BackColor")
            Dim xMimetype = ns.GetName("Mimetype")
            Dim xImage = ns.GetName("Image")
            Dim xShadowItem = ns.GetName("Shadowitem")
            Dim xInset = ns.GetName("Inset")
            Dim xPositionX = ns.GetName("PositionX")
            Dim xPositionY = ns.GetName("PositionY")
            Dim xBlur = ns.GetName("Blur")
            Dim xSpread = ns.GetName("Spread")
            Dim xShadowColor = ns.GetName("ShadowColor")

            ' A new document is built on every property read, so a caller that edits the returned
            ' tree cannot affect later reads. Passing Nothing as the third argument leaves the
            ' standalone part out of the declaration.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With doc
                Dim xitems As XElement
                ' The root is built detached and attached to the document only at the end of the
                ' With block, after all its attributes and children have been added.
                xitems = New XElement(xShadowItems)



                ' Title repeats the property name. An element cannot hold two attributes with the
                ' same name, and adding a duplicate throws, so each root attribute may be added
                ' only once.
                xitems.Add(New XAttribute(xTitle, "DropBellowGrey"))
                ' ForeColor and BackColor are written as "#" followed by six hex digits, whereas
                ' each layer's ShadowColor below is written as a signed decimal integer.
                xitems.Add(New XAttribute(xForeColor, "#FFFFFF"))
                xitems.Add(New XAttribute(xBackColor, "#000000"))
                ' Mimetype sits on the same root element as Image, so the two values travel
                ' together in the output.
                xitems.Add(New XAttribute(xMimetype, "jpg"))
                ' The Image literal is stored verbatim as an attribute value; the XML writer
                ' escapes it if the text ever needs escaping.
                xitems.Add(New XAttribute(xImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOq+E/gX/haHxU8G+Dftv8AZn/CRa1Z6R9t8rzfs/2idIvM2bl3bd+du4ZxjI61+lX/AA4x/wCq2f8Alqf/AHbXwn+xjp4vv2qfhOSMiHxTpcv5XcRFf0gUAflX/wAOMf8Aqtn/AJan/wB20f8ADjH/AKrZ/wCWp/8AdtfqpRQB+Vf/AA4x/wCq2f8Alqf/AHbR/wAOMf8Aqtn/AJan/wB21+qlFAH5V/8ADjH/AKrZ/wCWp/8AdtH/AA4x/wCq2f8Alqf/AHbX6qUUAflX/wAOMf8Aqtn/AJan/wB20f8ADjH/AKrZ/wCWp/8AdtfqpRQB+Vf/AA4x/wCq2f8Alqf/AHbR/wAOMf8Aqtn/AJan/wB21+qlFAH5V/8ADjH/AKrZ/wCWp/8AdtH/AA4x/wCq2f8Alqf/AHbX6qUUAflX/wAOMf8Aqtn/AJan/wB20f8ADjH/AKrZ/wCWp/8AdtfqpRQB+Vf/AA4x/wCq2f8Alqf/AHbR/wAOMf8Aqtn/AJan/wB21+qlFAH/8ADjH/AKrZ/wCWp/8AdtfqpRQB+Vf/AA4x/wCq2f8Alqf/AHbR/wAOMf8Aqtn/AJan/wB21+qlFAH/9k="))
                With xitems
                    ' Layers are appended in order, and XElement keeps children in insertion
                    ' order. Readers that iterate Shadowitem elements therefore meet this Y=3,
                    ' Blur=3 layer first.
                    .Add(New XElement(xShadowItem, _
                                      New XAttribute(xInset, "False"), _
                                      New XAttribute(xPositionX, "0"), _
                                      New XAttribute(xPositionY, "3"), _
                                      New XAttribute(xBlur, "3"), _
                                      New XAttribute(xSpread, "0"), _
                                      New XAttribute(xShadowColor, "-15132391")))

                    ' Second layer: PositionY rises by 2 to 5, while Blur rises by only 1 to 4.
                    .Add(New XElement(xShadowItem, _
                                      New XAttribute(xInset, "False"), _
                                      New XAttribute(xPositionX, "0"), _
                                      New XAttribute(xPositionY, "5"), _
                                      New XAttribute(xBlur, "4"), _
                                      New XAttribute(xSpread, "0"), _
                                      New XAttribute(xShadowColor, "-12105913")))

                    ' Third layer: PositionY 7 and Blur 6, so the gaps between steps widen to +2
                    ' for the offset and +2 for the blur.
                    .Add(New XElement(xShadowItem, _
                                      New XAttribute(xInset, "False"), _
                                      New XAttribute(xPositionX, "0"), _
                                      New XAttribute(xPositionY, "7"), _
                                      New XAttribute(xBlur, "6"), _
                                      New XAttribute(xSpread, "0"), _
                                      New XAttribute(xShadowColor, "-13487566")))

                    ' Outermost layer, with PositionY 9 and Blur 9, the largest offset and blur in
                    ' this preset. Its ShadowColor, -5395027, is the only one here above -12
                    ' million.
                    .Add(New XElement(xShadowItem, _
                                      New XAttribute(xInset, "False"), _
                                      New XAttribute(xPositionX, "0"), _
                                      New XAttribute(xPositionY, "9"), _
                                      New XAttribute(xBlur, "9"), _
                                      New XAttribute(xSpread, "0"), _
                                      New XAttribute(xShadowColor, "-5395027")))

                End With
                ' Attaches the finished root. An XDocument accepts only one root element, so
                ' adding a second element here would throw.
                .Add(xitems)
            End With

            ' Returns the document to the caller, which owns this instance outright because
            ' nothing else keeps a reference to it.
            Return doc
        End Get
    End Property


    ''' <summary>
    ''' Preset of seventeen layers. Sixteen have Blur 0, sitting at PositionY -1 and then 1 through
    ''' 15; one final blurred layer sits at PositionY 22.
    ''' </summary>
    Public ReadOnly Property DropBlackBellow() As XDocument
        Get
            Dim ns As XNamespace = ""
            Dim xShadowItems = ns.GetName("Shadowitems")
            Dim xTitle = ns.GetName("Title")
            Dim xForeColor = ns.GetName("ForeColor")
            Dim xBackColor = ns.GetName("BackColor")
            Dim xMimetype = ns.GetName("Mimetype")
            Dim xImage = ns.GetName("Image")
            Dim xShadowItem = ns.GetName("Shadowitem")
            Dim xInset = ns.GetName("Inset")
            Dim xPositionX = ns.GetName("PositionX")
            Dim xPositionY = ns.GetName("PositionY")
            Dim xBlur = ns.GetName("Blur")
            Dim xSpread = ns.GetName("Spread")
            Dim xShadowColor = ns.GetName("ShadowColor")

            ' Built per call, exactly as in DropBellowGrey, so the two presets share no nodes.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With doc
                Dim xitems As XElement
                xitems = New XElement(xShadowItems)



                xitems.Add(New XAttribute(xTitle, "DropBlackBellow"))
                xitems.Add(New XAttribute(xForeColor, "#FFFFFF"))
                ' Only Title, BackColor and the Image text differ from DropBellowGrey at root
                ' level; ForeColor and Mimetype are the same.
                xitems.Add(New XAttribute(xBackColor, "#C0C0C0"))
                xitems.Add(New XAttribute(xMimetype, "jpg"))
                xitems.Add(New XAttribute(xImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD6rooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAu6HZJqWtWFpKWWO4uI4mKcEBmAOPfmvXP+FK6J/wA/Wof9/E/+Iryrwmw/4SrRuf8Al9h/9DFfSlAHAf8ACldE/wCfrUP+/if/ABFH/CldE/5+tQ/7+J/8RXf0UAcB/wAKV0T/AJ+tQ/7+J/8AEUf8KV0T/n61D/v4n/xFd/RQBwH/AApXRP8An61D/v4n/wARR/wpXRP+frUP+/if/EV39FAHAf8ACldE/wCfrUP+/if/ABFH/CldE/5+tQ/7+J/8RXf0UAcB/wAKV0T/AJ+tQ/7+J/8AEUf8KV0T/n61D/v4n/xFd/RQBwH/AApXRP8An61D/v4n/wARR/wpXRP+frUP+/if/EV39FAHAf8ACldE/wCfrUP+/if/ABFH/CldE/5+tQ/7+J/8RXf0UAcB/wAKV0T/AJ+tQ/7+J/8AEUf8KV0T/n61D/v4n/xFd/RQB8/fELwva+E9ahtLSSaSN7dZSZmBOSzDsBx8ormK7741Ef8ACVWvP/Lkn/oclcBQAtFFFABUN1J5ceamqhrEnl2pNAD/AArqmPG/h+PP3tRt1/OVa+tK+GvC+qY+JnhWPP3tXtF/OZK+5aACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA+e/wBoDUPsvjqyizjOnRt/5Fl/wrj7C485as/tRah9l+KWmRZxnSYm/wDI03+FYfhu485B9KAN+iiigArI8TSGPTyfrWvWL4q/5B5/GgDy3wzqDf8AC4PBSc4bXbEf+TCV+ilfm/4Z/wCSyeCP+w/Yf+lEdfpBQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHxd+2HfNb/GrSIx0Ohwn/wAmLioPAs5ljXPpTf2y/wDkuGj/APYCg/8ASi4pnw//ANWv0oA7WiiigArF8Vf8g8/jW1WL4q/5B5/GgDyHwz/yWTwR/wBh+w/9KI6/SCvzf8M/8lk8Ef8AYfsP/SiOv0goAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigD4l/bL/5Lho//AGAoP/Si4pnw/wD9Wv0p/wC2X/yXDR/+wFB/6UXFM+H/APq1+lAHa0UUUAFYvir/AJB5/GtqsjxNGZNPI+tAHyt8cG2eFtdb0spz/wCOGvif+0vevuP45aPcXXg/xClvFJPO1hcCOKNSzOxjbCgDkkntXwXN4a8R23+u0HVIv9+zkH81oA0f7S96P7S96wmtNTViDYXQPoYW/wAKT7LqP/Pjdf8Aflv8KAN7+0vej+0vesH7LqP/AD43X/flv8KPsuo/8+N1/wB+W/woA3v7S96P7S96wfsuo/8APjdf9+W/wo+y6j/z43X/AH5b/CgDe/tL3o/tL3rB+y6j/wA+N1/35b/Cj7LqP/Pjdf8Aflv8KAN7+0vej+0vesH7LqP/AD43X/flv8KPsuo/8+N1/wB+W/woA3v7S96P7S96wfsuo/8APjdf9+W/wo+y6j/z43X/AH5b/CgDe/tL3o/tL3rB+y6j/wA+N1/35b/Cj7LqP/Pjdf8Aflv8KAN7+0vej+0vesH7LqP/AD43X/flv8KtQ6Hrt1jydG1GX/ctZG/kKAPqL9mGf7RoV23X/TmH/kOOvtX4f/6tfpXxh+yl4f1Kx8M3g1GxutPmbUHZY7qFomK+XH8wDAcZzz7GvtTwLAYo1z6UAdhRRRQAVQ1iPzLXFFFAHlXijRxNv4FeP+KfCKzb+BRRQB5tc+AUNw52r1qL/hAE/urRRQAf8IAn91aP+EAT+6tFFAB/wgCf3Vo/4QBP7q0UUAH/AAgCf3Vo/wCEAT+6tFFAB/wgCf3Vo/4QBP7q0UUAH/CAJ/dWj/hAE/urRRQAf8IAn91aP+EAT+6tFFAB/wAIAn91a7fwt4MSHZwtFFAHr/hbQhDs4Feu+GrfyUH0oooA36KKKAP/2Q=="))
                With xitems
                    ' This is the only layer with a negative PositionY, which places it above the
                    ' box. Its ShadowColor, -1, stands outside the evenly stepped series that
                    ' follows.
                    .Add(New XElement(xShadowItem, _
                                      New XAttribute(xInset, "False"), _
                                      New XAttribute(xPositionX, "0"), _
                                      New XAttribute(xPositionY, "-1"), _
                                      New XAttribute(xBlur, "0"), _
                                      New XAttribute(xSpread, "0"), _
                                      New XAttribute(xShadowColor, "-1")))

                    ' Start of the stepped run for PositionY 1 to 15. Each step adds 1 to
                    ' PositionY and lowers ShadowColor by 131586, so -13750738 at Y=1 becomes
                    ' -13882324 at Y=2. When adding or removing a step, keep both sequences in
                    ' line.
                    .Add(New XElement(xShadowItem, _
                                      New XAttribute(xInset, "False"), _
                                      New XAttribute(xPositionX, "0"), _
                                      New XAttribute(xPositionY, "1"), _
                                      New XAttribute(xBlur, "0"), _
                                      New XAttribute(xSpread, "0"), _
                                      New XAttribute(xShadowColor, "-13750738")))
                    .Add(New XElement(xShadowItem, _
                                 New XAttribute(xInset, "False"), _
                                 New XAttribute(xPositionX, "0"), _
                                 New XAttribute(xPositionY, "2"), _
                                 New XAttribute(xBlur, "0"), _
                                 New XAttribute(xSpread, "0"), _
                                 New XAttribute(xShadowColor, "-13882324")))
                    ' Check of the step rule at Y=3: -13750738 - 2 × 131586 = -14013910, which
                    ' matches this value.
                    .Add(New XElement(xShadowItem, _
                                 New XAttribute(xInset, "False"), _
                                 New XAttribute(xPositionX, "0"), _
                                 New XAttribute(xPositionY, "3"), _
                                 New XAttribute(xBlur, "0"), _
                                 New XAttribute(xSpread, "0"), _
                                 New XAttribute(xShadowColor, "-14013910")))
                    .Add(New XElement(xShadowItem, _
                               New XAttribute(xInset, "False"), _
                               New XAttribute(xPositionX, "0"), _
                               New XAttribute(xPositionY, "4"), _
                               New XAttribute(xBlur, "0"), _
                               New XAttribute(xSpread, "0"), _
                               New XAttribute(xShadowColor, "-14145496")))

                    .Add(New XElement(xShadowItem, _
                              New XAttribute(xInset, "False"), _
                              New XAttribute(xPositionX, "0"), _
                              New XAttribute(xPositionY, "5"), _
                              New XAttribute(xBlur, "0"), _
                              New XAttribute(xSpread, "0"), _
                              New XAttribute(xShadowColor, "-14277082")))

                    .Add(New XElement(xShadowItem, _
                            New XAttribute(xInset, "False"), _
                            New XAttribute(xPositionX, "0"), _
                            New XAttribute(xPositionY, "6"), _
                            New XAttribute(xBlur, "0"), _
                            New XAttribute(xSpread, "0"), _
                            New XAttribute(xShadowColor, "-14408668")))

                    ' Y=7 should equal -13750738 - 6 × 131586 = -14540254, and it does, so the run
                    ' is unbroken up to here.
                    .Add(New XElement(xShadowItem, _
                           New XAttribute(xInset, "False"), _
                           New XAttribute(xPositionX, "0"), _
                           New XAttribute(xPositionY, "7"), _
                           New XAttribute(xBlur, "0"), _
                           New XAttribute(xSpread, "0"), _
                           New XAttribute(xShadowColor, "-14540254")))
                    .Add(New XElement(xShadowItem, _
                         New XAttribute(xInset, "False"), _
                         New XAttribute(xPositionX, "0"), _
                         New XAttribute(xPositionY, "8"), _
                         New XAttribute(xBlur, "0"), _
                         New XAttribute(xSpread, "0"), _
                         New XAttribute(xShadowColor, "-14671840")))
                    .Add(New XElement(xShadowItem, _
                           New XAttribute(xInset, "False"), _
                           New XAttribute(xPositionX, "0"), _
                           New XAttribute(xPositionY, "9"), _
                           New XAttribute(xBlur, "0"), _
                           New XAttribute(xSpread, "0"), _
                           New XAttribute(xShadowColor, "-14803426")))

                    ' Halfway check at Y=10: -13750738 - 9 × 131586 = -14935012, which matches. A
                    ' mismatch anywhere in the run would show up as a sudden jump between two
                    ' adjacent one-pixel bands.
                    .Add(New XElement(xShadowItem, _
                        New XAttribute(xInset, "False"), _
                        New XAttribute(xPositionX, "0"), _
                        New XAttribute(xPositionY, "10"), _
                        New XAttribute(xBlur, "0"), _
                        New XAttribute(xSpread, "0"), _
                        New XAttribute(xShadowColor, "-14935012")))

                    .Add(New XElement(xShadowItem, _
                       New XAttribute(xInset, "False"), _
                       New XAttribute(xPositionX, "0"), _
                       New XAttribute(xPositionY, "11"), _
                       New XAttribute(xBlur, "0"), _
                       New XAttribute(xSpread, "0"), _
                       New XAttribute(xShadowColor, "-15066598")))

                    .Add(New XElement(xShadowItem, _
                       New XAttribute(xInset, "False"), _
                       New XAttribute(xPositionX, "0"), _
                       New XAttribute(xPositionY, "12"), _
                       New XAttribute(xBlur, "0"), _
                       New XAttribute(xSpread, "0"), _
                       New XAttribute(xShadowColor, "-15198184")))

                    .Add(New XElement(xShadowItem, _
                       New XAttribute(xInset, "False"), _
                       New XAttribute(xPositionX, "0"), _
                       New XAttribute(xPositionY, "13"), _
                       New XAttribute(xBlur, "0"), _
                       New XAttribute(xSpread, "0"), _
                       New XAttribute(xShadowColor, "-15329770")))

                    .Add(New XElement(xShadowItem, _
                       New XAttribute(xInset, "False"), _
                       New XAttribute(xPositionX, "0"), _
                       New XAttribute(xPositionY, "14"), _
                       New XAttribute(xBlur, "0"), _
                       New XAttribute(xSpread, "0"), _
                       New XAttribute(xShadowColor, "-15461356")))
                    ' Last stepped layer, Y=15: -13750738 - 14 × 131586 = -15592942. Extending the
                    ' run means continuing from here with Y=16 and -15724528.
                    .Add(New XElement(xShadowItem, _
                       New XAttribute(xInset, "False"), _
                       New XAttribute(xPositionX, "0"), _
                       New XAttribute(xPositionY, "15"), _
                       New XAttribute(xBlur, "0"), _
                       New XAttribute(xSpread, "0"), _
                       New XAttribute(xShadowColor, "-15592942")))

                    ' The final layer breaks the pattern. It jumps to PositionY 22 and is the only
                    ' layer in this preset with a nonzero Blur (30). Its ShadowColor, -436207616,
                    ' also lies far outside the stepped range.
                    .Add(New XElement(xShadowItem, _
                       New XAttribute(xInset, "False"), _
                       New XAttribute(xPositionX, "0"), _
                       New XAttribute(xPositionY, "22"), _
                       New XAttribute(xBlur, "30"), _
                       New XAttribute(xSpread, "0"), _
                       New XAttribute(xShadowColor, "-436207616")))

                End With
                ' Attaches the root once all seventeen children are in place; as above, a second
                ' root element would throw.
                .Add(xitems)
            End With

            ' Returns a new document that shares no nodes with any earlier call or with the other
            ' preset.
            Return doc
        End Get
    End Property


End Class
