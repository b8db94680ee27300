' Supplies two ready-made shadow presets, each returned as a freshly built XML document whose
' Shadowitems root carries a title, foreground and background colors, an image type and a long
' image string, followed by eight Shadowitem layers. Every layer is not inset, sits at offset 0,0
' and has zero spread, so only the blur radius and the shadow color change from one layer to the
' next. Each property getter builds its document from scratch on every read, so the two properties
' share no state, successive calls share nothing, and no call has to come first. All values are
' written as strings, so whatever reads these documents has to parse them back into booleans,
' integers and colors.
Imports System.Drawing.Drawing2D, System.Text.RegularExpressions, System.Globalization, System.IO, SHNC
Imports System.Drawing.Text
Imports System.Drawing.Imaging
Imports System.Xml.Linq

Partial Public Class BoxShadowEffects

#Region "ShadowEffectFiles"

    ''' <summary>
    ''' Returns a new document on every read, titled "BlurRedBrown", with eight layers whose blur
    ''' grows from 10 to 150 and whose color changes after the third layer.
    ''' </summary>
    Public ReadOnly Property BlurRedBrown As XDocument
        Get
            ' XNamespace.Get("") is the empty namespace, so every element and attribute name built
            ' from it is unqualified and a reader can find it by its bare local name, such as
            ' "Blur"; giving this a real namespace would make such bare-name lookups return
            ' nothing.
            Dim Namespace1 As XNamespace = XNamespace.Get("")
            ' Name of the single root element that holds the preset's header attributes and all of
            ' its layers.
            Dim Element__1 As XName = Namespace1.GetName("Shadowitems")
            Dim Attribute__2 As XName = Namespace1.GetName("Title")
            Dim Attribute__3 As XName = Namespace1.GetName("ForeColor")
            Dim Attribute__4 As XName = Namespace1.GetName("BackColor")
            Dim Attribute__5 As XName = Namespace1.GetName("Mimetype")
            Dim Attribute__6 As XName = Namespace1.GetName("Image")
            ' Name shared by all eight child layer elements; readers enumerate the layers by this
            ' name under the root.
            Dim Element__7 As XName = Namespace1.GetName("Shadowitem")
            ' The six attribute names from here to ShadowColor go on every layer, so each
            ' Shadowitem below carries the same six attributes in the same order.
            Dim Attribute__8 As XName = Namespace1.GetName("Inset")
            Dim Attribute__9 As XName = Namespace1.GetName("PositionX")
            Dim Attribute__10 As XName = Namespace1.GetName("PositionY")
            Dim Attribute__11 As XName = Namespace1.GetName("Blur")
            Dim Attribute__12 As XName = Namespace1.GetName("Spread")
            Dim Attribute__13 As XName = Namespace1.GetName("ShadowColor")
            ' The declaration gives version 1.0 and utf-8 and leaves standalone out because it is
            ' Nothing; the trailing Nothing content is ignored by LINQ to XML, so the document
            ' starts without a root and gets exactly one when the With block ends. An XDocument
            ' accepts only one root element, so adding a second element at the top level would
            ' throw.
            Dim XDocument1 As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            With XDocument1
                Dim XElement1 As New XElement(Element__1)
                ' Title repeats the property name, which lets a reader tell presets apart once the
                ' document has left this class.
                XElement1.Add(New XAttribute(Attribute__2, "BlurRedBrown"))
                ' Fore and back colors are "#RRGGBB" hex strings, while layer colors further down
                ' are signed integer strings, so code that reads this document has to handle both
                ' formats.
                XElement1.Add(New XAttribute(Attribute__3, "#FFFFFF"))
                XElement1.Add(New XAttribute(Attribute__4, "#000000"))
                ' Mimetype names the format of the Image attribute that follows, so the two values
                ' must be changed together or they will disagree.
                XElement1.Add(New XAttribute(Attribute__5, "jpg"))
                ' The image is stored as one attribute string, copied exactly as written, and it
                ' is rebuilt into the tree on every read of the property.
                XElement1.Add(New XAttribute(Attribute__6, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD85LS24HFbNrY7scVFYW+7HFdRpOn+c4GK6Uj9gwOD57FK20/0WtO30wnHy13Wg+BZL7bsiyK77R/g3dXQXFtmtlFH2mHwVKC95njMGkk/w1oQaP0+Wvfrb4EXW0H7KPyq9H8C7pf+XUflV6H0FGnhFvJHgEekf7NWF0n/AGa+gF+B90P+XYD8KkHwRuf+fYflT0PWgsEvtI+fl0k/3aeule1e/j4JXX/PsPyp3/Ck7r/n2H5U9DdPBfzI8A/sr2o/sr2r3/8A4Undf8+wo/4Undf8+wo0L5sD/MjwD+yvakOle1fQH/Ck7r/n2FH/AApO6/59h+VGgc2B/mR8+HSj/dpjaT/s19Cn4JXX/PsPypv/AApK6/59h+VLQyf1L+ZHztJpH+zVSbR/9mvpFvghcn/l2H5VBJ8Dbo/8uo/KjQ5KkcG18SPmSfRz/drOuNLK5+WvqGb4E3Rz/ooP4Vz+rfBO7t1J+zcVOh4lehhZbSPmy403r8tZN1YYzxXt+ufDmay3FocYrz3W9H+ysRjFZuJ83isBFpuJ51dWu3PFZbQ/Ma6u/tsbuKxJIfnNYtHw2Kw3LI6TTbf5RxXc+E7HzrhRiuU0uLha9K8A2fmXyjHpW8UfoeV4dctz6r/Z5+FcXizVtPs5R5cc0scbSbN20MwGcd8fWvt/R/2ZNC0mNV+0LMR/F9nA/wDZq8U/ZR0dIdQsJNvIeM5/GvtCsKknc/N+JszxNHF+yozsrHmy/AvRVXAK/wDfof404fA/Rh3X/v0P8a9HorLmZ8b/AGpjf+frPOv+FJaN6r/36H+NH/Ck9G9V/wC/Q/xr0WijmY/7Wx3/AD9Z51/wpPRvVf8Av0P8aP8AhSej/wB4f9+h/jXotFHMw/tbHf8AP1nnf/Ck9H/vL/36H+NH/Ck9H/vL/wB+h/jXolFHM+4f2tjv+frPO/8AhSej/wB5f+/Q/wAaP+FJ6P8A3h/36H+NeiUUczD+1sd/z9Z51/wpPRv7y/8Afof40f8ACk9G9V/79D/GvRaKOZh/a2O/5+s86/4Uno395f8Av0P8aT/hSGjeq/8Afof416NRRzMP7Wx3/P1nm/8Awo3RfVf+/Q/xrP1D9nXQr9CrSKuf+mAP/s1esUUczBZrjU7qqz4R/aO+ANl4NjLWji5R4PN3+Vs2nLDGMn0/WvgL4gaT9luphtxhq/X/APaUsFvNBclckQY/U1+V3xe08Qahc4GPnrrpvmWp+0cMYipj8Hes7s8B1K3+9xXOyQ/vDXZapDhmrmZYz5jcd6mSOTMKHLUOj0mLO2vU/h3D/p68elebaMmdteqfD2Mfb1/Cto7H3OU0v3fyP0Y/ZdXbcWXH8Sfzr64r5L/ZhXFxZf7yfzr60rjqbn4NxWrZgwooorI+MCiiigAooooAKKKKACiiigAooooAKKKKACiiigDyL9oJd2hSf9cf6mvy3+M0X/Ewuf8Afr9Sv2gP+QG//XH+pr8v/jIn/Ewuf9+uyjsfv3AkebCs+fNYh5auVmj/AHjfWu21qP79cfOv71qcjuzWnaodDop6V6r8PT/p6/hXkejy/dr1T4eTf6ev4VpHY+mymovZ/I/SH9mP/j4sv95P519Z18k/swNm4sv95P519bVx1PiPwHix3zBhRRRWR8WFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHknx/wD+QHJ/1x/qa/ML4xH/AImFz/v1+nv7QH/IDk/64/1Nfl38ZpMahc/79dlHY/oHgKVsKzw/Wj9+uOn/ANc1dTrM33q5GZ/3rfWqkehm017Q0tJkxt5r1H4d3AXUFyfSvItLmG1ea9D8E3nl3anPpTidGVVvdsfp9+y1cLJdWQB53J/Ovr6vgr9kvxQjeINLt2k5kmiQDPqwFfetctTc/GuLIuOPu+qCiiisj4sKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPH/2hpRHoMmT/wAsf6mvyz+M10p1C5wf46/Sb9rDxBHpel+Qz7Xa13Af8CYf0r8tPihqn2i+uG3dXrspbH7xwZenguZ9TyzV5ss1cvNJ+8b61tanNlm5rm5JP3jUSLzKtzVCbTbjGOa7Lw7f+TMpzivOrK5xjmugsb/Zg7sUos48vxfLbU+pPhz8UD4faNlkwwx3r6L8LftTyW0KRtMuAP79fnjZa9JHjD1vWfi24jxiStLJ7n031fCY3+Mrn6SQftUBlGZk/wC+6sL+1EG/5bL/AN9V+dlv42usAedWhD41uuP3tHJE7KXDuWS3SP0GH7T3/TVP++qd/wANOf8ATZf++q+A4/GVz/z1qVfGFz/z2qvZxPQjwvlb6I+9/wDhpz/psn/fVL/w01/02T/vqvgoeMLr/nrTh4uuv+etHs4mq4Uyv+VH3n/w01/02T/vqj/hpr/psn/fVfBv/CXXX/PWj/hLrr/nrT9nEf8Aqplf8qPvL/hpr/psn/fVH/DTX/TZP++q+Df+Euuv+etJ/wAJddf89aPZxD/VTK+yPvL/AIac/wCmyf8AfVH/AA05/wBNV/76r4MPi+5/560xvGF1/wA9qXs4kPhXK/5Ufev/AA09/wBNV/76pjftQBf+Wy/99V8Et4yuf+etVZvGl1/z1o9nEwnwxlcVsj77f9qYL/y2T/vque1z9q1xGwSZc/79fC8/ja65/fVkXnjC5fOZc1PJE8ypkWW0ndJH0X8R/jpL4ijlV5Rhs/xV81+LtY+2TO+c5NZd74ilkzmTNc9famZM5bNK6Wxz1KtHCw5KWiKuo3P3ua5+Sb94as311nPNY8k/zHmsWz4TGYnmmRW9ztrUt7zbiiipPJw1SSNO31A1ow6l060UVoj6XD16ncvw6oeOavQ6sRjmiirTZ9DRxVXuXY9YNTrrBooqrs9qniqttyRdYp66v9aKKOZnXHFVe47+1vY0f2t7GiijmZp9aq9w/tb2NI2r/WiinzMX1qr3GNrHHeo21g0UUuZmMsVV7kL6waqTaweaKKLs8+riqvcozaoT3qhPqXuaKKi7PCrYmq+pn3Gonms24vi2aKKhnzmIrTfUy7i6LZrPab5jRRWZ81WqSuf/2Q=="))
                ' First layer. Layers are added in document order, so a reader walking the root's
                ' children sees blurs 10, 20, 30, 40, 70, 80, 100 and 150 in that order; moving
                ' these blocks around changes that sequence.
                Dim Element__14 As New XElement(Element__7)
                ' "False" has the capitalization that Boolean.ToString produces, so Boolean.Parse
                ' reads it back directly.
                Element__14.Add(New XAttribute(Attribute__8, "False"))
                ' PositionX and PositionY are both 0 on every layer, so the whole preset is built
                ' from unshifted shadows that differ only in blur and color.
                Element__14.Add(New XAttribute(Attribute__9, "0"))
                Element__14.Add(New XAttribute(Attribute__10, "0"))
                Element__14.Add(New XAttribute(Attribute__11, "10"))
                Element__14.Add(New XAttribute(Attribute__12, "0"))
                ' ShadowColor is a signed integer written as text; the first three layers share
                ' "-1" and the remaining five share "-61065".
                Element__14.Add(New XAttribute(Attribute__13, "-1"))
                XElement1.Add(Element__14)
                ' Second layer: identical to the first except blur 20, twice the first layer's
                ' radius.
                Dim Element__15 As New XElement(Element__7)
                Element__15.Add(New XAttribute(Attribute__8, "False"))
                Element__15.Add(New XAttribute(Attribute__9, "0"))
                Element__15.Add(New XAttribute(Attribute__10, "0"))
                Element__15.Add(New XAttribute(Attribute__11, "20"))
                Element__15.Add(New XAttribute(Attribute__12, "0"))
                Element__15.Add(New XAttribute(Attribute__13, "-1"))
                XElement1.Add(Element__15)
                ' Third layer, blur 30, which is the last one that uses the "-1" color.
                Dim Element__16 As New XElement(Element__7)
                Element__16.Add(New XAttribute(Attribute__8, "False"))
                Element__16.Add(New XAttribute(Attribute__9, "0"))
                Element__16.Add(New XAttribute(Attribute__10, "0"))
                Element__16.Add(New XAttribute(Attribute__11, "30"))
                Element__16.Add(New XAttribute(Attribute__12, "0"))
                Element__16.Add(New XAttribute(Attribute__13, "-1"))
                XElement1.Add(Element__16)
                ' Fourth layer: the color switches here, and from this point the blur grows in
                ' uneven steps of 30, 10, 20 and 50 (40 to 70 to 80 to 100 to 150).
                Dim Element__17 As New XElement(Element__7)
                Element__17.Add(New XAttribute(Attribute__8, "False"))
                Element__17.Add(New XAttribute(Attribute__9, "0"))
                Element__17.Add(New XAttribute(Attribute__10, "0"))
                Element__17.Add(New XAttribute(Attribute__11, "40"))
                Element__17.Add(New XAttribute(Attribute__12, "0"))
                Element__17.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__17)
                ' Fifth layer, blur 70, same color as the fourth.
                Dim Element__18 As New XElement(Element__7)
                Element__18.Add(New XAttribute(Attribute__8, "False"))
                Element__18.Add(New XAttribute(Attribute__9, "0"))
                Element__18.Add(New XAttribute(Attribute__10, "0"))
                Element__18.Add(New XAttribute(Attribute__11, "70"))
                Element__18.Add(New XAttribute(Attribute__12, "0"))
                Element__18.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__18)
                Dim Element__19 As New XElement(Element__7)
                Element__19.Add(New XAttribute(Attribute__8, "False"))
                Element__19.Add(New XAttribute(Attribute__9, "0"))
                Element__19.Add(New XAttribute(Attribute__10, "0"))
                Element__19.Add(New XAttribute(Attribute__11, "80"))
                Element__19.Add(New XAttribute(Attribute__12, "0"))
                Element__19.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__19)
                Dim Element__20 As New XElement(Element__7)
                Element__20.Add(New XAttribute(Attribute__8, "False"))
                Element__20.Add(New XAttribute(Attribute__9, "0"))
                Element__20.Add(New XAttribute(Attribute__10, "0"))
                Element__20.Add(New XAttribute(Attribute__11, "100"))
                Element__20.Add(New XAttribute(Attribute__12, "0"))
                Element__20.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__20)
                ' Last and widest layer, blur 150; appending it here keeps it at the end of the
                ' layer sequence.
                Dim Element__21 As New XElement(Element__7)
                Element__21.Add(New XAttribute(Attribute__8, "False"))
                Element__21.Add(New XAttribute(Attribute__9, "0"))
                Element__21.Add(New XAttribute(Attribute__10, "0"))
                Element__21.Add(New XAttribute(Attribute__11, "150"))
                Element__21.Add(New XAttribute(Attribute__12, "0"))
                Element__21.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__21)
                ' Inside the With block, .Add attaches the finished root to XDocument1; this is
                ' the only top-level element the document ever gets.
                .Add(XElement1)
            End With

            ' The caller receives its own new tree, so editing it does not change what the next
            ' read returns, though every read pays again for building all elements and the long
            ' image string.
            Return XDocument1
        End Get
    End Property

    ''' <summary>
    ''' Builds the "BlurRedLight" preset in the same way; its header colors, mime type and eight
    ''' layers use the same values as BlurRedBrown and only Title differs. Because each getter
    ''' builds its own tree, a change made to one preset's layers does not carry over to the other.
    ''' </summary>
    Public ReadOnly Property BlurRedLight As XDocument
        Get
            ' The names are built again locally; XName instances are atomized, so GetName with the
            ' same string returns the same object that the other property gets.
            Dim Namespace1 As XNamespace = XNamespace.Get("")
            Dim Element__1 As XName = Namespace1.GetName("Shadowitems")
            Dim Attribute__2 As XName = Namespace1.GetName("Title")
            Dim Attribute__3 As XName = Namespace1.GetName("ForeColor")
            Dim Attribute__4 As XName = Namespace1.GetName("BackColor")
            Dim Attribute__5 As XName = Namespace1.GetName("Mimetype")
            Dim Attribute__6 As XName = Namespace1.GetName("Image")
            Dim Element__7 As XName = Namespace1.GetName("Shadowitem")
            Dim Attribute__8 As XName = Namespace1.GetName("Inset")
            Dim Attribute__9 As XName = Namespace1.GetName("PositionX")
            Dim Attribute__10 As XName = Namespace1.GetName("PositionY")
            Dim Attribute__11 As XName = Namespace1.GetName("Blur")
            Dim Attribute__12 As XName = Namespace1.GetName("Spread")
            Dim Attribute__13 As XName = Namespace1.GetName("ShadowColor")
            ' Same declaration as the other preset: version 1.0, utf-8, no standalone value, and
            ' no root until the end of the With block.
            Dim XDocument1 As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            With XDocument1
                Dim XElement1 As New XElement(Element__1)
                ' Only this title value separates the document from the BlurRedBrown one in its
                ' header attributes.
                XElement1.Add(New XAttribute(Attribute__2, "BlurRedLight"))
                XElement1.Add(New XAttribute(Attribute__3, "#FFFFFF"))
                XElement1.Add(New XAttribute(Attribute__4, "#000000"))
                ' The "jpg" type applies to the image string on the next line and must be kept in
                ' step with it.
                XElement1.Add(New XAttribute(Attribute__5, "jpg"))
                XElement1.Add(New XAttribute(Attribute__6, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD85LS24HFbNrY7scVFYW+7HFdRpOn+c4GK6Uj9gwOD57FK20/0WtO30wnHy13Wg+BZL7bsiyK77R/g3dXQXFtmtlFH2mHwVKC95njMGkk/w1oQaP0+Wvfrb4EXW0H7KPyq9H8C7pf+XUflV6H0FGnhFvJHgEekf7NWF0n/AGa+gF+B90P+XYD8KkHwRuf+fYflT0PWgsEvtI+fl0k/3aeule1e/j4JXX/PsPyp3/Ck7r/n2H5U9DdPBfzI8A/sr2o/sr2r3/8A4Undf8+wo/4Undf8+wo0L5sD/MjwD+yvakOle1fQH/Ck7r/n2FH/AApO6/59h+VGgc2B/mR8+HSj/dpjaT/s19Cn4JXX/PsPypv/AApK6/59h+VLQyf1L+ZHztJpH+zVSbR/9mvpFvghcn/l2H5VBJ8Dbo/8uo/KjQ5KkcG18SPmSfRz/drOuNLK5+WvqGb4E3Rz/ooP4Vz+rfBO7t1J+zcVOh4lehhZbSPmy403r8tZN1YYzxXt+ufDmay3FocYrz3W9H+ysRjFZuJ83isBFpuJ51dWu3PFZbQ/Ma6u/tsbuKxJIfnNYtHw2Kw3LI6TTbf5RxXc+E7HzrhRiuU0uLha9K8A2fmXyjHpW8UfoeV4dctz6r/Z5+FcXizVtPs5R5cc0scbSbN20MwGcd8fWvt/R/2ZNC0mNV+0LMR/F9nA/wDZq8U/ZR0dIdQsJNvIeM5/GvtCsKknc/N+JszxNHF+yozsrHmy/AvRVXAK/wDfof404fA/Rh3X/v0P8a9HorLmZ8b/AGpjf+frPOv+FJaN6r/36H+NH/Ck9G9V/wC/Q/xr0WijmY/7Wx3/AD9Z51/wpPRvVf8Av0P8aP8AhSej/wB4f9+h/jXotFHMw/tbHf8AP1nnf/Ck9H/vL/36H+NH/Ck9H/vL/wB+h/jXolFHM+4f2tjv+frPO/8AhSej/wB5f+/Q/wAaP+FJ6P8A3h/36H+NeiUUczD+1sd/z9Z51/wpPRv7y/8Afof40f8ACk9G9V/79D/GvRaKOZh/a2O/5+s86/4Uno395f8Av0P8aT/hSGjeq/8Afof416NRRzMP7Wx3/P1nm/8Awo3RfVf+/Q/xrP1D9nXQr9CrSKuf+mAP/s1esUUczBZrjU7qqz4R/aO+ANl4NjLWji5R4PN3+Vs2nLDGMn0/WvgL4gaT9luphtxhq/X/APaUsFvNBclckQY/U1+V3xe08Qahc4GPnrrpvmWp+0cMYipj8Hes7s8B1K3+9xXOyQ/vDXZapDhmrmZYz5jcd6mSOTMKHLUOj0mLO2vU/h3D/p68elebaMmdteqfD2Mfb1/Cto7H3OU0v3fyP0Y/ZdXbcWXH8Sfzr64r5L/ZhXFxZf7yfzr60rjqbn4NxWrZgwooorI+MCiiigAooooAKKKKACiiigAooooAKKKKACiiigDyL9oJd2hSf9cf6mvy3+M0X/Ewuf8Afr9Sv2gP+QG//XH+pr8v/jIn/Ewuf9+uyjsfv3AkebCs+fNYh5auVmj/AHjfWu21qP79cfOv71qcjuzWnaodDop6V6r8PT/p6/hXkejy/dr1T4eTf6ev4VpHY+mymovZ/I/SH9mP/j4sv95P519Z18k/swNm4sv95P519bVx1PiPwHix3zBhRRRWR8WFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHknx/wD+QHJ/1x/qa/ML4xH/AImFz/v1+nv7QH/IDk/64/1Nfl38ZpMahc/79dlHY/oHgKVsKzw/Wj9+uOn/ANc1dTrM33q5GZ/3rfWqkehm017Q0tJkxt5r1H4d3AXUFyfSvItLmG1ea9D8E3nl3anPpTidGVVvdsfp9+y1cLJdWQB53J/Ovr6vgr9kvxQjeINLt2k5kmiQDPqwFfetctTc/GuLIuOPu+qCiiisj4sKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPH/2hpRHoMmT/wAsf6mvyz+M10p1C5wf46/Sb9rDxBHpel+Qz7Xa13Af8CYf0r8tPihqn2i+uG3dXrspbH7xwZenguZ9TyzV5ss1cvNJ+8b61tanNlm5rm5JP3jUSLzKtzVCbTbjGOa7Lw7f+TMpzivOrK5xjmugsb/Zg7sUos48vxfLbU+pPhz8UD4faNlkwwx3r6L8LftTyW0KRtMuAP79fnjZa9JHjD1vWfi24jxiStLJ7n031fCY3+Mrn6SQftUBlGZk/wC+6sL+1EG/5bL/AN9V+dlv42usAedWhD41uuP3tHJE7KXDuWS3SP0GH7T3/TVP++qd/wANOf8ATZf++q+A4/GVz/z1qVfGFz/z2qvZxPQjwvlb6I+9/wDhpz/psn/fVL/w01/02T/vqvgoeMLr/nrTh4uuv+etHs4mq4Uyv+VH3n/w01/02T/vqj/hpr/psn/fVfBv/CXXX/PWj/hLrr/nrT9nEf8Aqplf8qPvL/hpr/psn/fVH/DTX/TZP++q+Df+Euuv+etJ/wAJddf89aPZxD/VTK+yPvL/AIac/wCmyf8AfVH/AA05/wBNV/76r4MPi+5/560xvGF1/wA9qXs4kPhXK/5Ufev/AA09/wBNV/76pjftQBf+Wy/99V8Et4yuf+etVZvGl1/z1o9nEwnwxlcVsj77f9qYL/y2T/vque1z9q1xGwSZc/79fC8/ja65/fVkXnjC5fOZc1PJE8ypkWW0ndJH0X8R/jpL4ijlV5Rhs/xV81+LtY+2TO+c5NZd74ilkzmTNc9famZM5bNK6Wxz1KtHCw5KWiKuo3P3ua5+Sb94as311nPNY8k/zHmsWz4TGYnmmRW9ztrUt7zbiiipPJw1SSNO31A1ow6l060UVoj6XD16ncvw6oeOavQ6sRjmiirTZ9DRxVXuXY9YNTrrBooqrs9qniqttyRdYp66v9aKKOZnXHFVe47+1vY0f2t7GiijmZp9aq9w/tb2NI2r/WiinzMX1qr3GNrHHeo21g0UUuZmMsVV7kL6waqTaweaKKLs8+riqvcozaoT3qhPqXuaKKi7PCrYmq+pn3Gonms24vi2aKKhnzmIrTfUy7i6LZrPab5jRRWZ81WqSuf/2Q=="))
                ' First of eight layers, in the same order as the other preset: blur 10, 20 and 30
                ' with color "-1", then 40, 70, 80, 100 and 150 with color "-61065".
                Dim Element__14 As New XElement(Element__7)
                ' Inset stays "False" on every layer, so no layer in this preset is drawn as an
                ' inner shadow.
                Element__14.Add(New XAttribute(Attribute__8, "False"))
                Element__14.Add(New XAttribute(Attribute__9, "0"))
                Element__14.Add(New XAttribute(Attribute__10, "0"))
                Element__14.Add(New XAttribute(Attribute__11, "10"))
                Element__14.Add(New XAttribute(Attribute__12, "0"))
                ' The same integer color text as the first three layers of the other preset;
                ' editing it here leaves BlurRedBrown unchanged.
                Element__14.Add(New XAttribute(Attribute__13, "-1"))
                XElement1.Add(Element__14)
                Dim Element__15 As New XElement(Element__7)
                Element__15.Add(New XAttribute(Attribute__8, "False"))
                Element__15.Add(New XAttribute(Attribute__9, "0"))
                Element__15.Add(New XAttribute(Attribute__10, "0"))
                Element__15.Add(New XAttribute(Attribute__11, "20"))
                Element__15.Add(New XAttribute(Attribute__12, "0"))
                Element__15.Add(New XAttribute(Attribute__13, "-1"))
                XElement1.Add(Element__15)
                Dim Element__16 As New XElement(Element__7)
                Element__16.Add(New XAttribute(Attribute__8, "False"))
                Element__16.Add(New XAttribute(Attribute__9, "0"))
                Element__16.Add(New XAttribute(Attribute__10, "0"))
                Element__16.Add(New XAttribute(Attribute__11, "30"))
                Element__16.Add(New XAttribute(Attribute__12, "0"))
                Element__16.Add(New XAttribute(Attribute__13, "-1"))
                XElement1.Add(Element__16)
                ' Fourth layer, where the color switches to "-61065" and stays that way through
                ' the last layer.
                Dim Element__17 As New XElement(Element__7)
                Element__17.Add(New XAttribute(Attribute__8, "False"))
                Element__17.Add(New XAttribute(Attribute__9, "0"))
                Element__17.Add(New XAttribute(Attribute__10, "0"))
                Element__17.Add(New XAttribute(Attribute__11, "40"))
                Element__17.Add(New XAttribute(Attribute__12, "0"))
                Element__17.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__17)
                Dim Element__18 As New XElement(Element__7)
                Element__18.Add(New XAttribute(Attribute__8, "False"))
                Element__18.Add(New XAttribute(Attribute__9, "0"))
                Element__18.Add(New XAttribute(Attribute__10, "0"))
                Element__18.Add(New XAttribute(Attribute__11, "70"))
                Element__18.Add(New XAttribute(Attribute__12, "0"))
                Element__18.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__18)
                ' Sixth layer, blur 80, the smallest step in the sequence, only 10 more than the
                ' layer before.
                Dim Element__19 As New XElement(Element__7)
                Element__19.Add(New XAttribute(Attribute__8, "False"))
                Element__19.Add(New XAttribute(Attribute__9, "0"))
                Element__19.Add(New XAttribute(Attribute__10, "0"))
                Element__19.Add(New XAttribute(Attribute__11, "80"))
                Element__19.Add(New XAttribute(Attribute__12, "0"))
                Element__19.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__19)
                Dim Element__20 As New XElement(Element__7)
                Element__20.Add(New XAttribute(Attribute__8, "False"))
                Element__20.Add(New XAttribute(Attribute__9, "0"))
                Element__20.Add(New XAttribute(Attribute__10, "0"))
                Element__20.Add(New XAttribute(Attribute__11, "100"))
                Element__20.Add(New XAttribute(Attribute__12, "0"))
                Element__20.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__20)
                ' Last layer, blur 150, added after all the others so readers meet it last.
                Dim Element__21 As New XElement(Element__7)
                Element__21.Add(New XAttribute(Attribute__8, "False"))
                Element__21.Add(New XAttribute(Attribute__9, "0"))
                Element__21.Add(New XAttribute(Attribute__10, "0"))
                Element__21.Add(New XAttribute(Attribute__11, "150"))
                Element__21.Add(New XAttribute(Attribute__12, "0"))
                Element__21.Add(New XAttribute(Attribute__13, "-61065"))
                XElement1.Add(Element__21)
                ' Attaches the single root with its header and eight layers to the document.
                .Add(XElement1)
            End With

            ' Returns a tree that no other caller holds, rebuilt in full on every read.
            Return XDocument1
        End Get
    End Property

#End Region

End Class
