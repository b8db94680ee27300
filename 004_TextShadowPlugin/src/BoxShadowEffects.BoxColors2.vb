' Supplies a box-shadow preset as an XML document, built with LINQ to XML on every read of the
' property. A single Shadowitems root holds the preset's title, two colors, an image format label
' and an image payload as attributes. It also holds ten Shadowitem children, each describing one
' shadow layer by inset flag, X and Y offset, blur, spread and color. Every value is written as
' text, so whatever reads the document has to parse the numbers, flags and colors itself. Nothing
' is kept between calls, so each read yields a separate document that the caller may change
' without affecting later reads.
Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' The getter computes its result each time instead of returning a stored field. Repeated reads
    ''' cost a full rebuild, and two reads return distinct objects that are never the same
    ''' reference.
    ''' </summary>
    Public ReadOnly Property BoxColors2() As XDocument
        Get
            ' Every XName below comes from this one namespace object. A reader must look names up
            ' in the same namespace, or element and attribute lookups will find nothing.
            Dim ns As XNamespace = XNamespace.Get("")
            Dim shadowitems As XName = ns.GetName("Shadowitems")
            Dim title As XName = ns.GetName("Title")
            Dim foreColor As XName = ns.GetName("ForeColor")
            Dim backColor As XName = ns.GetName("BackColor")
            ' The written name is Mimetype, with a lower-case t, not the variable's spelling. XML
            ' names are case-sensitive, so a reader asking for MimeType would miss this attribute.
            Dim mimeType As XName = ns.GetName("Mimetype")
            Dim image As XName = ns.GetName("Image")
            Dim shadowitem As XName = ns.GetName("Shadowitem")
            Dim inset As XName = ns.GetName("Inset")
            Dim positionX As XName = ns.GetName("PositionX")
            Dim positionY As XName = ns.GetName("PositionY")
            ' The attribute is written as Blur even though the variable is blurRadius. Only the
            ' quoted text reaches the document, so readers must use Blur.
            Dim blurRadius As XName = ns.GetName("Blur")
            Dim spread As XName = ns.GetName("Spread")
            Dim shadowColor As XName = ns.GetName("ShadowColor")
            Dim shadowitemsElement As XElement
            Dim shadowitemElement As XElement
            ' The document starts with only the XML declaration; the Nothing content argument adds
            ' no node. The root element is attached at the end of the With block once it is
            ' complete.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            ' Inside this block only the final .Add at the end uses doc. Everything before it
            ' works on standalone elements.
            With doc
                ' The root is filled while still detached, and it becomes the document's root only
                ' once all attributes and children are in place.
                shadowitemsElement = New XElement(shadowitems)
                ' The title text matches the property name, which lets a reader tell this preset
                ' apart from others built the same way.
                shadowitemsElement.Add(New XAttribute(title, "BoxColors2"))
                ' ForeColor and BackColor use hash-prefixed hex strings, while every ShadowColor
                ' further down is a signed decimal integer string. A reader therefore has to
                ' handle two color formats in one document.
                shadowitemsElement.Add(New XAttribute(foreColor, "#FFFFFF"))
                shadowitemsElement.Add(New XAttribute(backColor, "#A0522D"))
                shadowitemsElement.Add(New XAttribute(mimeType, "jpg"))
                ' Image holds a long encoded text constant as a plain attribute. Mimetype above
                ' labels its format as jpg, so if the payload is replaced, that label must be kept
                ' in step with it.
                shadowitemsElement.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDySiiiv5yPhAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACtPw3Ck+tW6SIsiHdlWGQflPasytbwt/yHrX/gX/AKCaxrfw5ejPpOGoxqZ5gYTV06tO6/7fR2ml6VY6l458J+HfsVvH/b2ow6f9p8pT5HmSpHv24+bG/OMjp1r6t/4d/wBj/wBDVb/+CRf/AI9Xy54Y/wCS5fCj/sY7P/0pgr9Wq+74ZyPL8wy+NfE0+aTvrzSXV9mj+nvELFSyOeEWXwhDnjJy/dwd2pWXxRfTsfJH/Dv+x/6Gq3/8Ei//AB6j/h3/AGP/AENVv/4JF/8Aj1fW9FfWf6q5P/z5/wDJp/8AyR+Rf6z5n/ND/wAFUv8A5A+SP+Hf9j/0NVv/AOCRf/j1H/Dv+x/6Gq3/APBIv/x6vreij/VXJ/8Anz/5NP8A+SD/AFnzP+aH/gql/wDIHyR/w7/sf+hqt/8AwSL/APHqP+Hf9j/0NVv/AOCRf/j1fW9FH+quT/8APn/yaf8A8kH+s+Z/zQ/8FUv/AJA+SP8Ah3/Y/wDQ1W//AIJF/wDj1H/Dv+x/6Gq3/wDBIv8A8er63oo/1Vyf/nz/AOTT/wDkg/1nzP8Amh/4Kpf/ACB8kf8ADv8Asf8Aoarf/wAEi/8Ax6j/AId/2P8A0NVv/wCCRf8A49X1vRR/qrk//Pn/AMmn/wDJB/rPmf8AND/wVS/+QPkj/h3/AGP/AENVv/4JF/8Aj1H/AA7/ALH/AKGq3/8ABIv/AMer63oo/wBVcn/58/8Ak0//AJIP9Z8z/mh/4Kpf/IHyR/w7/sf+hqt//BIv/wAeo/4d/wBj/wBDVb/+CRf/AI9X1vRR/qrk/wDz5/8AJp//ACQf6z5n/ND/AMFUv/kD5I/4d/2P/Q1W/wD4JF/+PUf8O/7H/oarf/wSL/8AHq+t6KP9Vcn/AOfP/k0//kg/1nzP+aH/AIKpf/IH5i/Hb4Y2HwU+J2leEC1vrH27Tl1D7Z9lWDZueZNmzLZ/1PXI+90458v8aW8FpJZJDBHDvEhPlqFzjb1x9a94/b3/AOTnvC//AGL9r/6VXleE+PP+PnTv9yb+cdflmeYGhl+aRo4ZWja9rt9+7Z+s8UUaFfgFY2VKKqzp025KMU7+1SvolbRdLHM0UUVwn8ghWt4W/wCQ9a/8C/8AQTWTWt4W/wCQ9a/8C/8AQTWNb+FL0Z9Nwv8A8j7Af9fqf/pcTvvDH/JcvhR/2Mdn/wClMFfq1X5S+GP+S5fCj/sY7P8A9KYK/Vqv1ng3/kVQ9X/6Uz+kPFj+JgP8E/8A0thRRRX3R+CBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB+dv7e//ACc94X/7F+1/9KryvCfHn/Hzp3+5N/OOvdv29/8Ak57wv/2L9r/6VXleE+PP+PnTv9yb+cdfh/FP/I5h/h/zP6H4h/5NvD/r1T/9PHM0UUV4R/HoVreFv+Q9a/8AAv8A0E1k1reFv+Q9a/8AAv8A0E1jW/hS9GfTcL/8j7Af9fqf/pcTvvDH/JcvhR/2Mdn/AOlMFfq1X5S+GP8AkuXwo/7GOz/9KYK/Vqv1ng3/AJFUPV/+lM/pDxY/iYD/AAT/APS2FFFFfdH4IFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH52/t7/wDJz3hf/sX7X/0qvK8J8ef8fOnf7k384692/b3/AOTnvC//AGL9r/6VXleE+PP+PnTv9yb+cdfh/FP/ACOYf4f8z+h+If8Ak28P+vVP/wBPHM0UUV4R/HoVreFv+Q9a/wDAv/QTWTWt4W/5D1r/AMC/9BNY1v4UvRn03C//ACPsB/1+p/8ApcTvvDH/ACXL4Uf9jHZ/+lMFfq1X5S+GP+S5fCj/ALGOz/8ASmCv1ar9Z4N/5FUPV/8ApTP6Q8WP4mA/wT/9LYUUUV90fggUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfnb+3v8A8nPeF/8AsX7X/wBKryvCfHn/AB86d/uTfzjr3b9vf/k57wv/ANi/a/8ApVeV4T48/wCPnTv9yb+cdfh/FP8AyOYf4f8AM/ofiH/k28P+vVP/ANPHM0UUV4R/HoVreFv+Q9a/8C/9BNZNaGgXcFjq0E9zNHbwru3SSsFUZUgZJ9zWNZN05JdmfS8MtRz3AN/8/qf/AKXEg+Nmp2Njb6ZDfTeUlws6D5WORhAeg968U8nw5/0En/79P/hX03fa54b1K3MF1qemzxZzta6TGR+NZvk+Cf8AnvpP/gSn/wAVXuZPxFUyvCRwypT0vs7Xu2+3mf37iMVGsowlGlNR25r311e0kfO3k+HP+gk//fp/8KPJ8Of9BJ/+/T/4V9E+T4J/576T/wCBKf8AxVHk+Cf+e+k/+BKf/FV7f+ulX/n3U+//AIByc1L/AJ9UP/Jv/kj528nw5/0En/79P/hR5Phz/oJP/wB+n/wr6J8nwT/z30n/AMCU/wDiqPJ8E/8APfSf/AlP/iqP9dKv/Pup9/8AwA5qX/Pqh/5N/wDJHzt5Phz/AKCT/wDfp/8ACjyfDn/QSf8A79P/AIV9E+T4J/576T/4Ep/8VR5Pgn/nvpP/AIEp/wDFUf66Vf8An3U+/wD4Ac1L/n1Q/wDJv/kj528nw5/0En/79P8A4UeT4c/6CT/9+n/wr6J8nwT/AM99J/8AAlP/AIqjyfBP/PfSf/AlP/iqP9dKv/Pup9//AAA5qX/Pqh/5N/8AJHzt5Phz/oJP/wB+n/wo8nw5/wBBJ/8Av0/+FfRPk+Cf+e+k/wDgSn/xVHk+Cf8AnvpP/gSn/wAVR/rpV/591Pv/AOAHNS/59UP/ACb/AOSPnbyfDn/QSf8A79P/AIUeT4c/6CT/APfp/wDCvonyfBP/AD30n/wJT/4qjyfBP/PfSf8AwJT/AOKo/wBdKv8Az7qff/wA5qX/AD6of+Tf/JHzt5Phz/oJP/36f/CjyfDn/QSf/v0/+FfRPk+Cf+e+k/8AgSn/AMVR5Pgn/nvpP/gSn/xVH+ulX/n3U+//AIAc1L/n1Q/8m/8Akj528nw5/wBBJ/8Av0/+FHk+HP8AoJP/AN+n/wAK+ifJ8E/899J/8CU/+Ko8nwT/AM99J/8AAlP/AIqj/XSr/wA+6n3/APADmpf8+qH/AJN/8keT/C++0i38TWFpZ3jTSTThgrRsOgOeSPQV6v48/wCPnTv9yb+cdTWr+DrO4SeC60qOVDlWW5TIP/fVZ/i7VrHVLmx+x3lvd+Wku/yJVfbkpjODx0P5V8jmGYSzTHQxHJJWVnf5nw3iHiFU4VxUJcisoJKO1vaRfVt9WYdFFFQfxCFRXVrHeW7wyjdG4wRRRQm07oqMpQkpRdmjM/4RPT/7j/8AfVH/AAien/3H/wC+qKK39vV/mZ6H9pY3/n9L72H/AAien/3H/wC+qP8AhE9P/uP/AN9UUUe3q/zMP7Sxv/P6X3sP+ET0/wDuP/31R/wien/3H/76ooo9vV/mYf2ljf8An9L72H/CJ6f/AHH/AO+qP+ET0/8AuP8A99UUUe3q/wAzD+0sb/z+l97D/hE9P/uP/wB9Uf8ACJ6f/cf/AL6ooo9vV/mYf2ljf+f0vvYf8Inp/wDcf/vqj/hE9P8A7j/99UUUe3q/zMP7Sxv/AD+l97D/AIRPT/7j/wDfVH/CJ6f/AHH/AO+qKKPb1f5mH9pY3/n9L72H/CJ6f/cf/vqj/hE9P/uP/wB9UUUe3q/zMP7Sxv8Az+l97D/hE9P/ALj/APfVH/CJ6f8A3H/76ooo9vV/mYf2ljf+f0vvYf8ACJ6f/cf/AL6q3p+j22mO7QKwLDByc0UVMqtSSs5GdTHYqrFwqVZNPo2y7RRRWRwn/9k="))
                ' The same variable is reassigned for each layer. Every element has already been
                ' added to the root before the next New, so the reassignment only starts a fresh
                ' element and leaves the earlier one in place.
                shadowitemElement = New XElement(shadowitem)
                ' Inset is stored as the text False in every layer here, not as a Boolean. All ten
                ' layers also use a PositionX of 0, so the layers differ only in Y offset, blur,
                ' spread and color.
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "2"))
                shadowitemElement.Add(New XAttribute(blurRadius, "0"))
                shadowitemElement.Add(New XAttribute(spread, "0"))
                ' Colors are given as signed integers in decimal text, for example -8388544. A
                ' reader has to parse this as an integer, not as hex.
                shadowitemElement.Add(New XAttribute(shadowColor, "-8388544"))
                ' Each layer gets all its attributes before it is added to the root. Adding an
                ' attribute of the same name twice to one element would throw, so each attribute
                ' name appears once per layer.
                shadowitemsElement.Add(shadowitemElement)
                ' The second layer repeats the spread of 0 but moves down one more unit and adds a
                ' blur of 2: Y goes from 2 to 3 and Blur from 0 to 2.
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "3"))
                shadowitemElement.Add(New XAttribute(blurRadius, "2"))
                shadowitemElement.Add(New XAttribute(spread, "0"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-2142502874"))
                shadowitemsElement.Add(shadowitemElement)
                ' This layer begins a group with a spread of 3. Its three layers step Y through 3,
                ' 5 and 6, with the last one blurred by 2. The groups with spreads of 9 and 45
                ' follow the same pattern.
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "3"))
                shadowitemElement.Add(New XAttribute(blurRadius, "0"))
                shadowitemElement.Add(New XAttribute(spread, "3"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-65494"))
                shadowitemsElement.Add(shadowitemElement)
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "5"))
                shadowitemElement.Add(New XAttribute(blurRadius, "0"))
                shadowitemElement.Add(New XAttribute(spread, "3"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-8388587"))
                shadowitemsElement.Add(shadowitemElement)
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "6"))
                shadowitemElement.Add(New XAttribute(blurRadius, "2"))
                shadowitemElement.Add(New XAttribute(spread, "3"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-2142502899"))
                shadowitemsElement.Add(shadowitemElement)
                ' The group with a spread of 9 follows the same pattern as the previous one: Y
                ' moves through 6, 8 and 9, and only the last layer has a blur of 2.
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "6"))
                shadowitemElement.Add(New XAttribute(blurRadius, "0"))
                shadowitemElement.Add(New XAttribute(spread, "9"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-43776"))
                shadowitemsElement.Add(shadowitemElement)
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "8"))
                shadowitemElement.Add(New XAttribute(blurRadius, "0"))
                shadowitemElement.Add(New XAttribute(spread, "9"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-8377856"))
                shadowitemsElement.Add(shadowitemElement)
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "9"))
                shadowitemElement.Add(New XAttribute(blurRadius, "2"))
                shadowitemElement.Add(New XAttribute(spread, "9"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-2142496256"))
                shadowitemsElement.Add(shadowitemElement)
                ' The final pair uses the largest values, a Y of 17 and a spread of 45. The two
                ' layers differ only in blur (0, then 2) and color.
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "17"))
                shadowitemElement.Add(New XAttribute(blurRadius, "0"))
                shadowitemElement.Add(New XAttribute(spread, "45"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-12550144"))
                shadowitemsElement.Add(shadowitemElement)
                shadowitemElement = New XElement(shadowitem)
                shadowitemElement.Add(New XAttribute(inset, "False"))
                shadowitemElement.Add(New XAttribute(positionX, "0"))
                shadowitemElement.Add(New XAttribute(positionY, "17"))
                shadowitemElement.Add(New XAttribute(blurRadius, "2"))
                shadowitemElement.Add(New XAttribute(spread, "45"))
                shadowitemElement.Add(New XAttribute(shadowColor, "-2144973824"))
                shadowitemsElement.Add(shadowitemElement)
                ' The finished root is attached as the document's single root element. An
                ' XDocument accepts only one root element, so adding another element to doc would
                ' throw.
                .Add(shadowitemsElement)
            End With
            ' A fresh document is returned. Nothing is cached, so changes the caller makes to it
            ' do not show up in later reads of the property.
            Return doc
        End Get
    End Property

End Class
