' Builds, on every read, an XML description of a text shadow preset called DropPink and returns it
' as an XDocument. One root Shadowitems element carries the preset's title, a foreground and
' background color, a mimetype label and a long embedded image literal. Twenty-four Shadowitem
' children are then appended, each giving an inset flag, an X and Y offset, blur, spread and a
' shadow color as text. Every child is outset with zero blur and zero spread, so the layers differ
' only in their offset and in which of two color values they carry. The getter caches nothing, so
' each access constructs a new document from the literals below.
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' The getter does all the work. Because the document is rebuilt on each Get, a caller may edit
    ''' or re-parent the returned XDocument without affecting what the next caller receives. The
    ''' cost is that every read rebuilds twenty-four elements and the attribute holding the long
    ''' image literal.
    ''' </summary>
    Public ReadOnly Property DropPink() As XDocument
        Get


                ' Every element and attribute name below comes from this one namespace object, so
                ' the root, the children and all attributes share a namespace. A consumer has to
                ' look names up in that same namespace to find them.
                Dim ns As XNamespace = XNamespace.Get("")
                ' The names are resolved once here and reused. LINQ to XML atomizes XName
                ' instances, so repeated GetName calls would give equal names anyway, but keeping
                ' them in locals keeps the twenty-four child blocks short.
                Dim elementname = ns.GetName("Shadowitems")
                Dim attrTitle = ns.GetName("Title")
                Dim attrForecolor = ns.GetName("ForeColor")
                Dim attrBackcolor = ns.GetName("BackColor")
                Dim attrMimetype = ns.GetName("Mimetype")
                Dim attrImage = ns.GetName("Image")
                ' Name of each child layer element. It differs from the root name Shadowitems only
                ' by the trailing s, so code that queries the children must use this singular
                ' form.
                Dim shadowitem = ns.GetName("Shadowitem")
                ' The six attribute names from here to ShadowColor make up one layer record. Every
                ' child below sets all six exactly once, in this same order.
                Dim attrInset = ns.GetName("Inset")
                Dim attrPositionX = ns.GetName("PositionX")
                Dim attrPositionY = ns.GetName("PositionY")
                Dim attrBlur = ns.GetName("Blur")
                Dim attrSpread = ns.GetName("Spread")
                Dim attrShadowColor = ns.GetName("ShadowColor")
                ' The declaration records version 1.0 and utf-8 encoding, with standalone left
                ' out. LINQ to XML writes the declaration when the document is saved, but
                ' XDocument.ToString omits it, so text obtained through ToString has no
                ' declaration.
                Dim shadowDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

                Dim shadowitems As XElement = Nothing
                ' Root element that everything else in the preset hangs off. It is attached to the
                ' document only at the end, after all layers have been added to it.
                shadowitems = New XElement(elementname)
                ' The title is the literal DropPink, the same text as the property name.
                shadowitems.Add(New XAttribute(attrTitle, "DropPink"))
                ' ForeColor and BackColor are hex strings with a leading #, while the layers below
                ' write ShadowColor as signed integer strings. Code that reads this document
                ' therefore has to parse the two kinds of color in different ways.
                shadowitems.Add(New XAttribute(attrForecolor, "#FFFFFF"))
                shadowitems.Add(New XAttribute(attrBackcolor, "#808080"))
                ' Mimetype holds the short label jpg rather than a full media type string. It is
                ' the only value in the document that states the format of the Image value.
                shadowitems.Add(New XAttribute(attrMimetype, "jpg"))
                ' The Image attribute is one long text literal stored as given. It is neither
                ' parsed nor checked here, so any change to it has to stay consistent with the
                ' Mimetype label above.
                shadowitems.Add(New XAttribute(attrImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKqao3l2bylUkWLEjRyeftcDkg+S6Sf98tmtKcVUmoN2uLpoW6K9m+Cnw7+G3xd8GjVxoF7aXcExtrqKLX794xIEVwUbz+VKuh55GSDyK8u+P3w3vPgb4oh1nTmubzwRqTCMwzzPM1jKByod2LEEAsMnn5h1Az6H1G9WWHi/fXRq1/JO71fTuZRqc0edLQyqKg8P6loX/CWaXBq9hDrFjqk8CKI9QvbSURu6R7o3jnETlSwbYE3EEnOBmut17wHZ6xrGrnw5oi2Ol6ZqEtlGk2o6hc3F20TbXJ3XsSohYEcHdx1FP6lGMI1Kk+VPq1p6b3/AAOzD4evi6ns6EOZ77+v+RzNFe2/CH4OeDvHXhWW61nw3c2Gq2t3JZ3Edvrt+Y2ZcEMo+0NgFWHG44ORk1zmveDfC9j4u17RtL8AnUItJlihe4ufGeo27yF4kk4QBwMB8ct2rJ4ampShzPTyVradXLzRNKhiK1R0YQfOm1brdXurW6WZ5rRXpB8K/DrWvCfiyFPDmseGvFmmaRcX8drd65dyhgsZIlicTlZFDYByAQcZUZryXUI7rwTNBa6gbi7tLmCObT7pkLSXDMBmAYzucEgDOCwI46mreCk1am7vt39LNp/12ZToVoxlKcbcvxd1tumlbdff2NKivWvC/wAB9H8OeELjxj8U5HlS3gN02ipIRbWqDBCOFOZpOgwTtycAHrWXDam/hGpWvwm+H9rp7DfFo97pqm9dOwecLsjcjHGxgCcE0fVaUdJVPLpa/ZO6v5u1l3sPC4bE41v6tTcra/1+nV9jzmivVNQ+AHhr4meDE8V/DQS+ENaYPu0xmItmmQlXgmiJIRgylcrgd8Hg14HD4n3xXUWrWK2uqaRKf7Q0y5a5QfLlW5t5EkAB7gkKRyCME2svc5WhK9nZ6ap+ib0b0un62ONza3X9dvJ+p1FFe8fCz4S/DX4neCbDX4dBv7Rpi8csI8QX0ipIjFXCuJ8OuQcMOoINeG/GTwTf/Anx0FeS5vvBmrOXs7m4dpHtG/iiLsSTt4PPJXnqrZhYLnqSowfvxvo1vbdKzd3+fQfM7czWhDRVv4eroGqePtO0PXNLTVIdRuFj8yDUb+0niEmQjjbceXIobCkIi43AmreoeB/+Emt7nVPDWnNo9ok88VhDDf3N3NL5cpQNP9ouBGFbYflVdw3AhsinLBwjBTlOydtWtNem9/w8zswuFxGNqOlQhdpX+Xf71b1Mmiq1jeG6jdJAI7qFjFcQ/MDFIOqkMAfzAyMGrNebKLg3GS1Rz6p2aswoooqQCiiigAooooA6bwN4k1rwN4dtrjwxDG07eLpvNsPuJdxDS45ZIuOjNtyD2bBNfUCt4c+N3w6IZRf6Hq8BVkb5XjYHkHukiMPqGWvmHwT/AMeWk/8AY4T/APplWoPAnxwb4R/HjxJpWpEReDdSvIhPJjCWdy8SES9OjYO76Z/h5+qq0J4yahSXvxhGSfV7Jr12a+a66bLDxpZcsff/AJeODXlbmT+Vnfun5HBX3hHUvhD8T9N8FazGLi3/ALXs7jS7zbw6G5TDD0yN2cfdbcOhFejeOtSudJ+HHxCuLSZ7e4GsaiqyxsVZc3bAkEdDgmvpL4n/AAt0z4oWejzy7I9R0q8hv7G8Xkja6syEjqjhQD77T2FfMnxK/wCSX/EP/sNX/wD6Wmo+swxao3Xvc8ebs22tfnbXzuevkMXTr1pxenI7eWkv6R7P+yPAlr8Mb6KMEIur3GMkk/dj5JPU1wnjCGbxN8XPG/hKwgmur3VdSskn8uJmS3tTbQ+dLI2NqjYHAyckkAV3/wCyd/yTfUP+wvcf+gx1ma38WfE/hf4ra9515DeeErDUbSynsJIFWS3imhiJmSQYJKvJkhs/LnGMViryxk3u7K13bW8bdHe7tpp6o8TAzrU41JUN/wB58l712vNK7X5PY8F8cQ6l4R+1eJ7OeVtGGoa3pmo2rSb1ghnup7cSRRkjpuUlAwBZEOPvNXsPhHw7p3iz4neA0V4r+x0iyuNUjkQh0dlWGOFs8/8APXeP90V5v8XOPgr4rPprt5/6dpK3/wBmXUNP0v40S6VFGtnMdNurZrYxGFklSWJiuwgdcPz/ALBrpvOtT9r1g6q0XRK+r7rmdj6DM60cFS9jCN/bUqTbvtdpSt5NRV/P7j2X9olzeaT4V0Y4MOpa5D5yno0cMclxgj03RLXgPxc8T3l94mtPCtlczWdqkH23UJLdyjyKWwkQYHIBIJOOo4zXvfx+/c3ngG5biJNaeJj6F7O4Vf1wPxr5e1qZ7j4seM2c7vLa1iT2UQ5x+ZNePRVo+0/li2vVyUb+qVn8ka0cQ8Nk1R03aU5qOnazl+NpL8D3X9j9v7PtfGGjx7/ssN3BdxK7ltvmRbWAJOesWfxrkv2lvhuz/EyXVdGQRardaUdTiCjiWa3dI5UPtJHLGPqimup/ZNty2t+NroBtuyxt89sqJn/PEg/St34qXiXXxi0a1T5nstCuXm/2fOuIQgP18h/yrpqV508Q6q19xX8/cT19XueLk9CGJxMaFRXjJtP5vU8f+GHxE1XwZ4Q+H+p6DbNcaXJJrM97pUYwZrYXMRIRRx5iBiyjvgr/ABV9OeKfDfh745fDhrSSVbzSNVgWe2u4fvRsRlJV9GU9j7g9xXzh4Ot0s/8AhD4IwFjiu/EaKB0AF5GBUHwJ+OH/AAr34qa74O1g+R4X1DVZksJycR2lyWyU9kcsPYE57sa9CvRliqknh1acLyXdrmenm1uvn5E1cIsJg1inL7bg/krp+XW/y7O/DeAtF1PwB8cPDfgvxDb/AOnadrMBs7kjKvEW4KE87SOR7ZU8rit3xffXNj8Cc21xLbPLqLQtJC5RtrXrggEc8jivqzx98KdO8beJPC/iE4t9Z0G9juIbgD/WRBsvE3qO49CPQmvk3xx/yQmH/sLf+3r1nLE08U6Moqz548y6X11Xrv63O7JoypvGzjovYSt8rv8AC+hn2dnBp8AhtoUgiBJCoMDJ6mpqKK+ZcnJ3e54wUUUUgCiiigAqG7vILC3ae5mjt4V6ySMFUfiamqOdp44zJayTRXMfzxPBcvbuGHIxIh3Lz3FaU1FzSnt/XcTvbQ6/w3a3ej/D7SPFV3Y3Uei/8JRNePP5DEx2zaf9mWdlxkRl1+9jGCD0rzbVl0zxh448ciOeG/066kt9s1vIHU/uRyrDIyCPzFd/4b+IdhLpqya5r/i+1vm+/bQ3utYiI4K71mkV+ejAjIxwOlc140vtDuNQi1XQ7rUbu9UbJYLmzvjPdhm5MlxOGDbc5G7bjn5wOK+klO85+zjJSsop20XK01r8vi0XU976tKGWeydek0pe0tze9dppqztbR7au6t1PWP2U/jFcWdyPhn4nuN19apu0a9kOPtMA/wCWXJ+8ozj2BH8PPE/FCeKD4X/EDzJFj365fou5gNzG8bgep4riPEeiy6pBb3VlM1lq9jILizuUO1o5AQQMjpyB07gHtXV6t4+s5/hhqlzpeoXll4mW7N5Lam6aC7S6kmDsoMWwlSXO0r1HTkHCU6eJnTxMF7znHnS6NP4vJS/B38jPI7UZV05JLkly3dujVvl99vQ99/ZPhlX4Wy3DxSRw3epTzwNIpXzIyEUOM9iVOD3rhvitpOqWnir4i276BrV5DrEUc1jcabp09zHKfsqR7d8StsYOn8WOxri9B+IWmyWYl1fxH4viuHwfs8VzramHjlWYTyK5z3UgVp/8LA8Mf9DJ41/8Dtc/+KrmnZV5T5JtO20ezTWt/Lt6HTluCqYNxrwxNG+rtKf8173VvPa/qbHwx+GPjDx/o+i2fi/Q20DRoLn+0NTa8YefqMwmabaseSUVnwzlsdSFUDpwmuXf9g+GrL4mWMv2fVdN1e61OE7AftCTXjjymOM7WR8cdMmujPj7wuwIPiPxoQeo+3a5/wDFVy3xG8Q6HrvgWy8MeHI7xoxcW6eXLZXESxwowYkvKgBxtHU5PvW8MRL20XGDjHmu/dsrO/Ne7e609Ed0aEKdGvUxuJp1X7JwilO70V4q1l17a3Z9D6premftIfB2S88JXkf9qwtFe20MzASW15EwkWKUfw5wVz0IbIyK+UtV1dk+KOvLNpepWmp6hFbyHSpLVzcrMiFGjVQPm6AgjIIOc1LokTeB9afULGO+S0kyWbR7lre9tSTkmIggSRkjJifIzyvUg+u6f8Ylu7XA+MF/aY4MWoJp1vMvsRLahqajQjGXsk5U5et1qnZtKXZbpeV9zwcLhsRiqDowqR3Ts3Z3V1ezt0b2b31SdrehfDC2tfgH8JrjWPGEy6fqOo3DXtzbht8nmMoWK3QD77hERcDvntzXBR+IG02PWvG3i6WPS7/WJRJ9nmcD7PCikQWy88uFySB1Zm4rJPiLwNbaiutan4vh8TavED5V1e6it7NHnqIokyE6f8s0Fcp4w+IeueJ7iGTQkvNJ0+yk85MXUlnc3zjIC7kIaKPBPUhjx93rXFOLr1GppxjLdv3dFtGN/lq+yvZJt/RYOhQyGm8VWqRnVs+WKd9X1dv+GXm7I6PQlv8Awz4K8AeJvENhcaXYzTau9zNNEwW1NzOkkRl4+RWCnDHjkZxmvKbrT7Dxjd+MIhLHcWtxqsskNxCwcA7V2upHB/qPrXp2i/ELR30+J9T8SeMVu3G5o47rW4/Lz/CQJpASOmQxB7Vxniq50ca5HqmgTX15JMUhntZLO8SWYf8APWWacESMvYkoccFmwBXdOq3UnOlGUZdHay0lzLX5vV6HlV6NSOXezqV6UrS52lJczbTT00XW9ldnvX7LHxquPEdnJ4G8Tzf8VPpEeILiRs/brcDhgTyWUde5GD13Y8b8cf8AJCYf+wt/7evXP6tY3lvqWm69o0rW2u6VKs9vLG+xnAOTGW9CMjnI5IPBNbXjnxBoesfCC0sdGvHnuPtsBa0uNq3SSGYu6ugA+YHdnA6DIyOanmp16lPEUlbmlHmXRNXu/JO91810MMnSo0cZGclb2U0rvV3W3na35EdFFFfNHjhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB/9k="))
                ' Layers 0 to 3 sit one unit off on each diagonal: (-1,-1), (1,-1), (-1,1) and
                ' (1,1). Taken together the four offsets are symmetric about the origin, and all
                ' of them use the first color value.
                Dim InnerShadowLDP0 = New XElement(shadowitem)
                InnerShadowLDP0.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP0.Add(New XAttribute(attrPositionX, "-1"))
                InnerShadowLDP0.Add(New XAttribute(attrPositionY, "-1"))
                ' Blur and Spread are 0 on every layer in this preset. Only the offsets and the
                ' colors vary between layers.
                InnerShadowLDP0.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP0.Add(New XAttribute(attrSpread, "0"))
                ' ShadowColor is written as a signed integer string. This value appears on layers
                ' 0 to 3 and 13 to 23, while layers 4 to 12 carry the other value, so changing one
                ' color group means editing every layer in that group.
                InnerShadowLDP0.Add(New XAttribute(attrShadowColor, "-13680996"))
                ' Each layer is appended straight after it is filled. XElement.Add keeps insertion
                ' order, so the children appear in the document as layers 0 through 23, and a
                ' consumer that walks them in document order sees this sequence.
                shadowitems.Add(InnerShadowLDP0)

                Dim InnerShadowLDP1 = New XElement(shadowitem)
                InnerShadowLDP1.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP1.Add(New XAttribute(attrPositionX, "1"))
                InnerShadowLDP1.Add(New XAttribute(attrPositionY, "-1"))
                InnerShadowLDP1.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP1.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP1.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP1)

                Dim InnerShadowLDP2 = New XElement(shadowitem)
                InnerShadowLDP2.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP2.Add(New XAttribute(attrPositionX, "-1"))
                InnerShadowLDP2.Add(New XAttribute(attrPositionY, "1"))
                InnerShadowLDP2.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP2.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP2.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP2)

                Dim InnerShadowLDP3 = New XElement(shadowitem)
                InnerShadowLDP3.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP3.Add(New XAttribute(attrPositionX, "1"))
                InnerShadowLDP3.Add(New XAttribute(attrPositionY, "1"))
                InnerShadowLDP3.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP3.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP3.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP3)

                ' Layers 4 to 12 use the second color and step down and to the right in pairs:
                ' (1,0) and (0,1), then (2,1) and (1,2), (3,2) and (2,3), (4,3) and (3,4), ending
                ' at (5,4). Each pair adds one to both coordinates of the pair before it, so pair
                ' n is (n+1, n) and (n, n+1). In every layer of this group, X and Y differ by
                ' exactly one.
                Dim InnerShadowLDP4 = New XElement(shadowitem)
                InnerShadowLDP4.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP4.Add(New XAttribute(attrPositionX, "1"))
                InnerShadowLDP4.Add(New XAttribute(attrPositionY, "0"))
                InnerShadowLDP4.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP4.Add(New XAttribute(attrSpread, "0"))
                ' This is the first layer to use the second color value. It continues through
                ' layer 12, and layer 13 switches back.
                InnerShadowLDP4.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP4)

                Dim InnerShadowLDP5 = New XElement(shadowitem)
                InnerShadowLDP5.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP5.Add(New XAttribute(attrPositionX, "0"))
                InnerShadowLDP5.Add(New XAttribute(attrPositionY, "1"))
                InnerShadowLDP5.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP5.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP5.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP5)

                Dim InnerShadowLDP6 = New XElement(shadowitem)
                InnerShadowLDP6.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP6.Add(New XAttribute(attrPositionX, "2"))
                InnerShadowLDP6.Add(New XAttribute(attrPositionY, "1"))
                InnerShadowLDP6.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP6.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP6.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP6)

                Dim InnerShadowLDP7 = New XElement(shadowitem)
                InnerShadowLDP7.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP7.Add(New XAttribute(attrPositionX, "1"))
                InnerShadowLDP7.Add(New XAttribute(attrPositionY, "2"))
                InnerShadowLDP7.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP7.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP7.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP7)

                Dim InnerShadowLDP8 = New XElement(shadowitem)
                InnerShadowLDP8.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP8.Add(New XAttribute(attrPositionX, "3"))
                InnerShadowLDP8.Add(New XAttribute(attrPositionY, "2"))
                InnerShadowLDP8.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP8.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP8.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP8)

                Dim InnerShadowLDP9 = New XElement(shadowitem)
                InnerShadowLDP9.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP9.Add(New XAttribute(attrPositionX, "2"))
                InnerShadowLDP9.Add(New XAttribute(attrPositionY, "3"))
                InnerShadowLDP9.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP9.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP9.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP9)

                Dim InnerShadowLDP10 = New XElement(shadowitem)
                InnerShadowLDP10.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP10.Add(New XAttribute(attrPositionX, "4"))
                InnerShadowLDP10.Add(New XAttribute(attrPositionY, "3"))
                InnerShadowLDP10.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP10.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP10.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP10)

                Dim InnerShadowLDP11 = New XElement(shadowitem)
                InnerShadowLDP11.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP11.Add(New XAttribute(attrPositionX, "3"))
                InnerShadowLDP11.Add(New XAttribute(attrPositionY, "4"))
                InnerShadowLDP11.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP11.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP11.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP11)

                Dim InnerShadowLDP12 = New XElement(shadowitem)
                InnerShadowLDP12.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP12.Add(New XAttribute(attrPositionX, "5"))
                InnerShadowLDP12.Add(New XAttribute(attrPositionY, "4"))
                InnerShadowLDP12.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP12.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP12.Add(New XAttribute(attrShadowColor, "-422748"))
                shadowitems.Add(InnerShadowLDP12)

                ' From layer 13 the first color value returns for the rest of the layers. Layers
                ' 13 at (3,5) and 14 at (6,5) share Y of 5 and fall outside the two diagonal runs
                ' that follow.
                Dim InnerShadowLDP13 = New XElement(shadowitem)
                InnerShadowLDP13.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP13.Add(New XAttribute(attrPositionX, "3"))
                InnerShadowLDP13.Add(New XAttribute(attrPositionY, "5"))
                InnerShadowLDP13.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP13.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP13.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP13)

                Dim InnerShadowLDP14 = New XElement(shadowitem)
                InnerShadowLDP14.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP14.Add(New XAttribute(attrPositionX, "6"))
                InnerShadowLDP14.Add(New XAttribute(attrPositionY, "5"))
                InnerShadowLDP14.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP14.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP14.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP14)

                ' Start of the run in which Y is X plus three: (0,3), (1,4), (2,5), each a step
                ' further down and right. It lies on one side of the second-color band, whose X
                ' and Y differ by only one.
                Dim InnerShadowLDP15 = New XElement(shadowitem)
                InnerShadowLDP15.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP15.Add(New XAttribute(attrPositionX, "0"))
                InnerShadowLDP15.Add(New XAttribute(attrPositionY, "3"))
                InnerShadowLDP15.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP15.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP15.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP15)

                ' Worked example: this layer is (1,4), which is the previous layer (0,3) shifted
                ' by one in both X and Y.
                Dim InnerShadowLDP16 = New XElement(shadowitem)
                InnerShadowLDP16.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP16.Add(New XAttribute(attrPositionX, "1"))
                InnerShadowLDP16.Add(New XAttribute(attrPositionY, "4"))
                InnerShadowLDP16.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP16.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP16.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP16)

                Dim InnerShadowLDP17 = New XElement(shadowitem)
                InnerShadowLDP17.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP17.Add(New XAttribute(attrPositionX, "2"))
                InnerShadowLDP17.Add(New XAttribute(attrPositionY, "5"))
                InnerShadowLDP17.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP17.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP17.Add(New XAttribute(attrShadowColor, "-13680996"))

                shadowitems.Add(InnerShadowLDP17)

                ' Start of the run in which X is Y plus three, from (2,-1) to (7,4). It mirrors
                ' the run that starts at layer 15 across the second-color band. Its first member
                ' is one of only three layers with a negative Y, along with layers 0 and 1.
                Dim InnerShadowLDP18 = New XElement(shadowitem)
                InnerShadowLDP18.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP18.Add(New XAttribute(attrPositionX, "2"))
                InnerShadowLDP18.Add(New XAttribute(attrPositionY, "-1"))
                InnerShadowLDP18.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP18.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP18.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP18)

                Dim InnerShadowLDP19 = New XElement(shadowitem)
                InnerShadowLDP19.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP19.Add(New XAttribute(attrPositionX, "3"))
                InnerShadowLDP19.Add(New XAttribute(attrPositionY, "0"))
                InnerShadowLDP19.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP19.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP19.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP19)

                ' Continues the X equals Y plus three run: 4 minus 1 gives 3, as do (3,0) before
                ' it and (5,2) after it.
                Dim InnerShadowLDP20 = New XElement(shadowitem)
                InnerShadowLDP20.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP20.Add(New XAttribute(attrPositionX, "4"))
                InnerShadowLDP20.Add(New XAttribute(attrPositionY, "1"))
                InnerShadowLDP20.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP20.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP20.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP20)

                Dim InnerShadowLDP21 = New XElement(shadowitem)
                InnerShadowLDP21.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP21.Add(New XAttribute(attrPositionX, "5"))
                InnerShadowLDP21.Add(New XAttribute(attrPositionY, "2"))
                InnerShadowLDP21.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP21.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP21.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP21)

                Dim InnerShadowLDP22 = New XElement(shadowitem)
                InnerShadowLDP22.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP22.Add(New XAttribute(attrPositionX, "6"))
                InnerShadowLDP22.Add(New XAttribute(attrPositionY, "3"))
                InnerShadowLDP22.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP22.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP22.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP22)

                ' Layer 23 at (7,4) has the largest X of any layer, and layers 13, 14 and 17 share
                ' the largest Y of 5. Across all twenty-four layers the offsets therefore span -1
                ' to 7 in X and -1 to 5 in Y.
                Dim InnerShadowLDP23 = New XElement(shadowitem)
                InnerShadowLDP23.Add(New XAttribute(attrInset, "False"))
                InnerShadowLDP23.Add(New XAttribute(attrPositionX, "7"))
                InnerShadowLDP23.Add(New XAttribute(attrPositionY, "4"))
                InnerShadowLDP23.Add(New XAttribute(attrBlur, "0"))
                InnerShadowLDP23.Add(New XAttribute(attrSpread, "0"))
                InnerShadowLDP23.Add(New XAttribute(attrShadowColor, "-13680996"))
                shadowitems.Add(InnerShadowLDP23)

                ' The root is attached only after all children are in it. An XDocument accepts a
                ' single root element, so adding another element at this level would throw.
                shadowDocument.Add(shadowitems)

                ' Assigning to the property's own name sets the getter's return value, which is
                ' returned when End Get is reached. The caller receives the newly built document
                ' with its declaration and root.
                DropPink = shadowDocument
        End Get
    End Property

End Class
