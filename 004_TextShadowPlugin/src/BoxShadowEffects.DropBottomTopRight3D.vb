' Builds, on each read, a new XML preset that describes one stacked box-shadow effect. The preset
' is a Shadowitems root with a title, fore and back colours, and an embedded preview image,
' followed by twelve Shadowitem children. Each child holds one shadow layer's inset flag, X/Y
' offset, blur, spread and colour. Every value is written as text, so whatever consumes the
' document has to parse the numbers and colours itself. Nothing is cached, so callers may change
' the returned document without affecting later reads.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Xml.Linq


Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' Read-only and argument-free; each Get runs the whole construction below, so two reads return
    ''' two separate XDocument instances with identical content.
    ''' </summary>
    Public ReadOnly Property DropBottomTopRight3D() As XDocument
        Get
            ' An empty namespace string gives the "no namespace" XNamespace, so every element and
            ' attribute name below is unqualified and serialises without a prefix or xmlns
            ' declaration.
            Dim ns As XNamespace = XNamespace.Get("")
            ' Element and attribute names are created once here and reused for all twelve layers,
            ' so the spelling of each attribute stays the same on every Shadowitem.
            Dim shadowitems As XName = ns.GetName("Shadowitems")
            Dim title_xn As XName = ns.GetName("Title")
            Dim forecolor_xn As XName = ns.GetName("ForeColor")
            Dim backcolor_xn As XName = ns.GetName("BackColor")
            Dim mimetype_xn As XName = ns.GetName("Mimetype")
            Dim imagestr_xn As XName = ns.GetName("Image")
            Dim shadowitem_xn As XName = ns.GetName("Shadowitem")
            Dim inset_xn As XName = ns.GetName("Inset")
            Dim positionx_xn As XName = ns.GetName("PositionX")
            Dim positiony_xn As XName = ns.GetName("PositionY")
            Dim blur_xn As XName = ns.GetName("Blur")
            Dim spread_xn As XName = ns.GetName("Spread")
            Dim shadowcolor_xn As XName = ns.GetName("ShadowColor")
            ' Passing Nothing as the standalone argument leaves the standalone pseudo-attribute
            ' out of the declaration; only the version and encoding are emitted.
            Dim xd = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' The root element carries the preset's metadata as attributes and owns all the layer
            ' elements appended to it further down.
            Dim si1 = New XElement(shadowitems)
            si1.Add(New XAttribute(title_xn, "DropBottomTopRight3D"))
            ' ForeColor and BackColor are stored as "#RRGGBB" hex strings, a different text format
            ' from the decimal ShadowColor values on the layers, so a reader needs two colour
            ' parsers.
            si1.Add(New XAttribute(forecolor_xn, "#FFFFFF"))
            si1.Add(New XAttribute(backcolor_xn, "#808080"))
            ' Mimetype names the format of the Image attribute's payload, so the two must be kept
            ' in step if the preview is replaced.
            si1.Add(New XAttribute(mimetype_xn, "jpg"))
            ' The preview image is embedded inline as a Base64 string, so the preset needs no
            ' external file; replacing it means supplying a new Base64 payload of the type named
            ' in Mimetype.
            si1.Add(New XAttribute(imagestr_xn, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwAqKdtq1LUNz92gDNuJ9ueaoG8/2qnu64HxV4jfSrgoCAPc0Adt9uH94Ufbh/eFeR/8J9J/z0H/AH0KP+E+k/56D/voUAeufbh/eFH24f3hXkf/AAn0n/PQf99Cj/hPpP8AnoP++hQB659uH94Ufbh/eFeR/wDCfSf89B/30KP+E+k/56D/AL6FAHrn24f3hR9uH94V5H/wn0n/AD0H/fQo/wCE+k/56D/voUAeufbh/eFH24f3hXkf/CfSf89B/wB9Cj/hPpP+eg/76FAHrn24f3hR9uH94V5H/wAJ9J/z0H/fQo/4T6T/AJ6D/voUAeufbh/eFH24f3hXkf8Awn0n/PQf99Cj/hPpP+eg/wC+hQB659uH94Ufbh/eFeR/8J9J/wA9B/30KP8AhPpP+eg/76FAHrn24f3hR9uH94V5H/wn0n/PQf8AfQo/4T6T/noP++hQB659uH94Uv2z/aryVfHU7cq2R7Gt208SSzW0bnqwzQB7JUNz92pqhufu0AN8M+H/APhLfF2h6H9o+yf2nfQWX2jZv8vzJFTdtyM43ZxkZx1r3TxF/wAEwY/Ek26X4kvCmCCseiDdz7m4/pXkfwn/AOSveB/+w7Y/+lCV+odAH55f8Og9N/6KpqX/AIKE/wDjtH/DoPTP+iqal/4KU/8AjtfobRQB+eX/AA6D0z/oqmpf+ClP/jtH/DoPTP8Aoqmpf+ClP/jtfobRQB+eX/DoPTP+iqal/wCClP8A47R/w6D0z/oqmpf+ClP/AI7X6G0UAfnl/wAOg9M/6KpqX/gpT/47R/w6D0z/AKKpqX/gpT/47X6G0UAfnl/w6D0z/oqmpf8AgpT/AOO0f8Og9M/6KpqX/gpT/wCO1+htFAH55f8ADoPTP+iqal/4KU/+O0f8Og9M/wCiqal/4KU/+O1+htFAH55f8Og9M/6KpqX/AIKU/wDjtH/DoPTP+iqal/4KU/8AjtfobRQB+eX/AA6D0z/oqmpf+ClP/jtH/DoPTP8Aoqmpf+ClP/jtfobRQB+YPjL/AIJh2XhXVIrSP4h394HhEvmNYpHjLMMY3N/d65718f8Ax5+Fd38F/Fx0galJfQMNyTMACRz2r9pPi1/yMlt/16L/AOhvX5Uft6f8lItv+uQ/rQB4/wCH2LW+ScnAr0DTv+PGH/drz7w7/wAe34CvQdO/48Yf92gD36obn7tTVDc/doA1vhP/AMle8D/9h2x/9KEr9Q6/Lz4T/wDJXvA//Ydsf/ShK/UOgAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPJfi1/yMlt/16L/6G9flR+3p/wAlItv+uQ/rX6r/ABa/5GS2/wCvRf8A0N6/Kj9vT/kpFt/1yH9aAPHvDv8Ax7fgK9B07/jxh/3a8+8O/wDHt+Ar0HTv+PGH/doA9+qG5+7U1Q3P3aANb4T/APJXvA//AGHbH/0oSv1Dr8vPhP8A8le8D/8AYdsf/ShK/UOgAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPJfi1/wAjJbf9ei/+hvX5Uft6f8lItv8ArkP61+q/xa/5GS2/69F/9Devyo/b0/5KRbf9ch/WgDx7w7/x7fgK9B07/jxh/wB2vPvDv/Ht+Ar0HTv+PGH/AHaAPfqhufu1NUNz92gDW+E//JXvA/8A2HbH/wBKEr9Q6/Lz4T/8le8D/wDYdsf/AEoSv1DoAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigDyX4tf8jJbf8AXov/AKG9flR+3p/yUi2/65D+tfqv8Wv+Rktv+vRf/Q3r8o/28LiKb4lwLHIrskYDBTnHWgDyPw7/AMe34CvQdO/48Yf92vPvDv8Ax7fgK9B07/jxh/3aAPfqhufu1NUNx92gDJe4ltLiOeCR4Z4mDxyRsVZGByCCOhB71xHj74m+OY5ytp4x1624P+r1Sdf5NXa3SGub1Lw9HqMhZ1yaAPLh8TfieP8AmoXib/wcXH/xVH/Czvif/wBFC8Tf+Di4/wDiq9A/4QiD+5+go/4QiD+5+goA8/8A+FnfE/8A6KF4m/8ABxcf/FUf8LO+J/8A0ULxN/4OLj/4qvQP+EIg/ufoKP8AhCIP7n6CgDz/AP4Wd8T/APooXib/AMHFx/8AFUf8LO+J/wD0ULxN/wCDi4/+Kr0D/hCIP7n6Cj/hCIP7n6CgDz//AIWd8T/+iheJv/Bxcf8AxVH/AAs74n/9FC8Tf+Di4/8Aiq9A/wCEIg/ufoKP+EIg/ufoKAPP/wDhZ3xP/wCiheJv/Bxcf/FUf8LO+J//AEULxN/4OLj/AOKr0D/hCIP7n6Cj/hCIP7n6CgDz/wD4Wd8T/wDooXib/wAHFx/8VR/ws74n/wDRQvE3/g4uP/iq9A/4QiD+5+go/wCEIg/ufoKAPP8A/hZ3xP8A+iheJv8AwcXH/wAVR/ws74n/APRQvE3/AIOLj/4qvQP+EIg/ufoKP+EIg/ufoKAPP/8AhZ3xP/6KF4m/8HFx/wDFUf8ACzvif/0ULxN/4OLj/wCKr0D/AIQiD+5+go/4QiD+5+goA84uPH3xFunDzeOvEEzAYDSapMxx6cmuU1bRdQ126a51G9mvrhuTLcSs7H8TXuX/AAhEH9z9BR/whEH9z9BQB47pdhJYxlW57cV2+nA/YYeP4a6v/hCIP7n6CrsXhqOKNUCjAGKAPRqZIu4UUUAUpod1VvsntRRQAn2T2o+ye1FFAB9k9qPsntRRQAfZPaj7J7UUUAH2T2o+ye1FFAB9k9qPsntRRQAfZPaj7J7UUUAH2T2o+ye1FFAB9k9qPsntRRQAfZPaj7J7UUUAH2T2o+ye1FFAH//Z"))
            ' First layer: a one-pixel downward offset (X 0, Y 1) with no blur or spread. It is
            ' the only layer in this preset that is offset vertically.
            Dim si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "0"))
            si.Add(New XAttribute(positiony_xn, "1"))
            si.Add(New XAttribute(blur_xn, "0"))
            si.Add(New XAttribute(spread_xn, "0"))
            ' ShadowColor is the decimal text of a signed integer; because this value is negative,
            ' the reader must parse it as a signed number rather than an unsigned one.
            si.Add(New XAttribute(shadowcolor_xn, "-3355444"))
            si1.Add(si)
            ' Reassigning si to a New element keeps the layer already added to the root unchanged,
            ' since that object is no longer referenced through si. Editing si without New would
            ' instead alter the previous layer again.
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            ' From this layer on, every Y offset is 0 and X rises by one per layer: 5, 6, 7 and so
            ' on up to 15. This gives eleven rightward steps, which together with the first layer
            ' makes twelve Shadowitem elements.
            si.Add(New XAttribute(positionx_xn, "5"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "2"))
            si.Add(New XAttribute(spread_xn, "0"))
            si.Add(New XAttribute(shadowcolor_xn, "-3552823"))
            si1.Add(si)
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "6"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "3"))
            si.Add(New XAttribute(spread_xn, "0"))
            si.Add(New XAttribute(shadowcolor_xn, "-4473925"))
            si1.Add(si)
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "7"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "4"))
            si.Add(New XAttribute(spread_xn, "0"))
            si.Add(New XAttribute(shadowcolor_xn, "-4605511"))
            si1.Add(si)
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "8"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "5"))
            si.Add(New XAttribute(spread_xn, "0"))
            si.Add(New XAttribute(shadowcolor_xn, "-5592406"))
            si1.Add(si)
            ' This is the first layer with a non-zero spread (1); all earlier layers leave Spread
            ' at 0.
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "9"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "6"))
            si.Add(New XAttribute(spread_xn, "1"))
            ' Positive and negative ShadowColor values both occur in this preset, so every colour
            ' has to be parsed across the full signed range.
            si.Add(New XAttribute(shadowcolor_xn, "436207616"))
            si1.Add(si)
            ' This layer pairs a spread of 5 with no blur, so it is drawn with a hard edge. The
            ' neighbouring layers all have a blur of at least 1, except the first layer.
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "10"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "0"))
            si.Add(New XAttribute(spread_xn, "5"))
            si.Add(New XAttribute(shadowcolor_xn, "436207616"))
            si1.Add(si)
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "11"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "1"))
            si.Add(New XAttribute(spread_xn, "3"))
            si.Add(New XAttribute(shadowcolor_xn, "1275068416"))
            si1.Add(si)
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "12"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "3"))
            si.Add(New XAttribute(spread_xn, "5"))
            si.Add(New XAttribute(shadowcolor_xn, "855638016"))
            si1.Add(si)
            ' Blur and spread get larger toward the end of the list; this layer (X 13) has blur 5
            ' and spread 10.
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "13"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "5"))
            si.Add(New XAttribute(spread_xn, "10"))
            si.Add(New XAttribute(shadowcolor_xn, "1073741824"))
            si1.Add(si)
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "14"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "10"))
            si.Add(New XAttribute(spread_xn, "10"))
            si.Add(New XAttribute(shadowcolor_xn, "855638016"))
            si1.Add(si)
            ' Last and widest layer: X 15, blur 20, spread 20. Because XElement.Add appends to the
            ' end, it is the final child in document order.
            si = New XElement(shadowitem_xn)
            si.Add(New XAttribute(inset_xn, "False"))
            si.Add(New XAttribute(positionx_xn, "15"))
            si.Add(New XAttribute(positiony_xn, "0"))
            si.Add(New XAttribute(blur_xn, "20"))
            si.Add(New XAttribute(spread_xn, "20"))
            si.Add(New XAttribute(shadowcolor_xn, "637534208"))
            si1.Add(si)
            ' The root is attached only after all twelve layers have been added to it. Since
            ' XDocument allows just one root element, adding a second Shadowitems here would
            ' throw.
            xd.Add(si1)
            ' The caller receives the freshly built document, with the declaration and one root
            ' holding twelve Shadowitem children in the order they were added.
            Return xd
        End Get
    End Property
End Class
