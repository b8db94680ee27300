Imports System.Xml.Linq
Partial Public Class TextShadowEffects
    ''' <summary>
    ''' Each read builds a new document, so a caller can edit the result without changing what the
    ''' next read returns. This style has five layers, all offset along X only.
    ''' </summary>
    Public ReadOnly Property Emboss As XDocument
        Get
            ' The four locals are filled in order: names first, then the document, then the root,
            ' then each layer in turn. Only _document leaves the getter.
            Dim _document As XDocument
            Dim _shadowitems As XElement
            Dim _shadowitem As XElement
            ' Holds the name of the root element, which every Shadowitem layer is added under.
            Dim _xn_element As XName
            ' The empty namespace keeps every name unqualified, so plain lookups such as
            ' Element("Shadowitem") match. Adding a namespace here would force every reader to use
            ' the same one.
            Dim _ns As XNamespace = ""

            ' XNamespace.GetName gives atomized XName instances, so each name built here compares
            ' equal to any XName for the same local name in the empty namespace.
            _xn_element = _ns.GetName("Shadowitems")
            ' Each of these names is built again on every read. Emboss2 has its own copy of the
            ' same list, so renaming an attribute means editing both properties.
            Dim _xn_title = _ns.GetName("Title")
            Dim _xn_forecolor = _ns.GetName("ForeColor")
            Dim _xn_backcolor = _ns.GetName("BackColor")
            Dim _xn_mimetype = _ns.GetName("Mimetype")
            Dim _xn_image = _ns.GetName("Image")
            Dim _xn_item = _ns.GetName("Shadowitem")
            Dim _xn_inset = _ns.GetName("Inset")
            Dim _xn_positionx = _ns.GetName("PositionX")
            Dim _xn_positiony = _ns.GetName("PositionY")
            Dim _xn_blur = _ns.GetName("Blur")
            Dim _xn_spread = _ns.GetName("Spread")
            ' The colour attribute is called ShadowColor, not Color, so readers must ask for that
            ' exact local name.
            Dim _xn_color = _ns.GetName("ShadowColor")
            ' Standalone is left out of the declaration, and the Nothing content adds no node. The
            ' document stays empty until the finished root is added at the end.
            _document = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            ' Inside this block a bare leading dot refers to the document. The nested With blocks
            ' below temporarily change what the dot refers to.
            With _document
                ' The root is built detached and filled with attributes and layers first. It is
                ' attached to the document only at the very end.
                _shadowitems = New XElement(_xn_element)
                With _shadowitems
                    ' Title holds the same text as the property name, so code that looks a style
                    ' up by its Title finds this one under "Emboss".
                    .Add(New XAttribute(_xn_title, "Emboss"))
                    ' ForeColor and BackColor are hex strings, but ShadowColor is written as a
                    ' decimal integer. Anything that reads these documents has to handle both
                    ' formats.
                    .Add(New XAttribute(_xn_forecolor, "#FFFFFF"))
                    ' In this style BackColor equals ForeColor. Emboss2 keeps the same ForeColor
                    ' but changes BackColor.
                    .Add(New XAttribute(_xn_backcolor, "#FFFFFF"))
                    ' Mimetype describes the Image attribute, so the two have to be replaced
                    ' together.
                    .Add(New XAttribute(_xn_mimetype, "jpg"))
                    ' The picture is one long literal stored as the attribute value with no
                    ' processing. Each style carries its own literal, so replacing one picture
                    ' leaves the other style alone.
                    .Add(New XAttribute(_xn_image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9U6KKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiimSSLGuWOBQA+isybxBZ27EPMoP1qNfFFg3AnX86B2Zr0Vn/ANuWm3d5q4+tV28UWCnBnT86AszYorH/AOEqsP8Anun50n/CVaf/AM90/OgOVmzRWN/wlWn/APPdPzqSPxJYysAsyk/WgLM1aKgW8iZdwYYqldeIbO1zvmVfxoCxqUVhx+LtOkbAuEJ+tX4tWtpV3CRcfWgLMu0VlzeIrKFsNMoP1pi+KLBjgTqT9aAszXorOOuWgTd5q4+tQHxTYA489PzoCzNiis+31y1ujhJVb6Gr6sG5BzQIWiiigAooooAQ8DNfPf7Vn7QUHwV8JS3X+su5PkhiXqzc19Bv90/Svij9s7VLPwX4s8OeJNe0FfEWgWsrLcWcudnOQGODSZpTV2fFPiH9sr4na5fSTwyC2iYkqgU8CsdP2vPiZYyCR7wMqnJXFfqd8L/hX8Hfit4H03xLpngjTUtb1N2xkbKnuOtfHv7ff7INv8PZE8d+C9O8nQJMR39jDki3bswzztP6H8KzkpROyE6cnyu6PH5v26fHV7o8cNlFsuMYeRhkfhXLS/tYfFKRiTeYz7V9BfsP+K/hn4iuNK8C694HstQ1G6c+XqUoJYk9AecV1/7RXxc+D3wj+Jx8J23wv0/ULiwcNcSEsoPHTr05/Slurplyi4z9m4tvy6nyaf2rviiwA+14/A0n/DVfxR/5/P0NfqV8JvhT8Jvip8P9J8T23gPTbeK+j3+WysdpBIPf2rzL41eLv2f/AIHeNoPDGtfD+3nvpollU28ZIwfxquV9zJVIt2UXf1/4B8Bf8NWfFAf8vn6GrOk/tofEXQ72KW6uVmhDDKkV+kHg3wl8BvjR4G1m+8N+F9PMlvbSebC8bJNC2wkHG71r8mLfwXfeMPFVz4f0e1e6u5tQa3t4Y1LHlsAAVLvFq5tTUaqdrpq/4H2VD/wUQ+y+EYmSJ7jUZEx5K9j714d4u/bC+JviW4eW3Y2MBPAVTX3L+z3+wH4C+DnhOLXfHlrBr2uRQ/aLgXZza2mBkjb0cjnJOR6DueOv/wBsz4F2vjB9Gg+G+iT6VHL5LXn9l24HXGR8nSrkrbswhJSdoxb9D4ls/wBqf4maZMJG1FpgpyVNen+H/wDgoF4mg0mS3ntmkvguEK9Ca+zPix+xH8Mvj54LXxD4Jtbfw1q91B59pdWI2W0xI4WSMcKOMZXGMk4NfAvwuk0r4A/GO/0z4i+E49Vms3a2ns7gEDrjcMH8az1i7SN4KNX4N+39dSDVv2wPihqdy8qziFCchQp4qjb/ALYPxK02ZZZbsOinlSK/V3wd8EPhF458K6brlj4J037HfwiVAyNkA9R19a+CP28f2Tk+D3iFfFnhmyb/AIRHUGxLboCRayf3fp3Gf6U5XiRCVOcuV3RwepftzePNU02KLT4/Kkxh5GGefauUl/ay+KAbc17j8K+qv2Ide+F3xGWw8Ear4DsJ9WjhZhqEgYmbGTzzj8sV5N+3H4x8A3HiS58F+D/CFrol7o90RcahCSDJjgjBPSlfTmTLUbVPZSi7md8Hf26PFOn+JrWz8QOJIJHCFwMYya/Ur4WeOI/GOg292jbg6Bs59a/BCCF9W8S2cNopeVpFUbfXNftV+ylpd1p/gXT0uAwYQqDn6VcehhWik5K97M+gaKSlrQ4gooooAK8p+P3gfT/FvgnUIL63SePymOGGexr1auL+K0yx+EdQ3HH7lv5Gky47o8G+D/xO034F/s0+HdTvo/8AiWjVWsnwfuKxbn8MV9I3FvovxG8IvDKsOqaHqttgjqskbD9D+oIr4D+PD/8AGAluynH/ABO2IP4yVJ/wT9/awjtJLb4eeJrwLFIoNjcTN91v7ufQ05SV+V+X5I29lKSlUj0MXwf+zlqP7PP7aXh20SN5/Dd/defp91jjaW+6fQjoRXhv7cn/ACdR4v8AqP5V+x2q+H9P1q4sZ7y2jmnspRPbysPmjb1B96/HH9uT/k6jxf8AUfyrCatF/wBdjrwtRzqxv0/4J+l37FP/ACbX4O/64v8A+hmvHPjB8C9V+KH7b3h7Un0p7nw7YWkMl3cSR5hAAztJ6ZOMYr2P9in/AJNr8Hf9cX/9DNT+IP2kLLwz+0NYfDW+ttv2+3SSG6z/ABMOhro6r5HnJtOTXn+Z8Q+MPjov7N37UnxKttO06P8Asu9jlg+xxDZGu7IBCjAGP6Vof8EyfAtr4q+KPiPxbdwrIbDfLADyEkdsD8QC35V4z+2BpV1rn7WPjCxsomnup5ykcajJJJPFfT//AATJ0W++HviLxz4R121k0/W41jme2uF2uoBxgg896yhdz16f5HfJKnhlNbyv+aPoH9ujxbP4P/Zt8TXFu5jluAtsGB5wxyf5V+KOrTvDaWyKxDN87HPOTX7If8FFrKS8/Zk1lo1LeTcRO2PTDD+tfjXr3+rtG7bBUy+JCw91RqNdl+Z+xn/BOPxRc+Iv2dbOG6kaV7G5eBWY5wuAQP514H/wVO+HdrpfiTwl42tYljuLzNndFRjeUxtY++GA/wCA17D/AMExNPe1+AdxcMGC3F8xXPThR/jXGf8ABVnWbZfCPgzSd4+1yXjzBe+35Rn9DWk0ml/XQ5qbcat49/1PX/APxm0r4O/A34Wy6wdljqa/ZGmz/qzk4P617l4u8KaL8UPBd5o2pxx3+j6nBtJXBBBGVdT6jgivz2/a6kaH9i34UujFXWbIIr0T9gT9q6LxJaRfD7xHdhdQgUCwmlb74/uf4VMZJ2izSpSlaVWPR/qzhv2cPgTq37P/AO2UPD97G0mnPHLLY3e35ZIipwR/ntXyn+1N/wAnBfEE/wDT9L/6Ea/bq+8PafqOqWOpT2yPfWRbyJ8fMgYYIz6V+Iv7U3/JwXxC/wCv6X/0I1nNWVv66G+FnKdZN9rfgyH9kLw3a+IPiVGtzGsnlkFdwzjmv2o+H2jQ6ToNskShQFFfjf8AsQ/8lOP+e9ftD4V/5A8H+7Wq3OSfwI2aKKKs5wooooARjtUmvkn9tr4sat4W8Ox6PoNtJd6tqJMUUUa5PucCvrZhlSK+NP21rfxZ4NuNL8ceE1ZtQ0t2b5VyQpzkikzWnuct8S/hJ4u1T9gPT9I/sq4m1yO4W+mtVjPmBPmydvXvmvzeul1PwzrNvcRebY6nYlWMbAq6EV9GSf8ABRj4sQsY5dTMbjggoQRXz34++I2ofELxTqPiHVZGutUvjmWTHU+prGfvO6PQo+5zKo1Z+Z+tf7Dn7U1r8c/A8OkancKvifTYwkisfmmQD73uRXwf+2bo15rv7Wniy0sbeS5ndhiONck8V5t8AYPH3gfVB4z8LxTxS2TbwoBxIOpGO9Xr79pnxTZ/Ge++IjSfY/EkpIbYm3acYPTpxVT95WZnQTpzU1+PzP1t/ZI8P33hn9n7wnp+o20lpdxwMWilUqwBYkcfSvmP9sn4PfE/VP2j9D8a+CPD95qkNrbRhZ7VC4V14wcdK+cF/wCCj3xUx/yFf/HKP+Hj3xU/6C3/AI5TckzKFOcJcyt9/nc+pv2eP2RPGeqfGSb4pfFJYre9LiaKx3h5Hk6gtgnAB655/nXhmtftDP8ADH9uXxN4kEm7TVu2trhAeGjzgj8q4uT/AIKOfFSSNl/tfbkYyE5FfNviTxVdeJtU1DUbgvcahfymWWTHVic0nJ6cptTgr3qtW9T90vGOn6F+0j8E9VsNKvYrqx1mzIhmUg7JMBlDehBxmvyO1b9j/wCJUPi//hFpfC9+9wkxSKaOEsjJn7wI7Y71N8Fvih8Yvgzo66r4fkvRpZwWgYFlI91PavXJP+Co/wASIITDLZ2EVwONz24B/LFEuVu5FPnp35bNPuff3wX8GaX+zV8CdL03WLyGyi0+3M97O7AL5hGSB6ngDjrivzJ/aU+KmqftTfG6S40O0nvNLsT9nsYI1LEqDjOPc8/jXA/GD9q7xx8Z2KeINcnntMkrZwfJEP8AgIrJ+DfxQ8b/AAp1qXxD4YtZYWSMoZRGflU9f60pPm9C6MVRfPJ3l0X+Z92ftYfCPxTqX7G/gOwtdJubi/0krJd28aEvEGGckdq/Oq21fVPBfieDVrCSSz1CxdSy8qykHoa+hZP+CjXxWAKPqpQ9PuYIr5v8WeMLrxbrmp6veM9zqOoymWZ8dWJyT+dKW6cTSm2oyjUas/Prqfs9+yB+0rYftBfD23eWZV8Q2MapeQk/M+ON4/rX5Y/tTf8AJwXxC/6/pf8A0I1J+z3ffEX4PyHxt4ahnQQ/ehZSVkXHOR3rzn4h+O7vxp4s1vXtRGNS1KZpJVVcAMTk8U6nvbEYZKnPnei/4DPVf2If+SnH/Pev2h8K/wDIHg/3a/JD9gX4d6jfeLJNWeB1t84ViOtfrvodubbTokPULitFuck/hSNCiiiqOcKKKKACsbxF4ZtPEVnJb3USyxuMFWGa2aKBnzR4i/Yq8Ea1eyXDaNb72OSQmP6VmW/7CvgeGRXGkQZBz93/AOtX1TRSsjT2kjyjw38A9A8P6abSCxiSLGNoUY6fSvLfGn7DPgrxRqzXz6XEsrNklRjP6V9VUmB6UWQvaSPk+H9hHwSI1V9JhOBj7v8A9anf8MIeBv8AoDwf98//AFq+rqKXKh+0kfKP/DCPgb/oDwf98/8A1qtaf+w54JsblJU0i3DKc/d/+tX1JRTsg9pI8v034E6BY6Z9jFjF5e3bt2DH8q8u8afsQ+CvFFw8z6TCsjdWVcH+VfUVJRZC9pI+NtL/AOCffgyxuRJ/ZyOAc/Nk/wBK9Y0X9mHwxpemm1XToRGRgrsHP6V7jgelLRZD9pI+YNW/Yg8DahdNKdHtwWOThf8A61V7P9hnwRZzpIukW+VOfu//AFq+pqKLIPaSPLdJ+BWg6ZpBsksohFt27dgxjH0ryHxJ+wj4I1rWjff2VEjs24hRgH9K+saTA9KLIXtJHmPwz+CukfD20jhsbWOFUGAFH/1q9NVQigCnUUyXJy3CiiigkKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA//Z"))
                End With
                ' This reopens the same root element. The attributes set in the block above stay
                ' in place, and the layers are appended after them.
                With _shadowitems
                    ' Each layer needs a new XElement. Adding an attribute name that the element
                    ' already has throws InvalidOperationException.
                    _shadowitem = New XElement(_xn_item)
                    ' Attributes are written in the same order in every layer: Inset, PositionX,
                    ' PositionY, Blur, Spread, ShadowColor. Lookups by name do not depend on this
                    ' order, but the serialized text keeps it.
                    With _shadowitem
                        ' All values are stored as strings. "False" is the text Boolean.Parse
                        ' accepts, and the numbers have no group separators or decimals.
                        .Add(New XAttribute(_xn_inset, "False"))
                        ' The first layer sits at (0,0), so only its blur and spread make it
                        ' differ from the text itself.
                        .Add(New XAttribute(_xn_positionx, "0"))
                        .Add(New XAttribute(_xn_positiony, "0"))
                        ' Blur and spread are both 2 here. Of the five layers, this is the only
                        ' one where the two values are equal.
                        .Add(New XAttribute(_xn_blur, "2"))
                        .Add(New XAttribute(_xn_spread, "2"))
                        ' ShadowColor values run from -1728053248 to 872415231 across these
                        ' styles, so a reader must accept the full signed 32-bit range.
                        .Add(New XAttribute(_xn_color, "-1"))
                    End With
                    ' After End With, the leading dot refers to _shadowitems again, so this
                    ' appends the finished layer to the root.
                    .Add(_shadowitem)
                    ' Reassigning the variable does not lose the previous layer, because that
                    ' layer is already a child of the root. It also has no parent yet, so Add
                    ' attaches it directly rather than copying it.
                    _shadowitem = New XElement(_xn_item)
                    With _shadowitem
                        ' Inset is "False" in every layer of both styles, so no layer here takes
                        ' the inset path of a consumer.
                        .Add(New XAttribute(_xn_inset, "False"))
                        ' Layers keep the order in which they are added. From first to last, X
                        ' offsets are 0, 2, 3, 5, 6 and spreads are 2, 5, 6, 14, 16. Any consumer
                        ' that draws in document order will show a different result if the layers
                        ' are reordered.
                        .Add(New XAttribute(_xn_positionx, "2"))
                        .Add(New XAttribute(_xn_positiony, "0"))
                        ' Blur values across the five layers run 2, 2, 3, 2, 5, so they do not
                        ' rise steadily the way the X offsets and spreads do.
                        .Add(New XAttribute(_xn_blur, "2"))
                        .Add(New XAttribute(_xn_spread, "5"))
                        ' The second and fourth layers use the same colour value, -14540254.
                        ' Changing the colour in one does not change it in the other.
                        .Add(New XAttribute(_xn_color, "-14540254"))
                    End With
                    .Add(_shadowitem)
                    ' The third layer starts here. Steps are the same as before: a new element,
                    ' six attributes, then append.
                    _shadowitem = New XElement(_xn_item)
                    With _shadowitem
                        .Add(New XAttribute(_xn_inset, "False"))
                        .Add(New XAttribute(_xn_positionx, "3"))
                        .Add(New XAttribute(_xn_positiony, "0"))
                        ' This is the only layer with blur 3. Its X offset of 3 matches that blur.
                        .Add(New XAttribute(_xn_blur, "3"))
                        .Add(New XAttribute(_xn_spread, "6"))
                        ' As text this must parse as a signed 32-bit integer. For example,
                        ' Integer.Parse("-6737101") succeeds, while an unsigned parse of the same
                        ' text throws.
                        .Add(New XAttribute(_xn_color, "-6737101"))
                    End With
                    .Add(_shadowitem)
                    ' The fourth layer has the widest jump in spread: from 6 on the third layer to
                    ' 14 here, while its X offset only moves from 3 to 5.
                    _shadowitem = New XElement(_xn_item)
                    With _shadowitem
                        .Add(New XAttribute(_xn_inset, "False"))
                        .Add(New XAttribute(_xn_positionx, "5"))
                        .Add(New XAttribute(_xn_positiony, "0"))
                        .Add(New XAttribute(_xn_blur, "2"))
                        ' A spread of 14 is more than twice the previous layer's 6, which makes
                        ' this layer much larger than the ones before it.
                        .Add(New XAttribute(_xn_spread, "14"))
                        .Add(New XAttribute(_xn_color, "-14540254"))
                    End With
                    .Add(_shadowitem)
                    ' The fifth and last layer is appended after all the others, so in document
                    ' order it comes last of the five.
                    _shadowitem = New XElement(_xn_item)
                    With _shadowitem
                        .Add(New XAttribute(_xn_inset, "False"))
                        .Add(New XAttribute(_xn_positionx, "6"))
                        .Add(New XAttribute(_xn_positiony, "0"))
                        .Add(New XAttribute(_xn_blur, "5"))
                        ' This layer has both the largest blur (5) and the largest spread (16) in
                        ' Emboss.
                        .Add(New XAttribute(_xn_spread, "16"))
                        .Add(New XAttribute(_xn_color, "-11193549"))
                    End With
                    ' After this Add the root holds exactly five Shadowitem children. A reader
                    ' that counts Elements("Shadowitem") gets 5 for this style.
                    .Add(_shadowitem)
                End With
                ' The dot here refers to _document. A document takes only one root element, so a
                ' second element added here would throw.
                .Add(_shadowitems)
            End With

            ' The caller gets a fully built document whose root is already attached. Every read
            ' repeats all of the work above, so callers that need the same style many times can
            ' keep the result instead of reading again.
            Return _document
        End Get
    End Property

    ''' <summary>
    ''' Emboss2 uses the same attribute layout as Emboss but has two layers. Their offsets point in
    ''' opposite diagonal directions, (-1,-1) and (1,1), with blur 1 and spread 0. Like Emboss, it
    ''' returns a new document on every read.
    ''' </summary>
    Public ReadOnly Property Emboss2 As XDocument
        Get
            ' These locals play the same roles as in Emboss. None of them is shared with that
            ' property, so the two getters do not affect each other.
            Dim _document As XDocument
            Dim _shadowitems As XElement
            Dim _shadowitem As XElement
            Dim _xn_element As XName
            ' The same empty namespace is used, so a reader that handles Emboss finds this
            ' document's elements and attributes by the same plain names.
            Dim _ns As XNamespace = ""

            _xn_element = _ns.GetName("Shadowitems")
            Dim _xn_title = _ns.GetName("Title")
            Dim _xn_forecolor = _ns.GetName("ForeColor")
            Dim _xn_backcolor = _ns.GetName("BackColor")
            Dim _xn_mimetype = _ns.GetName("Mimetype")
            Dim _xn_image = _ns.GetName("Image")
            Dim _xn_item = _ns.GetName("Shadowitem")
            Dim _xn_inset = _ns.GetName("Inset")
            Dim _xn_positionx = _ns.GetName("PositionX")
            Dim _xn_positiony = _ns.GetName("PositionY")
            Dim _xn_blur = _ns.GetName("Blur")
            Dim _xn_spread = _ns.GetName("Spread")
            Dim _xn_color = _ns.GetName("ShadowColor")
            ' The declaration matches the one in Emboss, so both documents serialize with the same
            ' version and encoding and leave standalone out.
            _document = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            With _document
                ' As in Emboss, the root is built detached and added to the document only after
                ' both layers are in place.
                _shadowitems = New XElement(_xn_element)
                With _shadowitems
                    ' Title "Emboss2" is what tells this document apart from Emboss for any code
                    ' that selects a style by title.
                    .Add(New XAttribute(_xn_title, "Emboss2"))
                    ' "#FFFFFF" is the same text Emboss uses, so the two styles can only be told
                    ' apart by Title, BackColor, Image and the layers.
                    .Add(New XAttribute(_xn_forecolor, "#FFFFFF"))
                    ' Only the title, BackColor, picture and layers differ from Emboss. ForeColor
                    ' stays the same.
                    .Add(New XAttribute(_xn_backcolor, "#DCDCDC"))
                    ' Mimetype is still "jpg", the same as Emboss, because only the picture
                    ' literal changes and not its kind.
                    .Add(New XAttribute(_xn_mimetype, "jpg"))
                    .Add(New XAttribute(_xn_image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD71ooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKVZDGdwRJCOiyZ2k++OaAEorsfC+m2GuaSlxc6YlrcqxSSOOZ3TI7qeMggjqKwfFWlnQ9VTCKthc8QsCflcDlDnuQMj8R25Je67MI+8tDMoqxYzOL6ygGn215DLMEmaWV45FU4GVxwcdcEc+tcjZ+ONW8SeMdattL8O6dZeH9J1CbTzdXdzK81y8RKsQqkBV3e+cY57Uno0u47NpvsdNRXXeEdIg1jRIrjUdPt4bzJV1tZpGjODwRuOR9D+ZrzLxF8SNRs/H3iDw7ofw7ttag0aSCOa9m182pYyRLJxGYm6Bsfe7U3o7BFOSbXQ36KdJ4r0+bwJ4k1R/Ds+k6vpWnT3n2O6m3o5jjLZSRWIZcjHY+1U9CvH1jSdPuvL2yXUEcvlrzgsoOB+dHXlHyvlU+m33W/zLVFdJqFvo/gPwvf8AiHxFKEtLGBricnkIoGcAD7zHoB3JAryzwt8UvHXjCaPWIPB3h3SfDcg3QWOoeYb6ZOzGRfkQkYOCjY9T1pXXNy9RWduY6+iuuk0O28Q6Ol/YQfZLhlyYGIxu7qccA+44rj4rohHeKGOaRSy+TcFlAYHBVscgg/yp9eVi6XQ6iu38P6RpusaTb3cumi2mcfPF5zMFYcHDZGR6HA+g6Vy/iLTX0XWHgZMW03z27joR3Q+4/UEe+FL3XZjWquihRV7RXafWLO1k0+2ubOQlZZWldJUPYgD5WHtxXD+GfGmreNtUvbqPQ7HR/DsNzPbwP9okluZ9jlA5BAVQcZx2z1NDaTS7gle7OqooopiCiiigAooooAKKKKAK3iTxTqHhWHwXLYybVutfa2uIj92WM2spKn8VU/UCvVJorLxVopRhvtp1+jIwOQfZgR+YrxT4j/8AHj4C/wCxm/8AbSau58M66dHutsrf6JKfn/2T/e/x9vpR8bcX/WiF8NpIpWNrPpviCGwuyDcwyodwGBIhPyuPY46diCK4T4ef8fHjP/saNT/9HmveNZ0OLWJLK5VhHc2siyRy4zlcjch9iB+YB7V4N8OmDXHjMjkf8JRqf/o81kr8yT8/0OjT2ba7r9T3Lwb/AMgNP99q8m8L6XNqHx0+JQETGI31gWbHGBZx5r1nwb/yA0/32rzfQ/HfiSb42eMdLm1GKbw9p1zaW8Vg9sgaMSWyOzLIuGJ3MTht3HAxWrtzxM4X9nP+uphWOrz+MtM8a2gMUccl7qWjINnyiMM0XIH4123wz0X7GLG2kIkNjaom4Dgsqhc/1rzn4XxtHF4rRhhv+Em1Tj/t5evWvBLGDVZ4ZFKOYyNrcHII4pU9Um+wpN/D0ucb+1Gran4b8K+Hyf8AR9Z8QW0Fwv8AejRXmx/31ElWo0WNFRFCqowFHQCnftAwlrr4fTfwR+IFU/8AArebH8qSs4fFL1/RFSvaPp+rO38CSlrC4j/uyZ/Mf/Wrh/GjLo3xOFsGCw6xYm6RP+m0TBJCPqrR/l712ngKPbb3b9mZR+QP+NeZ/FW+W++PnhOwhbMmn6NeXNwo7LM6KmfxhanU+KP9dGKF+WX9dUaup+LL7w34u8BQW8jGyvLfURc2+eJAhhKn/eGTg+59a9N1LT7XxTo4TflJAJIZlHKN2Ye49PqDXjPjT/kcvhx/176p/wC0a7zwnr39m3H2WY4tZjwT/wAs2Pf6Hv8An61a99OLFL3OWS7fqyn4ejmtfEUVtdII7qGTbIo6ezD2I5H+Oa86+E//ACKb/wDX9d/+j3r3zUdDjvNSs9QT93dW5wW/vx91P0PI/H1NeBfCVg3hFmHIN7dEf9/nrHXnin2f6F6ckmvL9Ts6KKK3MgooooAKKKKACl5PSkpVd423I7RuOjocEe4NAGf8QPD+o3Wk+C54bSWWO118XM5VSfLjNvKgc+g3EDPuKv1yd94BuNQujcSeNfGcbE52wa/PEg9tqkCt/SNNbSbPyGvrzUG3FjPfzGWU59WPWl1bH0O88G6993Trhun+oYn/AMd/wrx34Z8yeMsf9DTqn/o9q7RWKsCpKsDkMpwQfUVjeF/Dp8LxakIb6eWa+vri/e44RxJK25sbcY5JolrJS/roOL5YOPmv1/zPXPCMbxaJGHUqSxIz6V5bD4P1my+Kvj3UWsJjZ6lPZzWs8alldVtljbkdCGUjH09awL/4f3GpTGWXxr40jb+7b6/PEv5IQKrf8Kvf/oePHX/hT3f/AMXQ1dp9gjLlTj3/AM7nqHg/4e/2VdXE8kbQxTXL3kiyNuZ5GOWP0J55rzz4Q+KLnWLLUPEIkZxe6vd3MG8k/uTKQg+m0CqJ+F7sCD448dEH/qZrr/4uuj8L+G7LwjoNlo+nK62donlxiRtzYznk9zRrzJ9A05Wnud14wsIviR4Pli02RRqVpNHdwIxAaOaNgwVvTcMrn0bNc7Fa3EjIhtpUmYf6pkIYe2Kz77S1vWWWO4ubG6QYS6spmilUZBxuHUZA+U5B9Kxrux+IUkh+zfFHUraHtGdJsHIH+8Yc0cqTcl1Fd2s+h6drXirRfhD4Im1fxFeJZW8fzMM5eWQj5Y416s5xgAV4r8MbXV/E2sa5491+3a01TxA6/Z7JiSbSzTiKL645PuSe9Ps/hBZ3OvRa74m1bUvGGsQktDNq02+ODOM+XEPkToOFAHFd9l0VhFLJbuVKiSFtrLkYyCOhqeVuXNIrmtHlRT8Z+H9QbxB4CvxayG0tItQjnkA4jaQRlN3pnY35VcPPBrkZfh7PNdee3jbxqHznC+ILhU/75B2/pXS6bYnTrOOA3NxeFes11J5kje5bvVJWbE5XSXY7/wAH6/8AaovsNw2Zox+7Zj99R2+o/l+NeJ/B7/kS0/6+7n/0c1duryRsHikaKVTlZE6qfUVi+EfDSeEtFTTo7iS6CyPIZZFAZizFjwOOpqZR5qin5P8AQcXywcPNfqbNFFFWQFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH/2Q=="))
                End With
                ' Both layers are appended in the order written, the (-1,-1) layer first and the
                ' (1,1) layer second.
                With _shadowitems
                    _shadowitem = New XElement(_xn_item)
                    With _shadowitem
                        ' Inset stays "False" here and in the next layer, the same as in every
                        ' Emboss layer.
                        .Add(New XAttribute(_xn_inset, "False"))
                        ' This layer and the next mirror each other's offsets. Changing one
                        ' without the other moves the effect off centre.
                        .Add(New XAttribute(_xn_positionx, "-1"))
                        .Add(New XAttribute(_xn_positiony, "-1"))
                        ' Blur 1 is lower than any blur in Emboss, where the lowest is 2.
                        .Add(New XAttribute(_xn_blur, "1"))
                        ' Spread 0 here, against spreads of at least 2 in Emboss, so these layers
                        ' are not enlarged at all.
                        .Add(New XAttribute(_xn_spread, "0"))
                        ' This value is positive, while the paired layer's value is negative. A
                        ' parser that rejects negative numbers would fail on the second layer, not
                        ' on this one.
                        .Add(New XAttribute(_xn_color, "872415231"))
                    End With
                    .Add(_shadowitem)
                    ' The second layer reuses the variable, just like in Emboss. The first layer
                    ' is already attached to the root, so it stays where it is.
                    _shadowitem = New XElement(_xn_item)
                    With _shadowitem
                        .Add(New XAttribute(_xn_inset, "False"))
                        ' X and Y are both exactly the negation of the first layer's values, -1
                        ' and -1.
                        .Add(New XAttribute(_xn_positionx, "1"))
                        .Add(New XAttribute(_xn_positiony, "1"))
                        .Add(New XAttribute(_xn_blur, "1"))
                        .Add(New XAttribute(_xn_spread, "0"))
                        ' -1728053248 is within the Int32 range, which bottoms out at -2147483648,
                        ' so Integer.Parse accepts it without overflow.
                        .Add(New XAttribute(_xn_color, "-1728053248"))
                    End With
                    ' After this Add the root has exactly two Shadowitem children.
                    .Add(_shadowitem)
                End With
                ' Only now does the document get its single root. Before this line the document
                ' had a declaration but no elements.
                .Add(_shadowitems)
            End With

            ' Like Emboss, this returns a new document each time, so changes made by one caller
            ' are not seen on the next read.
            Return _document
        End Get
    End Property
End Class
