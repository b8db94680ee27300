' Builds two preset shadow definitions as XML documents, building each from scratch whenever its
' property is read. Each document has one Shadowitems root whose attributes carry a title, a fore
' and back color in hex, an image type and an inline image string, followed by six Shadowitem
' children, one per layer. Both presets use the same names, the same six ShadowColor values, zero
' blur, no inset and the same diagonal offsets, so they differ only in Title, BackColor, the image
' string and the Spread values. The two properties share no state, so they can be read in any
' order or repeatedly.
Partial Public Class BoxShadowEffects
#Region "Embosses"

    ' ◆◆◆ ■■■■■■　CODE XLM 貼り付け　■■■■■■ ◆◆◆

#Region "戻り値がXDocument"

#Region "Dark3D"

#Region "Dark3DLeft"

    ''' <summary>
    ''' Returns a new XDocument on every read, so a caller that edits the result changes only its
    ''' own copy, and the next read yields the unchanged preset. The six layers step diagonally by 2
    ''' units each: layer k, for k from 0 to 5, gets PositionX = -2k and PositionY = 2k. The first
    ''' layer sits at (0, 0) and the last at (-10, 10). Blur and Spread stay 0 throughout, so each
    ''' layer has the same size and only its offset and color change.
    ''' </summary>
    Public ReadOnly Property Dark3DLeft As XDocument
        Get
            ' Every element and attribute name below comes from this one namespace object, so all
            ' names in the document share a single namespace.
            Dim ns As XNamespace = ""

            ' The names are built once here and reused by all six Shadowitem elements, so renaming
            ' an element or attribute takes one edit per property. Dark3DLeft2 repeats the same
            ' list, and the two must stay identical for both presets to keep one shape.
            Dim root As XName = ns.GetName("Shadowitems")
            Dim title As XName = ns.GetName("Title")
            Dim foreColor As XName = ns.GetName("ForeColor")
            Dim backColor As XName = ns.GetName("BackColor")

            ' The local is spelled mineType, but the attribute it names is written as Mimetype.
            ' Its value "jpg" labels the string held in the Image attribute.
            Dim mineType As XName = ns.GetName("Mimetype")
            Dim image As XName = ns.GetName("Image")

            ' Inset is a Boolean written as the text "False". PositionX, PositionY, Blur and
            ' Spread are integers written as text, and ShadowColor is a signed integer written as
            ' text. Nothing in the document is typed, so whatever reads it must parse each value.
            Dim item As XName = ns.GetName("Shadowitem")
            Dim inset As XName = ns.GetName("Inset")
            Dim positionX As XName = ns.GetName("PositionX")
            Dim positionY As XName = ns.GetName("PositionY")
            Dim blur As XName = ns.GetName("Blur")
            Dim spread As XName = ns.GetName("Spread")
            ' The six ShadowColor values appear in this order in both presets, each more negative
            ' than the one before, from -11396352 down to -14743040. Changing one here without
            ' changing its twin in Dark3DLeft2 makes the presets differ in color as well as in
            ' spread.
            Dim shadowColor As XName = ns.GetName("ShadowColor")

            ' The declaration fixes version 1.0 and utf-8 encoding and leaves standalone unset.
            ' Passing Nothing as the content adds no node, so the Shadowitems element added next
            ' becomes the document's only root; a second root element would be rejected by
            ' XDocument.
            Dim doc As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            With doc
                ' The root's five attributes come first, then the Shadowitem children in argument
                ' order. That document order is the only record of layer sequence, since no item
                ' carries an index. For example, the third child is the layer at (-4, 4) with blur
                ' 0 and spread 0. Reordering the arguments reorders the layers.
                .Add(New XElement(root, _
                  New XAttribute(title, "Dark3DLeft"), _
                  New XAttribute(foreColor, "#FFFFFF"), _
                  New XAttribute(backColor, "#BC8F8F"), _
                  New XAttribute(mineType, "jpg"), _
                  New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD0uiiivKPvQooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiuR+KXxM0n4UeE59b1V+paG0gw/+k3Hlu6RblVtm7YRuIwO9IG0ldnVR6hpkHiDw3pepX39n/27q1to9tL5LS5nnfagwo+p5IHHJFfRH/DJf/U1f+U7/wC21+T/AMIfiTqnxU/a5+GOt6o/XxZpcdrBhP8AR7f7ejpFuVV37d5G4jJ71+8la4flq811seLjsTUpOPs3a589/wDDJf8A1NX/AJTv/ttH/DJf/U1f+U7/AO219CUV2eyh2PL+v4n+b8F/kfPf/DJf/U1f+U7/AO20f8Ml/wDU1f8AlO/+219CUUeyh2D6/if5vwX+R89/8Ml/9TV/5Tv/ALbR/wAMl/8AU1f+U7/7bX0JRR7KHYPr+J/m/Bf5Hz3/AMMl/wDU1f8AlO/+20f8Ml/9TV/5Tv8A7bX0JRR7KHYPr+J/m/Bf5Hz3/wAMl/8AU1f+U7/7bR/wyX/1NX/lO/8AttfQlFHsodg+v4n+b8F/kfPf/DJf/U1f+U7/AO20f8Ml/wDU1f8AlO/+219CUUeyh2D6/if5vwX+R89/8Ml/9TV/5Tv/ALbR/wAMl/8AU1f+U7/7bX0JRR7KHYPr+J/m/Bf5Hz3/AMMl/wDU1f8AlO/+20f8Ml/9TV/5Tv8A7bX0JRR7KHYPr+J/m/Bf5HxR8U/h3/wrTxBb6X/aH9pedarc+b5PlYy7rtxub+5nOe9cdXsf7U3/ACUDT/8AsFx/+jZq8crimkpNI+mw85VKUZS3YUUUVB0BXzn+3R/ySbRv+w7D/wCiLivoyvnP9uj/AJJNo3/Ydh/9EXFJ7GVX4GeBfspf8nGfCj/sa9J/9LIa/oRr+e79lL/k4z4Uf9jXpP8A6WQ1/QjV4L7fqfP5j9j0CiiivTPHCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5a/am/5KBp/wD2C4//AEbNXjlex/tTf8lA0/8A7Bcf/o2avHK86p8bPssJ/Ah6BRRRWZ1hXzn+3R/ySbRv+w7D/wCiLivoyvnP9uj/AJJNo3/Ydh/9EXFJ7GVX4GeBfspf8nGfCj/sa9J/9LIa/oRr+e79lL/k4z4Uf9jXpP8A6WQ1/QjV4L7fqfP5j9j0CiiivTPHCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5a/am/5KBp/wD2C4//AEbNXjlex/tTf8lA0/8A7Bcf/o2avHK86p8bPssJ/Ah6BRRRWZ1hXzn+3R/ySbRv+w7D/wCiLivoyvnP9uj/AJJNo3/Ydh/9EXFJ7GVX4GeBfspf8nGfCj/sa9J/9LIa/oRr+e79lL/k4z4Uf9jXpP8A6WQ1/QjV4L7fqfP5j9j0CiiivTPHCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5a/am/5KBp/wD2C4//AEbNXjlex/tTf8lA0/8A7Bcf/o2avHK86p8bPssJ/Ah6BRRRWZ1hXzn+3R/ySbRv+w7D/wCiLivoyub8d/Dvw98TNIh0vxJp/wDaVjDOLlIvOkixIFZQ2UZT0dhjOOaRE4uUWkfmNbXy28YAPNTf2t7/AOfyr75/4ZL+FH/Qq/8AlRu//jtH/DJfwo/6FX/yo3f/AMdrmeHi9WYpVkrJo+Bv7W9/8/lR/a3v/n8q++f+GS/hR/0Kv/lRu/8A47R/wyX8KP8AoVf/ACo3f/x2l9XiP993R8Df2t7/AOfyo/tb3/z+VffP/DJfwo/6FX/yo3f/AMdo/wCGS/hR/wBCr/5Ubv8A+O0fV4h++7o+Bv7W9/8AP5Uf2t7/AOfyr75/4ZL+FH/Qq/8AlRu//jtH/DJfwo/6FX/yo3f/AMdo+rxD993R8Df2t7/5/Kj+1vf/AD+VffP/AAyX8KP+hV/8qN3/APHaP+GS/hR/0Kv/AJUbv/47R9XiH77uj4G/tb3/AM/lR/a3v/n8q++f+GS/hR/0Kv8A5Ubv/wCO0f8ADJfwo/6FX/yo3f8A8do+rxD993R8Df2t7/5/Kj+1vf8Az+VffP8AwyX8KP8AoVf/ACo3f/x2j/hkv4Uf9Cr/AOVG7/8AjtH1eIfvu6Pgb+1vf/P5Uf2t7/5/Kvvn/hkv4Uf9Cr/5Ubv/AOO0f8Ml/Cj/AKFX/wAqN3/8do+rxD993R8Df2t7/wCfyr2T9nn4L3nxa1RdTvP3Hhezn2zzfK32iRGjZrbAdXTdG5PmAYH1r6V/4ZL+FH/Qq/8AlRu//jtepaPpNp4f0ix0uwi8ixsoI7a3i3FtkaKFVckknAAGSSaaw8E9S4+0v7zHaVpdtoml2enWUXk2dnClvBHuLbI0UKoySScADknNWqKK6TUKKKKYBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH//Z"), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "0"), _
                             New XAttribute(positionY, "0"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "0"), _
                             New XAttribute(shadowColor, "-11396352")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-2"), _
                             New XAttribute(positionY, "2"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "0"), _
                             New XAttribute(shadowColor, "-12118016")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-4"), _
                             New XAttribute(positionY, "4"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "0"), _
                             New XAttribute(shadowColor, "-12774400")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-6"), _
                             New XAttribute(positionY, "6"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "0"), _
                             New XAttribute(shadowColor, "-13430528")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-8"), _
                             New XAttribute(positionY, "8"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "0"), _
                             New XAttribute(shadowColor, "-14086656")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-10"), _
                             New XAttribute(positionY, "10"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "0"), _
                             New XAttribute(shadowColor, "-14743040"))))
            End With
            ' doc now holds the declaration plus one Shadowitems root with five attributes and six
            ' Shadowitem children. The property rebuilds the whole tree, image string included, on
            ' each access.
            Return doc
        End Get
    End Property

#End Region
#Region "Dark3DLeft2"

    ''' <summary>
    ''' Builds a document with the same shape as Dark3DLeft: six layers with the same offsets, zero
    ''' blur, Inset False and the same ShadowColor values. It differs only in Title, BackColor, the
    ''' image string and Spread. Spread falls by 1 per layer, so layer k gets Spread -k while its
    ''' offset is (-2k, 2k). For example, the layer at (-6, 6) has Spread -3, and the outermost at
    ''' (-10, 10) has Spread -5, so the spread falls at half the rate the offsets grow.
    ''' </summary>
    Public ReadOnly Property Dark3DLeft2 As XDocument
        Get
            ' As in Dark3DLeft, this namespace object supplies every element and attribute name
            ' used below.
            Dim ns As XNamespace = ""

            ' This list must stay identical to Dark3DLeft's. Both documents share one set of
            ' element and attribute names only because the two lists match.
            Dim root As XName = ns.GetName("Shadowitems")
            Dim title As XName = ns.GetName("Title")
            Dim foreColor As XName = ns.GetName("ForeColor")
            Dim backColor As XName = ns.GetName("BackColor")

            Dim mineType As XName = ns.GetName("Mimetype")
            Dim image As XName = ns.GetName("Image")

            Dim item As XName = ns.GetName("Shadowitem")
            Dim inset As XName = ns.GetName("Inset")
            Dim positionX As XName = ns.GetName("PositionX")
            Dim positionY As XName = ns.GetName("PositionY")
            Dim blur As XName = ns.GetName("Blur")
            Dim spread As XName = ns.GetName("Spread")
            Dim shadowColor As XName = ns.GetName("ShadowColor")

            ' Same declaration and single-root setup as Dark3DLeft. The root added next is the
            ' document's only element at the top level.
            Dim doc As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            With doc
                ' Layer order again runs outward from the (0, 0) layer, whose Spread is 0, to the
                ' (-10, 10) layer with Spread -5. Each step from one child to the next moves X by
                ' -2, Y by +2 and Spread by -1.
                .Add(New XElement(root, _
                  New XAttribute(title, "Dark3DLeft2"), _
                  New XAttribute(foreColor, "#FFFFFF"), _
                  New XAttribute(backColor, "#FFA07A"), _
                  New XAttribute(mineType, "jpg"), _
                  New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD6Vooor8iP6ICiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAJrFLefUtPtrq7isY7u7gsxPMQAHlkWNByRklnUAZ5JAHJr1n/hn/8A6j3/AJJ//bK+TPi546fQ/iZ8EPDMDyxy69430t5iI0aN7e3u4GZCTyp8x4GG0chGBIHB/RKvqspwFDEUnOtG+umr/Q+Az/NsVg8RGlhp8qtronr80+h5B/wz/wD9R7/yT/8AtlH/AAz/AP8AUe/8k/8A7ZXr9Fe5/ZOC/wCff4v/ADPmP9Ycz/5+/wDksf8AI8g/4Z//AOo9/wCSf/2yj/hn/wD6j3/kn/8AbK9foo/snBf8+/xf+Yf6w5n/AM/f/JY/5HkH/DP/AP1Hv/JP/wC2Uf8ADP8A/wBR7/yT/wDtlev0Uf2Tgv8An3+L/wAw/wBYcz/5+/8Aksf8jyD/AIZ//wCo9/5J/wD2yj/hn/8A6j3/AJJ//bK9foo/snBf8+/xf+Yf6w5n/wA/f/JY/wCR5B/wz/8A9R7/AMk//tlH/DP/AP1Hv/JP/wC2V6/RR/ZOC/59/i/8w/1hzP8A5+/+Sx/yPIP+Gf8A/qPf+Sf/ANso/wCGf/8AqPf+Sf8A9sr1+ij+ycF/z7/F/wCYf6w5n/z9/wDJY/5HkH/DP/8A1Hv/ACT/APtlH/DP/wD1Hv8AyT/+2V6/RR/ZOC/59/i/8w/1hzP/AJ+/+Sx/yPIP+Gf/APqPf+Sf/wBso/4Z/wD+o9/5J/8A2yvX6KP7JwX/AD7/ABf+Yf6w5n/z9/8AJY/5HzL488H/APCE6vDY/a/tvmQLN5nleXjLMMYyf7v61zdej/Hf/kbrP/rxT/0ZJXnFfDY2nGjiJ04KyTP1PLK1TEYOnVqu8mtQoooriPTCiiigD4j8ceJLnXP+CkHgCynSJItH1/w/Y27RghmjaeG4JfJOW33DjjAwF4zkn9mq/FDxB/ykw8Pf9jZ4d/lZ1+19fouVq1FW7L8j8ZzxuWKk33l+YUUUV7B86FFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHhHx3/AORus/8ArxT/ANGSV5xXo/x3/wCRus/+vFP/AEZJXnFfmeZf73U9T9vyb/kX0fQKKKK849kKKKKAPg7xB/ykw8Pf9jZ4d/lZ1+19fih4g/5SYeHv+xs8O/ys6/a+v0XLP4K9F+R+L51/vMv8UvzCiiivYPnwooooAKKKKACiiigAooooAKKKKACiiigAooooA8I+O/8AyN1n/wBeKf8AoySvOK9H+O//ACN1n/14p/6MkrzivzPMv97qep+35N/yL6PoFFFFeceyFFFFAHwd4g/5SYeHv+xs8O/ys6/a+vxQ8Qf8pMPD3/Y2eHf5WdftfX6Lln8Fei/I/F86/wB5l/il+YUUUV7B8+FFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHhHx3/wCRus/+vFP/AEZJXnFej/Hf/kbrP/rxT/0ZJXnFfmeZf73U9T9vyb/kX0fQKKKK849kKKKKAPjT4+/sceOvih8YvEPizRNU8P22n6j9n8qO+uZ0mXy7eKJtwWFgPmQ4wTwR9K4H/h3/APFH/oOeFf8AwMuf/kev0JorvjjqsYqOmnkeNPKsPObm73bvv3Pz2/4d/wDxR/6DnhX/AMDLn/5Ho/4d/wDxR/6DnhX/AMDLn/5Hr9CaKr6/V7L7if7Hw3d/efnt/wAO/wD4o/8AQc8K/wDgZc//ACPR/wAO/wD4o/8AQc8K/wDgZc//ACPX6E0UfX6vZfcH9j4bu/vPz2/4d/8AxR/6DnhX/wADLn/5Ho/4d/8AxR/6DnhX/wADLn/5Hr9CaKPr9XsvuD+x8N3f3n57f8O//ij/ANBzwr/4GXP/AMj0f8O//ij/ANBzwr/4GXP/AMj1+hNFH1+r2X3B/Y+G7v7z89v+Hf8A8Uf+g54V/wDAy5/+R6P+Hf8A8Uf+g54V/wDAy5/+R6/Qmij6/V7L7g/sfDd395+e3/Dv/wCKP/Qc8K/+Blz/API9H/Dv/wCKP/Qc8K/+Blz/API9foTRR9fq9l9wf2Phu7+8/Pb/AId//FH/AKDnhX/wMuf/AJHo/wCHf/xR/wCg54V/8DLn/wCR6/Qmij6/V7L7g/sfDd3958M+C/8Agnv4jmvi3i7xbp9lZxyRkRaKklxJOmT5i75FjETYACttkGSSRxg/Q/gX9k/4aeBYU26AmvXYjaJ7vXSLtpAX3ZMZHlAjAUMqA4HXk59forCpiatTd/cddHAYeh8Mbvz1CiiiuU9AKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/Z"), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "0"), _
                             New XAttribute(positionY, "0"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "0"), _
                             New XAttribute(shadowColor, "-11396352")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-2"), _
                             New XAttribute(positionY, "2"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "-1"), _
                             New XAttribute(shadowColor, "-12118016")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-4"), _
                             New XAttribute(positionY, "4"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "-2"), _
                             New XAttribute(shadowColor, "-12774400")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-6"), _
                             New XAttribute(positionY, "6"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "-3"), _
                             New XAttribute(shadowColor, "-13430528")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-8"), _
                             New XAttribute(positionY, "8"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "-4"), _
                             New XAttribute(shadowColor, "-14086656")), _
                  New XElement(item, _
                             New XAttribute(inset, "False"), _
                             New XAttribute(positionX, "-10"), _
                             New XAttribute(positionY, "10"), _
                             New XAttribute(blur, "0"), _
                             New XAttribute(spread, "-5"), _
                             New XAttribute(shadowColor, "-14743040"))))
            End With
            ' The returned document is fresh on every read, the same as Dark3DLeft. Editing it
            ' cannot change what later reads of Dark3DLeft2 return.
            Return doc
        End Get
    End Property

#End Region
#End Region

#End Region

#End Region

End Class
