Imports System.Xml.Linq

Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Builds a new XDocument on every read, so a caller can change or re-parent the returned
    ''' document without affecting the next read or any other caller.
    ''' </summary>
    Public ReadOnly Property LightBlue3DRightBellow As XDocument
        Get

            ' The empty string converts to XNamespace.None, so every name below is unqualified and
            ' the document carries no xmlns declaration. A reader that looks elements up by plain
            ' local name will match them.
            Dim xmlns As XNamespace = ""
            ' XML names are case-sensitive. "Shadowitems", "Shadowitem" and each attribute name
            ' must be spelled exactly as the reading side expects, or lookups will quietly find
            ' nothing.
            Dim e_Shadowitems As XName = xmlns.GetName("Shadowitems")
            ' Names with the a_ prefix are attributes and names with e_ are elements. Swapping one
            ' for the other changes the shape of the XML, not just its label.
            Dim a_Title As XName = xmlns.GetName("Title")
            ' ForeColor is written as "#FFFFFF", a hash sign followed by six hex digits, while
            ' ShadowColor further down is written as a signed decimal integer. The root therefore
            ' carries two different text forms for colors, and anything that parses them needs a
            ' separate path for each form. XAttribute keeps its value as a plain string. A value
            ' such as "#FFFFFF" typed into ShadowColor, or a decimal number typed here, would
            ' reach the reader unchanged and fail whichever parse it applies.
            Dim a_ForeColor As XName = xmlns.GetName("ForeColor")
            ' BackColor uses the same hash-and-six-hex-digits form as ForeColor, here "#000000".
            ' Both attributes sit on the single Shadowitems root, so they apply once to the whole
            ' document rather than to any one Shadowitem child. The XElement constructor adds
            ' attributes in the order they are passed and keeps that order when writing. Reusing
            ' one XName twice on the same element throws InvalidOperationException, so each of
            ' these names must appear only once among the root's attributes.
            Dim a_BackColor As XName = xmlns.GetName("BackColor")
            ' Mimetype is set to the short string "jpg" and nothing in this getter checks it
            ' against the Image text. The two are independent attributes on the root, so changing
            ' the Image content to a different format leaves Mimetype saying "jpg" unless it is
            ' edited by hand. LINQ to XML does no validation of attribute meaning. The value is
            ' stored and written exactly as given, and any mismatch surfaces only where the
            ' document is read.
            Dim a_Mimetype As XName = xmlns.GetName("Mimetype")
            ' The Image attribute holds one very long single-line string literal, so it is by far
            ' the largest part of each document this getter builds. Because the property creates a
            ' new XDocument on every read, that string is attached to a fresh XAttribute each
            ' time; the literal itself is not re-created. When the document is saved, XAttribute
            ' escapes any characters XML requires inside a quoted attribute value, so the literal
            ' can be edited without adding escapes by hand.
            Dim a_Image As XName = xmlns.GetName("Image")
            ' Shadowitem is the only child element name. The root receives 24 of them, and LINQ to
            ' XML keeps them in the order passed, so Elements(e_Shadowitem) returns them in that
            ' order. The first 21 step PositionX and PositionY from 0 to 20 with Blur 0. Item 22
            ' sits at 21,21 with Blur 20, item 23 also at 21,21 with Blur 1, and item 24 goes back
            ' to 0,0 with Blur 20. Inserting an item shifts the index of every item after it.
            Dim e_Shadowitem As XName = xmlns.GetName("Shadowitem")
            ' Inset is the string "False" with a capital F on all 24 items, so no item here is
            ' marked inset. Boolean.Parse accepts that spelling because it ignores case, but
            ' XmlConvert.ToBoolean accepts only "true", "false", "1" or "0" in that exact form and
            ' throws FormatException on "False". Any code that parses this attribute must use a
            ' case-insensitive conversion, or these values must be changed to lowercase.
            Dim a_Inset As XName = xmlns.GetName("Inset")
            ' PositionX is stored as decimal text and climbs by exactly 1 per item: "0" on the
            ' first Shadowitem, "1" on the second, and so on up to "20" on the twenty-first. After
            ' that it stays at "21" for items 22 and 23, then drops back to "0" on the last item.
            ' Every value is a non-negative whole number, so parsing it as Int32 always succeeds
            ' for this data. A fractional value added later would make an integer parse throw.
            Dim a_PositionX As XName = xmlns.GetName("PositionX")
            ' PositionY has the same value as PositionX on every one of the 24 items, for example
            ' "7" and "7" on the eighth item, so every offset in this document runs along the
            ' diagonal. The two are separate attributes, so editing only one of them breaks that
            ' match. Each is a string, and a reader comparing or summing them must parse both
            ' first, because comparing them as text would put "10" before "9".
            Dim a_PositionY As XName = xmlns.GetName("PositionY")
            ' Blur is "0" on the first 21 items and changes only on the last three: "20" on item
            ' 22, "1" on item 23 and "20" on item 24. Items 22 and 23 share the same offset of
            ' 21,21 and differ in Blur and ShadowColor. Item 24 pairs the zero offset with Blur
            ' "20". As with the other numeric attributes, the value is text and must be parsed
            ' before any arithmetic.
            Dim a_Blur As XName = xmlns.GetName("Blur")
            ' Spread is "0" on all 24 items, so no item in this document uses a non-zero spread.
            ' The attribute is still written out on every item rather than left off. A reader that
            ' calls Attribute(a_Spread) therefore always finds it here. If the attribute were
            ' removed from an item, Attribute would return Nothing, and code that reads .Value on
            ' that result without checking it would throw NullReferenceException.
            Dim a_Spread As XName = xmlns.GetName("Spread")
            ' ShadowColor values are signed decimal strings rather than the hash-hex form used on
            ' the root. The first 21 items go down steadily, from -7758635 on item 1 to -16777177
            ' on item 21. Item 22 holds -16777216 and item 23 holds -2147483648, which is
            ' Int32.MinValue, so parsing into a narrower or unsigned type fails there. Item 24 is
            ' the only positive value, 855638016. All 24 values fit in Int32, so Int32.Parse
            ' succeeds on each.
            Dim a_ShadowColor As XName = xmlns.GetName("ShadowColor")
            ' Passing Nothing as content adds nothing, because LINQ to XML ignores null content. A
            ' standalone value of Nothing leaves standalone out of the declaration.
            ' XDocument.ToString omits the declaration; Save writes it.
            Dim doc As New XDocument(
                New XDeclaration("1.0", "utf-8", Nothing),
                Nothing
            )

            ' An XDocument accepts only one root element. A second XElement added here would throw
            ' InvalidOperationException, so extra layers must go inside Shadowitems.
            With doc
                ' Title uses the same spelling as the property name. Changing one without the
                ' other makes them differ.
                .Add(New XElement(e_Shadowitems,
                                  New XAttribute(a_Title, "LightBlue3DRightBellow"),
                                  New XAttribute(a_ForeColor, "#FFFFFF"),
                                  New XAttribute(a_BackColor, "#000000"),
                                  New XAttribute(a_Mimetype, "jpg"),
                                  New XAttribute(a_Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOq+E/gX/haHxU8G+Dftv8AZn/CRa1Z6R9t8rzfs/2idIvM2bl3bd+du4ZxjI61+lX/AA4x/wCq2f8Alqf/AHbXwB+yd/ydN8G/+xz0b/0uhr+lOgD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/n6/bS/YR1r9kTVNM8nxB/wmuhXVok0+pR6ebNrSRpHQI8XmSfIdoxJuxk7SFO3d8uV+6v7ddrDfeKbS2uYY7i3m0dY5IZVDI6mWYFWB4II4wa/Hn41fCX/hA9Xlu9LDSaHK/wAqElmtST9wnqV9GPPY84LetVwEo4eOIp6prXy/4ByxrJ1HTkeYUUUV5J1BRRRQB6r+yd/ydN8G/wDsc9G/9Loa/pTr+az9k7/k6b4N/wDY56N/6XQ1/SnQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHxj+3F/yOWnf9gqP/ANGzV+dXxTjWaO4R1DowKsrDIIPUEV+iv7cX/I5ad/2Co/8A0bNX52fE/wD5bfjX6Ll/+60/Q8Gv/FkfJfiDTE02/kWHPk5+VTzt9qzK6PxZ/wAf0n41zlfI5nh4Yetans9T1qEnKmmwoooryDoPVf2Tv+Tpvg3/ANjno3/pdDX9KdfzWfsnf8nTfBv/ALHPRv8A0uhr+lOgAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPjH9uL/kctO/7BUf/AKNmr87Pif8A8tvxr9E/24v+Ry07/sFR/wDo2avzs+J//Lb8a/Rcv/3Wn6Hg1/4kj5b8Wf8AH9J+Nc5XR+LP+P6T8a5yvm86/jR9D1MN/DQUUUV88dR6r+yd/wAnTfBv/sc9G/8AS6Gv6U6/ms/ZO/5Om+Df/Y56N/6XQ1/SnQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHxj+3F/yOWnf9gqP/0bNX52fE//AJbfjX6J/txf8jlp3/YKj/8ARs1fnZ8T/wDlt+NfouX/AO60/Q8Gv/EkfLfiz/j+k/Gucro/Fn/H9J+Nc5Xzedfxo+h6mG/hoKKKK+eOoK+wP2ff2tL3ULW28MeLL1pNRQCOy1OZsm5HQRyk/wDLT0Y/f6H5uX+P6K7MLiqmEqc8Pmu5lUpxqxsz9O/+Fof9Nv1o/wCFof8ATb9a+HPBvxkvVtY7HU52lmQbY7ljy49GP97379+evU/8LQ/6a/rX6Bh8RTxNNVKb/wCAeHUpypy5ZH11/wALQ/6bfrR/wtD/AKbfrXyL/wALQ/6a/rR/wtD/AKa/rXSZn11/wtD/AKbfrR/wtD/pt+tfIv8AwtD/AKa/rR/wtD/pr+tAH11/wtD/AKbfrR/wtD/pt+tfIv8AwtD/AKa/rR/wtD/pr+tAH11/wtD/AKbfrR/wtD/pt+tfIv8AwtD/AKa/rR/wtD/pr+tAH11/wtD/AKbfrR/wtD/pt+tfIv8AwtD/AKa/rR/wtD/pr+tAH11/wtD/AKbfrR/wtD/pt+tfIv8AwtD/AKa/rR/wtD/pr+tAH11/wtD/AKbfrR/wtD/pt+tfIv8AwtD/AKa/rR/wtD/pr+tAH1ne/EKK+gaKWTcp9+leIfEx1kWRlOVIJBFed/8AC0P+mv61Be/EKK+t2ilfcp9+lAHlHiz/AI/pPxrnK6LxS6yXbsp3KQSCK52vi86/jR9D28N/DQUUUV88dQUUUUAFWFvpFXBZj+NFFb0a9Sg705WJcVLcX7dJ6n86Pt0nqfzoorq/tHFfz/kL2cewfbpPU/nR9uk9T+dFFH9o4r+f8g9nHsH26T1P50fbpPU/nRRR/aOK/n/IPZx7B9uk9T+dH26T1P50UUf2jiv5/wAg9nHsH26T1P50fbpPU/nRRR/aOK/n/IPZx7B9uk9T+dH26T1P50UUf2jiv5/yD2cewfbpPU/nR9uk9T+dFFH9o4r+f8g9nHsH26T1P50fbpPU/nRRR/aOK/n/ACD2cew2S6aRSG5/GoKKK5a1epXadR3KSUdj/9k="),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "0"),
                                               New XAttribute(a_PositionY, "0"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-7758635")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "1"),
                                               New XAttribute(a_PositionY, "1"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-8284979")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "2"),
                                               New XAttribute(a_PositionY, "2"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-8877116")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "3"),
                                               New XAttribute(a_PositionY, "3"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-9469253")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "4"),
                                               New XAttribute(a_PositionY, "4"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-9995597")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "5"),
                                               New XAttribute(a_PositionY, "5"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-10587734")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "6"),
                                               New XAttribute(a_PositionY, "6"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-11179871")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "7"),
                                               New XAttribute(a_PositionY, "7"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-11772008")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "8"),
                                               New XAttribute(a_PositionY, "8"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-12298352")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "9"),
                                               New XAttribute(a_PositionY, "9"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-12890489")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "10"),
                                               New XAttribute(a_PositionY, "10"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-13482626")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "11"),
                                               New XAttribute(a_PositionY, "11"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-14008970")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "12"),
                                               New XAttribute(a_PositionY, "12"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-14601107")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "13"),
                                               New XAttribute(a_PositionY, "13"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-15193244")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "14"),
                                               New XAttribute(a_PositionY, "14"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-15785381")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "15"),
                                               New XAttribute(a_PositionY, "15"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-16311725")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "16"),
                                               New XAttribute(a_PositionY, "16"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-16772790")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "17"),
                                               New XAttribute(a_PositionY, "17"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-16775103")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "18"),
                                               New XAttribute(a_PositionY, "18"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-16777159")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "19"),
                                               New XAttribute(a_PositionY, "19"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-16777168")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "20"),
                                               New XAttribute(a_PositionY, "20"),
                                               New XAttribute(a_Blur, "0"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-16777177")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "21"),
                                               New XAttribute(a_PositionY, "21"),
                                               New XAttribute(a_Blur, "20"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-16777216")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "21"),
                                               New XAttribute(a_PositionY, "21"),
                                               New XAttribute(a_Blur, "1"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "-2147483648")
                                               ),
                                  New XElement(e_Shadowitem,
                                               New XAttribute(a_Inset, "False"),
                                               New XAttribute(a_PositionX, "0"),
                                               New XAttribute(a_PositionY, "0"),
                                               New XAttribute(a_Blur, "20"),
                                               New XAttribute(a_Spread, "0"),
                                               New XAttribute(a_ShadowColor, "855638016")
                                               )
                                   ))
            End With

            ' The document is fully built here. Because the getter creates it fresh each time,
            ' nothing is cached between calls.
            Return doc
        End Get
    End Property
End Class
