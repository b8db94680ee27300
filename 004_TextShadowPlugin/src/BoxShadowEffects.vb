' Builds named preset documents that describe layered box shadows. Each read-only property creates
' a new XDocument with a single Shadowitems root. The root holds display attributes (title, fore
' and back color, a mimetype and an inline image string) and one Shadowitem child per shadow
' layer, recording the inset flag, X/Y offset, blur, spread and color. Both properties follow the
' same order: build the XName values, create the document with a UTF-8 declaration, fill the root,
' append the layers in sequence, then attach the root and return the document. Nothing is cached
' between calls, so every read returns an independent tree that a caller can edit without changing
' later reads.
Imports System.ComponentModel.Composition
Imports SHNC
Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Preset of eight identical soft layers, one at each neighbouring one-pixel offset around the
    ''' box, producing an even halo. A fresh document is built on every Get, so repeated reads cost
    ''' a full rebuild each time.
    ''' </summary>
    Public ReadOnly Property Alotoflayers As XDocument
        Get
            ' Every element and attribute name below is derived from this one namespace object.
            ' Changing it moves the whole schema into the new namespace at once, and a reader must
            ' then look names up with the same namespace.
            Dim ns As XNamespace = XNamespace.Get("")
            Dim itemname As XName = ns.GetName("Shadowitems")
            Dim itemTitle As XName = ns.GetName("Title")
            Dim itemForeColor As XName = ns.GetName("ForeColor")
            Dim itemBackColor As XName = ns.GetName("BackColor")
            Dim itemExt As XName = ns.GetName("Mimetype")
            Dim itemImage As XName = ns.GetName("Image")
            ' Shadowitem is the per-layer child element; its attribute names are declared next.
            ' The variable itemOuter writes the attribute called "Inset", so readers must look it
            ' up by that name.
            Dim itemname2 As XName = ns.GetName("Shadowitem")
            Dim itemOuter As XName = ns.GetName("Inset")
            Dim itemPositionx As XName = ns.GetName("PositionX")
            Dim itemPositiony As XName = ns.GetName("PositionY")
            Dim itemBlur As XName = ns.GetName("Blur")
            Dim itemSpread As XName = ns.GetName("Spread")
            Dim itemShadowColor As XName = ns.GetName("ShadowColor")

            ' XDocument keeps this declaration and writes it when saved, but XDocument.ToString()
            ' leaves it out, so string output has no XML header.
            Dim blurDoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim childelement As XElement
            Dim boxItem As XElement
            ' Root element for the preset; all layers hang under it, and it is added to the
            ' document only after it is complete.
            childelement = New XElement(itemname)
            childelement.Add(New XAttribute(itemTitle, "Alotoflayers"))
            childelement.Add(New XAttribute(itemForeColor, "#FFFFFF"))
            childelement.Add(New XAttribute(itemBackColor, "#000000"))
            childelement.Add(New XAttribute(itemExt, "jpg"))
            ' The image is stored as plain attribute text next to the Mimetype value. Nothing here
            ' checks or converts it, so any consumer has to turn it back into image data itself.
            childelement.Add(New XAttribute(itemImage, _
                                            "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPWf2WPgon7Qnxu8O+CJrprG21CX9/cRruaOMEbmAyMkA9Miv1Xtv8Agjb8HI4EWbUtbmlA+aQTlcn1xnivgL/glz/yeN4U/wCuU38hX760AfBn/DnH4L/8/wBrn/gSf8aP+HOPwX/5/tc/8CT/AI1950UAfBn/AA5x+C//AD/a5/4En/Gj/hzj8F/+f7XP/Ak/41950UAfBn/DnH4L/wDP9rn/AIEn/Gj/AIc4/Bf/AJ/tc/8AAk/41950UAfBn/DnH4L/APP9rn/gSf8AGj/hzj8F/wDn+1z/AMCT/jX3nRQB8Gf8Ocfgv/z/AGuf+BJ/xo/4c4/Bf/n+1z/wJP8AjX3nRQB8Gf8ADnH4L/8AP9rn/gSf8aP+HOPwX/5/tc/8CT/jX3nRQB8Gf8Ocfgv/AM/2uf8AgSf8aP8Ahzj8F/8An+1z/wACT/jX3nRQB8Gf8Ocfgv8A8/2uf+BJ/wAaP+HOPwX/AOf7XP8AwJP+NfedFAH4k/8ABQT9gLw5+y94V07xJ4V1G7utPnmWCWK7OWRmJxg55HFfBtftT/wWQ/5N3sf+wnb/AM2r8VqACiiigAooooA+s/8Aglz/AMnjeFP+uU38hX761+BX/BLn/k8bwp/1ym/kK/fWgAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPgD/AILIf8m72P8A2E7f+bV+K1ftT/wWQ/5N3sf+wnb/AM2r8VqACiiigAooooA+s/8Aglz/AMnjeFP+uU38hX761+BX/BLn/k8bwp/1ym/kK/fWgAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPgD/AILIf8m72P8A2E7f+bV+K1ftT/wWQ/5N3sf+wnb/AM2r8VqACiiigAooooA+s/8Aglz/AMnjeFP+uU38hX761+Av/BL+4jt/2xfCJkcJvSVFz3YgYFfv1QAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHwB/wAFkP8Ak3ex/wCwnb/zavxWr9pP+CydzFH+z9p0LOolk1KAqmeSAWzX4t0AFFFFABRRRQBr+E/FmqeB9ftNa0W6ey1G1bfFMnVTX0la/wDBTP482dvHCviS1dUGA0lmpY/U5r5WooA+rv8Ah558e/8AoYbL/wAAV/xo/wCHnnx7/wChhsv/AABX/GvlGigD6u/4eefHv/oYbL/wBX/Gj/h558e/+hhsv/AFf8a+UaKAPq7/AIeefHv/AKGGy/8AAFf8aP8Ah558e/8AoYbL/wAAV/xr5RooA+rv+Hnnx7/6GGy/8AV/xo/4eefHv/oYbL/wBX/GvlGigD6u/wCHnnx7/wChhsv/AABX/Gj/AIeefHv/AKGGy/8AAFf8a+UaKAPq7/h558e/+hhsv/AFf8aP+Hnnx7/6GGy/8AV/xr5RooA+rv8Ah558e/8AoYbL/wAAV/xo/wCHnnx7/wChhsv/AABX/GvlGigD6u/4eefHv/oYbL/wBX/Gj/h558e/+hhsv/AFf8a+UaKAPU/jN+0z8Qfj40H/AAmWs/2hHCcxwomxFPrgV5ZRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAf//Z"))
            ' Layer 1 of 8: offset (0,-1), directly above. The eight layers differ only in
            ' PositionX/PositionY. Together they cover every combination of -1, 0 and 1 on both
            ' axes except (0,0), with blur 5 and spread 0 throughout.
            boxItem = New XElement(itemname2)
            ' Inset is written as "False", the text Boolean.ToString produces, so Boolean.Parse on
            ' the reading side accepts it.
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "0"))
            boxItem.Add(New XAttribute(itemPositiony, "-1"))
            boxItem.Add(New XAttribute(itemBlur, "5"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            ' The color is stored as the decimal text of a signed integer. All eight layers here
            ' share this exact value, so changing the halo color means editing every copy.
            boxItem.Add(New XAttribute(itemShadowColor, "-1118482"))
            ' Layers are appended in document order, and readers that enumerate Shadowitem
            ' elements see them in this same sequence.
            childelement.Add(boxItem)
            ' Layer 2: offset (0,1), directly below, the mirror of layer 1.
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "0"))
            boxItem.Add(New XAttribute(itemPositiony, "1"))
            boxItem.Add(New XAttribute(itemBlur, "5"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-1118482"))
            childelement.Add(boxItem)
            ' Layer 3: offset (-1,0), to the left.
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "-1"))
            boxItem.Add(New XAttribute(itemPositiony, "0"))
            boxItem.Add(New XAttribute(itemBlur, "5"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-1118482"))
            childelement.Add(boxItem)
            ' Layer 4: offset (1,0), to the right, completing the four orthogonal neighbours.
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "1"))
            boxItem.Add(New XAttribute(itemPositiony, "0"))
            boxItem.Add(New XAttribute(itemBlur, "5"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-1118482"))
            childelement.Add(boxItem)
            ' Layer 5: offset (-1,-1), the first of four diagonal neighbours.
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "-1"))
            boxItem.Add(New XAttribute(itemPositiony, "-1"))
            boxItem.Add(New XAttribute(itemBlur, "5"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-1118482"))
            childelement.Add(boxItem)
            ' Layer 6: offset (-1,1).
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "-1"))
            boxItem.Add(New XAttribute(itemPositiony, "1"))
            boxItem.Add(New XAttribute(itemBlur, "5"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-1118482"))
            childelement.Add(boxItem)
            ' Layer 7: offset (1,-1).
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "1"))
            boxItem.Add(New XAttribute(itemPositiony, "-1"))
            boxItem.Add(New XAttribute(itemBlur, "5"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-1118482"))
            childelement.Add(boxItem)
            ' Layer 8: offset (1,1), the last diagonal, so all eight surrounding positions are now
            ' filled.
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "1"))
            boxItem.Add(New XAttribute(itemPositiony, "1"))
            boxItem.Add(New XAttribute(itemBlur, "5"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-1118482"))
            childelement.Add(boxItem)
            ' The root is attached only once it holds all its layers. An XDocument accepts a
            ' single root element, so adding a second one here would throw
            ' InvalidOperationException.
            blurDoc.Add(childelement)
            Return blurDoc
        End Get
    End Property
    ''' <summary>
    ''' Preset of four layers with distinct colors, stepping away from the box toward the lower
    ''' right. The first three are hard-edged and the last is blurred and spread. Like the property
    ''' above, it rebuilds its whole document on every read.
    ''' </summary>
    Public ReadOnly Property BlueBoxDropBlue As XDocument
        Get
            ' The same name setup as the property above, repeated locally. A schema change has to
            ' be made in both property bodies to keep them consistent.
            Dim ns As XNamespace = XNamespace.Get("")
            Dim itemname As XName = ns.GetName("Shadowitems")
            Dim itemTitle As XName = ns.GetName("Title")
            Dim itemForeColor As XName = ns.GetName("ForeColor")
            Dim itemBackColor As XName = ns.GetName("BackColor")
            Dim itemExt As XName = ns.GetName("Mimetype")
            Dim itemImage As XName = ns.GetName("Image")
            Dim itemname2 As XName = ns.GetName("Shadowitem")
            Dim itemOuter As XName = ns.GetName("Inset")
            Dim itemPositionx As XName = ns.GetName("PositionX")
            Dim itemPositiony As XName = ns.GetName("PositionY")
            Dim itemBlur As XName = ns.GetName("Blur")
            Dim itemSpread As XName = ns.GetName("Spread")
            Dim itemShadowColor As XName = ns.GetName("ShadowColor")

            Dim blurDoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim childelement As XElement
            Dim boxItem As XElement
            childelement = New XElement(itemname)
            ' The Title value repeats the property name, matching the pattern of the other preset,
            ' so a preset can be identified from the document alone.
            childelement.Add(New XAttribute(itemTitle, "BlueBoxDropBlue"))
            childelement.Add(New XAttribute(itemForeColor, "#FFFFFF"))
            ' This preset's BackColor differs from the other preset, while the ForeColor stays the
            ' same.
            childelement.Add(New XAttribute(itemBackColor, "#FDF5E6"))
            childelement.Add(New XAttribute(itemExt, "jpg"))
            childelement.Add(New XAttribute(itemImage, _
                                            "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9O6KKK8c7QooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigDxT9pDXdfs7zwHoeg61NoEviDWU06W9t1DPGrFQGAJwcE9O/t1pv/DOPxE/6Ljq//grT/wCO1D+0V/yPvwY/7Gq3/wDQkr6Lr9Cp42pl+V4R4eMU5qbd4Qk3abW8ot7HDNc05XPnr/hnH4if9Fx1f/wVp/8AHaP+GcfiJ/0XHV//AAVp/wDHa+haK5v7exv9z/wVS/8AkCeRef3s+ev+GcfiJ/0XHV//AAVp/wDHaP8AhnH4if8ARcdX/wDBWn/x2voWij+3sb/c/wDBVL/5AORef3s+ev8AhnH4if8ARcdX/wDBWn/x2j/hnH4if9Fx1f8A8Faf/Ha+haKP7exv9z/wVS/+QDkXn97Pnr/hnH4if9Fx1f8A8Faf/HaP+GcfiJ/0XHV//BWn/wAdr6Foo/t7G/3P/BVL/wCQDkXn97Pnr/hnH4if9Fx1f/wVp/8AHaP+GcfiJ/0XHV//AAVp/wDHa+haKP7exv8Ac/8ABVL/AOQDkXn97Pnr/hnH4if9Fx1f/wAFaf8Ax2j/AIZx+In/AEXHV/8AwVp/8dr6Foo/t7G/3P8AwVS/+QDkXn97Pnr/AIZx+In/AEXHV/8AwVp/8do/4Zx+In/RcdX/APBWn/x2voWij+3sb/c/8FUv/kA5F5/ez56/4Zx+In/RcdX/APBWn/x2j/hnH4if9Fx1f/wVp/8AHa+haKP7exv9z/wVS/8AkA5F5/ez8sv2y/ir8av2V/iBYaLZ/EGfxDpV7p8V6l5PbCB45HkmQxFRK27/AFJbdgD5sY4yfWP+Ccn7QHjX43N4pHi3VDqP2PHk5BG37nqT6mvI/wDgr3/yUTwz/wBgu2/9G3tav/BIv7/jX/gP/slfv2aYHA4rw4eZzw8FXtH3lCMX8SV9EvwPBwWIq1MbODeik19x+klFFFfyQfXBRRRQB4Z+0V/yPvwY/wCxqt//AEJK+i6+dP2iv+R9+DH/AGNVv/6ElfRdfaYn/kV4H0n/AOls4pfHL+ugUUUV4YBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB+V3/AAV7/wCSieGf+wXbf+jb2tX/AIJF/f8AGv8AwH/2Ssr/AIK9/wDJRPDP/YLtv/Rt7Wr/AMEi/v8AjX/gP/slf1Xi/wDk1T9I/wDpaPlcv/3+p/jl+R+klFFFfx4fbhRRRQB4Z+0V/wAj78GP+xqt/wD0JK+i6+dP2iv+R9+DH/Y1W/8A6ElfRdfaYn/kV4H0n/6Wzil8cv66BRRRXhgFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH5Xf8Fe/+SieGf8AsF23/o29rV/4JF/f8a/8B/8AZKyv+Cvf/JRPDP8A2C7b/wBG3tav/BIv7/jX/gP/ALJX9V4v/k1T9I/+lo+Vy/8A3+p/jl+R+klFFFfx4fbhRRRQB4Z+0V/yPvwY/wCxqt//AEJK+i6+cP2kLiK28dfBd5pEiQ+LLVAzsACzSRqo57kkADuSK+j6+0xP/IrwL8p/+ls4pfxJf10CiiivDAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPyu/4K9/8lE8M/wDYLtv/AEbe1q/8Ei/v+Nf+A/8AslZX/BXv/konhn/sF23/AKNva1f+CRf3/Gv/AAH/ANkr+q8X/wAmqfpH/wBLR8rl/wDv9T/HL8j9JKKKK/jw+3CiiigD4j/4Ktf8kR0n/r+/9mSvy7tfiJ4isrWG3g1Hy4YUWNF8iM4UDAGSvoK/oC8XeBdB8eWKWWv6ZDqlqjblinBIB9f0rkP+Gafhj/0Jum/98H/Gv6H4L8S8t4byaOV4zCSquMpSunG2vqfPY/KY4+pz1EmvNXPww/4Wb4n/AOgp/wCS8X/xNH/CzfE//QU/8l4v/ia/c/8A4Zp+GP8A0Jum/wDfB/xo/wCGafhj/wBCbpv/AHwf8a+3/wCIzZD/ANC2X3xPM/1aofyQ/wDAV/kfhh/ws3xP/wBBT/yXi/8AiaP+Fm+J/wDoKf8AkvF/8TX7n/8ADNPwx/6E3Tf++D/jR/wzT8Mf+hN03/vg/wCNH/EZsh/6FsvviH+rVD+SH/gK/wAj8MP+Fm+J/wDoKf8AkvF/8TR/ws3xP/0FP/JeL/4mv3P/AOGafhj/ANCbpv8A3wf8aP8Ahmn4Y/8AQm6b/wB8H/Gj/iM2Q/8AQtl98Q/1aofyQ/8AAV/kfhh/ws3xP/0FP/JeL/4mj/hZvif/AKCn/kvF/wDE1+5//DNPwx/6E3Tf++D/AI0f8M0/DH/oTdN/74P+NH/EZsh/6FsvviH+rVD+SH/gK/yPww/4Wb4n/wCgp/5Lxf8AxNH/AAs3xP8A9BT/AMl4v/ia/c//AIZp+GP/AEJum/8AfB/xo/4Zp+GP/Qm6b/3wf8aP+IzZD/0LZffEP9WqH8kP/AV/kfhh/wALN8T/APQU/wDJeL/4mj/hZvif/oKf+S8X/wATX7n/APDNPwx/6E3Tf++D/jR/wzT8Mf8AoTdN/wC+D/jR/wARmyH/AKFsvviH+rVD+SH/AICv8j8MP+Fm+J/+gp/5Lxf/ABNH/CzfE/8A0FP/ACXi/wDia/c//hmn4Y/9Cbpv/fB/xo/4Zp+GP/Qm6b/3wf8AGj/iM2Q/9C2X3xD/AFaofyQ/8BX+R+GH/CzfE/8A0FP/ACXi/wDiaP8AhZvif/oKf+S8X/xNfuf/AMM0/DH/AKE3Tf8Avg/40f8ADNPwx/6E3Tf++D/jR/xGbIf+hbL74h/q1Q/kh/4Cv8j8IdZ8Yax4gtUt9QvPtEKOJAvlIvzAEZyoHYmv0H/4JF/f8a/8B/8AZK+1/wDhmn4Y/wDQm6b/AN8H/Gum8G/DPwx8P/P/AOEd0a20rz/9Z9nBG7p159hXy3FfiplufZJWynC4SVNztreNlZp7L0PTwWUrBzUoWSXRKx09FFFfzUfQhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH//Z"))
            ' Layer 1 of 4: offset (-1,-1), up and left, with blur 0 and spread 0, giving a crisp
            ' one-pixel edge on the opposite side from the later layers.
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "-1"))
            boxItem.Add(New XAttribute(itemPositiony, "-1"))
            boxItem.Add(New XAttribute(itemBlur, "0"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-9806081"))
            childelement.Add(boxItem)
            ' Layer 2: offset (2,2), again with no blur. Each following layer moves further down
            ' and right, so the offsets run (-1,-1), (2,2), (3,4), (3,3).
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "2"))
            boxItem.Add(New XAttribute(itemPositiony, "2"))
            boxItem.Add(New XAttribute(itemBlur, "0"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-16749833"))
            childelement.Add(boxItem)
            ' Layer 3: offset (3,4) is the only layer with unequal X and Y, pushing it one pixel
            ' further down than it is across.
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "3"))
            boxItem.Add(New XAttribute(itemPositiony, "4"))
            boxItem.Add(New XAttribute(itemBlur, "0"))
            boxItem.Add(New XAttribute(itemSpread, "0"))
            boxItem.Add(New XAttribute(itemShadowColor, "-16776977"))
            childelement.Add(boxItem)
            ' Layer 4: offset (3,3) is the only layer here with non-zero blur (4) and spread (6).
            ' It grows a soft band beyond the hard layers rather than adding another sharp edge.
            boxItem = New XElement(itemname2)
            boxItem.Add(New XAttribute(itemOuter, "False"))
            boxItem.Add(New XAttribute(itemPositionx, "3"))
            boxItem.Add(New XAttribute(itemPositiony, "3"))
            boxItem.Add(New XAttribute(itemBlur, "4"))
            boxItem.Add(New XAttribute(itemSpread, "6"))
            ' Each of the four layers carries its own ShadowColor value, unlike the single shared
            ' value in the other preset, so colors can be tuned per layer.
            boxItem.Add(New XAttribute(itemShadowColor, "-16776961"))
            childelement.Add(boxItem)
            ' As in the first preset, the completed root becomes the document's only element, and
            ' every call returns a newly built document.
            blurDoc.Add(childelement)
            Return blurDoc
        End Get
    End Property
End Class
