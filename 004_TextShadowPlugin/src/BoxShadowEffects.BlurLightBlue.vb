' Builds an XML preset document for a stacked box-shadow effect. The root element carries a title,
' fore and back colours and an embedded image, and its children are eight shadow layers. Every
' layer is centred with zero offset and zero spread, so the layers differ only in blur radius and
' colour. The getter builds a fresh tree on each read, and the result is handed back through the
' property itself.
Imports System.Xml.Linq
Partial Public Class BoxShadowEffects
    Public ReadOnly Property BlurLightBlue As XDocument
        Get
            ' These locals are declared inside the getter, so every read starts from nothing. A
            ' caller may change the returned document without altering what the next read
            ' produces.
            Dim sDocument As XDocument
            Dim root As XElement
            Dim item As XElement
            ' Every XName below is taken from this single namespace. Anything reading the document
            ' must look names up in the same namespace, or the lookups will not match.
            Dim ans As XNamespace = ""

            ' These names are for the root element, Shadowitems, and its five descriptive
            ' attributes.
            Dim Shadowitems As XName = ans.GetName("Shadowitems")
            Dim Title As XName = ans.GetName("Title")
            Dim ForeColor As XName = ans.GetName("ForeColor")
            Dim BackColor As XName = ans.GetName("BackColor")
            Dim Mimetype As XName = ans.GetName("Mimetype")
            Dim Image As XName = ans.GetName("Image")

            ' These names are for each layer element and its six attributes. Any consumer looks
            ' layers up by these exact, case-sensitive strings.
            Dim Shadowitem As XName = ans.GetName("Shadowitem")
            Dim Inset As XName = ans.GetName("Inset")
            Dim PositionX As XName = ans.GetName("PositionX")
            Dim PositionY As XName = ans.GetName("PositionY")
            Dim Blur As XName = ans.GetName("Blur")
            Dim Spread As XName = ans.GetName("Spread")
            Dim ShadowColor As XName = ans.GetName("ShadowColor")
            ' The declaration states version 1.0 and utf-8 encoding. Passing Nothing for
            ' standalone leaves that attribute out of the declaration. XDocument writes the
            ' declaration when saving, but its ToString output omits it.
            sDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' All attribute values are stored as strings, including the colours. The image is
            ' carried as one long text value, and Mimetype names its format, so a reader must
            ' decode it using that format.
            root = New XElement(Shadowitems,
                        New XAttribute(Title, "BlurLightBlue"),
                        New XAttribute(ForeColor, "#FFFFFF"),
                        New XAttribute(BackColor, "#000000"),
                        New XAttribute(Mimetype, "jpg"),
                        New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD88rGz3YyK3bOw3Y4qLTbXpxXXaLpfnOoxX6FhcPzHxGIr8pRtNKLY4rZtdHJx8ld7oPgSS8C7Ys5r0DR/g9c3WMW+fwr6Klh4R+JnhVK83seMW2iE4+StS30Pp8le/WvwOuAo/wBGH5VoRfBO4XH+jCvWpww66nm1JVn0PAItD/2atLof+zXv6fBe4H/LuKlX4M3H/PuPyrvj9W7nHL2/Y+f10P8A2akGif7P6V78Pg3cf8+607/hTdx/z7rWqeG/mM/9o7HgH9i/7NH9i/7Ne/8A/Cnbj/n3Wj/hTtx/z7rVc2G/mJtiOx4B/Yv+zSHRc/w/pX0B/wAKduP+fdaP+FOXH/PutLmw38wWxHY+fG0P/YqNtD/2a+hv+FN3H/PutN/4Uzcf8+4qW8N/MWvb9j50k0Pr8tUbjQ+vyV9Kt8Gbg/8ALuKrS/BW4b/l2Fc81h31Nouuuh8wXGhnn5ayrrRTz8lfU83wPuGz/ow/Kud1b4L3NupP2bj6V5lSlQlszvp1Kq3R8w3ek4z8tYt5p23ORXvmu/DmWz37ocV5vr2h/ZWYFcEV5FbCx6HqUcQ09Ty+9s8Z45rHa3+Y8V2epWe3PFc/JB854r5ivRsz6GjV5kdVpNruxxXonhDTvNuFGK43RYc7a9U8AWfmXiDHpX1uBpaHzOLqan1F8A/hjF4o1SwtJQESaRIzJt3bQxxnHfFfZ2j/ALOei6VGq+esxH8X2cD/ANmrx/8AZh0hIb2yk28hoz+tfXlfHZ1ja1Ov7OnKyPqcpwtKpR55xuzz5fgzo6DAK/8Afof408fB3SR3X/v1/wDXrvqK+d+vYn+dnufU6H8hwX/Cn9J9V/79f/Xpf+FQ6V6r/wB+h/jXeUU/r+J/nYvqeH/kRwf/AAqHSvVf+/Q/xo/4VDpXqv8A36H+Nd5RR9fxX87D6nh/5EcH/wAKh0r1X/v0P8aP+FQ6V6r/AN+h/jXeUUfX8V/Ow+p4f+RHB/8ACodK9V/79D/Gj/hUOleq/wDfof413lFH1/FfzsPqeH/kRwf/AAqHSvVf+/Q/xo/4VDpXqv8A36H+Nd5RR9fxX87D6nh/5EcF/wAKf0n1X/v1/wDXpP8AhT2knuv/AH6H+Nd9RR9exP8AOx/U8P8AyI8/Pwb0g91/79D/ABqhf/APRb5CrOq/9sQf616fRQsdiVrzsPqeH/kPib9oP4F2fhOMm1YXCvD5u7ytmDlhjqfT9a+D/iBo/wBmuJl24wa/Wn9oaxW80R8jP7jH6mvzG+LmmiG+uMDHz1+jZLVnisPeo7s+EzanHD17QVkfOur2m0txXLy237xu1d7rVvjfXHzR7ZGGO9YYunaRthanunWaFDwvFevfDmHF8n4V5d4fj4WvXvh3H/pi/hX0+Bh7h89jJ+8foH+zcu2az+qfzr6kr5f/AGclxNZ/VP519QV+WZ7pi2fouT/7sgooor5090KKKKACiiigAooooAKKKKACiiigAooooAKKKKAPLfjou7RZP+uP9TX5p/GOHdfXP+/X6XfHD/kCv/1xP8zX5u/F6P8A024/36/VeF481Bn5xxFK1ZHznr0PzPXEzxfvm4716Jr8Q+euFuFxM/1rqx0LTOfBz906nw+wwlev/Dth9sT8K8X0Gb5Vr174dzf6Yo+lezgZe4eTjI+8fob+zn/rrT/eT+dfT9fL37OLZms/qn86+oa/Ks+/3tn6Rk3+7IKKKK+cPdCiiigAooooAKKKKACiiigAooooAKKKKACiiigDy/44f8gZ/wDrif5mvzg+LzD7Zcf71fo98cv+QK//AFy/qa/Nn4wSbb64/wB+v1fhZ2oM/NuIlesjwvxAwy9cFdN/pD8d67PXpuX5rh7iT98/1rrx0vfObBxfKauhzcLXrfw6ugt8mT6V4po84XbzXp3ge+Ed0pz6Vrganu2M8ZT1P0w/ZpuFknswD/En86+qq+IP2WfEytrmmW7Py8sSAfVgK+36/PM+i44q7PuMmknhtAooor5s94KKKKACiiigAooooAKKKKACiiigAooooAKKKKAPKvjxII9Ekz/zx/qa/M34xXatfXGD/HX6HftP68mmab5Jfa7W27H/AAJh/SvzL+KGqfaLy4O7PzZr9R4dvDDczPzvPbTr2R5Prk+S/NcXPJ++bnvXRazcD5ua5OSX943PeqxlS8hYWHuk+l3OMc13fhrUvJmU5ry3T7rGOa6XTdSMZGGrnweI5TbFUbn1d8O/iYdCaNlkwRjvX0N4Y/aae3hSNplwP9qvz00/xFJFjD4rpLHxhPHjEmK9r2OHxP8AER5Pta1D4Gfozb/tMK6j96v/AH3Vhf2kVbpKv/fdfn3a+ObnaP31adv44uDj99XRTyjBS6GM8zxcep97L+0YD/y2X/vqnf8ADRX/AE2X/vqvhWPxpcH/AJa1OvjK4/56/pXWsjwT6HM83xa6n3J/w0V/01X/AL6o/wCGif8Apqv/AH1Xw+PGVx/z1pw8Y3H/AD1q/wCwsF2J/tjF9z7f/wCGiP8Apqv/AH1R/wANEf8ATVf++q+If+EwuP8AnpR/wmFx/wA9Kf8AYOC7C/tjF9z7e/4aI/6ar/31R/w0T/01X/vqviH/AITC4/56Uf8ACYXH/PSj+wcF2D+2MX3Pt3/hor/pqv8A31Sf8NFf9Nl/76r4gPjK4/5601vGVx/z1/T/AOvU/wBh4LsP+2MX3PuA/tGAf8tl/wC+qjb9pAL1lX/vuvh1/GlwP+WtU5vG1x/z2rKWS4JdDSObYt9T7ok/aVVR/rV/76rntb/aeZYyElXP+9XxNceOrnB/fVi3vjS4bOZc1xSyvBwd7HXHMMVLS59C/ET42Sa/HKryghv9qvm3xhrX2qWRt2cmsrUPE8smcvXL6lq5lzls1lOdOjHlgaRhOtLmmU9VutxbmuZmmzI3Perd/eZzzWHJc/Oea+XxFa8j6GhStEgtboritm11AjHNFFcFGbO2pFGta6keMGtS31gjHJoor2qNWXc8qrTialvrR45NaUGuEY5NFFerTrT7nmTpQfQvRa6fWrMeuUUV6UK8+5wyow7Eq6571Iuue5ooroVafcwdKHYd/bXuaP7a9zRRVe2n3F7KHYP7a9zSNrfuaKKPb1O4eyh2I21z3qN9d96KKzdafc0jSh2K8mumqU+uH1NFFclSvPudMKMOxnXGtHnk1mXGsHnk0UV5dStPud9OnHsZdzqhOeaybrUM55oorx6tSR6tKnFGPdXhbNZjTnceM0UV41STuepTirH/2Q=="))

            ' Layers appear in the document in the order they are added here, and blur rises with
            ' each one: 10, 20, 30, 40, 70, 80, 100, 150. Inset is the text "False" rather than a
            ' Boolean, so a consumer has to parse it.
            root.Add(New XElement(Shadowitem,
                            New XAttribute(Inset, "False"),
                            New XAttribute(PositionX, "0"),
                            New XAttribute(PositionY, "0"),
                            New XAttribute(Blur, "10"),
                            New XAttribute(Spread, "0"),
                            New XAttribute(ShadowColor, "-1")
                         ))
            ' The second layer is identical to the first except that its blur doubles from 10 to
            ' 20. It keeps the ShadowColor value shared by the first three layers.
            root.Add(New XElement(Shadowitem,
                            New XAttribute(Inset, "False"),
                            New XAttribute(PositionX, "0"),
                            New XAttribute(PositionY, "0"),
                            New XAttribute(Blur, "20"),
                            New XAttribute(Spread, "0"),
                            New XAttribute(ShadowColor, "-1")
                         ))
            ' This is the last of the three inner layers that share the first ShadowColor value.
            ' Its blur is 30.
            root.Add(New XElement(Shadowitem,
                            New XAttribute(Inset, "False"),
                            New XAttribute(PositionX, "0"),
                            New XAttribute(PositionY, "0"),
                            New XAttribute(Blur, "30"),
                            New XAttribute(Spread, "0"),
                            New XAttribute(ShadowColor, "-1")
                         ))
            ' From this layer on, ShadowColor switches to a second value that the remaining five
            ' layers share. This splits the stack into three tight inner layers and five wider
            ' outer ones.
            root.Add(New XElement(Shadowitem,
                            New XAttribute(Inset, "False"),
                            New XAttribute(PositionX, "0"),
                            New XAttribute(PositionY, "0"),
                            New XAttribute(Blur, "40"),
                            New XAttribute(Spread, "0"),
                            New XAttribute(ShadowColor, "-14512641")
                         ))
            ' Blur jumps by 30, from 40 to 70, which is the first uneven step in the sequence.
            root.Add(New XElement(Shadowitem,
                            New XAttribute(Inset, "False"),
                            New XAttribute(PositionX, "0"),
                            New XAttribute(PositionY, "0"),
                            New XAttribute(Blur, "70"),
                            New XAttribute(Spread, "0"),
                            New XAttribute(ShadowColor, "-14512641")
                         ))
            ' Blur steps from 70 to 80 and the colour stays the same. Only the radius grows.
            root.Add(New XElement(Shadowitem,
                            New XAttribute(Inset, "False"),
                            New XAttribute(PositionX, "0"),
                            New XAttribute(PositionY, "0"),
                            New XAttribute(Blur, "80"),
                            New XAttribute(Spread, "0"),
                            New XAttribute(ShadowColor, "-14512641")
                         ))
            ' This layer has a blur of 100, with offsets and spread still at zero. The centred
            ' halo keeps widening.
            root.Add(New XElement(Shadowitem,
                            New XAttribute(Inset, "False"),
                            New XAttribute(PositionX, "0"),
                            New XAttribute(PositionY, "0"),
                            New XAttribute(Blur, "100"),
                            New XAttribute(Spread, "0"),
                            New XAttribute(ShadowColor, "-14512641")
                         ))
            ' This is the outermost and widest layer, with a blur of 150. It ends the
            ' eight-element sequence, so a reader that draws layers in document order paints it
            ' last.
            root.Add(New XElement(Shadowitem,
                            New XAttribute(Inset, "False"),
                            New XAttribute(PositionX, "0"),
                            New XAttribute(PositionY, "0"),
                            New XAttribute(Blur, "150"),
                            New XAttribute(Spread, "0"),
                            New XAttribute(ShadowColor, "-14512641")
                         ))
            ' The root is attached only after all of its children exist, and it becomes the
            ' document's single root element. Adding a second root element to an XDocument throws,
            ' so the document is built exactly once per read.
            sDocument.Add(root)
            ' In Visual Basic, assigning to the property name inside Get sets the value the getter
            ' returns.
            BlurLightBlue = sDocument
        End Get
    End Property

End Class
