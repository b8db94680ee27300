' Builds, on every read, a new XML document describing one shadow preset titled DropGreen. The
' root Shadowitems element carries attributes for the title, two hex-style colors, a Mimetype of
' jpg and an inline Image string, and holds 26 Shadowitem children. The children step diagonally
' from offset 1,1 to 26,26. The first 25 have zero blur and spread and share one color; the last
' adds a blur of 6 and uses a second color. Every value is written as text, so any consumer must
' parse the numbers, the Boolean and both color formats itself, and since nothing is cached each
' caller owns the document it gets.
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' The getter runs its whole body on each access, so every read allocates a fresh document
    ''' including the full image string; code that needs the preset several times should keep one
    ''' result rather than re-reading the property.
    ''' </summary>
    Public ReadOnly Property DropGreen() As XDocument
        Get
            ' name holds the root element name; xml, items and item are filled in below, and item
            ' is reused for each child in turn.
            Dim name As XName
            Dim xml As XDocument
            Dim items As XElement
            Dim item As XElement
            ' XNamespace.Get with an empty string yields the empty namespace, so every name built
            ' from ns is unqualified and serializes with no prefix or xmlns declaration; a reader
            ' must match elements and attributes by local name alone.
            Dim ns As XNamespace = XNamespace.Get("")
            name = ns.GetName("Shadowitems")
            ' These names are created once and reused for every child, so all 26 Shadowitem
            ' elements share identical attribute names and renaming one string here renames that
            ' attribute everywhere; XML names are case sensitive, so Blur and Spread keep their
            ' capitals even though their variables are lowercase.
            Dim nameTitle As XName = ns.GetName("Title")
            Dim nameForeColor As XName = ns.GetName("ForeColor")
            Dim nameBackColor As XName = ns.GetName("BackColor")
            Dim nameMimetype As XName = ns.GetName("Mimetype")
            Dim nameImage As XName = ns.GetName("Image")
            Dim nameShadowitem As XName = ns.GetName("Shadowitem")
            Dim nameInset As XName = ns.GetName("Inset")
            Dim namePositionX As XName = ns.GetName("PositionX")
            Dim namePositionY As XName = ns.GetName("PositionY")
            Dim nameblur As XName = ns.GetName("Blur")
            Dim namespread As XName = ns.GetName("Spread")
            Dim nameShadowColor As XName = ns.GetName("ShadowColor")
            ' The document starts with only a version 1.0, utf-8 declaration and no standalone
            ' value; the trailing Nothing adds no content, so there is no root until items is
            ' attached at the end of the With block. XDocument.ToString leaves the declaration
            ' out, while saving to a file or writer emits it.
            xml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            ' Only the final .Add inside this block goes through the With target; every other call
            ' works on the local items and item variables.
            With xml
                ' items becomes the document's single root; its attributes describe the preset as
                ' a whole and its children are the individual Shadowitem entries.
                items = New XElement(name)
                items.Add(New XAttribute(nameTitle, "DropGreen"))
                ' ForeColor and BackColor are written as # followed by six hex digits, a different
                ' format from the signed decimal ShadowColor values on the children, so a consumer
                ' needs two ways of reading colors.
                items.Add(New XAttribute(nameForeColor, "#FFFFFF"))
                items.Add(New XAttribute(nameBackColor, "#FDF5E6"))
                ' Mimetype pairs with the Image attribute on the next line; both sit on the root,
                ' so the image belongs to the preset as a whole rather than to any single
                ' Shadowitem.
                items.Add(New XAttribute(nameMimetype, "jpg"))
                ' The image content is stored inline as one long attribute string rather than as a
                ' reference, which keeps the document self-contained but adds that whole string to
                ' every document the property returns.
                items.Add(New XAttribute(nameImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9I6KKK+cPYCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiimTK7QusTiOQqQrldwB7HHegB9FcZo/iTUrn7XbXu2K+spjBP5cTCNm2hgyF1BKlWBzyM5GTjNaGm+JZP7ZXT75UUXAzaTrxvYAlo2H94AFgR1G7gbcnplQlGPPe6MVVjflaszo6K5rxpqGs6RFZ32mtbvZRyhb6GWKRpPLYgB4yitypPIZduMksoUk+AXn7Wt5ZfFDUNCupdK0nQbOeS1kvL6KeSYsMr5iiJSOGGdrAbgMblzkYqPNs9TOriIUf4mm34/wDDH1JRXB+EfFOr6ppAk1C6sZ7tHKNNpqP9nlGAyvGZFBKsrKQRuU54ZhzXkPxM/a6uvh142v8Aw+fD39oC12f6T9tEe7cit93yjjGcde1bSouKTbWvr/kRLF04R55aI+mqK8D8I/tPWXjvwvr15pitaa1pdjLeHT71VIbahIIK43LnAPQ89sivTvhb8SNO+KPgyx12xlhDyIFureNyxtpgBujbIB49ccjBHBqJ03Dz/r/gFU8VSqtKL3vb5Wv+Z11Fcp4u8bWvhnR77U7mb7PYWcbSyzYySB6D1PQDua+T7v8Abe8Qf22XttFtRpAb/UyzSfaGX13g7Qf+An8afs+VpSdmZ1sZSofEfbdFcB4D+JkHjbwvZa7p+65tLhcmF8CVGBwyZ6bgc9eDxyAc12Md6NY0lp9MuYw0qMIpnQsFcZGGXIPDAgrwRgjg0qtKVF+8dFKtGtHmgXqK4/SPEmoX1q32lfs13DI0E8ewhRIpw20uilkPVWwMgg960dH8SNcapJpt6ix3BUy28i/dnQfeHs65GR3BBHcLUqMoxU07p9hRrQk7G/RXLeLNT1rRtS024tntn0eZxb3MbQyGeN2OEdWVWXbnAO8KB13cgV4T4P8A2vDqHxIutM12TSdI8OLO9tHLcef9oLBtqvuVCgBxyG2gZzu45zUb2s97/hb/ADRFbFU6DtU0Pp+imqyyKGUhlYZDA5BFOqDr31QUUUUgCiiigAooooA8K/ag+IF/8NF8K6zY/Oq33l3FuTgTRFH3IfyBB7ECun03UdJ+JXhG3vbOdpbC9RZYpomKSRODkEEcq6MOvUFa8u/bq/5FHw//ANf3/tOSvFP2c/jIfh3r39lanNjw9qDgOzHi2lPAk+h4Dfge1d+Gq+86UvK33L+vU+bxVf2OK1+F/wBXPsDwP8SZrnVrrwd4maODxRbRNJBOAEj1S3AOJox0DgD50HQgkcfd+A/iqP8Ai5fir/sJ3H/oxq+7PHXgKz8cR6TdB/I1LS7uK9sryM/MpVgzLkfwsBj8j2r4U+KZ/wCLleKf+wncf+jGrGvT9nJfP9P6/LTRRj5ylQSeqTVvuf8AX/BPrL9k26muPhDAssryLDeTRxq7EhFyDtHoMsTj1Jrx/wCJfga/8fftNXunWlpJPbme1N1IEJSKLykLFj0HAPXqeK9c/ZH/AOSSj/r/AJv5LWB4m+Pms+DPj5P4fvJIrnw280EHlNEqvBvjT51cAE4ZskNnjOMV6U1Fypc3l+SOSPK8CvaOyv8Aqz531jXJ/BPxG8UtpUcMMZuL6w8jZiMQuzxlQARgAEY7AgfSvRf2O5NRHxKvEtb2a3sfsDvdwIfknwQqBh6gtkHr1HQnPlXxG5+IXifHP/E0uv8A0c1etfsizNo/xS1PTb2J7W7ksJI/KmUo6uroSpU85wD+VcOD96cebs/yb/M5NVXS6KX6r/I9V/a/1eTT/hfb2iNgX1/HE/uqqz/zVa+Lq+wv2zLd5Ph/o8yjKR6kA3tmJ8fyr49rKt/Fn/XRHRmDftFft+rPrf8AYv1SSbwr4g09iSlveJKmTwN6YI/8c/Wu38V/F6P4I/E6yTU1ZvC3iKLfcMiktaXCEIZlA+8pUoGUc/KCOchvOv2KbVl0/wAVXOG2vLbxg9sgOf8A2asX9tPUopvEXhqwVszW9tLM49A7KB/6LNduIaVOD9PyN8PUlTwftI7p6f8AgX9I9X/aA+Lr/Dzxd4K1qymW/wBEvo5RcLA4ZJ4GERV0IOCQDlT3z716FIbTxp4ftrzTb5kWZVubHULY/NE+Mq65+uCp4IJUggkV8QeMZWb4LfDsMxYLNqKrk5wPNU4H5mu3/Zh+M/8Awiupp4W1ifGkXkn+iyueLeYnp/usfyPPc1NGad6Evl/l/l5lSxn75SlpGSXy/wCAfVvgn4lDxMuqeH9Yjj07xbpkZ+1Wa5CXEfRbiDPLRtxxyUJ2nsT+cXiL/kYNU/6+pf8A0M1+g/izwDa+IvEGga9G5tNW0i4DpcRnBkhPEkTY6ggn/wDUTX58eIv+Rg1T/r6l/wDQzXFVp+znFPz/APbSswnOVNRlsno/v/L8T6J/Zl/aabwo1r4T8WXRbRGIjstQlOTZntG5/wCefof4P937v2qrLIoZSGVhkMDkEV+SNfXP7Jvx6sbK2tPBmv61cPJIQmnG7t1WOI9oRN5hJB/hDIMdAeVFO3P6/mRl+OdFqlUfu/l/wPy9D63ooorA+tCiiigAoopk0azRPG+drgqcEg4PuOlAHzb+21pd3q3gnTJrO3kuo7K8Elw0SlvLXY43HHQZI596+Jq+i/2kNN8XfCfXo/7N1vxZDo10xMF9Nr8s8THr5eAqmMj0ZmyBnJ5x883d9cahdS3N3PJc3MzF5JpnLu7Hkkk8kn1NF4y96J8dmL/ftSVn+B9WfstfGf8AtS1j8G6zP/pkC/8AEvnkbmWMf8sjnqyjp7DHbn51+Kn/ACUvxT/2E7j/ANGNXP2N9cabeQXdrM9vcwOJI5YzhkYHIIPrmrM3iPVJNfl1sX00OrSTNcNeW7eVIJGJJYFcbTyemOtdNSr7Xl5t1f8AQ4nWbo+yfRq34n2d+yjY3Fj8I7c3EDweddzSx+YuNyHaAw9jg14r+0V8OfFeofFrU9S03QNUv7S4WGSG4sbWSZeI1U8oDggqeteY/wDC1PGv/Q369/4M5/8A4qj/AIWp41/6G/Xv/BnP/wDFVrUrRqKK1Vv8rGqr0/Yewaf9O56x8I/2cfEmu+KbfXPF1rLYadFN9qlS8bNxdvndgqSSAT94tgn8cjy8+ObvQPirdeKLBszx6nNcopPDqztlT7FSR+NVj8U/GjAg+L9eIP8A1E5//iq5gksSSck1k6lnF09OX89P8jCUqfJywTvfc+6vE0mlftGfB69j0K5R7mRFljikYB4LhPmEbjtnkZ6YORxXxTdeFdZs9aOjzaVeJqobb9j8ljKT7LjJ+opmg+I9U8L3wvNI1G5026HHm20pQkZzg46j2PFd6P2lfiVHH5f/AAkrYx3s7cn8/LzVTlTqS53p3NalaNeK9po11X9I+kfhbpVj+z98IftXiadLG5mdru5QsC3mMAFiUfxNtUDA757c18i/ETxtd/Ebxjf65cqUa4fEUIOfLjHCIPw/Mk1R8SeLta8YXn2rWtTutTnGdrXEhYJnqFHRR7ACqOm6peaNex3mn3c9jdxZMdxbSNHImRg4ZSCOCR+NTVqe1kr6JbIVSunTVKGkV+J6t488H6zp/wADPAlzPp1xHFBLePOWjIMQkkBjLD+EEDjPt615CrV0/wDwtTxr/wBDfr3/AIM5/wD4quammkuJnlldpZZGLO7klmJOSSe5rObUpXjsY1JRko26Kx9lfs0fGf8A4TTRx4c1efOuWMf7mWRubqEcZz3Ze/qMH1r5C8Rf8jBqn/X1L/6GabomtX3h3VLbUtNuXtL62cSRTR9VP9R7Hgg4qrdXEl1cSzytvllcu7YAySck8VVWo6soye6Tv+H9MuVZyoqlLo/wI6KKKg5j7b/Zd+LXi7xRo0Wma9az3VrAm211iTbmVQcbHydzMP7wBzjnkZP0nGSyAnrXzh+zXpo/4Rvw2/mMFe23beMdTX0gq7VAoqfG12Ptcu5vq8bu/wDWwtFFFZnphRRRQBkeKvCul+NtBu9G1m0S90+6Xa8b9vRlPZgeQR0r89Pjl8DdU+DevbH33uhXTH7FqG3r38t8dHA/PqO4H6RVkeKvC2meNNBu9H1ezhvrG4Xa0UwJXPY8EEEHnIIPoRUNNPmjucmKwsMVDllo1s+3/APynBrt/g74bs/F3jq20m+j822uIJwy5wQRGxBB7EEA/hU3xq+G+p/DXxnPYX2l2+n2smXtJLHzTbzx5+8hkd2z6qWJB/Am5+zvcR2/xX0kyOqApMoLHGT5TcVrC01ddn+R8b7OVGuqdTdNfmYvxI+Gep/DnUljuUaXT52b7NdgfK4B5B9GHpXH1+j3iD4d6Z8Svh1Ppt5GJFkLFHX70bg/K6nsQf8ADoa+A/HngXVPh74gn0rVItrqSY5lHyTJnhl/w7VEZPZnVjcH7G1SHwv8DnaKkkheOOJ2jKq4JVsHDc4zUdaHlBXo3gnT9M+JGn2nhe7mh0vXIgyaVqEnyxyszFhBKewLE7W7E/g3nNOikaFgynBpNKSsy4y5Xcm1LTbrR9QubG9ge2vLaRoZoZBhkdTgg+4IqvXvOsfD24+KHwz0PxJDI1z4rWFkuGfGbuNHZYwx7uEVQGPJHBPQjwiWJ7eV45UaORCVZGGCpHUEdjST1cXui6lNwtJLR7DaKKKoxAda9E+Cvg6y8deINT0u+TdG2nu6MvDRuHTDKfUZ/pXn0kMkSozoyK43KWGAwzjIr139l66it/iJcCWRUL2EioGONx3IcD1OAT+FNLmv6P8AI0pq9SKfdfmcL4++H+q/D3VxZ6jEfKlXzLa5UfJMnqPQjuO30IJ5mv0V+JHwp0/4ofDiOzlAS4WPzIJ1GWikGcMPbsR3BNfAPirwrqXgvXLjStVgMF1Cfqrr2ZT3B/zzWUZP4ZHdjMI8O1KPws+zf2YLtbjwz4eUdY4Cp/M19GV8sfsiTO+mWSN0VTj8zX1PVN80m/M+ky93w8QooopHpBRRRQAUUUUAcj8UPh3o/wATfCtxpGsQb4z88M6geZBJjh0PY/oRwa+Srr9kW60u+XyfFL70YFJU08qQQeCP3vBr7iKhuCM1E1nA3JgjJ90FK1ndHHiMLTxNudbHFfCrSb7RfDdrZaleJqF3GMPcpB5PmehK7jg464P4CsL42fB3T/iNo5ilj2zA5jnQfPG3qP8ADvXqqwpH91FX6DFOZQwwRkU3725oqMfZ+z6Hyx4b/Zkgn8Er4e19ladWkMV9bA7omLEq4z7YyvQ9M9DXmviH9ku90ZmFvr323HT/AEHZn/yIa+7vs8f9xT+FNazgbkwRk+6Cl5nFLLqMoqNtj8/rH9mXUbj/AF+qG2/7dN3/ALOKtTfsu3SyKkWuNNuOM/Ycf+1K+9vsNt/z7xf98Cj7FbjpBEP+ACjXuY/2XSPIPhD8N/8AhH9Ds7CYeYLeER7yu3cccnGTjJrzv40fszweINQl1GwzZ3bfekjTKv8A7w7n3r6oWNE+6qr9BikkjSVcOoYe4oau79TteDpukqTWiPzok/Zv8TLIyi608KDx5jyAn8Ahro/CX7Md5cXcbalcLcAHmK3UhPxY8n8hX3PJ4f06Ztz2cTH6VNb6XaWv+qt0T6CnqcKyqmndniGqfs36J4k8CnSr2L7JOi7rW8iUb7d8dQO6+q9x6EAjxZf2Tb3R9SiktvFTxzxPujmSwKkEdCP3tfcJUMMEAj6VEbOBjkwRk/7gpRXLrE6qmAo1LXWxzPw9sbrT/Dtna39wl3dRxhJJo4fKVz67MnH5/wCFef8Ax2+Btj8RbFcDyLtSTDdKuWjJ/mPUf1wa9pWNI/uoq/QYpWUOMMMinL3tzqlRjKn7OWqPFvgT8NbrwDY2FreGN7mGPbI8JJQnJ6ZAP6V7XTFhRTkKAafT63Ko0o0YKEdkf//Z"))
                ' Each Shadowitem is a new element with no parent, so XElement.Add attaches it
                ' directly instead of copying it, and reassigning item afterwards leaves the
                ' attached element untouched.
                item = New XElement(nameShadowitem)
                ' Inset is the text False rather than a Boolean value; Boolean.Parse reads it
                ' without regard to case, and every child in this document uses False.
                item.Add(New XAttribute(nameInset, "False"))
                ' The first child sits at offset 1,1; each following child moves one unit further
                ' along both axes, so the Nth child has PositionX and PositionY both equal to N.
                item.Add(New XAttribute(namePositionX, "1"))
                item.Add(New XAttribute(namePositionY, "1"))
                ' Blur and Spread are 0 on each of the first 25 children; only the 26th changes
                ' Blur.
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                ' ShadowColor is a signed decimal integer in text form; the first 25 children all
                ' repeat -11897779, so changing that color means editing all 25 occurrences.
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                ' Children keep the order in which they are added, so document order matches
                ' offset order from 1 up to 26.
                items.Add(item)
                ' Second child at 2,2; from here each block differs from the one before only in
                ' its two position values, up to and including the 25th.
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "2"))
                item.Add(New XAttribute(namePositionY, "2"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "3"))
                item.Add(New XAttribute(namePositionY, "3"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "4"))
                item.Add(New XAttribute(namePositionY, "4"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "5"))
                item.Add(New XAttribute(namePositionY, "5"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "6"))
                item.Add(New XAttribute(namePositionY, "6"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "7"))
                item.Add(New XAttribute(namePositionY, "7"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "8"))
                item.Add(New XAttribute(namePositionY, "8"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "9"))
                item.Add(New XAttribute(namePositionY, "9"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                ' Tenth child: offset 10,10 with zero blur, zero spread and the shared color,
                ' matching the rule that child N sits at N,N.
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "10"))
                item.Add(New XAttribute(namePositionY, "10"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "11"))
                item.Add(New XAttribute(namePositionY, "11"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "12"))
                item.Add(New XAttribute(namePositionY, "12"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "13"))
                item.Add(New XAttribute(namePositionY, "13"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "14"))
                item.Add(New XAttribute(namePositionY, "14"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "15"))
                item.Add(New XAttribute(namePositionY, "15"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "16"))
                item.Add(New XAttribute(namePositionY, "16"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                ' Seventeenth child at 17,17; the run so far has no gaps and no repeated offsets,
                ' each step adding exactly 1 to both X and Y.
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "17"))
                item.Add(New XAttribute(namePositionY, "17"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "18"))
                item.Add(New XAttribute(namePositionY, "18"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "19"))
                item.Add(New XAttribute(namePositionY, "19"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "20"))
                item.Add(New XAttribute(namePositionY, "20"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "21"))
                item.Add(New XAttribute(namePositionY, "21"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "22"))
                item.Add(New XAttribute(namePositionY, "22"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "23"))
                item.Add(New XAttribute(namePositionY, "23"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "24"))
                item.Add(New XAttribute(namePositionY, "24"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                ' The 25th child, at 25,25, is the last one with zero blur and the shared color,
                ' closing the uniform run of 25 entries.
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "25"))
                item.Add(New XAttribute(namePositionY, "25"))
                item.Add(New XAttribute(nameblur, "0"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-11897779"))
                items.Add(item)
                ' The 26th and final child breaks the pattern: it continues the diagonal to 26,26
                ' but sets Blur to 6 and uses a second color, -16362996, and being added last it
                ' comes after all 25 uniform entries in document order.
                item = New XElement(nameShadowitem)
                item.Add(New XAttribute(nameInset, "False"))
                item.Add(New XAttribute(namePositionX, "26"))
                item.Add(New XAttribute(namePositionY, "26"))
                ' This is the only nonzero Blur in the document; Spread stays 0 here as it does on
                ' every other child.
                item.Add(New XAttribute(nameblur, "6"))
                item.Add(New XAttribute(namespread, "0"))
                item.Add(New XAttribute(nameShadowColor, "-16362996"))
                items.Add(item)
                ' The root is attached only after its attributes and all 26 children are in place,
                ' so the document is never handed out half built; an XDocument accepts a single
                ' root element, so adding a second element here would throw.
                .Add(items)
            End With
            ' The caller receives the document built by this call rather than a shared instance,
            ' so it may modify the document or move its root without affecting later reads.
            Return xml
        End Get
    End Property

End Class
