' Supplies two ready-made shadow presets as XML documents, building a fresh one on each property
' read. Both getters follow the same recipe. They first prepare an XName for every element and
' attribute name, then create a document with an XML 1.0 UTF-8 declaration. Finally they add one
' Shadowitems root that carries the preset's title, foreground and background colours, and an
' image string tagged with the jpg Mimetype, followed by a list of Shadowitem children. Each
' Shadowitem describes one shadow layer through Inset, PositionX, PositionY, Blur, Spread and
' ShadowColor attributes, all written as strings that any reader must convert itself. The two
' presets share no state, so they can be read in any order and as often as needed.
Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Builds the Grey3DBellow preset from eight layers stacked straight down, with PositionX fixed
    ''' at 0 and PositionY climbing from 1 through 8. The first seven layers have Blur 0, and only
    ''' the eighth, at PositionY 8, has Blur 7. Across the first seven layers the ShadowColor values
    ''' fall steadily from -6710887 to -13421773, each exactly 1118481 lower than the one before.
    ''' For example, -6710887 minus 1118481 gives -7829368 for the second layer. The eighth layer
    ''' breaks that pattern with -16774367.
    ''' </summary>
    Public ReadOnly Property Grey3DBellow As XDocument
        Get
            ' Every name below is looked up through this one namespace object, so changing it here
            ' changes every element and attribute name in this preset at once.
            Dim ns As XNamespace = "" ' create a namespace to apply to element names
            'setting elementnames
            Dim Shadowitems As XName = ns.GetName("Shadowitems")
            ' Title is written as a bracketed, escaped identifier. The brackets affect only the
            ' Visual Basic variable name; the XName itself is still Title.
            Dim [Title] As XName = ns.GetName("Title")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim Mimetype As XName = ns.GetName("Mimetype")
            Dim Image As XName = ns.GetName("Image")
            ' Shadowitem names the child element that is repeated once per shadow layer, while
            ' Title through Image above are used as attributes of the Shadowitems root.
            Dim Shadowitem As XName = ns.GetName("Shadowitem")
            ' Inset through ShadowColor are attribute names placed on each Shadowitem child, never
            ' on the root.
            Dim Inset As XName = ns.GetName("Inset")
            Dim PositionX As XName = ns.GetName("PositionX")
            Dim PositionY As XName = ns.GetName("PositionY")
            Dim Blur As XName = ns.GetName("Blur")
            Dim Spread As XName = ns.GetName("Spread")
            Dim ShadowColor As XName = ns.GetName("ShadowColor")
            ' The third argument, standalone, is Nothing, so no standalone attribute is written.
            ' The declaration appears when the document is saved or written through an XmlWriter,
            ' not in the output of ToString().
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' Everything goes into a single XElement constructor call. XAttribute arguments become
            ' attributes of Shadowitems, and XElement arguments become its children, kept in the
            ' order written, so the first Shadowitem listed stays first in the output.
            doc.Add(New XElement(Shadowitems,
                New XAttribute([Title], "Grey3DBellow"),
                New XAttribute(ForeColor, "#FFFFFF"),
                New XAttribute(BackColor, "#000000"),
                New XAttribute(Mimetype, "jpg"),
                New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOq+E/gX/haHxU8G+Dftv8AZn/CRa1Z6R9t8rzfs/2idIvM2bl3bd+du4ZxjI61+lX/AA4x/wCq2f8Alqf/AHbXwB+yb/ydP8G/+xz0b/0uhr+lOgD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/nW/bW/ZS/4Y9+KmleDf+Ep/4S37do0Wr/bf7P8AsWzfPPF5ezzZM48jO7cPvYxxk+AV9/8A/Bav/k6bwr/2Jlr/AOl19XwBQAUUUUAFFFFAHq37Jn/J0/wc/wCxy0f/ANLoa/pSr+a39kz/AJOn+Dn/AGOWj/8ApdDX9KVPoIKKKKQwooooAKKKKACiiigAooooAKKKKACiiigAooooA/Ff/gtX/wAnSeFf+xNtf/S6+r8/6/QD/gtX/wAnSeFf+xNtf/S6+r8/6YgooopDCiiigD1b9kz/AJOn+Dn/AGOWj/8ApdDX9KVfzW/smf8AJ0/wc/7HLR//AEuhr+lKn0EFFFFIYUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfiv/wWr/5Ok8K/9iba/wDpdfV+f9foB/wWr/5Ok8K/9iba/wDpdfV+f9MQUUUUhhRRRQB6t+yZ/wAnT/Bz/sctH/8AS6Gv6Uq/mt/ZM/5On+Dn/Y5aP/6XQ1/SlT6CCiiikMKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPxX/4LV/8nSeFf+xNtf8A0uvq/P8Ar9AP+C1f/J0nhX/sTbX/ANLr6vz/AKYgooopDCiiigDf+H+rr4f8d+HNTdxGtlqNvclycBQkqtnP4V9of8NYWX/QWg/7/r/jXwhS7j609Ooj7u/4avsv+gtB/wB/l/xo/wCGr7L/AKC0H/f5f8a+Edx9aNx9aegan3d/w1fZf9BaD/v8v+NH/DV9l/0FoP8Av8v+NfCO4+tG4+tGgan3d/w1fZf9BaD/AL/L/jR/w1fZf9BaD/v8v+NfCO4+tG4+tGgan3d/w1fZf9BaD/v8v+NH/DV9l/0FoP8Av8v+NfCO4+tG4+tGgan3d/w1fZf9BaD/AL/L/jR/w1fZf9BaD/v8v+NfCO4+tG4+tGgan3d/w1fZf9BaD/v8v+NH/DV9l/0FoP8Av8v+NfCO4+tG4+tGgan3d/w1fZf9BaD/AL/L/jR/w1fZf9BaD/v8v+NfCO4+tG4+tGgan3d/w1fZf9BaD/v8v+NH/DV9l/0FoP8Av8v+NfCO4+tG4+tGganrP7S3xDi+JXjiw1OG5S6WHTkti6OGAIllbGR/v/rXktFFIYUUUUgCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/9k="),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "1"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-6710887")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "2"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-7829368")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "3"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-8947849")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "4"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-10066330")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "5"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-11184811")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "6"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-12303292")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "7"), New XAttribute(Blur, "0"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-13421773")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "8"), New XAttribute(Blur, "7"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-16774367"))
                )
            )
            ' A new XDocument is created on every read. A caller may therefore edit the returned
            ' document without changing what the next read returns.
            Return doc
        End Get
    End Property

    ''' <summary>
    ''' Builds the grey3dRight preset from thirteen layers, all with Blur 1 and Spread 0,
    ''' alternating between two ShadowColor values. Odd-numbered layers sit one step further right
    ''' than down and use -3355444: (1,0), (2,1), and so on up to (7,6). Even-numbered layers sit
    ''' one step further down than right and use -1118482: (0,1), (1,2), and so on up to (5,6). Each
    ''' pair moves one step along both axes, so the lone thirteenth layer ends the list at PositionX
    ''' 7, PositionY 6.
    ''' </summary>
    Public ReadOnly Property grey3dRight As XDocument
        Get
            ' This getter repeats the name setup from Grey3DBellow. The two getters keep separate
            ' copies, so a name changed in one is not changed in the other.
            Dim ns As XNamespace = "" ' create a namespace to apply to element names
            'setting elementnames
            Dim Shadowitems As XName = ns.GetName("Shadowitems")
            Dim [Title] As XName = ns.GetName("Title")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim Mimetype As XName = ns.GetName("Mimetype")
            Dim Image As XName = ns.GetName("Image")
            Dim Shadowitem As XName = ns.GetName("Shadowitem")
            Dim Inset As XName = ns.GetName("Inset")
            Dim PositionX As XName = ns.GetName("PositionX")
            Dim PositionY As XName = ns.GetName("PositionY")
            Dim Blur As XName = ns.GetName("Blur")
            Dim Spread As XName = ns.GetName("Spread")
            Dim ShadowColor As XName = ns.GetName("ShadowColor")
            ' As in Grey3DBellow, only the version and encoding are set, and standalone is left
            ' out.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' The root's ForeColor, BackColor and Mimetype values match Grey3DBellow's, so Title
            ' and the Shadowitem list are where the two presets visibly part ways.
            doc.Add(New XElement(Shadowitems,
                New XAttribute([Title], "grey3dRight"),
                New XAttribute(ForeColor, "#FFFFFF"),
                New XAttribute(BackColor, "#000000"),
                New XAttribute(Mimetype, "jpg"),
                New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOq+E/gX/haHxU8G+Dftv8AZn/CRa1Z6R9t8rzfs/2idIvM2bl3bd+du4ZxjI61+lX/AA4x/wCq2f8Alqf/AHbXwB+yd/ydN8G/+xz0b/0uhr+lOgD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/Kv/AIcY/wDVbP8Ay1P/ALto/wCHGP8A1Wz/AMtT/wC7a/VSigD8q/8Ahxj/ANVs/wDLU/8Au2j/AIcY/wDVbP8Ay1P/ALtr9VKKAPyr/wCHGP8A1Wz/AMtT/wC7aP8Ahxj/ANVs/wDLU/8Au2v1UooA/A39sr/gnl4j/ZPgsdSs9dbxx4elhD3eoxacbNrOQuwCvH5snykKPn3Dk4wMZPyTX9JPxq0uz1zUDp+oW0V5ZXNiIpreZQySKWcEEHqK/AH9pbwbpfw9+PHjbw7okBttK0/UHit4WYtsXAOM+gzQB5pRRRQAUUUUAeq/snf8nTfBv/sc9G/9Loa/pTr+az9k7/k6b4N/9jno3/pdDX9KdABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAeVfFb/kYrf/AK9V/wDQ3r8E/wBsv/k6L4jf9hRv/QFr97Pit/yMVv8A9eq/+hvX4J/tl/8AJ0XxG/7Cjf8AoC0AeMUUUUAFFFFAHqv7J3/J03wb/wCxz0b/ANLoa/pTr+az9k7/AJOm+Df/AGOejf8ApdDX9KdABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAeVfFb/kYrf/r1X/0N6/BP9sv/AJOi+I3/AGFG/wDQFr97Pit/yMVv/wBeq/8Aob1+Cf7Zf/J0XxG/7Cjf+gLQB4xRRRQAUUUUAeq/snf8nTfBv/sc9G/9Loa/pTr+az9k7/k6b4N/9jno3/pdDX9KdABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAeVfFb/kYrf/AK9V/wDQ3r8E/wBsv/k6L4jf9hRv/QFr97Pit/yMVv8A9eq/+hvX4J/tl/8AJ0XxG/7Cjf8AoC0AeMUUUUAFFFFADoZpLeZJYnaOVGDK6EhlI5BB7Gv01/ZF/wCCoej6N4MTw38Y7u7W909Vjs9dgt3uGuIxwFmVQTuUfxAc1+ZFFAH7df8ADzz9nv8A6Gy9/wDBNd//ABuj/h55+z3/ANDZe/8Agmu//jdfiLRQB+3X/Dzz9nv/AKGy9/8ABNd//G6P+Hnn7Pf/AENl7/4Jrv8A+N1+ItFAH7df8PPP2e/+hsvf/BNd/wDxuj/h55+z3/0Nl7/4Jrv/AON1+ItFAH7df8PPP2e/+hsvf/BNd/8Axuj/AIeefs9/9DZe/wDgmu//AI3X4i0UAft1/wAPPP2e/wDobL3/AME13/8AG6P+Hnn7Pf8A0Nl7/wCCa7/+N1+ItFAH7df8PPP2e/8AobL3/wAE13/8bo/4eefs9/8AQ2Xv/gmu/wD43X4i0UAft1/w88/Z7/6Gy9/8E13/APG6P+Hnn7Pf/Q2Xv/gmu/8A43X4i0UAft1/w88/Z7/6Gy9/8E13/wDG6P8Ah55+z3/0Nl7/AOCa7/8AjdfiLRQB+1Osf8FJv2eNQt2YeK77z1GVI0a6yfb/AFdfk7+0Z440v4lfHDxj4o0R5JNK1O+M9u00ZRyu1Ryp6dK84ooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/Z"),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "1"), New XAttribute(PositionY, "0"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-3355444")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "0"), New XAttribute(PositionY, "1"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1118482")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "2"), New XAttribute(PositionY, "1"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-3355444")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "1"), New XAttribute(PositionY, "2"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1118482")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "3"), New XAttribute(PositionY, "2"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-3355444")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "2"), New XAttribute(PositionY, "3"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1118482")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "4"), New XAttribute(PositionY, "3"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-3355444")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "3"), New XAttribute(PositionY, "4"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1118482")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "5"), New XAttribute(PositionY, "4"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-3355444")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "4"), New XAttribute(PositionY, "5"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1118482")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "6"), New XAttribute(PositionY, "5"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-3355444")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "5"), New XAttribute(PositionY, "6"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-1118482")),
                New XElement(Shadowitem, New XAttribute(Inset, "False"), New XAttribute(PositionX, "7"), New XAttribute(PositionY, "6"), New XAttribute(Blur, "1"), New XAttribute(Spread, "0"), New XAttribute(ShadowColor, "-3355444"))
                )
            )
            ' Each read of the property repeats the whole construction, including the long image
            ' string. A caller that needs the preset many times can keep the returned document
            ' rather than reading the property again.
            Return doc
        End Get
    End Property

End Class
