' Builds two preset shadow descriptions as XML documents, one per read-only property of the
' partial BoxShadowEffects class. Each getter creates a new XDocument on every call and fills a
' single Shadowitems root with display attributes and an embedded image string. It then appends
' one Shadowitem child per shadow layer, in a fixed order, and returns the document. Both getters
' use the same element and attribute vocabulary, so one reader can handle either document. No
' state is kept between calls, so the properties can be read in any order and as often as needed.
Imports System.ComponentModel.Composition
Imports SHNC.Graphics.Imaging
Imports SHNC.Text
Imports SHNC.Windows.Forms

Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Returns a new document on each read, so a caller may edit or save the result without
    ''' affecting later reads. The root holds three Shadowitem children whose PositionX and
    ''' PositionY are all 0 and whose Spread grows 2, 5, 9 from first to last.
    ''' </summary>
    Public ReadOnly Property ShadowGreenBox As System.Xml.Linq.XDocument
        Get
            ' Every XName below comes from this one namespace object, so changing it here moves
            ' all elements and attributes of this document together. ShadowLayers builds its own
            ' copy and would need the same change.
            Dim ns As System.Xml.Linq.XNamespace = ""

            ' LINQ to XML atomizes names, so looking each one up once here and reusing it for
            ' every layer adds no per-attribute cost.
            Dim Shadowitems As System.Xml.Linq.XName
            Shadowitems = ns.GetName("Shadowitems")
            Dim Title As System.Xml.Linq.XName
            Title = ns.GetName("Title")
            Dim ForeColor As System.Xml.Linq.XName
            ForeColor = ns.GetName("ForeColor")
            Dim BackColor As System.Xml.Linq.XName
            BackColor = ns.GetName("BackColor")
            Dim Mimetype As System.Xml.Linq.XName
            Mimetype = ns.GetName("Mimetype")
            Dim Image As System.Xml.Linq.XName
            Image = ns.GetName("Image")
            Dim Shadowitem As System.Xml.Linq.XName
            Shadowitem = ns.GetName("Shadowitem")
            Dim Inset As System.Xml.Linq.XName
            Inset = ns.GetName("Inset")
            Dim PositionX As System.Xml.Linq.XName
            PositionX = ns.GetName("PositionX")
            Dim PositionY As System.Xml.Linq.XName
            PositionY = ns.GetName("PositionY")
            ' BlurXName is the only local whose name differs from the XML name it produces; the
            ' attribute actually written is Blur.
            Dim BlurXName As System.Xml.Linq.XName
            BlurXName = ns.GetName("Blur")
            Dim Spread As System.Xml.Linq.XName
            Spread = ns.GetName("Spread")
            Dim ShadowColor As System.Xml.Linq.XName
            ShadowColor = ns.GetName("ShadowColor")

            ' The declaration gives version 1.0 and utf-8 and passes no standalone value, so none
            ' is written. XDocument.Save emits this declaration, while calling ToString on the
            ' document leaves it out.
            Dim doc As New System.Xml.Linq.XDocument( _
        New System.Xml.Linq.XDeclaration("1.0", "utf-8", vbNullString) _
        )


            ' The With block only shortens the final .Add on doc; the Return inside it leaves the
            ' getter as soon as the root is attached.
            With doc
                ' The root is built while detached and attached to doc only at the end. An
                ' XDocument accepts just one root element, so adding a second element directly to
                ' doc would throw.
                Dim xShadowitems As New System.Xml.Linq.XElement(Shadowitems)
                ' The Title string equals the property name, which lets a consumer tell the two
                ' documents apart after loading.
                xShadowitems.Add(New System.Xml.Linq.XAttribute(Title, "ShadowGreenBox"))
                ' ForeColor and BackColor are stored as plain text. Nothing here checks their
                ' format, so the reader must parse them itself.
                xShadowitems.Add(New System.Xml.Linq.XAttribute(ForeColor, "#FFFFFF"))
                xShadowitems.Add(New System.Xml.Linq.XAttribute(BackColor, "#BC8F8F"))
                ' Mimetype labels the format of the Image text that follows. If the image string
                ' is replaced, the two attributes must be kept in step.
                xShadowitems.Add(New System.Xml.Linq.XAttribute(Mimetype, "jpg"))
                xShadowitems.Add(New System.Xml.Linq.XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD0uiisfxfrknhvwzqGpxRLNJbRbxG5IB5HWvIlJRTbPvJSUU2zYorxbTvjJ4v1i2FxYeDpb23JKiW3hmkTI6jIGKtf8LQ8d/8AQh3n/gJP/wDE1xfXqPd/czh+vUO/4Hr9FeQf8LQ8d/8AQh3n/gJP/wDE0f8AC0PHf/Qh3n/gJP8A/E0fXaPd/cw+vUO/4Hr9FeQf8LQ8d/8AQh3n/gJP/wDE0f8AC0PHf/Qh3n/gJP8A/E0fXaPd/cw+vUO/4Hr9FeQf8LQ8d/8AQh3n/gJP/wDE0f8AC0PHf/Qh3n/gJP8A/E0fXaPd/cw+vUO/4Hr9FeQf8LQ8d/8AQh3n/gJP/wDE0f8AC0PHf/Qh3n/gJP8A/E0fXaPd/cw+vUO/4Hr9FeQf8LQ8d/8AQh3n/gJP/wDE0f8AC0PHf/Qh3n/gJP8A/E0fXaPd/cw+vUO/4Hr9FeQf8LQ8d/8AQh3n/gJP/wDE0f8AC0PHf/Qh3n/gJP8A/E0fXaPd/cw+vUO/4Hr9FeQf8LQ8d/8AQh3n/gJP/wDE0f8AC0PHf/Qh3n/gJP8A/E0fXaPd/cw+vUO/4Hr9FePSfFTxzDGzv4FukRRuZmtZwAB1JO2uq+FvxAuPH9hfXFxaxWrW8qoBExIORnvWlPFUqkuSL19DSniqVWXLF6nb0UUV1nWFcr8U/wDknuu/9e5/mK6quV+Kf/JPdd/69z/MVjW/hy9GZVv4cvRn0P8AsDyPH+zlp4jIVn1W4QMRnGXAzivpf+zLv/n9j/78f/ZV8z/sE/8AJuulf9hmb/0atfVlGBpxqU1zX0S6tfkfFMy/7Mu/+f2P/vx/9lR/Zl3/AM/sf/fj/wCyrUor0fq1Pz+9/wCZN2Zf9mXf/P7H/wB+P/sqP7Mu/wDn9j/78f8A2ValFH1an5/e/wDMLsy/7Mu/+f2P/vx/9lR/Zl3/AM/sf/fj/wCyrUoo+rU/P73/AJhdmX/Zl3/z+x/9+P8A7Kj+zLv/AJ/Y/wDvx/8AZVqUUfVqfn97/wAwuzL/ALMu/wDn9j/78f8A2VH9mXf/AD+x/wDfj/7KtSij6tT8/vf+YXZl/wBmXf8Az+x/9+P/ALKj+zLv/n9j/wC/H/2ValFH1an5/e/8wuzL/sy7/wCf2P8A78f/AGVH9mXf/P7H/wB+P/sq1KKPq1Pz+9/5hdmX/Zl3/wA/sf8A34/+yo/sy7/5/Y/+/H/2ValFH1an5/e/8wuzg/Hkk9v4d8Q2ksiyqdIuJNypt/5ZuMdT6V+aP7N3/IF1n/r4T/0Gv0u+JP8AyD9f/wCwJP8A+gyV+aP7N3/IF1n/AK+E/wDQa8B/70o9nL9D08B/Hj/XQ9iooor1D6kK5X4p/wDJPdd/69z/ADFdVXK/FP8A5J7rv/Xuf5isa38OXozKt/Dl6M+hv2Cf+TddK/7DM3/o1a+rK+U/2Cf+TddK/wCwzN/6NWvqytMu/hr0R8TIKKKK9ckKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOD+JP/IP1/8A7Ak//oMlfmj+zd/yBdZ/6+E/9Br9LviT/wAg/X/+wJP/AOgyV+aP7N3/ACBdZ/6+E/8AQa+Wf+9/OX6HqYD+PH+uh7FRRRXqH1IVyvxT/wCSe67/ANe5/mK6quV+Kf8AyT3Xf+vc/wAxWNb+HL0ZlW/hy9GfQ37BP/Juulf9hmb/ANGrX1ZXyn+wT/ybrpX/AGGZv/Rq19WVpl38NeiPiZBRRRXrkhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQBwfxJ/5B+v/wDYEn/9Bkr80f2bv+QLrP8A18J/6DX6XfEn/kH6/wD9gSf/ANBkr80f2bv+QLrP/Xwn/oNfLP8A3v5y/Q9TAfx4/wBdD2KiiivUPqQrlfin/wAk913/AK9z/MV1Vcr8U/8Aknuu/wDXuf5isa38OXozKt/Dl6M+hv2Cf+TddK/7DM3/AKNWvqyvlP8AYJ/5N10r/sMzf+jVr6srTLv4a9EfEyCiiivXJCiiigAooooAKKKKACiiigAooooAKKKKACiiigDg/iT/AMg/X/8AsCT/APoMlfmj+zd/yBdZ/wCvhP8A0Gv0u+JP/IP1/wD7Ak//AKDJX5o/s3f8gXWf+vhP/Qa+Wf8Avfzl+h6mA/jx/roexUUUV6h9SFcr8U/+Se67/wBe5/mK6qmTQx3EbRyoskbDBVxkH6ionHmi49yZx5ouPc5X9nf9sjQPg38K4fCWqeG9Q1SVLqa4M1vMioQ5BAweeK9D/wCHhngj/oR9Y/8AAmKua/sHTP8AoHWn/fhf8KP7B0z/AKB1p/34X/CvL+pTaSck7f3UeH/Zj/n/AAOl/wCHhngj/oR9Y/8AAmKj/h4Z4I/6EfWP/AmKua/sHTP+gdaf9+F/wo/sHTP+gdaf9+F/wqfqMu8f/AUP+zJfznS/8PDPBH/Qj6x/4ExUf8PDPBH/AEI+sf8AgTFXNf2Dpn/QOtP+/C/4Uf2Dpn/QOtP+/C/4UfUZd4/+AoP7Ml/OdL/w8M8Ef9CPrH/gTFR/w8M8Ef8AQj6x/wCBMVc1/YOmf9A60/78L/hR/YOmf9A60/78L/hR9Rl3j/4Cg/syX850v/DwzwR/0I+sf+BMVH/DwzwR/wBCPrH/AIExVzX9g6Z/0DrT/vwv+FH9g6Z/0DrT/vwv+FH1GXeP/gKD+zJfznS/8PDPBH/Qj6x/4ExUf8PDPBH/AEI+sf8AgTFXNf2Dpn/QOtP+/C/4Uf2Dpn/QOtP+/C/4UfUZd4/+AoP7Ml/OdL/w8M8Ef9CPrH/gTFR/w8M8Ef8AQj6x/wCBMVc1/YOmf9A60/78L/hR/YOmf9A60/78L/hR9Rl3j/4Cg/syX850v/DwzwR/0I+sf+BMVH/DwzwR/wBCPrH/AIExVzX9g6Z/0DrT/vwv+FH9g6Z/0DrT/vwv+FH1GXeP/gKD+zJfznS/8PDPBH/Qj6x/4ExUf8PDPBH/AEI+sf8AgTFXNf2Dpn/QOtP+/C/4Uf2Dpn/QOtP+/C/4UfUZd4/+AoP7Ml/Oburf8FB/CF3oeqWVr4M1aCW8tZbcSNcRkLvQrk/nXh/7N3/IF1n/AK+E/wDQa9T/ALB0z/oHWn/fhf8ACrFrY29irLb28VurHJESBQfyrelhZU5xk2rK+iVtzow+BdGopuVyeiiivSPVCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP//Z"))
                ' One variable is reused for every layer. Each New creates a separate element, and
                ' once that element is added to the root, reassigning the variable neither changes
                ' nor removes it.
                Dim xShadowitem As System.Xml.Linq.XElement
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                ' All values are written as strings, so Inset must be read back with a Boolean
                ' parse and the numeric attributes with an integer parse. LINQ to XML keeps
                ' attributes in the order they are added, and adding the same name twice to one
                ' element throws.
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "3"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "2"))
                ' ShadowColor is a signed integer string rather than the # form used by ForeColor
                ' and BackColor on the root, so the two kinds of colour need different parsing.
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-2103655"))
                ' Children keep the order of these Add calls, so this layer comes first in
                ' document order.
                xShadowitems.Add(xShadowitem)
                ' Second layer: still at 0,0, with Blur dropping from 3 to 1 and Spread rising
                ' from 2 to 5.
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "1"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "5"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-394517"))
                xShadowitems.Add(xShadowitem)
                ' Third layer: it has the largest Spread, 9 against 5 and 2 before it, and the
                ' same Blur of 1 as the second layer.
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "1"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "9"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-11775468"))
                xShadowitems.Add(xShadowitem)
                ' Attaching the root last means no one ever sees the document half built. The
                ' earlier Adds all worked on the detached root, so their order relative to this
                ' line only affects when the root appears in doc.
                .Add(xShadowitems)
                ' The caller receives this document; the next read of the property builds a fresh
                ' one.
                Return doc
            End With

        End Get
    End Property

    ''' <summary>
    ''' Like ShadowGreenBox, this builds a fresh document on every read, but with eleven Shadowitem
    ''' layers. In each layer PositionX equals PositionY, and the offset steps from 0 down to -8, so
    ''' every layer shifts by the same amount on both axes.
    ''' </summary>
    Public ReadOnly Property ShadowLayers As System.Xml.Linq.XDocument
        Get
            ' These names are rebuilt here rather than shared with ShadowGreenBox. Renaming any
            ' XML name means changing both getters, or a single reader will miss one preset.
            Dim ns As System.Xml.Linq.XNamespace = ""

            Dim Shadowitems As System.Xml.Linq.XName
            Shadowitems = ns.GetName("Shadowitems")
            Dim Title As System.Xml.Linq.XName
            Title = ns.GetName("Title")
            Dim ForeColor As System.Xml.Linq.XName
            ForeColor = ns.GetName("ForeColor")
            Dim BackColor As System.Xml.Linq.XName
            BackColor = ns.GetName("BackColor")
            Dim Mimetype As System.Xml.Linq.XName
            Mimetype = ns.GetName("Mimetype")
            Dim Image As System.Xml.Linq.XName
            Image = ns.GetName("Image")
            Dim Shadowitem As System.Xml.Linq.XName
            Shadowitem = ns.GetName("Shadowitem")
            Dim Inset As System.Xml.Linq.XName
            Inset = ns.GetName("Inset")
            Dim PositionX As System.Xml.Linq.XName
            PositionX = ns.GetName("PositionX")
            Dim PositionY As System.Xml.Linq.XName
            PositionY = ns.GetName("PositionY")
            Dim BlurXName As System.Xml.Linq.XName
            BlurXName = ns.GetName("Blur")
            Dim Spread As System.Xml.Linq.XName
            Spread = ns.GetName("Spread")
            Dim ShadowColor As System.Xml.Linq.XName
            ShadowColor = ns.GetName("ShadowColor")

            Dim doc As New System.Xml.Linq.XDocument( _
        New System.Xml.Linq.XDeclaration("1.0", "utf-8", vbNullString) _
        )


            With doc
                Dim xShadowitems As New System.Xml.Linq.XElement(Shadowitems)
                ' The Title is ShadowLayers, matching the property name. ForeColor is the same as
                ' in ShadowGreenBox, while BackColor differs.
                xShadowitems.Add(New System.Xml.Linq.XAttribute(Title, "ShadowLayers"))
                xShadowitems.Add(New System.Xml.Linq.XAttribute(ForeColor, "#FFFFFF"))
                xShadowitems.Add(New System.Xml.Linq.XAttribute(BackColor, "#DCDCDC"))
                xShadowitems.Add(New System.Xml.Linq.XAttribute(Mimetype, "jpg"))
                ' Image carries its own embedded string, labelled jpg by Mimetype, separate from
                ' the one in ShadowGreenBox.
                xShadowitems.Add(New System.Xml.Linq.XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD7V8ba8/h7R5LtASVDHj2Ga8Rh/aA1m6j8y30fUriEkhZIonZTg4OCF9Qa9Y+Lf/IqXH/XN/5V5l+zz4ft/FUOh6XdvLHbzvdbmhIDja0rDBII6gdq4q05RlZMpEH/AAvjX/8AoA6t/wCA8n/xNH/C+Nf/AOgDq3/gPJ/8TX0b/wAM/eHv+fzU/wDv7H/8bo/4Z+8Pf8/mp/8Af2P/AON1z+0l3KsfOX/C+Nf/AOgDq3/gPJ/8TR/wvjX/APoA6t/4Dyf/ABNfRv8Awz94e/5/NT/7+x//ABuj/hn7w9/z+an/AN/Y/wD43R7SXcLHzl/wvjX/APoA6t/4Dyf/ABNH/C+Nf/6AOrf+A8n/AMTX0b/wz94e/wCfzU/+/sf/AMbo/wCGfvD3/P5qf/f2P/43R7SXcLHzl/wvjX/+gDq3/gPJ/wDE0f8AC+Nf/wCgDq3/AIDyf/E19G/8M/eHv+fzU/8Av7H/APG6P+GfvD3/AD+an/39j/8AjdHtJdwsfOX/AAvjX/8AoA6t/wCA8n/xNH/C+Nf/AOgDq3/gPJ/8TX0b/wAM/eHv+fzU/wDv7H/8bo/4Z+8Pf8/mp/8Af2P/AON0e0l3Cx85f8L41/8A6AOrf+A8n/xNH/C+Nf8A+gDq3/gPJ/8AE19G/wDDP3h7/n81P/v7H/8AG6P+GfvD3/P5qf8A39j/APjdHtJdwsfOX/C+Nf8A+gDq3/gPJ/8AE0f8L41//oA6t/4Dyf8AxNfRv/DP3h7/AJ/NT/7+x/8Axuj/AIZ+8Pf8/mp/9/Y//jdHtJdwsfOX/C+Nf/6AOrf+A8n/AMTR/wAL41//AKAOrf8AgPJ/8TX0b/wz94e/5/NT/wC/sf8A8bo/4Z+8Pf8AP5qf/f2P/wCN0e0l3Cx85f8AC+Nf/wCgDq3/AIDyf/E0f8L41/8A6AOrf+A8n/xNfRv/AAz94e/5/NT/AO/sf/xuj/hn7w9/z+an/wB/Y/8A43R7SXcLHmHwr+JF54xvJba9sLqykRSw+1Rsu4e2QPWvTKvaX8EtF0e+jura/wBTWROxljIYdwR5fSqNdtGfMrMhhRRRXQI4n4t/8ipcf9c3/lXDfsq/8hbw1/v3n/tau5+Lf/IqXH/XN/5Vw37Kv/IW8Nf795/7Wrz8R8Ra2PfPjV4g1vQ9K8OW+g6iuk3ura7a6W141uk/lJLvBYI3BwQD+HUVD/wrf4l/9FZX/wAJq3/+LqL46dfh5/2OOm/zevXK4KOHhiKs/aN6W2k137NGUtZM8o/4Vv8AEv8A6Kyv/hNW/wD8XR/wrf4l/wDRWV/8Jq3/APi69Xort/s+h/e/8Dn/APJBy+f4s8o/4Vv8S/8AorK/+E1b/wDxdH/Ct/iX/wBFZX/wmrf/AOLr1eij+z6H97/wOf8A8kHL5/izyj/hW/xL/wCisr/4TVv/APF0f8K3+Jf/AEVlf/Cat/8A4uvV6KP7Pof3v/A5/wDyQcvn+LPKP+Fb/Ev/AKKyv/hNW/8A8XR/wrf4l/8ARWV/8Jq3/wDi69Xoo/s+h/e/8Dn/APJBy+f4s8o/4Vv8S/8AorK/+E1b/wDxdH/Ct/iX/wBFZX/wmrf/AOLr1eij+z6H97/wOf8A8kHL5/izyj/hW/xL/wCisr/4TVv/APF0f8K3+Jf/AEVlf/Cat/8A4uvV6KP7Pof3v/A5/wDyQcvn+LPKP+Fb/Ev/AKKyv/hNW/8A8XR/wrf4l/8ARWV/8Jq3/wDi69Xoo/s+h/e/8Dn/APJBy+f4s8o/4Vv8S/8AorK/+E1b/wDxdH/Ct/iX/wBFZX/wmrf/AOLr1eij+z6H97/wOf8A8kHL5/izD0LT9R0vR7W21bUk1jUEUiW9S2FuJeTg+WGIU4wODyRnjpXnterXH3h9K8prooxUJSjHZWNHsgooorqJOJ+Lf/IqXH/XN/5Vw37Kv/IW8Nf795/7Wrufi3/yKlx/1zf+VcN+yr/yFvDX+/ef+1q8/EfEWtj3H46dfh5/2OOm/wA3r1yvI/jp1+Hn/Y46b/N69crDB/xqv/bv6mf2mFFFFeuMKKKKACiiigAooooAKKKKACiiigAooooAKKKKAK9x94fSvKa9WuPvD6V5TWEPjl8insgooorck4n4t/8AIqXH/XN/5Vw37Kv/ACFvDX+/ef8Atau5+Lf/ACKlx/1zf+VcN+yr/wAhbw1/v3n/ALWrz8R8Ra2Pcfjp1+Hn/Y46b/N69cryP46dfh5/2OOm/wA3r1ysMH/Gq/8Abv6mf2mFFFFeuMKKKKACiiigAooooAKKKKACiiigAooooAKKKKAK9x94fSvKa9WuPvD6V5TWEPjl8insgooorck4n4t/8ipcf9c3/lXDfsq/8hbw1/v3n/tau6+LKlvCtxgE/u36D2rhf2Vf+Qt4a/37z/2tXn4j4i0e4/HTr8PP+xx03+b165XmHxi0W+1geCGsbSa7+x+KdPup/JQsY4lZgzkD+Ebhk9hz0r0+scGn7Wo/T9TN/Ewooor1hhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQBXuPvD6V5TXq1x94fSvKawh8cvkU9kFFFFbkle+sIdSgaGdN8bDBFUPCfg/SPCfiDT9Rs45LdLZpC0SHcG3oy9CeOWz+da9FRKKluB2X/CZWX/ADyuP++V/wAaX/hNLP8A553H/fK/41xlFZewgVdnZ/8ACaWf/PO4/wC+V/xo/wCE0s/+edx/3yv+NcZRT9jALnZ/8JpZ/wDPO4/75X/Gj/hNLP8A553H/fK/41xlFHsYBc7P/hNLP/nncf8AfK/40f8ACaWf/PO4/wC+V/xrjKKPYwC52f8Awmln/wA87j/vlf8AGj/hNLP/AJ53H/fK/wCNcZRR7GAXOz/4TSz/AOedx/3yv+NH/CaWf/PO4/75X/GuMoo9jALnZ/8ACaWf/PO4/wC+V/xo/wCE0s/+edx/3yv+NcZRR7GAXOz/AOE0s/8Anncf98r/AI0f8JpZ/wDPO4/75X/GuMoo9jALnZ/8JpZ/887j/vlf8aP+E0s/+edx/wB8r/jXGUUexgFzs/8AhM7L/nlcf98r/jXGUUVcKahsK4UUUVoIKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA/9k="))
                Dim xShadowitem As System.Xml.Linq.XElement
                ' First layer: no offset and no Spread, only a Blur of 2. Every later layer sits
                ' at a negative offset.
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "2"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-1"))
                xShadowitems.Add(xShadowitem)
                ' From here on, each layer's offset is negative on both axes. This one is at -1,-1
                ' with Blur and Spread 0 and shares its ShadowColor with the next layer.
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-1"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-1"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-9529317"))
                xShadowitems.Add(xShadowitem)
                ' Three layers in a row sit at -2,-2: Blur 1 with Spread 0, then Blur 2 with
                ' Spread 0, then Blur 0 with Spread 7. Sharing an offset does not make them
                ' duplicates, because their other attributes differ.
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-2"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-2"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "1"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-9529317"))
                xShadowitems.Add(xShadowitem)
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-2"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-2"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "2"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-14144990"))
                xShadowitems.Add(xShadowitem)
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-2"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-2"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "7"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-197400"))
                xShadowitems.Add(xShadowitem)
                ' The layers at -3, -4, -5 and -6 are identical except for the offset, which steps
                ' by 1 each time: Blur 0, Spread 7 and the same ShadowColor. Changing the colour
                ' for this run means editing all four.
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-3"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-3"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "7"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-5263459"))
                xShadowitems.Add(xShadowitem)
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-4"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-4"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "7"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-5263459"))
                xShadowitems.Add(xShadowitem)
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-5"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-5"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "7"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-5263459"))
                xShadowitems.Add(xShadowitem)
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-6"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-6"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "0"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "7"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-5263459"))
                xShadowitems.Add(xShadowitem)
                ' The last two layers break that run: at -7, Blur is 4 and Spread 8, and at -8,
                ' Blur is 6 and Spread 9.
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-7"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-7"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "4"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "8"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-9408420"))
                xShadowitems.Add(xShadowitem)
                xShadowitem = New System.Xml.Linq.XElement(Shadowitem)
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Inset, "False"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionX, "-8"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(PositionY, "-8"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(BlurXName, "6"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(Spread, "9"))
                xShadowitem.Add(New System.Xml.Linq.XAttribute(ShadowColor, "-6776703"))
                xShadowitems.Add(xShadowitem)
                ' As in ShadowGreenBox, the root is attached only after all eleven layers have
                ' been appended.
                .Add(xShadowitems)
                ' A caller that reads this property repeatedly gets separate but equal documents,
                ' each with the eleven-layer list built anew.
                Return doc
            End With

        End Get
    End Property

End Class
