' Builds an XML description of a text shadow preset named Simpledropshadow each time a property of
' the partial TextShadowEffects class is read. The getter first declares the element and attribute
' names once. It then nests one Shadowitems root that holds the preset's title, two colours and an
' image, followed by eight Shadowitem children that each describe one shadow layer. Every value is
' written as a string, so whatever reads the document must parse the numbers, the Inset flag and
' the colours itself. Nothing is cached or shared: each Get returns a new XDocument, so a caller
' may edit its copy without affecting later reads.
Imports System.Xml.Linq
Imports System.Drawing
Imports SHNC
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' Because the getter builds everything from literals, two reads yield equal but separate
    ''' documents. Comparing them by reference gives False, and a caller that adds or removes
    ''' Shadowitem elements changes only its own copy.
    ''' </summary>
    Public ReadOnly Property Simpledropshadow() As XDocument
        Get
            ' An empty namespace makes every XName below a plain local name. The written elements
            ' and attributes then carry no prefix or xmlns declaration, and readers can look them
            ' up by bare names such as "Shadowitem".
            Dim ns As XNamespace = ""
            ' Each name is created once and reused across the tree. Title, ForeColor, BackColor,
            ' Mimetype and Image are used as attribute names on the root, not as elements.
            Dim Shadowitems As XName = ns.GetName("Shadowitems")
            Dim Title As XName = ns.GetName("Title")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim Mimetype As XName = ns.GetName("Mimetype")
            ' The Image attribute keeps its whole payload in one attribute value, and Mimetype is
            ' set to jpg alongside it to name that payload's format. Any reader must convert the
            ' text itself before drawing it.
            Dim Image As XName = ns.GetName("Image")
            ' Shadowitem names the repeated child element. The six names after it are the
            ' attributes that every one of the eight layers carries, always written in the same
            ' order.
            Dim Shadowitem As XName = ns.GetName("Shadowitem")
            ' Inset is written as the text False, the same spelling Boolean.ToString produces, so
            ' Boolean.Parse on the reading side accepts it.
            Dim Inset As XName = ns.GetName("Inset")
            Dim PositionX As XName = ns.GetName("PositionX")
            Dim PositionY As XName = ns.GetName("PositionY")
            ' Blur and Spread are whole numbers in string form; all eight layers here use Blur 5
            ' and Spread 0.
            Dim Blur As XName = ns.GetName("Blur")
            Dim Spread As XName = ns.GetName("Spread")
            ' ShadowColor holds a decimal number in string form. ForeColor and BackColor use #
            ' followed by six hex digits instead, so a reader needs two separate parsing paths for
            ' colours.
            Dim ShadowColor As XName = ns.GetName("ShadowColor")
            Dim Doc As XDocument
            ' The declaration asks for XML 1.0 and utf-8. Passing Nothing for standalone leaves
            ' that attribute out of the declaration when the document is saved.
            Doc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' A single nested constructor call builds the whole tree. The root receives its
            ' attributes first and then the eight Shadowitem elements, which keep this order as
            ' document order. All eight layers share Inset, Blur, Spread and ShadowColor and
            ' differ only in their offsets. The PositionX/PositionY pairs are (1,-1), (-1,1),
            ' (1,1), (-1,-1), (0,1), (0,-1), (1,0) and (-1,0). Together they cover every neighbour
            ' of the origin one unit away, so the layers surround the text on all sides rather
            ' than falling in one direction.
            Doc.Add(New XElement(Shadowitems, _
                                      New XAttribute(Title, "Simpledropshadow"), _
                                      New XAttribute(ForeColor, "#FFFFFF"), _
                                      New XAttribute(BackColor, "#FFFFFF"), _
                                      New XAttribute(Mimetype, "jpg"), _
                                      New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD9U6KKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACo5Zo4F3SMEHqakrn/ABoXTR5ZEiE2wbihJAPscEH8jQBebxJpaPta+hDeharlveQXS5hlWQf7JzXkXgHwv4J+KmkTam+iXNtd2ty9pcxG/uQFkUA/KRIMghlP447VT8RSXnwa8X2c0bSSeFNQYRRl3ZzbS4/1bFiSQcEgn3HYZJ+40pf1/wAOOPvK6PZbjUrWz/106x/7xqFfEGnScrdxt9DXmPjHxLp8uq6NHd6b/aNlqVxHAXSeSNk3sFyCrDOM5xiuWTW7F/FmsaXpGgiG20yWSJmluJpGmKZBzl+Bn054HPajsLue6P4l0uM4a+hU+5pv/CU6T/0EIf8AvqvMPh94R8KfFHw62qX2hyW9zHcyW0ix39yqlkPUYk4BBHFec+JvFfhDwr8StX8IQeArm+On+Xm7GuXA3741f7pzjG7HXtRL3XysI++nKPT/AIY+mIfEWmTttjvYXb0DVoRyLIoZSGHqK+fPC2ofD/xNpHiKTSdIvdJ8Q6XZS3Jtbq8nJ+VCQ6fvCrKGwORnpkcjPV+G/iL/AGf8O472fdJdNhEjAyzMeAAO5zRrew/s839f1qenX+sWemJuubhIh/tGsJ/ib4cjk8s6jHu+orjp/DNppfh+88W/EG5d4raI3L2O8+VAo5CkA/vH7Y6EnGD1ry+z+KD6tE+rWPwt0P8AsQciKa0UzsvqZAu0H/gJx6nrQ7c3L1Er25uh9Mad4i07Vhm1u45foauzXUVuu6SRUX1NeN2XhDS/HHhe28WeAZZNGvZFZ/sTsRC0inDROmTsYEEZXjvg1VsPiVJr3h25W8sy1/Ylo7mzmLKQy8MrbSCCD70tpcr0Y948y2PYP+Ek0vfs+3Q7vTdV6G6iuF3RSK49VNeUeBPBPgb4leG7TxDFot1bPMzo8T6hcgpIjFWHEmCMg4PcY6VnXGp33wj8dR6fdPJN4e1Ik2NxId2xu8LE9x1BPUepBol7rswj7yuj2K41aztP9dcJH/vGlt9Utbz/AFM6Sf7prynXtX02+8aaRpWo6V9ttNSfYtxHPJGyEgkH5WAI4xUHwv8AENrrniW/t9N0o6dZWc0kS5mklaQBsBiXJx0zgevem9LeYlrfyPZ6KKKACiiigAooooAKgvlDWc4IyPLb+VT1Def8ec//AFzb+VAHzN4o8Wav8LfCNvr+hR+cYfFDtd2ecLcwNbhXQ+h4BB7MoPPSvdoZtA+MPgFZFxfaLqsGeeGU/wDsrow+oK15D4gtY77wO8MqhkfXmBB/65CneFr6b4H69ALg48JattM7H7tpMQAJf904Ab2we3OskqjcH5f+krT+upF3TtNf1rucpNqWpeB/HmheDNefzZYb+A2l0RgXMJlAVx6HsR2IP1r0fweq/wDCb+LyAP8AXXH/AKEa7H4l/C/TviVHoV1Iywano1/BqFjeKMkbJFZ4ye6Oq4PvtPavOfhfqRv/ABv48BOfKvruP8pGFc0W01GXn+h0Ozi5Ly/U7T4B8eEdR/7Ctx/7LXidxJe6n+2F4i0ux06W7XzLQ3UyxFo4I/s8RLO2MLwDjPU8V7Z8BP8AkUtR/wCwrcf+y15lefHDxpoX7UmqeF5TDqHgzzbaEQNAqyWu+GMl1dQCfnYkhs8ZAxxXRJJ1o37fojmotqjU+f8A6Ubng/T7bxD8RPET2cUcLRyXNk4VcAplkIwPp+grR0HQ43+Ktho7Lm10q3e+2Y+UuCFTP0L7vqtQ/Cm0Ph3xv4qmuz5aT6jcuufQysR/Or/h/VIo/wBoG9hb5Tc6ZIqbjg7lkRtuPXGT+FKjrZvs/wAmOrorLv8Aqih+1rdu3gTRdJU/u9U1iCGVfVFV5Mf99Itei+D/AA3a2fgm0shCgVoMHj2rzf8AatQrovg64x+7j1xA3tmGTH8q9f8ADsyv4fspAcr5IP6Vzw+KXr+iN5XtH0/Vnm3wFj/srUPGmjqCIYNQW4Qdh5iYIH/fv9a5X4sxr4R+L9tdwgJBr1ixlTsZYyFLfirR/lXXfB1BN428eXaZ2NNbQ57ZUSE/j838q4v9oaZdU+K3hPT4TunsrCe4lA7LI6hf/RTVriPjh8v/AEkyo/DO3n+Zjax8QNU+D+k/D/V7CN7rR3utQi1Oxj/5awvKh3KOm9Dkj8RxuNe+69o2jfFjwSIhMJ9Pv4lntbuH70bYyki+hB7H3B7ivGtb0qLVvBvhC1mUMrT3Q5/66CtTwLq0/wAG/FCeHdSZh4Z1SQG0mb7tpO38Psjk/QNz3Jq+VVI8j36f5f5CcnTtNfP73r/mcl4d1/UtL+LXh/wpr67NVsbpUDfwzJg7ZEPdWHP5g8givRvggB/a+uEAf69+n+8a6rxx8LbDxh4o8LeIwfs2s6DdrNHOo/1sJ4eJvUc7h6EehOeD/Zxv/wC0Jtalzn/SZR+TmudSd4xlvr/7aacuspLbT/249zooorUkKKKKACiiigArN17UE03TLiRhn9238q0qz9YsJb+3KRSGKTsynBB9QaAPBdYXVY/hvFqB0q4Mba205UIcrDs2iQjGQuR19xXqLaLaePPAsVtNEDugA+Ye1YUvw38Uyah5y+J9SWLOfLF7Jj8t1ehaDps2m2gjnkMsnVnY5JPqTQ9W3/W1g6WPMfhH4puvDOrN4C1xzvhBOlXUh/1kQ6wkn+JR931UY/h5434XO2j+NPiLJKjFX1K8ZffMj17P4u8B2viK6trsAxXdu4eOVOGVgcgg1S03wBJp9zeXUcxW7uWaR5l+Vi5OSeMY5PanL3pKXUcfdg4dNP1KHwDguY/BVzLc28lt9o1G4mjEgILISAGHscGvJvFmh+I9E/aH1/V18Lajqel3i28tvd2ls8sZ2xIpBKg4IZTwee/eu28Q/B7xdrF00kHjTXLJCchbfU5kH5B6gs/g341s1x/wm+ty+8mpzN/N6UvekpdhU/3cXHv/AJ3Lnhfwz4o8T+KINQ1SwOiaLC3nOkzDz7ls5C7eoGepbB9Bzkedwyavret3HjLTFJu9PvpLiBW6Om45Q+zKSv0Nd7D8HfGDXiyTeNtaMfdBqU2D+G+vRvCPge18M6O1iFV1YYbjrTu1JNdAsuVp9TkfGMdj8ffhPexaHMo1JCk8MMxCyW91GQwjkH8OeVz0w2RkVyHhn40X2keGxoF9ol9H4giTyhZmFjKWxjhcZP1HWur8SfBM/wBqnVvD1/caPqJ4MtrIYywyDg46jI6HiqDaP8Woz5a+ItydN5tIM/n5dTypScl1Hd8vK+hreEJLX4N/Dq61jxVMtne3s7XtzDu3OZGACQoB95tqqMDvntzXmnhS31DxLqmv+OtbtmjuL4fuLfk+REBiOMfQYz6kk967DTfgXfa1rEeqeK9UuNXuoySn2mQsqZ6hV6KOOgAr0+68NCHS1tdOY2jKMK8Z2kfQih3lPnkC92PKjxXWP7V03wb4MvZtKuFiW5uDN8hzCHkyhYdgwHf29a9L8V+F7H4keEDDJCCxiwNw9qyIfhv4pj1Dzm8T6k0Wc7DeyEflur0TRdOfTbURyNvbux5zT6th0SPOvg342vPMn8HeIJHOs6cv+jXEpybu3HAOT1deh9Rg8845j9l+0ktE1tZFIP2uY8/75r0vxF8P4dS1m11a1Y21/btuSaPhgf8AP86t+DfCCeFxcbcFpmLMcYyScmlNc1RVPL/II+7Bw8/8zp6KKKYgooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA//Z"), _
                                      New XElement(Shadowitem, _
                                      New XAttribute(Inset, "False"), _
                                      New XAttribute(PositionX, "1"), _
                                      New XAttribute(PositionY, "-1"), _
                                      New XAttribute(Blur, "5"), _
                                      New XAttribute(Spread, "0"), _
                                      New XAttribute(ShadowColor, "855638016")), _
                                      New XElement(Shadowitem, _
                                      New XAttribute(Inset, "False"), _
                                      New XAttribute(PositionX, "-1"), _
                                      New XAttribute(PositionY, "1"), _
                                      New XAttribute(Blur, "5"), _
                                      New XAttribute(Spread, "0"), _
                                      New XAttribute(ShadowColor, "855638016")), _
                                      New XElement(Shadowitem, _
                                      New XAttribute(Inset, "False"), _
                                      New XAttribute(PositionX, "1"), _
                                      New XAttribute(PositionY, "1"), _
                                      New XAttribute(Blur, "5"), _
                                      New XAttribute(Spread, "0"), _
                                      New XAttribute(ShadowColor, "855638016")), _
                                      New XElement(Shadowitem, _
                                      New XAttribute(Inset, "False"), _
                                      New XAttribute(PositionX, "-1"), _
                                      New XAttribute(PositionY, "-1"), _
                                      New XAttribute(Blur, "5"), _
                                      New XAttribute(Spread, "0"), _
                                      New XAttribute(ShadowColor, "855638016")), _
                                      New XElement(Shadowitem, _
                                      New XAttribute(Inset, "False"), _
                                      New XAttribute(PositionX, "0"), _
                                      New XAttribute(PositionY, "1"), _
                                      New XAttribute(Blur, "5"), _
                                      New XAttribute(Spread, "0"), _
                                      New XAttribute(ShadowColor, "855638016")), _
                                      New XElement(Shadowitem, _
                                      New XAttribute(Inset, "False"), _
                                      New XAttribute(PositionX, "0"), _
                                      New XAttribute(PositionY, "-1"), _
                                      New XAttribute(Blur, "5"), _
                                      New XAttribute(Spread, "0"), _
                                      New XAttribute(ShadowColor, "855638016")), _
                                      New XElement(Shadowitem, _
                                      New XAttribute(Inset, "False"), _
                                      New XAttribute(PositionX, "1"), _
                                      New XAttribute(PositionY, "0"), _
                                      New XAttribute(Blur, "5"), _
                                      New XAttribute(Spread, "0"), _
                                      New XAttribute(ShadowColor, "855638016")), _
                                      New XElement(Shadowitem, _
                                      New XAttribute(Inset, "False"), _
                                      New XAttribute(PositionX, "-1"), _
                                      New XAttribute(PositionY, "0"), _
                                      New XAttribute(Blur, "5"), _
                                      New XAttribute(Spread, "0"), _
                                      New XAttribute(ShadowColor, "855638016"))))
            ' The caller receives the only reference to this newly built document, because no
            ' field keeps it.
            Return Doc
        End Get
    End Property

End Class
