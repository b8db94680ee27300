' Builds, on every read, a fresh XML document describing one named shadow preset: a single
' Shadowitems root carrying display attributes (title, fore and back colours, an image string with
' its type) and eight Shadowitem children, one per shadow layer. The getter first creates every
' element and attribute name in the empty namespace, then fills the root's attributes, appends the
' layers in order of increasing blur, and finally attaches the root to the document. Nothing is
' shared between calls, so a caller that edits the returned document does not change what later
' reads return.
Imports System.Xml.Linq

Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Read-only with no backing field: each Get allocates a new XDocument, so two reads return
    ''' distinct objects, and the cost of building the tree, including the long Image attribute
    ''' string, is paid on every access.
    ''' </summary>
    Public ReadOnly Property GlowYellowStrong() As XDocument
        Get
            ' document only receives the finished shadowitems at the end, so both variables end up
            ' referring to the same object.
            Dim document As XDocument
            Dim name As XName
            Dim shadowitems As XDocument
            ' shadowitem holds the single root element; despite its singular name, that element is
            ' named Shadowitems and is the parent of all layers.
            Dim shadowitem As XElement
            ' shadowsubitem is reassigned for each layer; reusing it is harmless because each
            ' earlier element has already been added to the root before the variable is
            ' overwritten.
            Dim shadowsubitem As XElement
            ' XNamespace.Get with an empty string yields the no-namespace, so every element and
            ' attribute below is unqualified and serialises without a prefix or xmlns declaration.
            Dim ns As XNamespace = XNamespace.Get("")
            name = ns.GetName("Shadowitems")

            ' Attribute names for the root element; code that reads this document must look up the
            ' same unqualified names, so renaming any of these changes the format.
            Dim ToTitle As [XName] = ns.GetName("Title")
            Dim ToForeColor As [XName] = ns.GetName("ForeColor")
            Dim ToBackColor As [XName] = ns.GetName("BackColor")
            Dim ToMimetype As [XName] = ns.GetName("Mimetype")
            Dim ToImage As [XName] = ns.GetName("Image")

            ' Names for each layer: Shadowitem is the child element and the rest are its
            ' attributes. All values below are written as strings, so a blur of 5 appears in the
            ' XML as the text "5".
            Dim ShItem As [XName] = ns.GetName("Shadowitem")
            Dim ToInset As [XName] = ns.GetName("Inset")
            Dim ToPositionX As [XName] = ns.GetName("PositionX")
            Dim ToPositionY As [XName] = ns.GetName("PositionY")
            Dim ToBlur As [XName] = ns.GetName("Blur")
            Dim ToSpread As [XName] = ns.GetName("Spread")
            Dim ToShadowColor As [XName] = ns.GetName("ShadowColor")

            ' The declaration records version 1.0 and utf-8, with standalone left out because
            ' Nothing is passed; it is written when the document is saved, while ToString omits
            ' it.
            shadowitems = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With shadowitems
                ' The root is built fully, with its attributes and all eight layers, before it is
                ' added to the document at the end of this block.
                shadowitem = New XElement(name)
                shadowitem.Add(New XAttribute(ToTitle, "GlowYellowStrong"))
                shadowitem.Add(New XAttribute(ToForeColor, "#FFFFFF"))
                shadowitem.Add(New XAttribute(ToBackColor, "#000000"))
                shadowitem.Add(New XAttribute(ToMimetype, "jpg"))
                ' Image is stored verbatim as one attribute value and is neither checked nor
                ' decoded here; Mimetype above is a separate attribute that only labels it.
                shadowitem.Add(New XAttribute(ToImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8ureHdgVr2mmGTHFVtOh3Oteh+FtD+1so25rx8ViPZK50QjzHPWvhx5MYQmti18GyyY/dtXtfhX4cNehNsG78K9W8P/BWeZVP2Qkf7pr4nF8Q06Lep6MMI5Hyra/D+aTH7pq1IfhrMcfumr7T0r4GvtGbT/x2t6H4JFVH+if+O18xV4uinZHbHAM+G1+Gcu3/AFLU7/hWcv8Azyavu5fgr8v/AB6/+O0v/Clf+nX/AMdri/1vRf1A+EP+FZy/88mo/wCFZy/88mr7v/4Ur/06/wDjtH/Clf8Ap1/8do/1vQ/qB8If8Kzl/wCeTUf8Kzl/55NX3f8A8KV/6df/AB2j/hSv/Tr/AOO0f63oPqB8If8ACs5f+eTUf8Kzl/55NX3f/wAKV/6df/HaP+FK/wDTr/47R/reg+oHwh/wrOX/AJ5NR/wrOX/nk1fd/wDwpX/p1/8AHaP+FK/9Ov8A47R/reg+oHwh/wAKzl/55NVab4aTDP7lq++P+FK/9Ov/AI7VeX4J5/5dP/HaqPF6F9QZ+f118O5o8/umrIuvA8sf/LJq/QS++B7MrYtP/Ha4zXPghMisRZn/AL5Neph+LITdmzGWBaPha68LSR5+Q1jXWjGLPykV9aeJvhXJaBybcr+FeQeKvCv2Pf8AJjHtX1+DzmGI2ZwVMO4niN1a+XVJo+TXTaza+UzDHesFk+Y19hSqc0bnnyVja0aHdKvFe5fDXR/tDJ8ua8b8Ow7p0r6a+Dek+cY/lz0r5DPa/sqLZ34aPNI+t/2b/hTB4lvrSCZNqSOql9udoJxnFfaWl/AjQ9MhCAiQj+LygP6143+y3pi2s1udvO5f519X14/CuAwmZYWdfEw5nzW1OjG1alGajB2OKj+FOkR9FH/fAqX/AIVjpX90f98Cuwor7L/V3Kn/AMuF+P8Amef9br/zHIf8Kz0v0H/fAo/4VnpfoP8AvgV19FL/AFdyn/oHX4/5h9br/wAxyH/Cs9L9B/3wKP8AhWel+g/74FdfRR/q7lP/AEDr8f8AMPrdf+Y5D/hWel+g/wC+BR/wrPS/Qf8AfArr6KP9Xcp/6B1+P+YfW6/8xyH/AArPS/Qf98Cj/hWel+g/74FdfRR/q7lP/QOvx/zD63X/AJjkP+FZ6X6D/vgUf8Kz0v0H/fArr6KP9Xcp/wCgdfj/AJh9br/zHIf8Kz0v0H/fApP+FZaX/dH/AHwK7Cij/V3Kf+gdfj/mH1uv/McY3wt0l+qj/vgVTuvgzol0hVlAz/0zH+Nd/RVLh/K1tQX4/wCYfWq/8x8gftCfAyw0HTWntAJVaMtnZtweeOvtX57/ABO8N/Z2n+TGM1+u/wAeLUXXhmRSM/uz/WvzS+MWhhPtJ2+tfl2Yeyy3OXh6CtHTQ9qleth+eW58O+KbXy5n471x7xnca9I8cWvl3Ev1rz6WP941fquDnzU0zw6iszqPC0O65jr65+BtiCsWV9K+U/CEObqKvsL4GQnZFx6V8LxRUtQZ6eCXvH6Afs7wiOS347r/ADr6Rr53+AC7ZYPqtfRFdXADvlcn/eZGafxl6BRRRX6aeMFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHn3xiTzPD8g/2D/Wvz3+M1gPLufl9a/Qz4uc6G/8AuH+tfBHxiiPk3P41/PPE8nHiL5I+rwavhD4D+IlrsuZeP4q8vmj/AHrfWvYfiXD/AKRNx/FXk08f75vrX61lsr0UeFWXvHVeDmH2qKvsT4GuNsXPp/KvjHwlLtuoq+wfgXONkXPpXyHFMf3LO/BP3j9EvgG2ZYPqtfQtfOv7PrbpIPqtfRVdvh//AMiuX+Jmea/xl6BRRRX6ceMFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHBfFr/kCP/uH+tfB3xgYeTc/jX3h8XTt0Jz/ALB/rXwJ8Y5gIbnn1r+duKVfiL5I+swX+6HxB8TGH2ib615FP/rm+teofEqbNzLz/FXlE8n75vrX61lcbUEeFW+I1/DM224jr6v+CGpCPygT6V8haDNtmTmvoz4R6v5DR/N6V5HENH2lBo3wkrSP1O/ZvvBcSW+PVf519M18afsp+Jo5tSs4Gfl5EUc+pr7Lo4Gh7PL5w7SYZk71U/IKKKK/RjyQooooAKKKKACiiigAooooAKKKKACiiigAooooA86+NEwh8OyE/wBw/wBa/Ov4zasuy5GfWvvf9o7Wo9M8NsjMA7REgfnX5lfFzxAJjc4b171+FZ9Q9tn7kuiR9NhZcuFsfLvxAuvMuZef4q81mf8AeN9a7PxldeZPJz3rhJG/eNzX6ngYctJI8So7yLWkzbZFr2HwBrX2Zk+bFeIWU2xga7DQ9cNqV+bFLMMP7aDQUp8rPuj4V/Fp/DzRvHJhhjvX0x4b/amujbojy5/4HX5faL4/a22/P+tdzpHxcMG395+tfmeIynF0W3hpuPoezCvTl8aufp5Y/tGS3CjMg/76rST4+SN/y0/8er84tN+N/lqAZf1rft/jmu0fvf1r5urhM6i9K0vvOuNTD/yo/QNfjxJj/WD/AL6pf+F7yf8APQf99V8EJ8cl2/639RTv+F5L/wA9f1Fcn1fO/wDn9Ivmw38qPvX/AIXvJ/z0H/fVH/C95P8AnoP++q+Cv+F5L/z1/UUf8LyX/nr+oo9hnf8Az+kHNhv5Ufev/C95P+eg/wC+qP8Ahe8n/PQf99V8Ff8AC8l/56/qKP8AheS/89f1FHsM7/5/SDmw38qPvX/he8n/AD0H/fVH/C95P+eg/wC+q+Cv+F5L/wA9f1FH/C8l/wCev6ij2Gd/8/pBzYb+VH3r/wAL3k/56D/vqj/he8n/AD0H/fVfBX/C8l/56/qKP+F5L/z1/UUewzv/AJ/SDmw38qPvX/he8n/PQf8AfVRt8epF/wCWn/j1fB3/AAvJf+ev6iq03xzXJ/e/rVLD52/+X0vvDnw38qPvC4/aEliBPmD/AL6rmtY/aeuLdG2yc/71fD198cgQw839a5LVvjIZt37z9a9LD4LOG/erS+8xlUw/SKPpz4n/AB9uPEUMqTTZBGPvZr5P+IHiYXXmnfnNc7rHxKNxu+f9a4LXPFJu92Wz+NfXZflNSM/aVXd+Zw1a6atE57xHdeZI5z3rlXb5jWjqd35jHmsdpPmNfpVCHLGx48ndjIpNtXYbxk70UV1SiiEXodVkXvV+HXJVx8xoorknTj2NE2XofEk6/wAZq7D4quF/jNFFccqFN9C1JlpfF1xj75pf+EvuP75oorD6vT7F8zD/AIS+4/vmj/hL7j++aKKPq9PsHMw/4S+4/vmj/hL7j++aKKPq9PsHMw/4S+4/vmj/AIS+4/vmiij6vT7BzMP+EvuP75o/4S+4/vmiij6vT7BzMP8AhL7j++ahl8WXDf8ALQ0UVSw9PsJyZSm8Tzt/GaozeIJm6saKK6Y0YLoQ5MozaxI2fmqjNqDt1NFFdcacV0M22UJpy3WqxeiiuuKRDP/Z"))

                ' Each With block appends one layer to the root. Because Add appends at the end,
                ' document order follows block order, giving blurs 5, 10, 15, 20, 35, 40, 50 and
                ' 75. Every layer has Inset False and zero offsets and spread, so the layers
                ' differ only in Blur and ShadowColor.
                With shadowitem
                    shadowsubitem = New XElement(ShItem)
                    shadowsubitem.Add(New XAttribute(ToInset, "False"))
                    shadowsubitem.Add(New XAttribute(ToPositionX, "0"))
                    shadowsubitem.Add(New XAttribute(ToPositionY, "0"))
                    shadowsubitem.Add(New XAttribute(ToBlur, "5"))
                    shadowsubitem.Add(New XAttribute(ToSpread, "0"))
                    ' The first three layers share this ShadowColor text, and the remaining five
                    ' share a different one, so the preset splits into two colour groups after the
                    ' blur-15 layer.
                    shadowsubitem.Add(New XAttribute(ToShadowColor, "-1"))
                    .Add(shadowsubitem)
                End With

                With shadowitem
                    shadowsubitem = New XElement(ShItem)
                    shadowsubitem.Add(New XAttribute(ToInset, "False"))
                    shadowsubitem.Add(New XAttribute(ToPositionX, "0"))
                    shadowsubitem.Add(New XAttribute(ToPositionY, "0"))
                    shadowsubitem.Add(New XAttribute(ToBlur, "10"))
                    shadowsubitem.Add(New XAttribute(ToSpread, "0"))
                    shadowsubitem.Add(New XAttribute(ToShadowColor, "-1"))
                    .Add(shadowsubitem)
                End With

                With shadowitem
                    shadowsubitem = New XElement(ShItem)
                    shadowsubitem.Add(New XAttribute(ToInset, "False"))
                    shadowsubitem.Add(New XAttribute(ToPositionX, "0"))
                    shadowsubitem.Add(New XAttribute(ToPositionY, "0"))
                    shadowsubitem.Add(New XAttribute(ToBlur, "15"))
                    shadowsubitem.Add(New XAttribute(ToSpread, "0"))
                    shadowsubitem.Add(New XAttribute(ToShadowColor, "-1"))
                    .Add(shadowsubitem)
                End With

                With shadowitem
                    shadowsubitem = New XElement(ShItem)
                    shadowsubitem.Add(New XAttribute(ToInset, "False"))
                    shadowsubitem.Add(New XAttribute(ToPositionX, "0"))
                    shadowsubitem.Add(New XAttribute(ToPositionY, "0"))
                    shadowsubitem.Add(New XAttribute(ToBlur, "20"))
                    shadowsubitem.Add(New XAttribute(ToSpread, "0"))
                    ' From this layer on, ShadowColor switches to the second value, which the last
                    ' five layers all use.
                    shadowsubitem.Add(New XAttribute(ToShadowColor, "-8933"))
                    .Add(shadowsubitem)
                End With

                With shadowitem
                    shadowsubitem = New XElement(ShItem)
                    shadowsubitem.Add(New XAttribute(ToInset, "False"))
                    shadowsubitem.Add(New XAttribute(ToPositionX, "0"))
                    shadowsubitem.Add(New XAttribute(ToPositionY, "0"))
                    shadowsubitem.Add(New XAttribute(ToBlur, "35"))
                    shadowsubitem.Add(New XAttribute(ToSpread, "0"))
                    shadowsubitem.Add(New XAttribute(ToShadowColor, "-8933"))
                    .Add(shadowsubitem)
                End With

                With shadowitem
                    shadowsubitem = New XElement(ShItem)
                    shadowsubitem.Add(New XAttribute(ToInset, "False"))
                    shadowsubitem.Add(New XAttribute(ToPositionX, "0"))
                    shadowsubitem.Add(New XAttribute(ToPositionY, "0"))
                    shadowsubitem.Add(New XAttribute(ToBlur, "40"))
                    shadowsubitem.Add(New XAttribute(ToSpread, "0"))
                    shadowsubitem.Add(New XAttribute(ToShadowColor, "-8933"))
                    .Add(shadowsubitem)
                End With

                With shadowitem
                    shadowsubitem = New XElement(ShItem)
                    shadowsubitem.Add(New XAttribute(ToInset, "False"))
                    shadowsubitem.Add(New XAttribute(ToPositionX, "0"))
                    shadowsubitem.Add(New XAttribute(ToPositionY, "0"))
                    shadowsubitem.Add(New XAttribute(ToBlur, "50"))
                    shadowsubitem.Add(New XAttribute(ToSpread, "0"))
                    shadowsubitem.Add(New XAttribute(ToShadowColor, "-8933"))
                    .Add(shadowsubitem)
                End With

                With shadowitem
                    shadowsubitem = New XElement(ShItem)
                    shadowsubitem.Add(New XAttribute(ToInset, "False"))
                    shadowsubitem.Add(New XAttribute(ToPositionX, "0"))
                    shadowsubitem.Add(New XAttribute(ToPositionY, "0"))
                    ' Largest blur and last child; any layer added after this block would appear
                    ' after it in the output.
                    shadowsubitem.Add(New XAttribute(ToBlur, "75"))
                    shadowsubitem.Add(New XAttribute(ToSpread, "0"))
                    shadowsubitem.Add(New XAttribute(ToShadowColor, "-8933"))
                    .Add(shadowsubitem)
                End With

                ' An XDocument accepts only one root element, so this is its single element child
                ' next to the declaration; adding a second element to the document would throw.
                .Add(shadowitem)
            End With
            ' document and shadowitems now reference the same object; the assignment makes no
            ' copy.
            document = shadowitems

            ' No reference is kept after returning, so the caller is free to modify the document.
            Return document
        End Get
    End Property

    End Class
