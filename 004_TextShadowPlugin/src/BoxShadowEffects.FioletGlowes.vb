' Builds, on every read, an XML preset for a layered glow: one Shadowitems root with a title,
' foreground and background colors and an embedded image, followed by eight Shadowitem children.
' The element and attribute names are created once at the top of the getter and reused for every
' element and attribute, so each name is spelled in a single place. All values, including numbers
' and booleans, are written as strings, so whoever reads the document has to parse them. The eight
' children differ only in Blur and ShadowColor: Blur grows from 10 to 150, and ShadowColor changes
' after the third item.
Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' The property has only a getter, and the whole tree, including the long image string, is
    ''' rebuilt on each access, so every read pays the full construction cost.
    ''' </summary>
    Public ReadOnly Property FioletGlowes As XDocument
        Get
            ' Every XName below is built from this one namespace object, so all elements and
            ' attributes in the result share the same namespace and a reader must look them up
            ' with matching names.
            Dim ns As XNamespace = XNamespace.Get("")
            Dim ElementShadowitems As XName = ns.GetName("Shadowitems")
            Dim AttributteTitle As XName = ns.GetName("Title")
            Dim AttributteForeColor As XName = ns.GetName("ForeColor")
            Dim AttributteBackColor As XName = ns.GetName("BackColor")
            Dim AttributteMimetype As XName = ns.GetName("Mimetype")
            Dim AttributteImage As XName = ns.GetName("Image")
            ' Only two element names exist, the root and its repeated child; the rest are
            ' attribute names, and those from Inset down are used only on the child items.
            Dim ElementShadowitem As XName = ns.GetName("Shadowitem")
            Dim AttributteInset As XName = ns.GetName("Inset")
            Dim AttributtePositionX As XName = ns.GetName("PositionX")
            Dim AttributtePositionY As XName = ns.GetName("PositionY")
            Dim AttributteBlur As XName = ns.GetName("Blur")
            Dim AttributteSpread As XName = ns.GetName("Spread")
            Dim AttributteShadowColor As XName = ns.GetName("ShadowColor")
            ' The declaration is stored on the document and is written out by Save, but
            ' XDocument.ToString leaves it out, so callers that serialize with ToString get no
            ' declaration line.
            Dim xd As XDocument = New XDocument(
             New XDeclaration("1.0", "utf-8", Nothing))
            ' The root is filled with attributes and children before it is attached to the
            ' document at the end of the getter.
            Dim xe_Shadowitems As XElement = New XElement(ElementShadowitems)
            ' The Title text is a separate literal from the property name, so renaming the
            ' property does not change the stored title, and the reverse is also true.
            xe_Shadowitems.Add(New XAttribute(AttributteTitle, "FioletGlowes"))
            ' ForeColor and BackColor are hex strings of the form #RRGGBB, while ShadowColor on
            ' the children is signed decimal text, so the two kinds of color attribute use
            ' different formats.
            xe_Shadowitems.Add(New XAttribute(AttributteForeColor, "#FFFFFF"))
            xe_Shadowitems.Add(New XAttribute(AttributteBackColor, "#000000"))
            ' Mimetype labels the format of the Image attribute that follows. If the image data is
            ' replaced, this label has to be kept in step with it by hand.
            xe_Shadowitems.Add(New XAttribute(AttributteMimetype, "jpg"))
            ' The image is stored inline as one encoded text attribute, so the preset carries its
            ' own image and needs no separate file, at the cost of a very large attribute.
            xe_Shadowitems.Add(New XAttribute(AttributteImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD857W2zjitm1sd2OKisLfdjiup0jTvOcDFfdYehzH69gcHz2KVtppOPlrUt9LJx8td1oPgWS+27Ys5rvtH+Dl1dbSLbNe/Sw8I/EfZYfB0or3meNQaQePlrQh0c8fLXvtt8CbraD9l/Sr0fwNuV/5dR+VepThQ7n0FGlhFvI8Bj0f/AGasLpH+zXv6/BG5H/LsPyqQfBO5/wCfUflXdH6v3PWgsEvtI+fxpP8As09dJ/2a9+HwTuv+fYflTv8AhSt1/wA+36Vonh+50J4L+ZHgP9k/7NH9k/7Ne/8A/Clbn/n2H5Uf8KVuf+fYflVXw/8AMVzYL+ZHgH9k/wCzSNpP+zX0B/wpW5/59h+VIfgrdf8APt+lF8P/ADBzYL+ZHz6dJ/2aY2kf7NfQh+Cd1/z7D8qb/wAKTuv+fYflUP6v3M39S/mR87yaP/s1Tm0f/Zr6Rb4JXP8Az7D8qgk+B9yf+XYflWElQfU46kcG18SPmafRzz8tZtxpRGflr6gm+BV0c/6KPyrn9W+Cl3bqT9mArz6lOi9meJWoYaXwyPmu500jPy1k3VjjPFe4658OprPduhxivO9c0b7KzArivJrYZW0PnMVgItNxPOrq1254rLaH5jxXV39rjPFYckPzmvnK1GzPh8VhuWR0mm2+ccV3nhOw864UYrktKh+7XpngKz8y+UY9K+pwdLQ/Qsrw6aufVP7Pfwsi8Watp9nKPLSeWOMybN20MwGcZ5xX25o37M2h6TGq/aFmI/i+zgf+zV4r+yno6Q6hYSbeQ8Z/Wvs6vk83xdanX5ISsj844lzLE0cX7KjOyPN1+BuiooAK/wDfof40/wD4Ulo3qv8A36H+Nei0V4P1zEfzs+P/ALUxv/P1nnf/AApPR/Vf+/Q/xo/4Upo/qv8A36H+NeiUUfXcR/Ox/wBq43/n6zzv/hSmj+q/9+h/jR/wpXR/7y/9+h/jXolFH13EfzsP7Wx3/P1nnf8AwpXR/wC8v/fof40f8KV0f+8v/fof416JRT+u4j+dh/a2O/5+s87/AOFK6P8A3l/79D/Gj/hSuj/3l/79D/GvRKKPruI/nYf2tjv+frPO/wDhSmj+q/8Afof40f8AClNH9V/79D/GvRKKX13EfzsP7Wx3/P1nnf8AwpTR/Vf+/Q/xpP8AhSejeq/9+h/jXotFH13EfzsX9q43/n6zzg/A/Rj3X/v0P8az9Q/Z30K/QqZFX/tgD/WvV6KPruI/nYLNcandVWfCn7RnwCsvBsZNo4uUeDzd/lbNpywx1Pp196+BfiBpP2W6mXGMNX69/tJWK3mhuSMnyMfqa/LH4vaeIdQucD+Ovv8AJ6ssTQvN3Z+zcM4ipj8Hes7s8A1O2wW4rnZIf3hrs9WhwzcVy8sf7xvrWGKp2kcmYUeWZ0ujxcLXqnw7h/4mC/hXmuipwteq/D2P/Tl/Cvo8FD3T7nKqX7s/RT9l9dtxZf7yfzr62r5N/ZjH+kWX+8n86+sq/Ns60xTPwjipWzBoKKKK8A+NCiiigAooooAKKKKACiiigAooooAKKKKACiiigDyT9oAZ0OT/AK4n+Zr8u/jNFm/uf9+v1F+P3/IDk/64n+Zr8w/jEn+n3P8Av1+m8NxvRZ++cCx5sKz591iH5nrkpo/3jfWu41qPlq4+Zf3rcd66MZD3jtzSnaodDopGFr1b4en/AE5fwryLRpeFr1X4eS/6cvPpXr4KXuH0uUzXs/kfo7+zJ/x8WX+8n86+sa+TP2YWzcWX+8n86+s6/M87/wB6Z+CcVu+YMKKKK+fPjAooooAKKKKACiiigAooooAKKKKACiiigAooooA8l+Pv/IEk/wCuJ/ma/Mb4wn/T7j/fr9Ofj9/yA5P+uJ/ma/MD4ySYv7n/AH6/TuGnaiz9/wCA5cuFZ4frTDLVxsx/et9a6rWZeWrkJn/eN9a6cbL3juzWadQ0tJl4WvUfh5cBb9cn0ryHS5sYr0TwVe+Vdqc+la4KppY6Mrre7Y/Tz9lu4WS5sgDzuT+dfXdfBv7JvihDr+l27PzJNEgHuWAr7yr4POotYm5+O8Vxccfd9UFFFFfPnxgUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAeQftCSiPQpMnH7g/zNflv8ZLoNqFzg/x1+kf7V3iCPS9M8gvtdrXcB/wJh/Svy4+KGqfaL64Oc5av0nILww/MfuvBt6WC5n1PLNXmyzc1yk0n7xvrW5qs4LNzXMySfvG+tPF1LyKzKteoT6dcdOa7Pw7qHkzKc15xY3OMc10FhqBjIINYYWvynJl+L5ban1L8OviefD7RskmCMd6+i/C/wC1NJbQpG0y4H+3X55WPiCSPGHrfs/F1xHjEtev7KhiPjR9N9XwmN/jK5+kMP7UwZR++X/vup1/agDf8tV/77r88LfxtdcDzq0IfGl1/wA9a6IZXg5dDspcPZZPoj9BB+04P+eq/wDfVL/w02P+ey/9918DR+Mrn/nrUq+MLn/nrXUsmwfY9CPC+WPoj71/4aaH/PZf++qP+Gmh/wA9l/77r4NHjC5/5608eL7n/nrV/wBi4PsaLhXLOyPu/wD4aaH/AD2X/vuj/hpof89l/wC+6+EP+Euuf+etH/CXXP8Az1p/2Lg+xX+qmWdkfd//AA00P+ey/wDfdH/DTQ/57L/33Xwh/wAJdc/89aP+Euuf+etH9i4PsL/VXLOyPu//AIaaH/PZf++qT/hpsf8APZf++q+Dz4wuf+etMbxhc/8APWp/sXB9iXwtlnZH3l/w04P+eq/9918GN4yuf8AnrVWbxpdf89qylk+DXQwnwzlkeiPvdv2pFX/AJbL/wB91z+uftVOI2CTLn/fr4an8bXX/Pasi88YXD5zLmuSWW4SDvY8ypkeW0ndJH0V8RvjlL4ijlR5Rhv9qvmzxdrAuppG3Zyay77xHLJnMlc7qGqGTOWrGc4UY2gc1SrSw0OSloipqVzuLc1z8k3zmrN7dbs81jyTfOa+cxFW8j4bGYnmmRW9ztrUt7wjFFFcFGTPIw1SSNK31AjFaUGpmiivXpVJdz6XD4ip3NCHVT61eh1g+poor1Kdafc+ho4qr3LsesH1NWF1g+poorvjWn3PZp4qrbckXWD709dYPqaKK3Vafc6liqvcd/a5o/tc0UVXtpmn1qr3D+1zSNq5ooo9tPuL61V7jDrB96jbWD6miis3Wn3MpYqr3IX1j3NU5tYPqaKK5p1p9zz6uKq9yjNqx96z59UPrRRXnVKs+54dbE1H1M641EnNZtxfFs0UV5NWpI+dxFab3ZmXF1ms5p/mNFFeTUk7nzVacmz/2Q=="))
            ' Each Shadowitem gets the same six attributes in the same order: Inset, PositionX,
            ' PositionY, Blur, Spread, ShadowColor. The numeric suffix on the variable name
            ' matches the Blur value.
            Dim xe_Shadowitem_Blur10 As XElement = New XElement(ElementShadowitem)
            ' Inset is the text "False", not a Boolean, so a reader must convert it, for example
            ' with Boolean.Parse.
            xe_Shadowitem_Blur10.Add(New XAttribute(AttributteInset, "False"))
            xe_Shadowitem_Blur10.Add(New XAttribute(AttributtePositionX, "0"))
            xe_Shadowitem_Blur10.Add(New XAttribute(AttributtePositionY, "0"))
            xe_Shadowitem_Blur10.Add(New XAttribute(AttributteBlur, "10"))
            xe_Shadowitem_Blur10.Add(New XAttribute(AttributteSpread, "0"))
            ' The first three items (Blur 10, 20 and 30) share the ShadowColor text "-1".
            xe_Shadowitem_Blur10.Add(New XAttribute(AttributteShadowColor, "-1"))
            ' Children appear in the document in the order they are added here, so Blur values
            ' ascend 10, 20, 30, 40, 70, 80, 100, 150 from first to last.
            xe_Shadowitems.Add(xe_Shadowitem_Blur10)
            Dim xe_Shadowitem_Blur20 As XElement = New XElement(ElementShadowitem)
            xe_Shadowitem_Blur20.Add(New XAttribute(AttributteInset, "False"))
            xe_Shadowitem_Blur20.Add(New XAttribute(AttributtePositionX, "0"))
            xe_Shadowitem_Blur20.Add(New XAttribute(AttributtePositionY, "0"))
            xe_Shadowitem_Blur20.Add(New XAttribute(AttributteBlur, "20"))
            xe_Shadowitem_Blur20.Add(New XAttribute(AttributteSpread, "0"))
            xe_Shadowitem_Blur20.Add(New XAttribute(AttributteShadowColor, "-1"))
            xe_Shadowitems.Add(xe_Shadowitem_Blur20)
            Dim xe_Shadowitem_Blur30 As XElement = New XElement(ElementShadowitem)
            xe_Shadowitem_Blur30.Add(New XAttribute(AttributteInset, "False"))
            xe_Shadowitem_Blur30.Add(New XAttribute(AttributtePositionX, "0"))
            xe_Shadowitem_Blur30.Add(New XAttribute(AttributtePositionY, "0"))
            xe_Shadowitem_Blur30.Add(New XAttribute(AttributteBlur, "30"))
            xe_Shadowitem_Blur30.Add(New XAttribute(AttributteSpread, "0"))
            xe_Shadowitem_Blur30.Add(New XAttribute(AttributteShadowColor, "-1"))
            xe_Shadowitems.Add(xe_Shadowitem_Blur30)
            ' From this item onward the ShadowColor changes, so the last five and widest blurs
            ' form a second color group.
            Dim xe_Shadowitem_Blur40 As XElement = New XElement(ElementShadowitem)
            xe_Shadowitem_Blur40.Add(New XAttribute(AttributteInset, "False"))
            xe_Shadowitem_Blur40.Add(New XAttribute(AttributtePositionX, "0"))
            xe_Shadowitem_Blur40.Add(New XAttribute(AttributtePositionY, "0"))
            xe_Shadowitem_Blur40.Add(New XAttribute(AttributteBlur, "40"))
            xe_Shadowitem_Blur40.Add(New XAttribute(AttributteSpread, "0"))
            ' "-65314" is kept as signed decimal text, like "-1" above, so any reader must convert
            ' it with the same rule it uses for the other items.
            xe_Shadowitem_Blur40.Add(New XAttribute(AttributteShadowColor, "-65314"))
            xe_Shadowitems.Add(xe_Shadowitem_Blur40)
            ' Blur jumps from 40 to 70 here, so the spacing between layers is uneven: steps of 10
            ' up to 40, then 30, 10, 20 and 50.
            Dim xe_Shadowitem_Blur70 As XElement = New XElement(ElementShadowitem)
            xe_Shadowitem_Blur70.Add(New XAttribute(AttributteInset, "False"))
            xe_Shadowitem_Blur70.Add(New XAttribute(AttributtePositionX, "0"))
            xe_Shadowitem_Blur70.Add(New XAttribute(AttributtePositionY, "0"))
            xe_Shadowitem_Blur70.Add(New XAttribute(AttributteBlur, "70"))
            xe_Shadowitem_Blur70.Add(New XAttribute(AttributteSpread, "0"))
            xe_Shadowitem_Blur70.Add(New XAttribute(AttributteShadowColor, "-65314"))
            xe_Shadowitems.Add(xe_Shadowitem_Blur70)
            Dim xe_Shadowitem_Blur80 As XElement = New XElement(ElementShadowitem)
            xe_Shadowitem_Blur80.Add(New XAttribute(AttributteInset, "False"))
            xe_Shadowitem_Blur80.Add(New XAttribute(AttributtePositionX, "0"))
            xe_Shadowitem_Blur80.Add(New XAttribute(AttributtePositionY, "0"))
            xe_Shadowitem_Blur80.Add(New XAttribute(AttributteBlur, "80"))
            xe_Shadowitem_Blur80.Add(New XAttribute(AttributteSpread, "0"))
            xe_Shadowitem_Blur80.Add(New XAttribute(AttributteShadowColor, "-65314"))
            xe_Shadowitems.Add(xe_Shadowitem_Blur80)
            Dim xe_Shadowitem_Blur100 As XElement = New XElement(ElementShadowitem)
            xe_Shadowitem_Blur100.Add(New XAttribute(AttributteInset, "False"))
            xe_Shadowitem_Blur100.Add(New XAttribute(AttributtePositionX, "0"))
            xe_Shadowitem_Blur100.Add(New XAttribute(AttributtePositionY, "0"))
            xe_Shadowitem_Blur100.Add(New XAttribute(AttributteBlur, "100"))
            xe_Shadowitem_Blur100.Add(New XAttribute(AttributteSpread, "0"))
            xe_Shadowitem_Blur100.Add(New XAttribute(AttributteShadowColor, "-65314"))
            xe_Shadowitems.Add(xe_Shadowitem_Blur100)
            ' This is the last and widest layer. A new layer needs a full block like this one with
            ' all six attributes, because nothing here fills in a missing attribute.
            Dim xe_Shadowitem_Blur150 As XElement = New XElement(ElementShadowitem)
            xe_Shadowitem_Blur150.Add(New XAttribute(AttributteInset, "False"))
            xe_Shadowitem_Blur150.Add(New XAttribute(AttributtePositionX, "0"))
            xe_Shadowitem_Blur150.Add(New XAttribute(AttributtePositionY, "0"))
            xe_Shadowitem_Blur150.Add(New XAttribute(AttributteBlur, "150"))
            xe_Shadowitem_Blur150.Add(New XAttribute(AttributteSpread, "0"))
            xe_Shadowitem_Blur150.Add(New XAttribute(AttributteShadowColor, "-65314"))
            xe_Shadowitems.Add(xe_Shadowitem_Blur150)
            ' Attaching the root here gives the document its single root element. XDocument allows
            ' only one, so adding a second element at this level would throw.
            xd.Add(xe_Shadowitems)
            ' The returned document is newly built and is not held anywhere else, so a caller can
            ' modify it without affecting what later reads of the property return.
            Return xd

        End Get
    End Property


End Class
