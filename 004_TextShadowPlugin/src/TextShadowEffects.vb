' Builds a named text-shadow preset as an in-memory XML document. The document has a Shadowitems
' root that carries the preset's title, foreground and background colors, an image type and an
' encoded image string. Under the root is an ordered list of Shadowitem children, one per shadow
' layer. The property takes every name from one namespace value, creates the root, appends each
' layer in turn, then attaches the root to a new document with a version 1.0, utf-8 declaration.
' Each read of the property rebuilds the whole tree, so callers get an independent document they
' can change without affecting later reads.
Imports System.Xml.Linq
Partial Public Class TextShadowEffects

#Region "3D Effects"
    ''' <summary>
    ''' Read-only preset accessor with no backing field, so every Get allocates a new document and
    ''' repeated calls return distinct trees with equal content. All attribute values are written as
    ''' strings, so whatever consumes this document must parse the numbers, booleans and colors
    ''' itself.
    ''' </summary>
    Public ReadOnly Property TreeDBrown3() As XDocument
        Get
            ' Every XName below is built from this one namespace, so elements and attributes share
            ' it. A reader must look names up with the same namespace to find them.
            Dim i As XNamespace = ""
            ' Variable names do not always match the tags they produce: schemaVersion yields the
            ' root element name Shadowitems, and ColorS yields the ShadowColor attribute. Keep the
            ' string literals, not the variable names, in step with whatever reads this document.
            Dim schemaVersion As XName = i + "Shadowitems"
            Dim Title As XName = i + "Title"
            Dim ForeColor As XName = i + "ForeColor"
            Dim BackColor As XName = i + "BackColor"
            Dim Mimetype As XName = i + "Mimetype"
            Dim Image As XName = i + "Image"
            Dim ShadowitemName As XName = i + "Shadowitem"
            ' These six layer attribute names are shared by every Shadowitem, and each layer block
            ' below sets all six in the same order.
            Dim insetA As XName = i + "Inset"
            Dim positionXA As XName = i + "PositionX"
            Dim positionYA As XName = i + "PositionY"
            Dim blurA As XName = i + "Blur"
            Dim spreadA As XName = i + "Spread"
            Dim ColorS As XName = i + "ShadowColor"

            ' The declaration records version and encoding only; standalone is left unset by
            ' passing Nothing.
            Dim Tree As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim shadowitems As XElement
            ' shadowitem is reused for every layer. Each block creates a fresh element, fills it
            ' and adds it to the root before the variable is reassigned, so dropping an Add would
            ' silently lose that layer.
            Dim shadowitem As XElement

            ' Root attributes describe the preset as a whole. Adding an attribute with the same
            ' name twice to one element throws, so each name may appear only once here.
            shadowitems = New XElement(schemaVersion)
            shadowitems.Add(New XAttribute(Title, "3DBrown3"))
            shadowitems.Add(New XAttribute(ForeColor, "#FFFFFF"))
            shadowitems.Add(New XAttribute(BackColor, "#FFA07A"))
            ' Mimetype names the format of the Image string on the next line, so the two must
            ' change together.
            shadowitems.Add(New XAttribute(Mimetype, "jpg"))
            ' The image is one long encoded string literal stored verbatim as an attribute value.
            ' Its full length is copied into every document this property builds.
            shadowitems.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD6Vooor8iP6ICiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiuK+KXiXX/Cuhi/0C30+6nhcPJDqIkMciDqnySIwz6hqqMeaSjexnUn7OLla9jtaK7D9mPV/A/7RXwxj8Sp4am0m/t7qTT9RsTf3DrFcIFZgjbxuUq6MD/tY6il+JvgNvBeqrLahjpF0f3BJJMT4yYySST0JBPbI7ZPq4vK6+DpqrOzWm3ns9lueDg89wuMr/V0nGXnbddNGzjqK80b4van4N+Lfh7RNf8N6ZrXhjW9Tt9OWWGe4gvbYyukYfcsuxwGbdtMYODjdXV/F/wAR6zot9q7eFdB0exs9Ou3ijGpS3VwblIyysXxcJtDEAgKQRjknOByvCtU41XNWlp18r308/wDI7f7QXt5UFTk3FX6W/M6Ciut/Zbk8P/Hr4R2nifVfDcemaot1PZXUNpf3JhaSJ9pdN0hIUjBwScdMnrXnHxr+M1h8JfH2r6BZ/CH/AISCx08xgah/wlk9u8u6NXP7oxNjG4j73OM8Zruq5TUoxjKpOKUtt+qv27HmUOIKGJnKnSpTbje/w9HZ/a7m1RUnwf8AjB8K/jt4b8Tx6NouoeHfF+i2El1NpGpXUjOoCcSxkSFZEDYByAQcZUAjNLUtRh0u1aeYtgYCqilmdjwFUDkkngAcmuLE4OphpRi2nzK6tr5HqYPMaWMjOUYuPI7PmsvPuyzRXouj/D3TPB/gu68XfEBmhitoPtT6ar4WBeCqOVP7yQnA2g7ctt+bqfmTxf8Ati6zoOtfb9P+F3gi88Lx5L6awJ1EoM8+ePkU4wceW2OmT1rqllrpNQrTUZPpq7ep50c7jWcnhqbnGPXRJvyuerUV3fhXRfC3xz+GeleOvh+0llFfxNILCc/L5gJV4XBJ8t1YFflO3joQQa8A+L3jbxJ4BtYdS0jTtPv0tJGN5p+piVTKBlWjzHIjIwOeeeV5BGRWFfA1cNVVKrZX2fQ68Jm1DGUZVaSd47x6/wCX4nolFek/AWPwH8ePhTofjWx8P3OnJqCOstnNfTsYZo3aORA2/wCYB1bDYGRg4HSuc+IngybwTrDxIGksLjc9pI3p3jJ9VyPqMH1xpi8tr4OCqTaafVa+n39DDA55hcdWdCCcZedum60b1OZorz/wH8V7+1+O+g+BvF3hvTNS0bXrp7a1v7K4ube6tm2sybwJikg+UDhUPOecYr0GTUo9UuLmW30qHSbMTyC2jjmmldos4RpGkY/MQM4ULjdj5sZrlqYZ0qUarknzXtvfS1+nS6O6jjo1sTLDKDTjZt6Ws72631s+glFFFch6YUUUUAFFFFAHHfErxRfeGdDmuLGLdKq5DbcgfhXwZ8V/2qPFfiP7Tot0LcQAld0alTX6J+ILdLjR7tXjEn7tvlP0r8tPi/4IvoPGWsXMcP7oOZNqj7ozXsZfGnNtSWqPmc4nWppOEtGfU/7Pv7QGtfs8/sq+F/GOm5uYj8R7i31CyZsLd2zafGXjJ7H5QynsyqeRkH9QPDviHwz8dvhnZ6vpVyuo+H9athJDMhw6H/2WRGGCOoZSK/GPUpPK/wCCfOiE/wDRSLgH/wAFyV6H/wAE8v2vj8DvGQ8I+JrwJ4F1yYbppWwun3JAVZs9kbAV+w4b+E5+09qpVpYar8LULf8AgqGno/z9WfnuIoNx+sUdJxben+J6+q/rod38WPA/izwJ+0b4G07xO0NyY/E2nmzvLdCi3MBvItkmOxI4I7EEc9a8l/aw/aY8TW/xU8d+ELd4VsLbV7y3DKuH2iZxiv1k+MXwZ0n4xWfh6a4ZYNT0PVLXVtPvlGSDFMkjRn1RwmD77T2r8NP2qJDJ+018T89vEV8PynevHqYRUbUpK6Tk1/5KerRzCeIUqsXaTUU//JvwZ+rv/BL6Rpf2U9PdjuZtVvST/wADFeEfGzw/4r+Lf7eWoeCNK0E3uhpe2EmpagsLMltbm3ieRpWxtXKhgoPU4HOa91/4Jdf8mn6b/wBhS8/9CFcr42/bG8Y/DH9te98Eai8Op/D2a6sbNoWtkSWw8+GL94kigFgJH3MH3cZAxxXuVY05Sw6qdo27X5Va/wDX3bnz+ElVi8W6W/v39OfWx5xpPwxHwk+L3iXxfa3cGk6Ul3qcD26xhY2tJhKnkqAQFVSUZccDy1GK1f2WfiTF+0Z+1AtpBGT4Z8J2cuqDIytxchljiLeymQuP9pAe1ePft+fE660q5u/DdjKyPdXs/mbDyR5jcVf/AOCTd1L4T/aE8WeG9YtJtN1WbRpYmtrxDFNHNFPGXjZGAIYDcSDyNp4rwcopupWp1a3RS5fKyb/M+rzauqWGnRw6tdLm872X5H15/wAFG/FmreGfgTZx6O+ye81eFJSU3jy0SSTkem5Er8stU+OU/iK2l07WreKO6XiO8txtOa/Yf9q7w/D4i8E2NvcxiSE3DqQw7mNsfyNfhv8AFrRV8OePtTso+I45TtHpzRXUamLqwktVb8kcuDdSjgadSL0baf3n6kf8Ek/FE+p/CvxtpErs6WOsrcRkngCWIAgDtzET/wACryz/AIKwahqXgfxt4cFkyppfiOzkklUZyJ4WVXIPurx/iCe9dh/wR00p4/BvxH1Rg+y4vbO3DH7uY45WOPf96M/hXG/8Fiboar4s+HthbgvLpVjdXVxgfdWeSNU/9EPXqY6EHRo3/u/+knk4WpOOMq+ze97/AHq/4lP4R/tNah+zP8Ef2ddZxJd+HdSn1621mxU8yw/bIyJFHTzEJJXPXLLkbia/SPULbRfjF8PoptPvkudM1S2W6sNSt/m27lzHKvuM9D7g96/GH40zeX+x7+ztnoZ/EH/pXHXuH/BNX9r4eAtcg+F3iy8I8OapP/xKbqZ/lsrpz/qz6RyMfornP8RIdCcay+q1tU0rfctP8vP10vE0ZQjHFUNJRcm/lOWvy/L0NPQfCPijwf8AtmfD7T/FywjVodaVfMt1Ijlj2vtkXPZhg/oeQa+hLP8A49YvpXvvxL+Cuk/ELxd4L8VNi217wvqKXcFwo/1sPIkhf1GGLD0YehOfArP/AI9YvpXyuaUXh4UqT6Of3Wp2PrsgxP1zEVq9t4wT9U53/NE1FFFeEfbhRRRQAUUUUAVtT/5B9x/uH+VfJWmeHbPxL498SWd6qmJrGQ5bscnmvrPVpFj024ZmCgIeT9K+NLG/fVPiZqsOkapeWWopHvgm0y7e2mEitkFZEYMOfQ134XaXQ8bHv3oaXJviX8EfFmjfsA2MsOhX01rH45n1htluxaOyNp5InZcZEZdD83TBB6HNfF1ndFSAeMdK/SI+FfibN4Lkvh8UPiBa6oqFvKfxLeMM+372vz68faTrtr4w1OTXpry91Sa4eW4u72RpZp3Zss7uxJYknJJOTX0axEMVOTj2S/8AAYqP5I+Mq4Wtg0nU6tvTzbf4H6if8E0v2vh400W3+FPiy8H9t6fCf7EvJn5u7dRk25JPLxjlcdUH+xk/nT+1J/yc18UP+xkv/wD0e9eseDfgbqfhvw3Z+OLK9m06a1tV1C1vLd9skM6HcrKexyK8F1b4keJE+KWpeM4dau7PxRcXst42rWMn2aYTSEl3Ro9uwnc33cdSK3eJ+tKN943T89tfXTU5pYN4Rt2sp2aXpf8ADX8z9jP+CZui3+i/so6INQs5rJrm+urmFZ0KF4mcbXAP8JwcHuOelYfx2/Z/k8Y/F3WtZm0PULqK4EbC4s7eV96iJFGHjGVYFSOoIwD6Gvz8+GfxU+NnjSeO5k+KXjRtNDYkYeJrpG/DMlbvxO/aA8U+Eljs9M+KHj251FuDu8U3bAH8JajF4iGKUKVmnG23krF4DC1cDOeJvFqV9Hfq7n094X/Yo8V/Fz9ozT/HPjq0bSvBWjTLeJb3zA3WpSq25VMZyVTcAXL4JHAByWX4YsfjpqHgX9qbV/iZobeZcReJLzUY0Zvlmhknk3xE4PDRuy57BuK67XvGn7Q9n4VfWn+IfjqCykUFM+ILs5Ujr/rK+fPCtvHca3HbXzmNJ22tI3YnuaI1ElTdB2UL+ertq/u9AlTn7Sf1hXc7eStrp+J+8Ok+PvDX7VnwVOseDL6O7kYLKLWRgJ7S5UZMEq5+RsErk8EMGBIIJ/GX48eBfE+pfHjUdAg8Nas2uzS4j0tbKQ3EnJ5VAuWBxnIGCK9R8B+Gdd+FO/W9M8Qap4bu40zHq+i3LIJUBDBJADhlyB8rAg+lNX/gob+0ReasdL0vx7JebpPLixo1gzvzgc+Rmj2tGvWdezTtZ22++/8AmL6tiMLS+rppxbur3uvwd/wP0R/ZX8AWH7GP7MNlH40njsNZvZn1HULdXDu11IoCW8YB+Z1REUhcjIY5xzXxz4916b4+eIPibr2toscsyR/Zoc5FvGo2xxg+wxn1JJ7123g7wv4qvPDt14x+JfiG+8ReKLiBzG2oTF0s0bBKRJ92MHAyFAHFeOeCri+1TXfEK+HdZ1LTdXhkWSCbR797SbdhlPzoynGCeM4rhxOM+uT7Rja1tf600PUweXPArnn71Sd7/wCX3/oRftMfBzxf4d/Yz+B93caBfx2mk3GsNfOYGzaJcXKvA0o6orquQTxyB1Iz8fWV4UZecEdDX6KeLvD3xO03wG2pWfxS+IEOpBOYpPEl43zen+tr8+dY0vVIfElwNUM8t9JcFp5rhi0kjs2WZmPJJJJJPXNdMa0MQ26e34qyS+ZxVMPWwnKqu+u3m2/1P2B/4J3/ALXi/GnwavgjxPebvGuiQARXE75bUrVRgPknLSJwH9RtbklsWbP/AI9YvpXyB+z7+z3qvh/xZoniez1K70ee1aO9tb6zYLIrD7y8ggqwypUgggkHrX2HGgjjVR0AxXk5pi1i5U39qKafne1n+Gv/AAdPosjy+WClVntGdrLta9/lrp93QdRRRXiH1QUUUUAFFFFAHK/EDw7e+JtFmsbWcweapUspwa8Q8F/smxaBrv8AaF1O80u7d5iuQ3519M0VvCtOnFxizkqYWnWmpzV2itYWKWNjFbDLoi7fmOTXjvxW/Z40zx5rEF8IlR84kwOor2uiohUlTfNFmlSjCtHkmtDyjxx8L7y8+FbeFtIkKqtv5SgnBOB61826b+wTqc0zT3+oqN2DsXnBr7poreniqlNNRe5yVsvoV5KU1sfJNn+xrJY2vkw3Xl8clSRS+Gf2I7K18QRX2qXBuoUYN5eevNfWtFP65W7krLcNdPl2MW+8I6ff6CNJkgQ2ojEYUjoAMV8v+O/2M4rjU5bvSCoSQ5MTdK+uqKyp150n7rOivhKWISU1sfFMv7Kfiu/s1046ncQ2XQxmUlfyr134K/sraD8M5kv54xe6kOfNkGdp9q95orSeKqzXLfQxp5fQpy57XaOG+KHg2+8Z6HJptrcG3ikGG2nFeU/Dn9leDwjqovJpneXdkyI5Vq+j6KzjWnCPLF6G9TC0qk1UktUV47KNbNbdx5iKu35uc14d8RP2Z9K8XeJ49RSJY1c/vAoxXvNFRCpKm7xZpVoU6y5Zq5n6DpEWh6Ra2MXKQRhAT14FaFFFZ76myVlZBRRRQMKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/9k="))

            ' First layer: zero offset, blur 1 and spread 0, so it sits directly behind the text
            ' rather than displaced from it.
            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "0"))
            shadowitem.Add(New XAttribute(positionYA, "0"))
            shadowitem.Add(New XAttribute(blurA, "1"))
            shadowitem.Add(New XAttribute(spreadA, "0"))
            ' Shadow colors are stored as signed decimal integer strings, not in the hex form used
            ' by ForeColor and BackColor above, so a reader has to handle both forms.
            shadowitem.Add(New XAttribute(ColorS, "-10739968"))
            shadowitems.Add(shadowitem)

            ' Later layers step the offset along one diagonal, with X negative and Y positive by
            ' the same amount: (-1,1), (-2,2), (-4,4), and so on up to (-15,15). The color value
            ' also decreases with each step, for example -11396352 here and -12118016 in the next
            ' block.
            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-1"))
            shadowitem.Add(New XAttribute(positionYA, "1"))
            shadowitem.Add(New XAttribute(blurA, "0"))
            shadowitem.Add(New XAttribute(spreadA, "0"))
            shadowitem.Add(New XAttribute(ColorS, "-11396352"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-2"))
            shadowitem.Add(New XAttribute(positionYA, "2"))
            shadowitem.Add(New XAttribute(blurA, "2"))
            shadowitem.Add(New XAttribute(spreadA, "0"))
            shadowitem.Add(New XAttribute(ColorS, "-12118016"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-4"))
            shadowitem.Add(New XAttribute(positionYA, "4"))
            shadowitem.Add(New XAttribute(blurA, "2"))
            ' From this layer on, larger offsets are paired with negative Spread values (-2 here,
            ' -3 next) while blur stays between 0 and 3.
            shadowitem.Add(New XAttribute(spreadA, "-2"))
            shadowitem.Add(New XAttribute(ColorS, "-12774400"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-6"))
            shadowitem.Add(New XAttribute(positionYA, "6"))
            shadowitem.Add(New XAttribute(blurA, "3"))
            shadowitem.Add(New XAttribute(spreadA, "-3"))
            shadowitem.Add(New XAttribute(ColorS, "-13430528"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-8"))
            shadowitem.Add(New XAttribute(positionYA, "8"))
            shadowitem.Add(New XAttribute(blurA, "2"))
            ' Spread returns to 0 for the offsets 8 and 10 and then goes negative again (-6, -7,
            ' -8). The spread sequence does not move in one direction, so check each block when
            ' adjusting the ramp.
            shadowitem.Add(New XAttribute(spreadA, "0"))
            shadowitem.Add(New XAttribute(ColorS, "-13758720"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-10"))
            shadowitem.Add(New XAttribute(positionYA, "10"))
            shadowitem.Add(New XAttribute(blurA, "3"))
            shadowitem.Add(New XAttribute(spreadA, "0"))
            shadowitem.Add(New XAttribute(ColorS, "-14086656"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-12"))
            shadowitem.Add(New XAttribute(positionYA, "12"))
            shadowitem.Add(New XAttribute(blurA, "2"))
            shadowitem.Add(New XAttribute(spreadA, "-6"))
            shadowitem.Add(New XAttribute(ColorS, "-14414848"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-14"))
            shadowitem.Add(New XAttribute(positionYA, "14"))
            shadowitem.Add(New XAttribute(blurA, "2"))
            shadowitem.Add(New XAttribute(spreadA, "-7"))
            shadowitem.Add(New XAttribute(ColorS, "-14743040"))
            shadowitems.Add(shadowitem)

            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-15"))
            shadowitem.Add(New XAttribute(positionYA, "15"))
            shadowitem.Add(New XAttribute(blurA, "2"))
            shadowitem.Add(New XAttribute(spreadA, "-8"))
            shadowitem.Add(New XAttribute(ColorS, "-15071232"))
            shadowitems.Add(shadowitem)


            ' Final layer repeats the previous offset (-15,15) and spread -8, but with blur 0 and
            ' a color value that is positive, unlike every earlier layer. It is the last
            ' Shadowitem child in document order.
            shadowitem = New XElement(ShadowitemName)
            shadowitem.Add(New XAttribute(insetA, "False"))
            shadowitem.Add(New XAttribute(positionXA, "-15"))
            shadowitem.Add(New XAttribute(positionYA, "15"))
            shadowitem.Add(New XAttribute(blurA, "0"))
            shadowitem.Add(New XAttribute(spreadA, "-8"))
            shadowitem.Add(New XAttribute(ColorS, "1076237581"))
            shadowitems.Add(shadowitem)


            ' The root is attached only after all layers are in place, so the document is complete
            ' when it is returned. An XDocument accepts only one root element, so a second preset
            ' cannot be added to this same Tree.
            Tree.Add(shadowitems)

            ' Each call returns its own freshly built tree, which the caller then owns and can
            ' modify freely.
            Return Tree
        End Get
    End Property


#End Region

End Class
