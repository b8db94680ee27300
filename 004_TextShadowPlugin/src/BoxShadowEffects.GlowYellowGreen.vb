' Builds the preset named "GlowYellowGreen" as an XML document: one Shadowitems root element
' carries the preset's title, fore and back colors, and an embedded preview image, followed by
' eight Shadowitem children. Each child has the same attribute set: inset flag, X and Y offset,
' blur, spread and shadow color, all stored as strings. All eight children are outward layers
' centred on the element with no spread, and they differ only in blur radius and color. Any code
' that reads this document relies on these attribute names and on the children's order.
Imports System.Xml.Linq
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Partial Public Class BoxShadowEffects
#Region "Effects"
    ''' <summary>
    ''' Each read of the property builds a new document, so a caller can change the result without
    ''' affecting later reads.
    ''' </summary>
    Public ReadOnly Property GlowYellowGreen() As XDocument
        Get
            ' The empty namespace makes every name below unqualified, so the output has no xmlns
            ' declarations and readers can match plain local names.
            Dim nmsp As XNamespace = XNamespace.Get("")
            Dim root As XName = nmsp.GetName("Shadowitems")
            Dim title As XName = nmsp.GetName("Title")
            Dim forcolor As XName = nmsp.GetName("ForeColor")
            Dim backcolor As XName = nmsp.GetName("BackColor")
            Dim mimetype As XName = nmsp.GetName("Mimetype")
            Dim image As XName = nmsp.GetName("Image")
            ' The child element name is repeated for every shadow layer; the six names after it
            ' are the per-layer attribute keys.
            Dim item As XName = nmsp.GetName("Shadowitem")
            Dim inset As XName = nmsp.GetName("Inset")
            Dim posx As XName = nmsp.GetName("PositionX")
            Dim posy As XName = nmsp.GetName("PositionY")
            Dim blur As XName = nmsp.GetName("Blur")
            Dim spread As XName = nmsp.GetName("Spread")
            Dim shadowcolor As XName = nmsp.GetName("ShadowColor")
            ' The declaration gives version 1.0 and utf-8 encoding; passing Nothing for standalone
            ' leaves that attribute out when the document is saved.
            Dim xml As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim shadowitems As New XElement(root)
            Dim item1 As XElement
            ' The title repeats the property name, and the two color attributes on the root are
            ' hex strings.
            shadowitems.Add(New XAttribute(title, "GlowYellowGreen"))
            shadowitems.Add(New XAttribute(forcolor, "#FFFFFF"))
            shadowitems.Add(New XAttribute(backcolor, "#000000"))
            ' Mimetype says how to read the Image attribute that follows, which holds
            ' base64-encoded picture data inline rather than a file path.
            shadowitems.Add(New XAttribute(mimetype, "jpg"))
            shadowitems.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD4l0nTdwHy12Wl6Ju2/Lmq2g6duC8V6b4Z0LzmUba/HcdjOS+pwykZGm+HC2P3ddVp/hYnH7uvR/DXgFrpUxFmvStD+FMkgX9wK+JxGNqyfuq5g5M8TsPCLHH7uuhsfB54/dV77YfCRlUZgH5VtW3wtK4/cD8q+er1cW9osybkeBW/g84H7v8ASr8fhH/pn+le/wAXw1K/8sRVhfhwR/yxH5V5E3jX9lke8eAL4R/6Z1MvhL/pnXvg+HZ/54j8qevw8P8Azx/SudrHfysXvHgX/CJf9M6P+ES/6Z17/wD8K9P/ADxH5Uf8K9P/ADxH5VHLjv5WHvHgH/CJf9M6RvCX/TOvoD/hXp/54j8qRvh6f+eI/Kny47+Vi94+em8I/wDTOoJPCP8A0zr6JPw7J/5Y0xvhyf8AniPyrRfXv5WP3j5tm8Hnn93+lZF74PPP7v8ASvqOT4ak/wDLEVQuPheWz+5H5V2U5Y1P4WUuY+S77wief3X6VzmoeFWXP7uvsG7+EzMD+4H5VyusfCZ0UnyBXuUMRio/FE0TZ8gal4ZK7v3dclqmg7c/JX1R4i+HL24bMWK8o8UeGhbbxsxX0uFzCSaUjWMj5+1bS/L3fLXLy2eJG4716tr2mBd/FcRPZfvn47195hMTzROiLPSPDWn7gvFez+BdH8yRMr+lebeFLXcqV7z8N9N3zJx6V+c5riHzWOWbPoH4ReAY9WubWFxtWRlUttzjJxnFfSGnfCrTtPQAOHI7+Xj+tcL8GdNWB7dtuCCv869xr9K4YyvC1sJ7WtDmdzrowTjdnOJ4JsoxgY/74qVfB9mvp/3zW9RX2n9lYL/n0jfkj2MP/hE7T2/75pf+EUtP8rW3RU/2Tgf+fSDkj2MT/hFbX/K0v/CK2v8Ala2qKP7JwP8Az6Qezj2MX/hFbX/K0f8ACK2v+Vraoo/sjA/8+kHs49jF/wCEVtf8rR/witr/AJWtqij+yMD/AM+kHs49jE/4RW19v++aP+EUtP8AK1t0Uf2Tgf8An0g5I9jD/wCETtPQf9801vCNo3p/3zW9RT/snA/8+kHJHsc83guybrj/AL5qldfDfT7pSCQP+2ef6111FDynAtWdJByR7Hzl8WvhfbaTCxh/eho9+dm3HJGOvtXx98Q9BEMkw29D6V+i3xOtRc6a+Rn93j+dfEnxU0vZNP8AL3r8U4ow9PL8ZairROCslGWh8m+JtN2tJxXnVzZfv34717P4ss9rScV5fdW5+0Px3rsy2vzUyos9K8H2u5U4r6E+GdniZOPSvEPBcOVj4r6G+G9uPMTjsK+Dzaq/afM5pvU+tPhVGFEPH92vWq8t+GK7RD/wGvUq/feE3fLkz0qPwhRRRX2huFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHKePV3ae/+5/jXx38VLUNJPx3r7I8cDNi3+5/jXyX8T4ctNx3r+fePZ8uLR5uI+I+U/GNntaXivJbyD/SpPrXuPjS3AaXivHryP/SpOO/pXFlNW9MmGx6H4KYbY6+hvhuw8xPwr5r8G3WFjr6F+Gt1ukTnsK+Xzam/afMxnufY/wAMzxD+FeoV5V8L33CD/gNeq1/QXCOmXI9Oj8IUUUV9qbhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQBzPjb/jxb/cr5Q+JjAPN9a+rPHTYsH/3P8a+RvijcbZJvrX89cfx5sWjzMT8R88eNGG6WvHL1h9qk+tep+Mrr5pea8gvLj/SpPrXBlMH7MmnsdL4RutqpzX0B8M77bMmT2FfMvhe8ChOa9x+HuqCOVPm9K5s1oe9cU0fffwluRIIAD/dr2GvnP4Ia8st5ZxF+WdFH4mvoyv2fhKSlgLLozvo/CFFFFfbG4UUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAcj8QpBHpzk/wBz/GvjH4ragPMnAPevrL4xaslhYlC2GMOcfia+HvibrAkmn+bvX4JxparjuVdDzq/xHi/i+7y8vPevKbufNxJz3ruPFV8GaTmvNLm5Hnv35qcso2pigi54d1Dbt5r1zwbrfkunzY/GvnzRdSC7fmr0DQ9e8nb81dmY4PmvoVKJ9leA/iGNN8siQD8a9w8P/GoeWitIv/fVfAmi+MGjx+8/Wu20rx9Im397Xy/1jGYH+C7GV5R2PvG1+Lscij94v51ej+KUbf8ALRfzr4t0/wCIknA84fnW/Z/EFzj96K4qvEeaR6sl1Zn12vxKRv41/Onj4jp/fH518swePGOP3oq2njlj/wAtf1rzpcVZovtMn20z6cHxGT+8Pzpf+FiJ/fX86+aF8cN/z0qRfGzH/lp+tZvizNf5mL20z6U/4WIn99fzo/4WIn99fzr5t/4TRv8Anp+tH/CaN/z0/Wl/rbmv8zD20z6S/wCFiJ/fX86P+FiJ/fX86+bf+E0b/np+tI3jVv8Anp+tH+tuafzMPbTPpL/hYqf3h+dN/wCFjJ/fH5181t44b/noKibxw3/PWqXFma/zMPbTPpdviSg/jH51DJ8UEX+Nfzr5lm8eMM/vRWXefEB1z+9FdEOKM0l9pj9tM+o5vixHGD+8X865/VvjQsaELIuf96vl+++IkgB/fVy+qfEGRs/va9Snn2Z1VZyZaqTZ7b44+Kx1GORTIOfevnXxv4iFw0hDZ/GsjWPGrSbsyVweueJPODZeuilRrYqanV1Y1d7mV4j1Lcz8968/uLw+c/PetPW9U3bua46e9zM3PevvcFhuWFjojEq6bqRQCuo07WiuOTRRXsYmnF7otnTaf4gK45NdHY+JiuOTRRXzGIw9N9DJpHQWXisjHJrds/FzDHLUUV87XwtLsZ2RtW/jA4HJrQj8YH1NFFeLUwlLsZNIsJ4vPqamTxgfU0UVxywtLsTZD/8AhMD6n9aP+EwPqf1ooqPqtLsLQP8AhMD6n9aRvGB9TRRR9Vpdh2RA3jA+pqCTxgfU0UVtHC0uw7IpT+MDzy1ZF54vPPJoor0aWEpdi1FGFe+LCc8tWBfeKCc8miiveoYal2NEkc7qHiItnk1zWoa4WzyaKK+jw9GCtoapI5jUNULZ5Nc9JeEuTRRX09CnFI1R/9k="))
            ' This is a second reference to the same root element, not a copy, so every child
            ' added through it appears under shadowitems.
            Dim shadowitemsxml As XElement = shadowitems
            ' One variable is reused for every layer, and each New XElement replaces it before
            ' attributes are added, so no attributes carry over from the previous layer.
            item1 = New XElement(item)
            item1.Add(New XAttribute(inset, "False"))
            item1.Add(New XAttribute(posx, "0"))
            item1.Add(New XAttribute(posy, "0"))
            item1.Add(New XAttribute(blur, "10"))
            item1.Add(New XAttribute(spread, "0"))
            ' The color is stored as a signed integer string, unlike the hex strings used on the
            ' root; the first three layers share this value.
            item1.Add(New XAttribute(shadowcolor, "-1"))
            shadowitemsxml.Add(item1)
            item1 = New XElement(item)
            item1.Add(New XAttribute(inset, "False"))
            item1.Add(New XAttribute(posx, "0"))
            item1.Add(New XAttribute(posy, "0"))
            ' Blur grows with each layer in document order: 10, 20, 30, 40, 70, 80, 100, 150. With
            ' offsets and spread all at zero, blur is the only thing that makes one layer reach
            ' farther than another.
            item1.Add(New XAttribute(blur, "20"))
            item1.Add(New XAttribute(spread, "0"))
            item1.Add(New XAttribute(shadowcolor, "-1"))
            shadowitemsxml.Add(item1)
            item1 = New XElement(item)
            item1.Add(New XAttribute(inset, "False"))
            item1.Add(New XAttribute(posx, "0"))
            item1.Add(New XAttribute(posy, "0"))
            item1.Add(New XAttribute(blur, "30"))
            item1.Add(New XAttribute(spread, "0"))
            item1.Add(New XAttribute(shadowcolor, "-1"))
            shadowitemsxml.Add(item1)
            item1 = New XElement(item)
            item1.Add(New XAttribute(inset, "False"))
            item1.Add(New XAttribute(posx, "0"))
            item1.Add(New XAttribute(posy, "0"))
            item1.Add(New XAttribute(blur, "40"))
            item1.Add(New XAttribute(spread, "0"))
            ' From this fourth layer on, the color switches to a second value, which the remaining
            ' four layers keep. So the three tightest blurs (10 to 30) use one color and the five
            ' widest (40 to 150) use the other.
            item1.Add(New XAttribute(shadowcolor, "-4784384"))
            shadowitemsxml.Add(item1)
            item1 = New XElement(item)
            item1.Add(New XAttribute(inset, "False"))
            item1.Add(New XAttribute(posx, "0"))
            item1.Add(New XAttribute(posy, "0"))
            item1.Add(New XAttribute(blur, "70"))
            item1.Add(New XAttribute(spread, "0"))
            item1.Add(New XAttribute(shadowcolor, "-4784384"))
            shadowitemsxml.Add(item1)
            item1 = New XElement(item)
            item1.Add(New XAttribute(inset, "False"))
            item1.Add(New XAttribute(posx, "0"))
            item1.Add(New XAttribute(posy, "0"))
            item1.Add(New XAttribute(blur, "80"))
            item1.Add(New XAttribute(spread, "0"))
            item1.Add(New XAttribute(shadowcolor, "-4784384"))
            shadowitemsxml.Add(item1)
            item1 = New XElement(item)
            item1.Add(New XAttribute(inset, "False"))
            item1.Add(New XAttribute(posx, "0"))
            item1.Add(New XAttribute(posy, "0"))
            item1.Add(New XAttribute(blur, "100"))
            item1.Add(New XAttribute(spread, "0"))
            item1.Add(New XAttribute(shadowcolor, "-4784384"))
            shadowitemsxml.Add(item1)
            item1 = New XElement(item)
            item1.Add(New XAttribute(inset, "False"))
            item1.Add(New XAttribute(posx, "0"))
            item1.Add(New XAttribute(posy, "0"))
            item1.Add(New XAttribute(blur, "150"))
            item1.Add(New XAttribute(spread, "0"))
            item1.Add(New XAttribute(shadowcolor, "-4784384"))
            shadowitemsxml.Add(item1)
            ' The root is attached only after all its children have been added; because the
            ' element is shared by reference, adding it earlier would give the same result.
            xml.Add(shadowitems)
            ' The caller gets a complete document with a declaration and one root holding eight
            ' Shadowitem elements in blur order.
            Return xml
        End Get
    End Property
#End Region
End Class
