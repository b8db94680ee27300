' Builds an XML document describing one named multi-layer text shadow, recreating it from literals
' on every read of the property. A single Shadowitems root holds the definition's title, fore and
' back colours, a picture type and an embedded picture string as attributes. Under it are eleven
' Shadowitem children, each one layer given by an inset flag, X and Y offsets, blur, spread and
' colour. Every value is stored as text, so whatever consumes the document must parse the numbers
' and the flag itself. Child order follows the order of the Add calls, which is the only layer
' ordering the document carries.
Imports System.ComponentModel.Composition
Imports SHNC.NShotCore
Imports System.Xml.Linq

Partial Public Class TextShadowEffects
    ''' <summary>
    ''' The getter has no cache or backing field, so each access returns a new XDocument; a caller
    ''' that edits the returned tree changes only its own copy, and the next read starts again from
    ''' these literals.
    ''' </summary>
    Public ReadOnly Property TreeDGreenDrop As XDocument
        Get
            ' XMLsub is reassigned for every layer; the earlier element stays in the tree because
            ' it was already added to XMLentry before the variable moved on.
            Dim XMLlib As XDocument, XMLentry As XElement, XMLsub As XElement

            ' Every element and attribute name below comes from this one XNamespace object, so
            ' changing it here moves all names together and keeps them consistent with each other.
            Dim ns As XNamespace = ""
            ' Element names and attribute names are built the same way; whether each one becomes
            ' an element or an attribute depends only on whether it is passed to XElement or to
            ' XAttribute further down.
            Dim xShadowItems As XName = ns.GetName("Shadowitems")
            Dim xTitle As XName = ns.GetName("Title")
            Dim xForeColor As XName = ns.GetName("ForeColor")
            Dim xBackColor As XName = ns.GetName("BackColor")
            Dim xMimetype As XName = ns.GetName("Mimetype")
            Dim xImage As XName = ns.GetName("Image")
            Dim xShadowitem As XName = ns.GetName("Shadowitem")
            Dim xInset As XName = ns.GetName("Inset")
            Dim xPositionX As XName = ns.GetName("PositionX")
            Dim xPositionY As XName = ns.GetName("PositionY")
            Dim xBlur As XName = ns.GetName("Blur")
            Dim xSpread As XName = ns.GetName("Spread")
            ' The colour attribute is written as ShadowColor, not Color, even though the local
            ' variable is called xColor; readers must look for the written name.
            Dim xColor As XName = ns.GetName("ShadowColor")


            ' The declaration is stored with the document and written when it is saved; the
            ' standalone part is left out because Nothing is passed. XDocument.ToString does not
            ' include the declaration.
            XMLlib = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' Inside this block a bare .Add targets the document, and the document accepts only
            ' one root element, so a second root added here would throw.
            With XMLlib
                XMLentry = New XElement(xShadowItems)
                ' The title is a plain attribute string. Nothing in this property checks it for
                ' uniqueness against other definitions.
                XMLentry.Add(New XAttribute(xTitle, "3DGreenDrop"))
                ' Fore and back colours use a hex text form with a leading #, unlike the layer
                ' colours further down, which are signed decimal integers. A reader needs two
                ' different parsers.
                XMLentry.Add(New XAttribute(xForeColor, "#FFFFFF"))
                XMLentry.Add(New XAttribute(xBackColor, "#000000"))
                ' Mimetype names the picture format of the Image attribute that follows, as a bare
                ' extension with no dot.
                XMLentry.Add(New XAttribute(xMimetype, "jpg"))
                ' The picture is embedded as one long literal attribute value, so the whole string
                ' sits in memory on every read of the property and is written out in full when the
                ' document is saved.
                XMLentry.Add(New XAttribute(xImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACjmnYpwUmkK4zbRtqXyjR5R9KXMLmRFto21L5R9KXyaOYXMiHbRtqbyaPJo5g5kQ7aNtS+UfSjyjRzD5kRbaNtS+UaPKPpRzBzIi20bal8o+lHkn0o5kHMiLbRtqXyj6UeUfSjmQcyIttJg1N5RppQ0XDmRHRTyKaRVFCUUUUAFOFNXrUijJpMTHxx7q1tM0K51JgsEbOfYVTt49xFfUX7Fvh3SPEfxAjg1azj1G1tk8+SxZipuFBA25DKQORkhgfzrycdinh6fNHe6XXq7dE39yPCzPGywdF1IK7ul827LbzZ4Ivw91bbk2kn/fNZ914cubKTZLEyN7iv328Bfs0fBbxx4dj1CLwNFA24xyxG+ujtcAEjPm+hFfIn7dH7F+n+AbqLxN4V09o/DlwQjQqWf7JLj7pZiWKtgkEnrkemfJxOKx2XxVXFxjyN2vFt2vte6Wj29bHlVsTmeCpPEYqEXBb8rk2vNpxWi69vS5+aVn4H1G8jDxWzsp7gVP8A8K71b/n0k/75r9QP2S/hn4DvvD+k2nibwpDrst/Oii8+0TRGIOFATCSgHBJ/h79a9A+KHw5+Guh+LrbTtH8Bwpb2l80dwTdTublVVgU+aYbRuweMH5evY8n9oY2eHWLpqLg3ZfFfdLbl7vpfyueWs0zKrhPr9KMfZtpL4+bWXKtFB9ezsfkB/wAK51b/AJ9H/wC+aP8AhXOrf8+kn/fNfu98Of2afhD428K2+qSeBIbWV2ZHjF9c4BBx/wA9j/M1zXjD4T/Bbwj4iudJk+HcU7Qbcyf2rdrncobpuPr616fJm2mlP75f/IHrwhnk48yVP/wKf/yB+IM3w+1SJSzWsgH+7WJPpMlvIUdCGHav3ij+AfwO8Z+D9ek03wglpqFrYzShHvbgshCEhx+9wwBx1H1HNflBrXwlm1r4jzaTZQNO32kwosakl23YAA9Sa45ZjXweI+r4xJNx5lytvS9uqWpz1cyxOXTUcx5VdNrlbfw2ve6XdHg1j4Zu9QbEMDP9BWwvwz1jZu+ySY/3a/Zj9nz9gPwR8K/CcOv/ABAs49W1ZIhPJZSn/R7XodrAH94/Y5+XnGD1PTza98PV1DZD8L/Cf9ng42tpEBkI/wB7bx+Rr1VHHVNVyx8ne/zt/wAE76P9p4qCqxjGEXspX5vmlt6b97H4WX3hW8084mgdfqKSw8MXeotiGFnPsK/cL4v/ALDvw4+OXg19a8G2EPhvWZo2kiWAYtpXH/LN4+icjGUwBnODXxh8A/gpp/hP4o6npni3Qvtw0xjHPpUzNGzN8y5JV1OFIzwfTqOD5WIzHEYSosNXhacrcr1cXqlpZN6Nq6tdeljgxuY4zActOrBc02lFq7i23btdPyt6XsfDjfDvVVXP2WT/AL5rLuPD9xazeXJEyt6EV/QF4U/Zb+C/i7w7aanD4IjjjnU5ja+ujtYHBGfN55Br4W/bd/Y9g+FXihNZ0O0Y+Gr5y9v1byG6mFick4HIJ5I9SDVYnGY3L0p4uMeVu14tuz6Xulv0ffTqi62KzLAU/b4yMXD+627ebvFaX0Pzzg8C6ldRh47V2B9FqpqXhC/06MvNbug9xX67/ss/CP4da1oug6T4i8Hw6vdXgydTF1NHuJBYABJQCB0+6PXJryT9uvwN4G0Hwrcz+GPDMPh5LGZ43k8+WVrr51QAb5GxjJbhR9TWccxxcaNPFyivZzat8V/eaS0cUt2utuzZyUs1xrw8MdOMfZScUvi5veaUdOW2re97eZ+YskJUkYwarsMVsahEPMYgcZrLlXFfWU5cyPt6c+ZXIDRStSVudIL1qaPrUK9amh+9UyJlsadmuSK9A+Ht9eaN4gsrywuZrO6ifKTQOUdc8HBHtx+NcFp4+YV3vg1P+Jlb/wC8K8LHScYSaPmsyk405Ndj9nvgH8Rb7w/8ENA1meTz5ZdX8qcNx5qm2RiD78Z/CvpHUtO0X4meDp7O7jS/0bU4Cjoe4P8AJgfxBFfCcmrz+H/2OdJ1C2IE9trqyJnpxZjg+1eq/sqftBWWt6XbrJMEsLltksbNk2sw4Ofbp+BBrmyvHU8worA4nWXs4b/aUoK/9fPueNwxnCx+FhhcS7zUbtvXmTv+K691r3PKvDvwc1n4F/tCaZpDXM7aPPqVvJbNuPlTxtMmGx0DY4PuPTFeQ/tk6/q1v8cNRhttSuraGC+lkjWGVk2sXdSRgjnHH0J9a/UXxl4GsPGn9lTXChbvTbyK9tbheqlXViv+6wGD+B7V+Wn7Y0e746ayf+nyX/0a1fDY3DYzJ6scPKo3Scm469OVaPzT+/f0+YzbBYrJL04VW6M6icVd6LklePyeq+T3P0M/ZHuZrz4G6JNPI0srPIWdjkn5q8v+J3hbxB4y/aYXTdMa4Gm+ZbPetHGGSOPYm4sSCBwD9elemfsg/wDJCdD/AN6X/wBCrQ1T4s3Og/FaXQbhkk05pIoguBuj3opzkc9T3zX3tHDVcfgsDJVpQcVTk7N3l7nwt32bd3vt819hhcHXzXI8Go4iVN2hKTi3zSVtVe63ve+u2x84TfEiXwx8TPHml2qQoYft0UUO3CeUWkQLtBHA29umBXG/sSeAbHxZ8fdX1y4jSaPSGnuY9wyGk8zYh/Ddu+oFeT/tRWWo3Xxu8QDTp57eZr66jLW7lWIM8gIyOx9K+lP+CfWhXHg3Wdf0nU7eW01Ew4aG4QpIrKykqQRkGvhsrxEsdmeGliZ80k5pekeaS+5o/OcLia2b5nhKeJqczjOS+Sblr/4BbzS6nv37U3iv/hEfhRd3R+68qqwHcAM//sor8fdS+Onji48avqcev3UHzlVt0b9wq7shfL+6fTJGfev1V/butpZ/gkXjBKx3fz47Awyj+ZH51+PNxan+1iMc7/619DmGOqfX6lCMrKCX3vW/5f0z7bOMxr/2jPDKTjGEE10u23d/kvKzP2V/Yz8av41+F7XL8OJVdlHRWZASB+I/WvBv2/fBbeG/iBoHjDSJZLC91GExzyW7bS7xFeTjrlSoIPHyivRf+CdltLF8LdRkdWCGaNAe2QGP8iPzFZf/AAUGvIWtfDNuWHmQpNIR6bnjA/8AQTWWb1p18jpYuT9+Lg0/O/L+T+85cwxtTEcK/XZO84uOuzuqihf1av8Aedr8M/iPP4V+HPw/u7g+ZBdm9juUH8QEwG4e4/r717P428HaJ8WvA93o2oqt1pmow5SVeqHGVkX0IOD+hr4t+JviSfwn+zj8OdVtxukt7i9baejL54BH4g17J+zB8crHxFo9nbNcbrC8/wBQ0h5hkzgo3pz+vPcmvSyfH0s4wrwOKV5KEL3+0pU4Sb9by/X09vIM1p5lhIYXEazVOnzX+0pU4yb/APJrNfM8Z+BPwx134OftG2fhrUbiZrSO5JhQsfJdCjlXQHgA9eO+QeRXxj+3Pql9f/FLV7We6mltbe6lEMDOdiZdskDpn39hX7UeIvBNj4g13Q9ZdfL1HSZjJFMByyEEMh9uc/UfWvxS/bYXd8XPEH/X3L/6G1eJTwuKy2pTwtao5R55uOu8eWna68nf53a3PEeAxGUVoYeVVypyqScbt6R5I2i/8Lvb792z5M1CPDGsSfhq6DUhyawLjqa+8oPQ+/wzuiq1JStSV3HpAvWp4RzUC9asQ9amWxEtjY09eRXq3w08N3GsalB5KlsMDXlmnfeWvp79kXxppXhXx9b3WpanDpEsAEtpd3LlIkkBHJbIwcZxyPzxXy2aSn7O0Fq7LTXd22utvVep8VnkqqoNUVduy+928tj7y1z4e67J+xfbW40y53DUvtbL5Z3LD9n8vzCOu3cOv49Oa+Ofhz44v/g74zM0u59OuGCXUIPVc8MP9of4jvX2d/w1TYNHhfiTp5kx97+1iR+Xm/1r4n+Pni2z8UfELUr2zv11TzpGkmu0cuskhY5KsScjGO5r5zGYOeXYilOhO65YrZaOEUr3u9+1rebPkMRlf9h1MO8NUcnZJuy0cdb6PS99rNf3mfrD+z/8WLbxholrp8tyk7+UHtJw2RNHjIH1A/T6V8D/ALVukS6p8dNb8oZ23kuf+/jVyH7Lvx1l8F6zbaHf3RgtZJQ1ncs+PIlz90nspP5H68d5efFyxg/aKu9Tutct7O8ieWUXzuFjjnLvkFlKgHafUc+9GfVpZjHCTgve5mpW1teyvuvXVr13OjiPFyzPC4SNJe/z2dumlr7rTW619WrH3j+yjp8+m/BDQ47iJ4WYyOocYJUscH6GvHvj/wCDPGI+OSa1pGiapf6bNHGTNp9tJMvCKOdoOCCp6+tcsn7UVmqjf8Q7Mt3K6qQPy8ynf8NRWP8A0UK0/wDBsf8A4uvpcRltPE4TDYdV+R0eVpq17xi466+fRn1k8ppVcsw2BWI5ZUeRqSte8Vba737X+bOj+H/7MGt+K/ikPFfi2zNnpcVwbow3RBmun3swBXkgZPO7B/PI4TQfionh39pbWnil2zTXdxOik8SDzXyv/fGBWuf2orDH/JQrT/wbH/4uvhj4k/EiXUPiTda7o14yGKcPb3CHnIHJ56jOevUGvAxeBoZbWwssI78spTbve97J6+miXrvqfJYvKcJk1fDTwbcpc8pyd97aW00S95per31P2E+ImiWPx3+EOraZp06NJdwZh3HBjmHzKremTx9Dmvys1T9nXxLZ+OzpUuj3iaj5uBaeQxkbnsAOR7jg17l8D/2r7HVoII5NUGg68oVJIXl8tJm4yYznkE/wnn2PU/Qa/tCeIPJyNXiK4+9th/8AiK9jG5PSzWusZh6vI2rS0vdLbqrPW13fS2mh9VmWT089cMVhq/JK1m7Xut7NXVmrvr12PSPgP4Lh+A3was7XWpVtrps3V0m4HbIwAEY9SFUD657V8ZftXePLj4jeOLe1g5cuH8tTkxxjhV/Hr9Qa0/jV+1ZYaTDMtxq39uaxgiOyhl3hDx98jhB0OO/pXhv7P/xaS1+Id14g1nW49M1dmMkN3cSGNF3K4YA7hjggAZrjzv2f1all2H2vGLtrZXSXVXd7N6rbXc8XPoUsPl1HJME7rmgm93bmWr1Svze89UtOiPpz45eAtak/ZX8HRtp1wpt3uXnDRMDEsku5CwxwCB1PqPWvkf4Q/Eq6+Efi42t/I40a6fEy9fKboJAPbv6j1wK+v5P2orUx4T4i2Syf3m1Qkfl5g/nXwb8Ytfs9a8carcWNyLyB5i5uAxYSOeWYE8kbiea8itgZZTjYVMLO8ZJdtOSMILVPW6Wui679PLr4CWS4mg8LUcvcir2Vr04xj0f2l0tbfVn7HfBX4mReNNDjtJ51kv4YwUk3Z86PHDA9z/8Ar9a/H79tb/krWv8A/X3L/wChtXrf7JP7RE3h7VLTw7f3zW9zG3/EtunbA/64kn9M8HkegPz9+1V4qg8SfFTXpbe4S5UTtukjIKlzywGPQkj8K+gx1b69Vw1aK25r+T0PpcdiPr0sJUgtnK/lov8APTyPnfVB8xrnrjqa6DU25Nc/cdTX0eH2Pq8L8JVakpWpK9A9QF61PEeagqRODUyJlsbNjJtIrqtLucY5ri7aTaRW5Y3W3HNeTiKfMjw8VS5kd7Z3nA5rVjvhgc1xNrf7QOa0Y9R96+eqYfU+VrYS7OrW8HrUy3nvXKrqXvUy6h71yPDnDLCHTfage9H2oDvXPrqHvSnUPes/YMy+rM2muveomux61iPqHvULah71pGgzaOFZttdD1pPtnvWCb73pPt3vWvsGbfVjo47oetTrej1rmFv/AHp/9o+9Q8OZywrOkN6OxqKS9HrXPnUveon1LrzQsMwjhGaV5dZBwa5zUrjrzUlxf5B5rEvrrdnmvTw9GzPYwuHcWZmoS7mNYk5zmtC8kzms2Rua+koxsj62hGyIWpKVqSus7gp4plOoAswtjFaNvNjFZMbVZjkIrmnG5yVIXN6G7x3q2l9/tVz6zGpFuDXFKimedKgmdEt9/tVOt971zS3RqVbpqwdBHPLDI6Vb/wB6cb/3rnFu2pftZrP6uY/VUbzX3vUTX3+1WI121Ma6aqVBFrDI2/tvvR9s9/1rC+1NR9qaq9gX9XN37b70fbvesL7U1H2lqPYIPq6Ntr73qJr7/arGa5amNcGrVBFrDI1Jbz3rPuLjdmq7XBqtJKWrohSSOunRURJ5M5qoxyafI1RV3RVj0YRsNbrRRRWhqf/Z"))


                ' The inner With changes what a bare .Add means: until End With it adds layers to
                ' XMLentry, not to the document.
                With XMLentry
                    ' Each layer starts from a new XElement. If this New were dropped, the next
                    ' Add of an Inset attribute would hit an element that already has one, and
                    ' XElement.Add throws on a duplicate attribute name.
                    XMLsub = New XElement(xShadowitem)
                    ' Inset is the text False, not a Boolean, so a reader has to parse it. Every
                    ' layer here passes False and 0 for PositionX, so all offsets are vertical
                    ' only.
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "1"))
                    XMLsub.Add(New XAttribute(xBlur, "0"))
                    XMLsub.Add(New XAttribute(xSpread, "0"))
                    ' All ShadowColor values in this property are decimal integers that fit in a
                    ' signed 32-bit Integer. Most are negative, so a reader must accept a leading
                    ' minus sign.
                    XMLsub.Add(New XAttribute(xColor, "-4473925"))
                    .Add(XMLsub)

                    ' The first five layers form a solid stack with zero blur and zero spread,
                    ' stepping PositionY 1, 2, 3, 4, 5. Layers 1 and 2 share one colour, layers 3
                    ' and 4 share another, and layer 5 has its own.
                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "2"))
                    XMLsub.Add(New XAttribute(xBlur, "0"))
                    XMLsub.Add(New XAttribute(xSpread, "0"))
                    XMLsub.Add(New XAttribute(xColor, "-4473925"))
                    .Add(XMLsub)

                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "3"))
                    XMLsub.Add(New XAttribute(xBlur, "0"))
                    XMLsub.Add(New XAttribute(xSpread, "0"))
                    XMLsub.Add(New XAttribute(xColor, "-5592406"))
                    .Add(XMLsub)

                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "4"))
                    XMLsub.Add(New XAttribute(xBlur, "0"))
                    XMLsub.Add(New XAttribute(xSpread, "0"))
                    XMLsub.Add(New XAttribute(xColor, "-5592406"))
                    .Add(XMLsub)

                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "5"))
                    XMLsub.Add(New XAttribute(xBlur, "0"))
                    XMLsub.Add(New XAttribute(xSpread, "0"))
                    XMLsub.Add(New XAttribute(xColor, "-6710887"))
                    .Add(XMLsub)

                    ' Layer six is the first soft layer: offset 6 down with blur 18 and spread 10.
                    ' It also carries the first positive colour value.
                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "6"))
                    XMLsub.Add(New XAttribute(xBlur, "18"))
                    XMLsub.Add(New XAttribute(xSpread, "10"))
                    XMLsub.Add(New XAttribute(xColor, "1644232448"))
                    .Add(XMLsub)

                    ' This layer has PositionY 0, so it sits directly under the text and spreads
                    ' equally on all sides by blur 4 and spread 4.
                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "0"))
                    XMLsub.Add(New XAttribute(xBlur, "4"))
                    XMLsub.Add(New XAttribute(xSpread, "4"))
                    XMLsub.Add(New XAttribute(xColor, "-16715008"))
                    .Add(XMLsub)

                    ' Offsets restart at 1 here, so PositionY does not increase across the list. A
                    ' consumer that sorts layers by offset would change the order written here.
                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "1"))
                    XMLsub.Add(New XAttribute(xBlur, "3"))
                    XMLsub.Add(New XAttribute(xSpread, "0"))
                    XMLsub.Add(New XAttribute(xColor, "-16777216"))
                    .Add(XMLsub)

                    ' Spread 4 with zero blur gives a hard-edged layer 3 down, between the soft
                    ' black layers before and after it.
                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "3"))
                    XMLsub.Add(New XAttribute(xBlur, "0"))
                    XMLsub.Add(New XAttribute(xSpread, "4"))
                    XMLsub.Add(New XAttribute(xColor, "-16720896"))
                    .Add(XMLsub)

                    ' Same colour value as the layer 1 down with blur 3, but pushed to 5 down with
                    ' blur 10, so the two share a colour at different depths.
                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "5"))
                    XMLsub.Add(New XAttribute(xBlur, "10"))
                    XMLsub.Add(New XAttribute(xSpread, "0"))
                    XMLsub.Add(New XAttribute(xColor, "-16777216"))
                    .Add(XMLsub)

                    ' The last layer has the largest offset (28) and blur (20) in the list.
                    ' Because it is added last, it is the final child of Shadowitems.
                    XMLsub = New XElement(xShadowitem)
                    XMLsub.Add(New XAttribute(xInset, "False"))
                    XMLsub.Add(New XAttribute(xPositionX, "0"))
                    XMLsub.Add(New XAttribute(xPositionY, "28"))
                    XMLsub.Add(New XAttribute(xBlur, "20"))
                    XMLsub.Add(New XAttribute(xSpread, "4"))
                    XMLsub.Add(New XAttribute(xColor, "1442902784"))
                    .Add(XMLsub)
                End With

                ' The root is attached only after all eleven layers are on it. Adding it earlier
                ' would give the same final tree, since XElement children added later still show
                ' up under the attached root.
                .Add(XMLentry)

            End With

            ' The returned document is complete and has no file or stream behind it; saving or
            ' serialising it is left to the caller.
            Return XMLlib
        End Get
    End Property
End Class
