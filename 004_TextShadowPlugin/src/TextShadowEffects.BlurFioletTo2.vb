' Builds a fresh XML document on every read, describing a named text-shadow preset. The root
' element's attributes carry a title, foreground and background colours, and a base64 image with
' its type. Eight shadow layers follow as child elements, and each has the same six attributes: an
' inset flag, X and Y offsets, blur, spread and a colour written as a signed integer string. Every
' offset and spread is zero, so the layers stack concentrically and differ only in blur radius and
' colour, listed in rising blur order. All values are stored as text, so a reader of the document
' must parse them back into numbers and flags.
Imports System.Xml.Linq
Imports System.Drawing
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' Read-only property whose getter rebuilds the whole tree on each access, so callers get an
    ''' independent document they can change without affecting later reads.
    ''' </summary>
    Public ReadOnly Property BlurFioletTo2 As XDocument
        Get
            Dim shadowitems As XElement
            Dim shadowitem As XElement
            ' The XName values are created once here and reused for every element and attribute,
            ' so the spelling of each tag and attribute name lives in one place.
            Dim ns As XNamespace = XNamespace.Get("")
            Dim el As XName = ns.GetName("Shadowitems")
            Dim title As XName = ns.GetName("Title")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim mimetype As XName = ns.GetName("Mimetype")
            Dim image As XName = ns.GetName("Image")
            Dim si As XName = ns.GetName("Shadowitem")
            Dim insetflag As XName = ns.GetName("Inset")
            Dim px As XName = ns.GetName("PositionX")
            Dim py As XName = ns.GetName("PositionY")
            Dim blur As XName = ns.GetName("Blur")
            Dim spread As XName = ns.GetName("Spread")
            Dim shadowcolor As XName = ns.GetName("ShadowColor")

            ' The declaration gives version 1.0 and utf-8 encoding and leaves the standalone flag
            ' unset.
            Dim d As XDocument = New XDocument( _
New XDeclaration("1.0", "utf-8", Nothing))
            With d
                ' Root element; its attributes are added before any children, so the preset
                ' metadata appears first in the serialized output.
                shadowitems = New XElement(el)
                With shadowitems
                    ' Title holds the preset's own name, which matches the property name.
                    .Add(New XAttribute(title, "BlurFioletTo2"))
                    ' ForeColor and BackColor are written as hash-prefixed six-digit hex strings,
                    ' unlike the shadow colours below, which are signed integer strings.
                    .Add(New XAttribute(ForeColor, "#FFFFFF"))
                    .Add(New XAttribute(BackColor, "#000000"))
                    ' Mimetype tells a reader how to interpret the Image attribute that follows.
                    .Add(New XAttribute(mimetype, "jpg"))
                    ' The image is embedded as a base64 string in a single attribute, so the
                    ' preset carries its picture with no external file.
                    .Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8rttKFpyinKvtQdKiN20u32qUR05YzTNlTIdhpwjNTrEfSpVhPpTsaqiyp5Z9KVYz6VdEB9Kctu3pTsaqgyn5JpfJPpV77MfSlFsfSixp9XZS8k+lL5R9KvC1b0pfsp9KLGn1Z9jP8k+lN8k+laf2U+lNa1PpRYTwzM3yfakMRrQ+zn0pGtz6UWM3h2Zvlmm+XWgbc+lMMFKxk6LKWw00r7Vc8mo2iNKxk6TK22kxU/l0xkoMnAh20m2nstJSMbEi1Zhj3VXWrtuvSmjuox5mPWGnrD7Vajh3VbhsXb+E4+laWPahh+YqJbZqzHZ57VoR6c/Hyn8qv2+muVHyH8qdj1KOCbexjLY+1TLYe1bq6XJ/cP5VYj0eQ/wMfwNVynqQy99jnDY+1Asfauo/sWX/AJ5t/wB80f2LKP8Alk35Gnym/wDZz7HNix9qeLH2roP7JkXqh/KnrpbsPuH8qLGkcvfY5r7D7UGwz2rpTo8ueIyfwpf7Fm/55N+VFg/s99jlTp/tSHT/AGrrP7ElxzGfyqOTR5FH3D+VHKQ8tfY5GSy68VXks/auqm0tx/Afyqu+lyf3G/Kp5TgqYB9jlms/aq81vt7V002nMvVT+VUbixbng/lSseXUwfL0OfaGoHjrWmtSuciqMkdS0ePVo8pnsuKbU0q9ahqDyZRsx8fUVft16VRj+8K0bUdKpHbh1qa+mrukFeneEfCH9sBQisxP90ZrzXS1+da+of2dUt7fxBaS3NpBfwoylrW5Z1jkHoSjK35EVoj62iuWHNa9jMt/gheTRh1t5sf7h/wqwvwkuLNT5kTrj1XFfrx8Nfhh4A8UeE7TUIPDENqXG2SH7TM4VgBnBL8jkV5/8bP2c9OtVkvtItRHZuP9WMny2x0yeSDRzWdmZ4TOqbrezlG3qfl3J8OZVfiKQ/7qZrf0f4Vy3S/6qcH/AHP/AK1fbPwr8CeH7fxNbaV4g8L2urQ3Fwkf2hrmeGaPcQoxskCkA84K55PPSuu8YeG/C+m+K5LLRvC1jbWtnctE3nXVxI0+3KkN+9GFzzxg8DnqKtytofQyzRRqOlGD2vfS35nwlH8Gbh2XEM2D/sf/AFqvH4IzeTkxzf8Afv8A+tX6leBvhT4O1jw7aXkvhyCCdwQ6x3EzLkHqMuTis7xh4W8IeG7h4z4Tjuo1x832+WPqB25qefWx5K4kU5ulGm7r0/zPye1b4Vz2rkeXL+KGs+P4eyLx5Zz9K/Vh/h78NPGfhHWp7Tw+LXUrazmlVJLmUsrBDhx8+GAOOv4ivmWH4S/2jrS20MG8sVAVRkkk9KtSvoe5g84hXUuaLjy73PlbS/hTPeTACF35/hFdin7P9w1r5gs5c49K/SH4cfs4+G/BOkrqGu2yXt6qeY0T/wCri9sD7x+vHt3qtfeN9CtdY+zx+FdB+xg4MbWq+Yf+BYwPyqXPWyPIln7r1JLDQ5kup+XuqfCW4sZSGt5E5/iFRW/wpkvBgRsT7LX6ueLPgP4U+ImiLqGk2ken3Uq70CDEbH+6V/h5GOP1rwbTfhbF4T8TL9t02K7ijkKyWtwWVW7YyjAjHXg9u/SnGd9DtwufU8RTdlaS6Hw3c/A28UbhBNj/AHD/AIVkXXwnntVYPEwx6rX7JaD8KPBGsaLb3K+Ho41lXmNp5W2noRndzzXiPxv/AGd7TTpJbrTbfFlKdyDrsP8Adz/jU8+tjzaOf0sRVdOUbPzPy11T4bTclYZif9lM/wBK5bVvBctmrM8ci467lxX6i/Br4c+FtQ8R22h+I/CdnqKzOUF8t1cxTAkEjIWQIR24UH3NeAftcaH4ct7ye38O+G7TQrS3klQPFdTzSzgHALmR2A6ZAUD7xyTxSb1SHPFxrVnRUXp10t+fkfn9rFoIZGArnLiPGa7fxNB5dwwx2rjrpcM1I87FU0jHn6moKs3HU1WrM+Tq/EOj+8K0rXtWbH94VpWvanE6sLubul/eXNfSPwZvPs92DuAwFNfN2l/eFe7/AA2lMMrEHHyLWsT7PCpOFmfr78B/Fg0/4a6bOzAo+oNA3uPKQ4r25ltta08qds9tOv5j/GvjP4f669l8BdJuA+D/AMJAyZ/7dUNe0fBv4pQ3YWxuplEb9GY/dbP8qmpH3mvT8kfHYrByfNWp9G/zG6x8Pf7H8bafcRqCguYWDY6gSCuM8R6f/wAVnqzEjm+nPT/bNfTV9YRX6x7wC0bh1b0wQf6V4J4ytVt/FN83A3XMjfmTUxdzuy3FutJqW6R7D8PV2+FbQfX+dZ3irw23iDWI4/LV4t6GTcMjaMZz+Ga0vh//AMiva/j/ADqbUvEiaXqaQzMPLdlTp0zgZ/Wl9rQ8HmnGvNw31/M+X/F3iK48E+LtVisvKijuJrq1MO3CeW+5cADHQYI9wPpXonwH0OG+1FdQkQO0Me9eP4ug/n+leU/F2P7Z42u/LIJS9lBGP9pq9u+AqtYxz2k6NFcKhVo5AVZWUjIIPQ/4Vp9lPyPtMxtDL1OPxNancfEi8Np4Ym2nG9gD9ME/0r5DvtXeTXmPmfxH+dfWfxVjMnhd8f3/AOhr49urVl1xjnuf51NPqZcOwhKlNyPrX4MXxvPCpBYttfI/ED/CqvxR0GGSWO8CqHcfMcdSO/5YpPgVbmHwzKx7sq/kD/jVr4talHZ6fErMAwBP5n/61TL4j57WOYSUO4vhnxCmk6Jookb93N56sPo//wBeuyvrG21zTXglAlgmXII/QivnbxV4hNh4M8KXCvjc17+kgru/g/8AEuHV4UsLiZckDy2J6E9vxpuN0XisDOMPrEO7/CTM+y8BtoPxE0+YIAq3CnIHUYPNfDv7UenmO6vScf6yXt/tGv1EurGO6mglYfvImDK39K/N/wDa+s1tbq8GMDfJ/M0ou8l8/wBDuymu61ZuW9l+F/8AM/OfxogW8YZ7VwV195q73xs3+nP9K4K66mtGe1jjIuOpqtVm46mq1Z9T4ut8Q6P7wrRtT0rOj6irsDdKEb4d2Z0GmN8wr3T4ZyebPsG0Fgoy1eBafNtYV6/8N/Gdz4T1S11Kyu57K9t2EkNxaymOSNh0ZWBBB9xWi8z6ujU9zTc/UHTfBOsab+zNpdy1nKqf2u1+37psrCYAgcjGQuV69ORXkXhv4lPoep8zD5c/dPvXkdt+2Z40W1EbeLvEbPjG86tNn/0OuD1T4oXOtalcahcXU1zdTs0k01xIXkkYnJZmJyST3NPVybfX/JL9Dry3Dz96Nazvf8T9bvgX8ZrLxxYxaZPcL9vjQGLc3MigdPqP5fSuC+I3iKJfFl7GrrlbmRD+DEV+dng/48al4VvobizvJIJomV45EbBVgQQRXp+l/tIahqGsNrMuoTRam8rTtcwN5T72zuI24xnJ6etPl1uFPI3Qrzq09n08z9N/hozyeDbF3UruBYZGMjPBrlfirpurXVw5sLS4n3BSrQQs+On90cV8baX+2FrFuqrJrOozHHWS7Zv5tWnJ+1tqVxGW/tjUE/3Lx1/9mqOV3uePDI8XSrusknc+jPAPwa1W+16PV/EStHBHL55jmOZJmznkdQM9c8/nmuch+KEPh/xpNdRyKyyXUkuM9QWOR+Rr5x1n9r7XIUaOHXNUGf4vt0h/9mry2++MUl9P53mkH61ai29T3aGU4ivKTxTTTVkl0R+rUl7Y/ELwlK+nTrMsyZXkZRxztYdj/jXzXqngm/j8Tm2Fo/2gtxFsO8/hXzb4E/aa1HwvdIba+lhPQtHIRkeh9R7GvY1/bX1b7IGOsENjp9mi/wDiKnlcXoebTyvG5bKUaNpRff8A4Zn134bt7b4e+DYjqcqWxUeZLk/xEfdHqcADivnT4qfFdfEOpSpC4CtIFVc5wOgFfOvxA/aq1LxJM3nX00/JwZH4H0HQfhXnVl8bb7R9UXUrTULizvIyTHPazGORcgg4YEEZBI/GnGGt2dWByOpScq9XWbPtX4neH9WsfhD4VvZbaSKO3+1tOzRn92JHBTcMcZA714T4T+KL6DqHMwAG3oa85vv2wvFphMaeKtfV8Y3Lqco/9nryDVviRLeXk9208kksrF3kkbLMxOSSe5JppO77HpYXB1I0pUsRbdvTzbf6n7BfBn4uWPxC0sWzTr/aUCAlS3Mi/wB4e47/AJ18I/tjeIobjULxEdT+8kHH1NeC+Ev2kdY8C6jDe6bfyWt3AweKVDkqR7HgjsQeCDg1x/xF+MM3jQyTXM2+eQs7twMknJOKjl966PCo5csHiJTT91njXi6XzLxz7VxV0eWro9cuvOuGOc1zFwetMMZK7uZlx1NVqsXHeq9ZHyFX4hFPNW4mqnU0bUkTTlZmpbzeWwNa9rqzRgcfrXOK9Txze9aJntUcRynWx6024cfrWpa69Iq4Bx+NcSlxVyG7wOtNM9rD4zlZ2UeuOrZ3frWna+KpYhwf1rglvPep4773q1I9mnmLR6JH4xl3DOD+NWx44n24GB+Nearfe9Srfe9VzHfHMlszupvFksjc4/OiPxRKB979a4n7Z70v233ouaxzDU7dfFkkbZDHP1pzeObgDG9sf71cG1771E1770XMp5hc7h/F0knJJ/E1FN4okkXr+tcOb73oN98vWlzGH9o6HSTa+5b/AOvVd/EEm0jPH1rm5Lz3qtJee9TzHm1MwNy41h2JO79azrjVn9ePrWZJdZqrNcZqbnk1sY5Fya8MhJJqlNJuFQGao2mqbnlVMRzLUhmPJquTUsjZNRVB4s3qN3U5WqLdTlNIwUiyslPWWqoanbjTOiNRl1bipkufes0OaeJMU7m8azRprdH1qRb0jvWV51OWanc3jiZLqa/273FOW+PrWSJTS+YaLm6xcu5srqHvS/2gfWsbzqd5pp3NVjJGsb4+tRtfH1rO82mGWi5MsXLuaP233pGvT61mmQ01paVzJ4qRfa8PrUTXHvVIymm+ZRc55YiTLbXFRSTVXMlNZqVzCVZkvmU1pKi3Um6kYOoOLU3dTS1JupGLkf/Z"))
                End With
                ' A new element is created for each layer. The same variable is reassigned after
                ' each Add, so the parent keeps the earlier element while the next one is filled
                ' in. Adding an attribute name twice to one element throws
                ' InvalidOperationException, which is why every layer starts from its own New
                ' XElement.
                shadowitem = New XElement(si)
                With shadowitem
                    ' Inset is stored as the text "False", the form Boolean.ToString produces. All
                    ' eight layers in this preset are outer shadows.
                    .Add(New XAttribute(insetflag, "False"))
                    .Add(New XAttribute(px, "0"))
                    .Add(New XAttribute(py, "0"))
                    ' First of three layers that share colour -1 and grow in blur: 5, then 10,
                    ' then 15.
                    .Add(New XAttribute(blur, "5"))
                    .Add(New XAttribute(spread, "0"))
                    ' Shadow colour is kept as a signed integer in string form rather than as hex
                    ' text.
                    .Add(New XAttribute(shadowcolor, "-1"))
                End With
                ' Attaching the finished layer to the root fixes its position. Children keep the
                ' order of these Add calls, and here that order is rising blur.
                shadowitems.Add(shadowitem)
                shadowitem = New XElement(si)
                With shadowitem
                    .Add(New XAttribute(insetflag, "False"))
                    .Add(New XAttribute(px, "0"))
                    .Add(New XAttribute(py, "0"))
                    ' Same offsets, spread and colour as the previous layer; only the blur
                    ' doubles, from 5 to 10.
                    .Add(New XAttribute(blur, "10"))
                    .Add(New XAttribute(spread, "0"))
                    .Add(New XAttribute(shadowcolor, "-1"))
                End With
                shadowitems.Add(shadowitem)
                shadowitem = New XElement(si)
                With shadowitem
                    .Add(New XAttribute(insetflag, "False"))
                    .Add(New XAttribute(px, "0"))
                    .Add(New XAttribute(py, "0"))
                    ' Last layer with colour -1; the blur steps go 5, 10, 15, each 5 larger than
                    ' the one before.
                    .Add(New XAttribute(blur, "15"))
                    .Add(New XAttribute(spread, "0"))
                    .Add(New XAttribute(shadowcolor, "-1"))
                End With
                shadowitems.Add(shadowitem)
                shadowitem = New XElement(si)
                With shadowitem
                    .Add(New XAttribute(insetflag, "False"))
                    .Add(New XAttribute(px, "0"))
                    .Add(New XAttribute(py, "0"))
                    ' From this layer on, the colour switches to -61065 while blur keeps rising:
                    ' 20, 35, 40, 50 and 75 across the remaining five layers.
                    .Add(New XAttribute(blur, "20"))
                    .Add(New XAttribute(spread, "0"))
                    ' This colour value is shared by the five widest layers, so changing that tone
                    ' means editing all five attributes.
                    .Add(New XAttribute(shadowcolor, "-61065"))
                End With
                shadowitems.Add(shadowitem)

                ' The blur gap widens here, from 20 to 35, before narrowing again to 40.
                shadowitem = New XElement(si)
                With shadowitem
                    .Add(New XAttribute(insetflag, "False"))
                    .Add(New XAttribute(px, "0"))
                    .Add(New XAttribute(py, "0"))
                    .Add(New XAttribute(blur, "35"))
                    .Add(New XAttribute(spread, "0"))
                    .Add(New XAttribute(shadowcolor, "-61065"))
                End With
                shadowitems.Add(shadowitem)

                shadowitem = New XElement(si)
                With shadowitem
                    .Add(New XAttribute(insetflag, "False"))
                    .Add(New XAttribute(px, "0"))
                    .Add(New XAttribute(py, "0"))
                    ' Blur 40 sits only 5 above the previous layer, so these two layers overlap
                    ' closely.
                    .Add(New XAttribute(blur, "40"))
                    .Add(New XAttribute(spread, "0"))
                    .Add(New XAttribute(shadowcolor, "-61065"))
                End With
                shadowitems.Add(shadowitem)

                ' Blur 50, the second-largest radius in the preset.
                shadowitem = New XElement(si)
                With shadowitem
                    .Add(New XAttribute(insetflag, "False"))
                    .Add(New XAttribute(px, "0"))
                    .Add(New XAttribute(py, "0"))
                    .Add(New XAttribute(blur, "50"))
                    .Add(New XAttribute(spread, "0"))
                    .Add(New XAttribute(shadowcolor, "-61065"))
                End With
                shadowitems.Add(shadowitem)

                ' Final and widest layer; its blur of 75 is the largest of the eight and sets the
                ' outer reach of the whole effect.
                shadowitem = New XElement(si)
                With shadowitem
                    .Add(New XAttribute(insetflag, "False"))
                    .Add(New XAttribute(px, "0"))
                    .Add(New XAttribute(py, "0"))
                    ' Changing this value changes only the outermost layer, since every other
                    ' layer has its own Blur attribute.
                    .Add(New XAttribute(blur, "75"))
                    .Add(New XAttribute(spread, "0"))
                    .Add(New XAttribute(shadowcolor, "-61065"))
                End With
                shadowitems.Add(shadowitem)

                ' The root is attached to the document only after all eight layers are in place.
                ' The With d block supplies the target, and the returned document therefore has
                ' exactly one root element.
                .Add(shadowitems)
            End With
            ' A new XDocument is returned on each call, since nothing is cached between reads.
            Return d
        End Get
    End Property
End Class
