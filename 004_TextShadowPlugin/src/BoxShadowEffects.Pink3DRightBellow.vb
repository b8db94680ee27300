' Builds, on every read of its property, a new in-memory XML description of one named shadow
' preset. The description has a single Shadowitems root that carries a title, fore and back
' colours, an image payload with a type label, and an ordered list of Shadowitem children. Each
' child gives an inset flag, X and Y offsets, blur, spread and a colour. All names are first
' prepared as XName values; the root is then filled attribute by attribute, each child is built
' and appended in turn, and the root joins the document only at the very end. No state survives
' between calls, so each caller gets its own document and can change it without affecting any
' other caller.
Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' Read-only and computed in full on each access. Two reads return two separate XDocument
    ''' objects with equal content, so comparing them by reference finds them different even though
    ''' they serialize the same.
    ''' </summary>
    Public ReadOnly Property Pink3DRightBellow As System.Xml.Linq.XDocument
        Get
            ' These locals hold the element and attribute names used below. Declaring them once
            ' keeps each string literal in a single place, so a rename only has to change the
            ' matching GetName call.
            Dim xmlShadowitems As XName
            Dim xmlTitle As XName
            Dim xmlForeColor As XName
            Dim xmlBackColor As XName
            Dim xmlMimetype As XName
            Dim xmlImage As XName
            Dim xmlShadowitem As XName
            Dim xmlInset As XName
            Dim xmlPositionX As XName
            Dim xmlPositionY As XName
            Dim xmlBlur As XName
            Dim xmlSpread As XName
            Dim xmlShadowColor As XName
            ' Every name below is created from this one namespace object. Changing it moves the
            ' root, the children and all attributes into the new namespace together, and a reader
            ' that looks names up by the old namespace would then find nothing.
            Dim rootNamespace As XNamespace = XNamespace.Get("")
            ' Shadowitems names the root element and Shadowitem names each child. The two differ
            ' only by the trailing "s", so a lookup that swaps them will silently return no
            ' elements.
            xmlShadowitems = rootNamespace.GetName("Shadowitems")
            xmlTitle = rootNamespace.GetName("Title")
            xmlForeColor = rootNamespace.GetName("ForeColor")
            xmlBackColor = rootNamespace.GetName("BackColor")
            xmlMimetype = rootNamespace.GetName("Mimetype")
            xmlImage = rootNamespace.GetName("Image")
            xmlShadowitem = rootNamespace.GetName("Shadowitem")
            xmlInset = rootNamespace.GetName("Inset")
            xmlPositionX = rootNamespace.GetName("PositionX")
            xmlPositionY = rootNamespace.GetName("PositionY")
            xmlBlur = rootNamespace.GetName("Blur")
            xmlSpread = rootNamespace.GetName("Spread")
            xmlShadowColor = rootNamespace.GetName("ShadowColor")
            Dim XMLdoc As XDocument
            XMLdoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            Dim xmlSI As XElement
            Dim xmlSITEM As XElement
            ' The root takes the preset-wide settings as attributes and holds the individual
            ' shadow layers as child elements.
            xmlSI = New XElement(xmlShadowitems)
            ' The title text is spelled the same as the property name, which lets a reader tell
            ' presets apart by this attribute alone.
            xmlSI.Add(New XAttribute(xmlTitle, "Pink3DRightBellow"))
            ' Both colours are stored as "#RRGGBB" hex text, unlike ShadowColor further down,
            ' which uses signed decimal text. A consumer has to parse the two kinds differently.
            xmlSI.Add(New XAttribute(xmlForeColor, "#FFFFFF"))
            xmlSI.Add(New XAttribute(xmlBackColor, "#808080"))
            ' Mimetype is only a label stored next to Image. Nothing here checks that the label
            ' matches the payload, and both values go into the document exactly as written.
            xmlSI.Add(New XAttribute(xmlMimetype, "jpg"))
            ' The payload is one long literal that is copied into the attribute unchanged on every
            ' read. If it is replaced, it must stay a single valid string, and the Mimetype value
            ' above should be kept in step with it.
            xmlSI.Add(New XAttribute(xmlImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAm07Tp9a1rRtKt547SbU9Ts9OW4liMqxefcRxFygZd20PnG4Zx1r6P/4YR1r/AKKNYf8AhNv/APJteAeCv+SheCP+xl0j/wBL4K/T2utSdOimktW+ifRd0Ra8j5B/4YR1r/oo1h/4Tb//ACbR/wAMI61/0Uaw/wDCbf8A+Ta+vqKj28+y/wDAY/5D5UfIP/DCOtf9FGsP/Cbf/wCTaP8AhhHWv+ijWH/hNv8A/JtfX1FHt59l/wCAx/yDlR8g/wDDCOtf9FGsP/Cbf/5No/4YR1r/AKKNYf8AhNv/APJtfX1FHt59l/4DH/IOVHyD/wAMI61/0Uaw/wDCbf8A+TaP+GEda/6KNYf+E2//AMm19fUUe3n2X/gMf8g5UfIP/DCOtf8ARRrD/wAJt/8A5No/4YR1r/oo1h/4Tb//ACbX19RR7efZf+Ax/wAg5UfIP/DCOtf9FGsP/Cbf/wCTaP8AhhHWv+ijWH/hNv8A/JtfX1FHt59l/wCAx/yDlR8g/wDDCOtf9FGsP/Cbf/5No/4YR1r/AKKNYf8AhNv/APJtfX1FHt59l/4DH/IOVHyD/wAMI61/0Uaw/wDCbf8A+TaP+GEda/6KNYf+E2//AMm19fUUe3n2X/gMf8g5Ufmf8avhjrnwT8YS6bNfW/ifSrbTLfUby7s7F7aa3WaW4jDeWZZN6L9mJYgggPnGFNc1FMk8SSxOskbgMrqchgeQQe4r6s+O/wDyXq//AOxa0z/0q1Gvi34Zf8iPpv8A20/9GvXXWjGpSdRKzjyLTrzRb+TVum9/LX0a+FjQw2Hrp39pz38uWVvxTX3eenUUUUV5hwBRRRQBreCv+SheCP8AsZdI/wDS+Cv09r8wvBX/ACULwR/2Mukf+l8Ffp7XRL+BH1f5RJ+0wooornKCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5W+O/8AyXq//wCxa0z/ANKtRr4t+GX/ACI+m/8AbT/0a9faXx3/AOS9X/8A2LWmf+lWo18W/DL/AJEfTf8Atp/6NevVl/u9X1pf+kTPcxv/ACL8D/3F/wDS0dRRRRXlHhhRRRQBreCv+SheCP8AsZdI/wDS+Cv09r8wvBX/ACULwR/2Mukf+l8Ffp7XRL+BH1f5RJ+0wooornKCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5W+O/8AyXq//wCxa0z/ANKtRr4t+GX/ACI+m/8AbT/0a9faXx3/AOS9X/8A2LWmf+lWo18W/DL/AJEfTf8Atp/6NevVl/u9X1pf+kTPcxv/ACL8D/3F/wDS0dRRRRXlHhhRRRQBreCv+SheCP8AsZdI/wDS+Cv09r8wvBX/ACULwR/2Mukf+l8Ffp7XRL+BH1f5RJ+0wooornKCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5W+O/8AyXq//wCxa0z/ANKtRr4t+GX/ACI+m/8AbT/0a9faXx3/AOS9X/8A2LWmf+lWo18W/DL/AJEfTf8Atp/6NevVl/u9X1pf+kTPcxv/ACL8D/3F/wDS0dRRRRXlHhhRRRQBV1TTYdY0+4srhd0M6FG4BI9CMjqDyPcCptKubWx0+G3vvAPhTVLqMbHvRGlv52DwxjFuwViMZAOM5xgcCSiuqniZ04ci236rX5NM6KGIq4aTnSdm/JP8Gmif+09L/wCiY+Ff+/qf/IlH9p6X/wBEx8K/9/U/+RKgorT63Lt/5NP/AOSO7+1cZ/Mv/AIf/Ik/9p6X/wBEx8K/9/U/+RKP7T0v/omPhX/v6n/yJUFFH1uXb/yaf/yQf2rjP5l/4BD/AORJ/wC09L/6Jj4V/wC/qf8AyJR/ael/9Ex8K/8Af1P/AJEqCij63Lt/5NP/AOSD+1cZ/Mv/AACH/wAiT/2npf8A0THwr/39T/5Eo/tPS/8AomPhX/v6n/yJUFFH1uXb/wAmn/8AJB/auM/mX/gEP/kSf+09L/6Jj4V/7+p/8iUf2npf/RMfCv8A39T/AORKgoo+ty7f+TT/APkg/tXGfzL/AMAh/wDIk/8Aael/9Ex8K/8Af1P/AJEo/tPS/wDomPhX/v6n/wAiVBRR9bl2/wDJp/8AyQf2rjP5l/4BD/5En/tPS/8AomPhX/v6n/yJR/ael/8ARMfCv/f1P/kSoKKPrcu3/k0//kg/tXGfzL/wCH/yJP8A2npf/RMfCv8A39T/AORKP7T0v/omPhX/AL+p/wDIlQUUfW5dv/Jp/wDyQf2rjP5l/wCAQ/8AkTZ0fxw/h3zv7K8DaHpnnY8z7HfeVvxnG7bbDOMnr6muQ8J6K/h3w/Z6fLIsskIbcyjAyzFiB7DOM98dq1qKynXlKLhaybTe7u1dLdva7OXE4yvi+RV5XUb20Ste19kuyCiiiuY4wooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigD//Z"))
            ' The first four children sit at offsets of plus or minus one on both axes, for
            ' example (-1,-1) and then (1,-1). All four share the value -13680996, so together
            ' they surround the origin on its diagonals.
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "-1"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "-1"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            ' Each child is appended to the root before the variable is pointed at a new element.
            ' The root then keeps the finished child, and reusing xmlSITEM loses nothing.
            ' Reordering these steps would drop layers.
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "1"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "-1"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "-1"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "1"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "1"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "1"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            ' The colour switches to -422748 for the next nine children. Their offsets run (1,0),
            ' (0,1), (2,1), (1,2) and so on, so each pair moves one step further along both X and
            ' Y.
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "1"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "0"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "0"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "1"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "2"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "1"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            ' This continues the same pattern. Each pair has one member with X one larger than Y
            ' and one with Y one larger than X, so the second value forms a band between the two
            ' outer edges.
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "1"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "2"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "3"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "2"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "2"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "3"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "4"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "3"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "3"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "4"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "5"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "4"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-422748"))
            xmlSI.Add(xmlSITEM)
            ' The colour returns to -13680996. From here to the end, eleven children outline the
            ' band. (3,5) and (6,5) sit below its far end.
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "3"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "5"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "6"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "5"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            ' (0,3), (1,4) and (2,5) step one right and one down each time, tracing the edge on
            ' the side where Y exceeds X.
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "0"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "3"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "1"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "4"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "2"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "5"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            ' (2,-1), (3,0), (4,1), (5,2), (6,3) and (7,4) step the same way on the side where X
            ' exceeds Y. Every one of these lies three units from the matching band offset.
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "2"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "-1"))
            ' Every child sets Blur and Spread to "0" and Inset to "False". Only the offsets and
            ' the colour tell the layers apart, and every value is stored as text for the reader
            ' to parse.
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "3"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "0"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "4"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "1"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "5"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "2"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "6"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "3"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            ' This final child has the largest X offset, 7. Children keep the order in which they
            ' were added, so it appears last in the document.
            xmlSITEM = New XElement(xmlShadowitem)
            xmlSITEM.Add(New XAttribute(xmlInset, "False"))
            xmlSITEM.Add(New XAttribute(xmlPositionX, "7"))
            xmlSITEM.Add(New XAttribute(xmlPositionY, "4"))
            xmlSITEM.Add(New XAttribute(xmlBlur, "0"))
            xmlSITEM.Add(New XAttribute(xmlSpread, "0"))
            xmlSITEM.Add(New XAttribute(xmlShadowColor, "-13680996"))
            xmlSI.Add(xmlSITEM)
            ' The root is attached only after all 24 children are in place. The document gets
            ' exactly one root, and the caller sees it fully populated.
            XMLdoc.Add(xmlSI)
            ' The caller receives the only reference to this freshly built tree, so editing it
            ' affects no other read of the property.
            Return XMLdoc
        End Get
    End Property
End Class
