' Builds two named shadow presets as XML documents, one per read-only property, and shares no
' state between them. Both getters follow the same recipe. They create unqualified element and
' attribute names, make a Shadowitems root with display attributes and an embedded preview image,
' append one Shadowitem child per shadow layer, and then attach the root to a new document. Every
' attribute value is written as text, so whatever reads these documents must parse the numbers,
' the "False" flags and the colour strings. Any new preset in this partial class has to keep the
' same element names, attribute names and child order to be read the same way.
Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Glow preset: eight layers, all centred on the content with zero offset and zero spread,
    ''' differing only in blur radius and colour.
    ''' </summary>
    Public ReadOnly Property SmallFiolet As XDocument
        Get
            ' The empty namespace makes every XName below unqualified, so the serialized XML
            ' carries no namespace prefixes or xmlns declarations.
            Dim ns As XNamespace = ""
            Dim document As XDocument
            Dim root_shadow_item As XElement
            Dim shadow_item As XElement
            Dim root As XName
            ' Names are fetched once into locals and reused for every layer, so each attribute
            ' spelling lives in one place per getter.
            root = ns.GetName("Shadowitems")
            Dim title As XName = ns.GetName("Title")
            Dim fore_color As XName = ns.GetName("ForeColor")
            Dim back_color As XName = ns.GetName("BackColor")
            Dim mimetype As XName = ns.GetName("Mimetype")
            Dim image As XName = ns.GetName("Image")
            Dim xshadow As XName = ns.GetName("Shadowitem")
            Dim inset As XName = ns.GetName("Inset")
            Dim positionx As XName = ns.GetName("PositionX")
            Dim positiony As XName = ns.GetName("PositionY")
            Dim xblur As XName = ns.GetName("Blur")
            Dim spread As XName = ns.GetName("Spread")
            Dim shadowcolor As XName = ns.GetName("ShadowColor")
            ' A new document is built on every Get, so callers never share an instance and may
            ' change the result freely. The declaration gives version 1.0 and utf-8 and leaves
            ' standalone unset.
            document = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            ' The root carries the preset's metadata as attributes and holds the shadow layers as
            ' child elements.
            root_shadow_item = New XElement(root)
            ' Title repeats the property name as its own literal, so renaming the property does
            ' not change the title that readers see.
            root_shadow_item.Add(New XAttribute(title, "SmallFiolet"))
            root_shadow_item.Add(New XAttribute(fore_color, "#FFFFFF"))
            root_shadow_item.Add(New XAttribute(back_color, "#000000"))
            ' Mimetype labels the format of the Image attribute that follows; keep the two in step
            ' if the preview is replaced.
            root_shadow_item.Add(New XAttribute(mimetype, "jpg"))
            ' The preview image is embedded as one long text attribute, so the document needs no
            ' external file to show a thumbnail.
            root_shadow_item.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8so481dhtS3QVFbR7mFdLpOn+cRxWkVc9bDUPauxnQ6Wzfw1dh0N2x8prvNH8KPdbdsRP4V2el/Dm4mAItXI/3TXRGlc+zwuQVK2tjx2Hw27Y+Q1cj8Kv/wA8zXvNp8MpuM2j/wDfBrRj+GsuB/orf98H/CtlQPpKXCk2rtHz6vhR8f6tqP8AhFZP+ebV9ED4byf8+r/98Gj/AIVxJ/z6v/3war6udf8Aqm+x87/8IrJ/zzaj/hFZP+ebV9Ef8K4k/wCfV/8Avg0f8K4k/wCfV/8Avg0fVx/6pvsfO/8Awisn/PNqP+EVk/55tX0R/wAK4k/59X/74NH/AAriT/n1f/vg0fVw/wBU32Pnf/hFZP8Anm1H/CKyf882r6I/4VxJ/wA+r/8AfBo/4VxJ/wA+r/8AfBo+rh/qm+x87/8ACKyf882o/wCEVk/55tX0R/wriT/n1f8A74NH/CuJP+fV/wDvg0fVw/1TfY+d/wDhFZP+ebVFJ4Vf/nma+jf+FcSf8+r/APfBpjfDaQ/8urf98H/Cj2BL4TlbY+bJvDLr/AaozeH3X+E19K3HwzmIP+iv/wB8H/CsLUPhrOik/ZH/AO+DUOgeZX4WnBXSPnqbR2XPymqE1iU7V7Lq3guS33boWX8K4jWNI8nd8uK55U7HyeMymWH3Rwk0O3PFVipzWtfQ7GNZzKcmsGfJ1YcrsaFjHuda77wvY+ay8VxGmpmRa9W8D2fmSJxW9NXZ9XktD2lVI+oP2W/hHD8QvE1hps/7uKeeOJpNm7YGbBbGRnHpmv0Q0j9jTwppdusbXHnsP4jbAf8As1fLn7ClmIfFticc+dH/ADr9Ja0rylB2TPY4nx2Ly3EwoYefKrX0PEF/ZP8ACy9H/wDIA/xp3/DKfhf+/wD+QB/jXttFYe1n3PkP9YM0/wCf7/A8T/4ZU8Mf3/8AyAP8aP8AhlXwx/f/APIA/wAa9soo9rPuP/WDNP8An+/wPE/+GVfDH9//AMgD/Gj/AIZV8Mf3/wDyAP8AGvbKKPaz7h/rBmn/AD/f4Hif/DKvhj+//wCQB/jR/wAMq+GP7/8A5AH+Ne2UUe1n3D/WDNP+f7/A8T/4ZV8Mf3//ACAP8aP+GVfDH9//AMgD/GvbKKPaz7h/rBmn/P8Af4Hif/DKvhj+/wD+QB/jR/wyr4Y/v/8AkAf417ZRR7WfcP8AWDNP+f7/AAPE/wDhlXwx/f8A/IA/xo/4ZT8L/wB//wAgD/GvbKKPbT7h/rBmn/P9/geIn9lHwsf4/wDyAP8AGq9z+yH4UuY2QvjP/TAf417tRS9rPuS8/wAze9d/gfm5+1t+zHpvw304XOnyfaYpITJu8oJtOSMdTnoOfevzz8XaX5LPx0Nfs1+21CJvA5BGf3Lf1r8jvHdgFaXjvXbG8qd2fpWC9pmGTrEVneWup4NrEO2RuO9YbJ8xrqfEEO2RvrXNsvzGuGW5+Y4yHLUaNfR490q17L4AtxuTivIdETMyV7X8P48GP6V00dz7Xhqnesj74/YjjCeLLPj/AJbJ/Ov0Vr87/wBikY8WWf8A12T/ANCr9EKWK+M5+O1bMor+6gooorjPzcKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPnL9s5d3go/8AXJv61+Ufj22H7ziv1e/bK/5Es/8AXJv61+V3jtMrJXqUf4R+98OQ5uH/AJs+d/E0O2V/rXIuvzHiu38VR/vZPrXGSD94a4p7n5bmMbVmbOhn96le2eADzH9K8N0V8TLXtXw/k5T6VvR3PrOGZfvkfoF+xV/yNln/ANdk/wDQq/Q+vzu/Ynbd4ss/+uyfzr9EanFfGcfHn/Izj/hQUUUVxn5sFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHzr+2T/AMiZ/wBsm/rX5YeOj8slfqd+2V/yJZ/65N/Wvyq8eSALJXq0f4R+/cNytw/82eE+KyPNk+tcTIf3hrrvFUmZZPrXHSN85rhnufluZSvWZc0mTbKtew+AbrayDNeL6dJtkXmvTPBt75brzWlJ6nqZBW9nWTP0l/Yem8zxZZf9do/51+jNfmB+wr4iij8daXA7ANLcxIv1LYr9P6MT8RXGs/aY+Ev7qCiiiuQ/PQooooAKKKKACiiigAooooAKKKKACiiigAooooA+cP20H2eCSf8Api39a/Jzx9eD95z3r9Sf27Nch07wiluzgSyQMwX2yw/pX5J+NtS8xpOa9Km7Uj9ryWv7LIVF9WzyrxJNulfnvXLO3zGtzXJt0jc9659j8xrilufmmOnzVWyWzkwwrtPDt95TKc1wUEm0itqxvvKxzRF2DA4j2Mkz6T+HHxOuPCdxHPbPhxg8HFfSPh79tXxFa2qQmZmCjA/ef/Wr8/bHxAY8YfFb9n4vaPHz/rXZGpF7n6Nh81w1VJYiClbufoPB+2hr8gH7w/8Afz/61Wl/bI8QH/lof++6+CLXxyy4HmVpR+PD/wA9f1rVSp9j6Gli8oktaMT7o/4bF1//AJ6H/vuj/hsXX/8Anof++6+Hx48OP9aKX/hPD/z1FVen2Or6xk3/AD4ifb//AA2Lr/8Az0P/AH3R/wANi6//AM9D/wB918Qf8J4f+eoo/wCE8P8Az1FF6fYPrGTf8+In2/8A8Ni6/wD89D/33R/w2Lr/APz0P/fdfEH/AAnh/wCeoo/4Tw/89RRen2D6xk3/AD4ifb//AA2Lr/8Az0P/AH3R/wANi6//AM9D/wB918Qf8J4f+eoo/wCE8P8Az1FF6fYPrGTf8+In2/8A8Ni6/wD89D/33R/w2Lr/APz0P/fdfEH/AAnh/wCeoo/4Tw/89RRen2D6xk3/AD4ifb//AA2Lr/8Az0P/AH3SN+2N4gH/AC0P/fdfEP8Awnh/56iopPHh5/e/rRen2E8Rk1v4ET7cl/bM8QJn94f+/n/1qydQ/ba8QpGwWU/9/P8A61fFlz46OD+9/Wsa88Zs+f3n61DlT7Hm4jGZSl7tGJ798UP2g9V8dRyLezFw3q+a+dvEmq+ezfNWbfeJmkz89c9f6qZs81hKa2R8pj80hOHs6asjP1SbczVjM3zHmrV1NuYmqRbmuRn57XnzSuNjfFWI5itFFSc0ZNFiO8Yd6sR6g645ooqjrjUkupYj1SRf4qsJrEn96iiquzqjWqdyYa1J/eNH9tyf3jRRTuzf29TuH9tyf3jR/bcn940UUXY/b1O4f23J/eNH9tyf3jRRRdh7ep3D+25P7xo/tuT+8aKKLsPb1O4f23J/eNH9tyf3jRRRdh7ep3D+25P7xqN9alP8VFFF2TKvU7kEmrSN/FVeTUnPeiipuzmlWm+pXkvXbPNV5Lgt3oopHJKcu5XkkqGiioOVtn//2Q=="))
            ' A single shadow_item variable is reused for every layer. Each element must be added
            ' to the root before the variable is given a new element, or that layer is dropped.
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "0"))
            shadow_item.Add(New XAttribute(positiony, "0"))
            shadow_item.Add(New XAttribute(xblur, "5"))
            shadow_item.Add(New XAttribute(spread, "0"))
            ' Shadow colours are stored as signed integer text, not hex strings like ForeColor and
            ' BackColor, so readers need a separate parsing path for them.
            shadow_item.Add(New XAttribute(shadowcolor, "-1"))
            ' Children keep the order in which they are added. Here the blur grows 5, 10, 15, 20,
            ' 30, 40, 50, 75 from the first layer to the last.
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "0"))
            shadow_item.Add(New XAttribute(positiony, "0"))
            shadow_item.Add(New XAttribute(xblur, "10"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "-1"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "0"))
            shadow_item.Add(New XAttribute(positiony, "0"))
            shadow_item.Add(New XAttribute(xblur, "15"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "-1"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "0"))
            shadow_item.Add(New XAttribute(positiony, "0"))
            shadow_item.Add(New XAttribute(xblur, "20"))
            shadow_item.Add(New XAttribute(spread, "0"))
            ' From this fourth layer onward the colour changes to a second value, which the last
            ' five layers share. Only the first three, at blur 5, 10 and 15, use -1.
            shadow_item.Add(New XAttribute(shadowcolor, "-53867"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "0"))
            shadow_item.Add(New XAttribute(positiony, "0"))
            shadow_item.Add(New XAttribute(xblur, "30"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "-53867"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "0"))
            shadow_item.Add(New XAttribute(positiony, "0"))
            shadow_item.Add(New XAttribute(xblur, "40"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "-53867"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "0"))
            shadow_item.Add(New XAttribute(positiony, "0"))
            shadow_item.Add(New XAttribute(xblur, "50"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "-53867"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "0"))
            shadow_item.Add(New XAttribute(positiony, "0"))
            shadow_item.Add(New XAttribute(xblur, "75"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "-53867"))
            root_shadow_item.Add(shadow_item)
            ' The root is attached only after all layers are in place, which gives the document
            ' exactly one root element.
            document.Add(root_shadow_item)
            ' Only the finished document is returned. The XName locals and the element variables
            ' go out of scope with the getter.
            Return document
        End Get
    End Property

    ''' <summary>
    ''' Stepped preset: five hard-edged layers, each moved one more pixel right and down than the
    ''' one before, with its own colour.
    ''' </summary>
    Public ReadOnly Property SmallGreen3DRightBellow As XDocument
        Get
            Dim ns As XNamespace = ""
            Dim document As XDocument
            Dim root_shadow_item As XElement
            Dim shadow_item As XElement
            Dim root As XName
            root = ns.GetName("Shadowitems")
            Dim title As XName = ns.GetName("Title")
            Dim fore_color As XName = ns.GetName("ForeColor")
            Dim back_color As XName = ns.GetName("BackColor")
            Dim mimetype As XName = ns.GetName("Mimetype")
            Dim image As XName = ns.GetName("Image")
            Dim xshadow As XName = ns.GetName("Shadowitem")
            Dim inset As XName = ns.GetName("Inset")
            Dim positionx As XName = ns.GetName("PositionX")
            Dim positiony As XName = ns.GetName("PositionY")
            Dim xblur As XName = ns.GetName("Blur")
            Dim spread As XName = ns.GetName("Spread")
            Dim shadowcolor As XName = ns.GetName("ShadowColor")
            ' Same structure as SmallFiolet and a fresh document on each call. Only the attribute
            ' values and the number of layers differ.
            document = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            root_shadow_item = New XElement(root)
            root_shadow_item.Add(New XAttribute(title, "SmallGreen3DRightBellow"))
            root_shadow_item.Add(New XAttribute(fore_color, "#FFFFFF"))
            ' BackColor equals ForeColor (#FFFFFF) in this preset, unlike SmallFiolet, which sets
            ' a #000000 background.
            root_shadow_item.Add(New XAttribute(back_color, "#FFFFFF"))
            root_shadow_item.Add(New XAttribute(mimetype, "jpg"))
            root_shadow_item.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9U6KKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOZHxE0X/hYs3gmScw66mnQ6pHHJtCzxSSTpiM5yWU27FhjoykZ+bb01fCf7U9zNa/tvfD6SGV4XGk6dho2Kn/j7vu4r7srarBQat1S/I5aNV1JTi/suwUUUVidQUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfB/wC1d/ye18P/APsE6d/6V31feFfB/wC1d/ye18P/APsE6d/6V31feFdVf7PovyR52F/iVv8AF+iCiiiuU9EKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPg/9q7/k9r4f/wDYJ07/ANK76vvCvg/9q7/k9r4f/wDYJ07/ANK76vvCuqv9n0X5I87C/wASt/i/RBRRRXKeiFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHwf+1d/wAntfD/AP7BOnf+ld9X3hXwf+1d/wAntfD/AP7BOnf+ld9X3hXVX+z6L8kedhf4lb/F+iCiiiuU9EKKKKACvkj4vf8ABPPwp458UHVvDcln4WgmX99p8FjH5If+8gC/KD/d6DtxwPreitYVZ0/gk16OxhVo066tUjc+D/8Ah2HB/wBDNa/+AK//ABNH/DsOD/oZrX/wBX/4mvvCitfrVf8Anf3s5f7Pwv8AIvuPg/8A4dhwf9DNa/8AgCv/AMTR/wAOw4P+hmtf/AFf/ia+8KKPrVf+d/ew/s/C/wAi+4+D/wDh2HB/0M1r/wCAK/8AxNH/AA7Dg/6Ga1/8AV/+Jr7woo+tV/5397D+z8L/ACL7j4P/AOHYcH/QzWv/AIAr/wDE0f8ADsOD/oZrX/wBX/4mvvCij61X/nf3sP7Pwv8AIvuPg/8A4dhwf9DNa/8AgCv/AMTR/wAOw4P+hmtf/AFf/ia+8KKPrVf+d/ew/s/C/wAi+4+D/wDh2HB/0M1r/wCAK/8AxNH/AA7Dg/6Ga1/8AV/+Jr7woo+tV/5397D+z8L/ACL7j4P/AOHYcH/QzWv/AIAr/wDE0f8ADsOD/oZrX/wBX/4mvvCij61X/nf3sP7Pwv8AIvuPg/8A4dhwf9DNa/8AgCv/AMTR/wAOw4P+hmtf/AFf/ia+8KKPrVf+d/ew/s/C/wAi+4+K/BX/AATwfwR4o0zWrTxNbvJZXCXHk/ZQiybT0JUehP519qUUVhOcqjvJ3Z1UaFOgmqasgoooqDcKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA//9k="))
            ' Layers run from the smallest offset to the largest, so the first child sits closest
            ' to the content.
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            ' PositionX and PositionY rise together by one for each layer, (1,1) up to (5,5). This
            ' makes a diagonal run of copies toward the lower right.
            shadow_item.Add(New XAttribute(positionx, "1"))
            shadow_item.Add(New XAttribute(positiony, "1"))
            ' Blur stays 0 on every layer here, so each copy keeps a sharp edge instead of fading
            ' the way the SmallFiolet layers do.
            shadow_item.Add(New XAttribute(xblur, "0"))
            shadow_item.Add(New XAttribute(spread, "0"))
            ' Every layer in this preset has a different colour value, and the values include both
            ' negative and positive integers. A parser must therefore accept the full signed
            ' range.
            shadow_item.Add(New XAttribute(shadowcolor, "-283887746"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "2"))
            shadow_item.Add(New XAttribute(positiony, "2"))
            shadow_item.Add(New XAttribute(xblur, "0"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "-1996453471"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "3"))
            shadow_item.Add(New XAttribute(positiony, "3"))
            shadow_item.Add(New XAttribute(xblur, "0"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "1912613632"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "4"))
            shadow_item.Add(New XAttribute(positiony, "4"))
            shadow_item.Add(New XAttribute(xblur, "0"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "1778391060"))
            root_shadow_item.Add(shadow_item)
            shadow_item = New XElement(xshadow)
            shadow_item.Add(New XAttribute(inset, "False"))
            shadow_item.Add(New XAttribute(positionx, "5"))
            shadow_item.Add(New XAttribute(positiony, "5"))
            shadow_item.Add(New XAttribute(xblur, "0"))
            shadow_item.Add(New XAttribute(spread, "0"))
            shadow_item.Add(New XAttribute(shadowcolor, "1056984666"))
            root_shadow_item.Add(shadow_item)
            ' As in the other getter, the root is added last and the document has a single root
            ' holding five Shadowitem children.
            document.Add(root_shadow_item)
            Return document
        End Get
    End Property

End Class
