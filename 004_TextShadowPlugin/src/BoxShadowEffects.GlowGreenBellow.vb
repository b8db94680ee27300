' Builds the "GlowGreenBellow" shadow preset as an in-memory XML document: a single Shadowitems
' root carries the preset's title, foreground and background colours and a preview picture, then
' holds eleven Shadowitem children that each describe one shadow layer. The property is
' self-contained, sharing no state with the rest of the class, and every value is written as
' attribute text. Callers get a whole document whose layer order is the order of the Add calls
' below.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Math
Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Each read runs the whole Get body and returns a new XDocument, so a caller that edits the
    ''' result does not change what the next read returns.
    ''' </summary>
    Public ReadOnly Property GlowGreenBellow() As XDocument
        Get
            Dim mypath As XDocument, doc As XDocument
            Dim parent, child As XElement
            ' An empty namespace gives unqualified names, so the XML carries no xmlns declarations
            ' and readers must look elements and attributes up by bare local name.
            Dim ns = XNamespace.Get("")
            ' The XName values are made once and reused as keys for every element and attribute
            ' below, so a spelling change here renames that node everywhere in the preset.
            Dim Shadowitems As XName = ns.GetName("Shadowitems")
            Dim Title As XName = ns.GetName("Title")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim Mimetype As XName = ns.GetName("Mimetype")
            Dim Image As XName = ns.GetName("Image")
            Dim Shadowitem As XName = ns.GetName("Shadowitem")
            Dim Inset As XName = ns.GetName("Inset")
            Dim PositionX As XName = ns.GetName("PositionX")
            Dim PositionY As XName = ns.GetName("PositionY")
            Dim Blur As XName = ns.GetName("Blur")
            Dim Spread As XName = ns.GetName("Spread")
            Dim ShadowColor As XName = ns.GetName("ShadowColor")

            'XDocument
            doc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' mypath and doc refer to the same XDocument object, so adding to mypath fills the
            ' document that is returned.
            mypath = doc
            parent = New XElement(Shadowitems)
            ' XElement allows one attribute per name, so adding a second Title (or any repeated
            ' name) to this element would throw instead of overwriting.
            parent.Add(New XAttribute(Title, "GlowGreenBellow"))
            parent.Add(New XAttribute(ForeColor, "#FFFFFF"))
            parent.Add(New XAttribute(BackColor, "#000000"))
            ' Mimetype names the format of the picture text in the Image attribute that follows,
            ' so the two have to be changed together.
            parent.Add(New XAttribute(Mimetype, "jpg"))
            ' The picture is kept as one long text attribute on the root rather than as child
            ' content, so the preview travels inside the same document as the shadow layers.
            parent.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKtQWZmpOSjqyZSUdWVaK2YvD7SLnBp/8Awjj/AN1qw9vT7nP9ZpdzDorc/wCEcf8AutR/wjj/AN1qPrFPuH1ml3MOitz/AIRx/wC61H/COP8A3Wo+sU+4fWaXcw6K3P8AhHH/ALrUf8I4/wDdaj6xT7h9ZpdzDorc/wCEcf8AutR/wjj/AN1qPrFPuH1ml3MOitz/AIRx/wC61H/COP8A3Wo+sU+4fWaXcw6K3P8AhHH/ALrUf8I4/wDdaj6xT7h9ZpdzDorc/wCEcf8AutR/wjj/AN1qPrFPuH1ml3MOitz/AIRx/wC61H/COP8A3Wo+sU+4fWaXcw6K3P8AhHX/ALrVTn0sw561SrQlsyo16ctmZ9FOkXY2KbWx0Cr94fWuq0Ox87bxXKp95frXc+G/4K4MZJxhoebjpONO6Ptr9j/4T6L4y8P6XZ39rEZ9R1VbL7RJHv8ALDOqhsZGcb+mecdq+3P+Hd/hn/oK2v8A4Kv/ALdXy5+wr/qvCf8A2MMP/o2Ov1br80yPLMNm2Jxs8YnJxnZe9JWVv7rR+P8ADmT4PPcXmFTMFKThUsvfnGyt2jJHyP8A8O7/AAz/ANBW1/8ABV/9uo/4d3+Gf+gra/8Agq/+3V9cUV9d/qrlP/PuX/gyp/8AJH3X+pWR/wDPqX/g2r/8mfI//Du/wz/0FbX/AMFX/wBuo/4d3+Gf+gra/wDgq/8At1fXFFH+quU/8+5f+DKn/wAkH+pWR/8APqX/AINq/wDyZ8j/APDu/wAM/wDQVtf/AAVf/bqP+Hd/hn/oK2v/AIKv/t1fXFFH+quU/wDPuX/gyp/8kH+pWR/8+pf+Dav/AMmfI/8Aw7v8M/8AQVtf/BV/9uo/4d3+Gf8AoK2v/gq/+3V9cUUf6q5T/wA+5f8Agyp/8kH+pWR/8+pf+Dav/wAmfI//AA7v8M/9BW1/8FX/ANuo/wCHd/hn/oK2v/gq/wDt1fXFFH+quU/8+5f+DKn/AMkH+pWR/wDPqX/g2r/8mfI//Du/wz/0FbX/AMFX/wBuo/4d3+Gf+gra/wDgq/8At1fXFFH+quU/8+5f+DKn/wAkH+pWR/8APqX/AINq/wDyZ8j/APDu/wAM/wDQVtf/AAVf/bqP+Hd/hn/oK2v/AIKv/t1fXFFH+quU/wDPuX/gyp/8kH+pWR/8+pf+Dav/AMmfI/8Aw7v8M/8AQVtf/BV/9uo/4d3+Gf8AoK2v/gq/+3V9cUUf6q5T/wA+5f8Agyp/8kH+pWR/8+pf+Dav/wAmfmn+0b+zT4c+FlvfaXHFb38kmlNercJbeSVOZAFxub/nn1z3r8x9c0nyd3GK/Zj9uT/kOz/9i6f/AEOevx+8TdXr5LJV9VzLGYak3yRmkk23bTu22fDcPx+pZvmGDot+zhNJJtuyt3bb/E8t1CPy5sVWq7q3/HzVKv1aHwo/baesEKn3l+td14aGdlcKn3l+td94TXcyVwY7+GebmTtSufof+wqMR+E/+xhh/wDRsdfq1X5VfsPrs/4RMf8AUwQf+jY6/VWviuEda2Pf/Tz9D874Ed8Rmb/6e/oFFFFfo5+tBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB8Z/tyf8h6b/sXT/wChz1+P/iZSN9fsF+3Bz4hlH/UvH/0OevyE8XR7N9fk2XP/AIWsev76/I/Dspf/ABkOZL/p4vyPKdW/4+apVd1b/j5qlX6rT+FH7ZS+BCp95frXoPg3mZK8+T7y/WvQvBv+uSuDMP4TPMzT+Az9Ff2Jxh/CX/Yfg/8ARsdfqhX5YfsUf6zwl/2H4P8A0bHX6n18Twd/Ex3/AF8/Q/O+Af42Zf8AX39Aooor9JP1wKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPjb9t7/kZH/wCxf/8AZ56/IvxuoXfX66ftu/8AIyP/ANi//wCzz1+Rnjj+OvyLL/8AkeY7/GvyPwnK/wDko8x/6+L8jyDVv+PmqVXdW/4+apV+s0/hR+40vgQqfeX616F4N/1yV56v3h9a7fwneiOZa4cdFypOx52ZRcqLsfdX7O3jLT9B8JxC6vba2mgvTIEmmVGIwhyAT65H4V7p/wAL40n/AKCVr/4ExV8GeG9ZUQKMiuuj1ZPLXIX8q/KKNTGZVVqvCzsqju7pPU/EMPVx+SV67wU7KrLmd4p6n2L/AML40n/oJWv/AIExUf8AC+NJ/wCgla/+BMVfHn9qx+i/lR/asfov5V2f25m//Pxf+Ao9D/WPPP8An6v/AABH2H/wvjSf+gla/wDgTFR/wvjSf+gla/8AgTFXx5/asfov5Uf2rH6L+VH9uZv/AM/F/wCAoP8AWPPP+fq/8AR9h/8AC+NJ/wCgla/+BMVH/C+NJ/6CVr/4ExV8ef2rH6L+VH9qx+i/lR/bmb/8/F/4Cg/1jzz/AJ+r/wAAR9h/8L40n/oJWv8A4ExUf8L40n/oJWv/AIExV8ef2rH6L+VH9qx+i/lR/bmb/wDPxf8AgKD/AFjzz/n6v/AEfYf/AAvjSf8AoJWv/gTFR/wvjSf+gla/+BMVfHn9qx+i/lR/asfov5Uf25m//Pxf+AoP9Y88/wCfq/8AAEfYf/C+NJ/6CVr/AOBMVH/C+NJ/6CVr/wCBMVfHn9qx+i/lR/asfov5Uf25m/8Az8X/AICg/wBY88/5+r/wBH2H/wAL40n/AKCVr/4ExUf8L40n/oJWv/gTFXx5/asfov5Uf2rH6L+VH9uZv/z8X/gKD/WPPP8An6v/AABH2H/wvjSf+gla/wDgTFR/wvjSf+gla/8AgTFXx5/asfov5Uf2rH6L+VH9uZv/AM/F/wCAoP8AWPPP+fq/8AR9JfEX4n6TrukalKuo2byixkjSP7RGWY7WIAAPOc18DeOP469M1bWlVW6DivIvGWqCQvz3rTJ8PU+t1MTUd5VHd9DXIcLW+u1cXVd51Wm9LanmOrf8fNUqtajJ5lwTVWv1aHwo/bKewIK2NFvTFOKKKmrFSg7kVoqUHc9N8P60VVRk12cOsN5S89qKK+CxlKHPsfmePoQ59h/9sN60f2w3rRRR7KHYPYw7B/bDetH9sN60UUeyh2D2MOwf2w3rR/bDetFFHsodg9jDsH9sN60f2w3rRRR7KHYPYw7B/bDetH9sN60UUeyh2D2MOwf2w3rR/bDetFFHsodg9jDsH9sN60f2w3rRRR7KHYPYw7HN63rRXdya8z8RaoZGPJ60UV9Tl1KKs7H2mU0YKzSOXlfe2aZRRX1J9nsf//Z"))
            ' Layers are kept in the order they are added; the first five stack downward one pixel
            ' at a time (PositionY 1 to 5) with Blur and Spread at 0, giving sharp offset copies,
            ' and ShadowColor is stored as signed integer text.
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "1"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-4473925")))
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "2"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-4473925")))
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "3"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-5592406")))
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "4"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-5592406")))
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "5"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-6710887")))
            ' This sixth layer continues the stack at PositionY 6 but is the first with softening,
            ' Blur 18 and Spread 10, so it widens well past the sharp layers above.
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "6"), New XAttribute(Blur, "18"), New XAttribute(Spread, "10"), New XAttribute(ShadowColor, "1644232448")))
            ' PositionY 0 with Blur 4 and Spread 4 centres this layer on the source instead of
            ' offsetting it, unlike the layers before it.
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "0"), New XAttribute(Blur, "4"), New XAttribute(Spread, "4"), New XAttribute(ShadowColor, "-16715008")))
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "1"), New XAttribute(Blur, "3"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-16777216")))
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "3"), New XAttribute(Blur, "0"), New XAttribute(Spread, "4"), New XAttribute(ShadowColor, "-16720896")))
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "5"), New XAttribute(Blur, "10"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-16777216")))
            ' The last layer has the largest offset in the preset, 28 pixels down, with Blur 20
            ' and Spread 4; being added last it is also the last Shadowitem in document order.
            parent.Add(New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "28"), New XAttribute(Blur, "20"), New XAttribute(Spread, "4"), New XAttribute(ShadowColor, "1442902784")))
            ' The root goes into the document only after all its children are attached; an
            ' XDocument takes one root element, so adding a second one here would throw.
            mypath.Add(parent)
            Return mypath
        End Get
    End Property

End Class
