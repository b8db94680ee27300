Imports System.Drawing
Imports SHNC

Partial Public Class BoxShadowEffects

#Region "Shdoweffects in XML format"

    ''' <summary>
    ''' Builds a new document on every read, so a caller may edit the returned XDocument without
    ''' changing what later reads return. The style has four outer layers (Inset False), all at
    ''' PositionX 0 and Spread 0. Only the first layer is offset, one unit down.
    ''' </summary>
    Public ReadOnly Property LightBluelayer() As XDocument
        Get
            ' Every object is a local created inside the getter and no field is read or written,
            ' so two reads, even running at the same time, build separate documents that share no
            ' nodes.
            Dim xmldoc As XDocument
            Dim root As XElement, elem As XElement
            Dim shadowitms As XName
            ' XNamespace.Get("") yields the empty namespace, so every element and attribute named
            ' below is unqualified and serialises with no prefix and no xmlns declaration.
            Dim xnspce As XNamespace = XNamespace.Get("")

            ' GetName returns atomized XName instances, so a reader that looks up "Shadowitems" by
            ' a plain string gets an equal name. XML names are case-sensitive, so the spellings
            ' here and in LightGrey3DBellow must match what a reader asks for exactly.
            shadowitms = xnspce.GetName("Shadowitems")
            Dim title As XName = xnspce.GetName("Title")
            Dim forecolor As XName = xnspce.GetName("ForeColor")
            Dim backcolor As XName = xnspce.GetName("BackColor")
            Dim mimetype As XName = xnspce.GetName("Mimetype")
            Dim image As XName = xnspce.GetName("Image")
            ' Shadowitem is the child element name: each shadow layer becomes one Shadowitem
            ' element under the single Shadowitems root.
            Dim shadowitm As XName = xnspce.GetName("Shadowitem")
            Dim inset As XName = xnspce.GetName("Inset")
            Dim posx As XName = xnspce.GetName("PositionX")
            Dim posy As XName = xnspce.GetName("PositionY")
            Dim blur2 As XName = xnspce.GetName("Blur")
            Dim spread As XName = xnspce.GetName("Spread")
            Dim shdcolor As XName = xnspce.GetName("ShadowColor")

            ' Save and WriteTo write this declaration, but ToString leaves it out, so a caller
            ' that serialises with ToString gets no encoding line. Passing Nothing for
            ' standalone leaves that attribute out of the declaration.
            xmldoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With xmldoc
                ' The root is built detached from xmldoc and filled first. It joins the document
                ' only once all of its layers are in place.
                root = New XElement(shadowitms)
                ' Title is a string literal, so renaming the property leaves the stored title
                ' unchanged. Here the two happen to match.
                root.Add(New XAttribute(title, "LightBluelayer"))
                ' ForeColor and BackColor are written as "#" plus six hex digits. This format
                ' differs from the signed decimal ShadowColor on each layer, so a reader needs two
                ' parsing paths.
                root.Add(New XAttribute(forecolor, "#FFFFFF"))
                root.Add(New XAttribute(backcolor, "#696969"))
                ' Mimetype holds the bare token jpg rather than a type/subtype string.
                root.Add(New XAttribute(mimetype, "jpg"))
                ' The Image value is one long literal attached as plain attribute text. The
                ' document is rebuilt on each read, so every serialisation writes the whole string
                ' again, and it makes up most of the output.
                root.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDhlWpVTNIi1YjjzW0Y3OaUrDVjqRYauQ2m7tV+HTd3aumNJs4Z4iMdzJW39qlW2rdj0j2qdNH9q6Y4eRwyxse5z4tfal+y+1dKujjHSl/sUela/VmYfXo9zmfsvtR9l9q6b+xR6Uf2KPSj6sw+vR7nM/Zfaj7L7V039ij0o/sUelH1Zh9ej3OZ+y+1H2X2rpv7FHpR/Yo9KPqzD69Hucz9l9qPsvtXTf2KPSj+xR6UfVmH16Pc5n7L7UxrX2rqf7FHpUb6P7Unh2NY6Pc5Vrf2qJoa6h9H9qqTaXt7VhKhJHVDGRfU55ovaomjrYmstvaqE0W01zSptHfTqqRRZajqzItQ1ztHZFk0S1ftY9zCqkK1qWEeZBXRTjdnFWlZM6nwP4Z/4SjxRo+j+d9mGoXkNp52zf5fmOqbtuRnGc4yM19RQ/sRJF/zOOf+4X/9urwb4O2+PiT4SOOmrWn/AKOSv0brrr1J0OXkdrnn4OjSxfP7RXt5v9D5nX9i9F/5m7/ymf8A26pF/Y1Qf8zb/wCU3/7dX0pRXP8AXsR/N+C/yO15Vg39j8Zf5nzd/wAMcr/0Nn/lN/8AttH/AAxyv/Q2f+U3/wC219I0U/r+I/m/Bf5E/wBkYL+T8Zf5nzd/wxyv/Q2f+U3/AO20f8Mcr/0Nn/lN/wDttfSNFH1/Efzfgv8AIP7IwX8n4y/zPm7/AIY5X/obP/Kb/wDbaP8Ahjlf+hs/8pv/ANtr6Roo+v4j+b8F/kH9kYL+T8Zf5nzd/wAMcr/0Nn/lN/8AttH/AAxyv/Q2f+U3/wC219I0UfX8R/N+C/yD+yMF/J+Mv8z5u/4Y5X/obP8Aym//AG2j/hjlf+hs/wDKb/8Aba+kaKPr+I/m/Bf5B/ZGC/k/GX+Z83f8Mcr/ANDZ/wCU3/7bTW/Y2Q/8zZ/5Tf8A7dX0nRR9fxH834L/ACD+yMF/J+Mv8z5ob9jFG/5m3/ymf/bqgk/YnST/AJnDH/cM/wDt1fT1FS8bXe8vwX+RayvCR2h+L/zPzs+OPwiHwk8S22kjUv7VE9mt3532fyduXdduNzZ+5nOe9eR3sO09K+qv2yofM+Immn/qER/+jpq+YtTi2kiu2cXKlGb3aPLpzUMROnHZMwZV61WP0q7MtU26mvMkj3YPQtW69K2dNT94KyrVc4rb01cyCuqitUefipe6z0/4QJ/xcXwof+otaf8Ao5K/RCvz2+ES/wDFw/Cn/YVtP/RyV+hNa5grcnoc+TO6q+q/IKKKK8g+kCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5C/bCXd8QtO/7BMf/AKOmr5k1ZOTX1B+16ufiDp3/AGCY/wD0dNXzNq6fMa+jt/s8PQ+J5v8Abai8zmbhetUW+8a07petZzfePNePNan0tJ6Fu1Nbmln94KwLZulbWmt+8FdNF6o4cVH3Wet/CNs/ELwr/wBhW1/9HJX6DV+enwhbPxE8Kf8AYVtP/RyV+hdaZj9j0MclVlV9V+QUUUV459KFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHyT+10f+Lg6f/wBgqP8A9HTV80aww5+tfSf7X7bfiFp3/YJj/wDR01fM2ryfMa+lv/s0PQ+Hcf8Abqr8zCuj1rOZvmNXblqz2PzGvGqPU+lorQlt2rX0+TEgrEhatKyk2vVUnZojERvFnr3wfkB+I3hMf9Ra0/8ARyV+idfm58G7j/i5nhBc9dXsx/5GSv0jrbHS5uQ58rhye09UFFFFeWe8FFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHyB+2LJt+IWnD/qEx/+jpq+Y9WkyTX0h+2jN5fxH00f9QeL/wBHT18x6hLuzXuuX7iC8j5NU/8Aa6j8zNuG61SZvmNWJmqqTzXlyep79NaDo2q5BJtNZ6tU8clKMrDnG50WnalJZzRzQytFNGwZJEYqysDkEEdCDXWW/wARNf4zrmon/t7k/wAa85jmI71Zju2XvXfTr8p5FXC8x6bH8RNcIH/E71D/AMC5P8asR/EHW/8AoNah/wCBUn+NeZJfN61Ml8396uyOKPNlgH3PTV+IGt/9BrUP/AqT/Gl/4WBrX/Qa1D/wKf8AxrzddQf+9R/aD/3q1+teRz/UH3PSP+Fga1/0GtQ/8Cn/AMaP+Fga1/0GtQ/8Cn/xrzf+0H/vUf2g/wDeo+teQfUH3PSP+Fga1/0GtQ/8Cn/xo/4WBrX/AEGtQ/8AAp/8a83/ALQf+9R/aD/3qPrXkH1B9z0j/hYGtf8AQa1D/wACn/xo/wCFga1/0GtQ/wDAp/8AGvN/7Qf+9R/aD/3qPrXkH1B9z0j/AIWBrX/Qa1D/AMCn/wAaP+Fga1/0GtQ/8Cn/AMa83/tB/wC9R/aD/wB6j615B9Qfc9I/4WBrX/Qa1D/wKf8AxqJviDrf/Qa1D/wKk/xrzz+0H/vUxr9vWk8UOOAfc79/iFrnbW9Q/wDAqT/GqVx8RNe7a5qI/wC3uT/GuGa+b+9UEl43rWEsVc7KeBs9zc1rxBeaxMJb68nvJVXaHuJGdguScZJ6ZJ/OueuptxqOS4LdTVeSSuCpV5j1qNDkGyNVcmnu2ai3VxtnpRQitT1aiipRoyRZKkWaiirTZk0h6zVItwaKKu7MnFDxdUfaqKKrmZnyoPtVH2qiijmYcqD7VR9qooo5mHKg+1UfaqKKOZhyoPtVH2qiijmYcqD7VTTc5ooo5mNRQxp6jaaiiobZooojaSmM9FFQ2apIjZqbRRUM1R//2Q=="))

                ' Each layer needs its own XElement. An element cannot carry two attributes
                ' with the same name, so adding Inset again to a reused element would throw.
                ' Layers are appended in order, so document order matches the order listed
                ' here.
                elem = New XElement(shadowitm)
                ' Inset and the numeric fields are stored as text and a reader must convert
                ' each one itself. "False" is a spelling that Boolean.Parse accepts.
                elem.Add(New XAttribute(inset, "False"))
                ' PositionX is 0 on all four layers, so no layer in this style is shifted
                ' sideways.
                elem.Add(New XAttribute(posx, "0"))
                ' PositionY 1 is the only non-zero offset in this style. The other three layers
                ' sit at PositionY 0.
                elem.Add(New XAttribute(posy, "1"))
                ' Blur 0 makes this the only unblurred layer. Every later layer has a Blur above
                ' 0.
                elem.Add(New XAttribute(blur2, "0"))
                ' Spread stays 0 on all four layers, so the layers differ only in PositionY, Blur
                ' and ShadowColor.
                elem.Add(New XAttribute(spread, "0"))
                ' ShadowColor is written as a signed decimal Int32 string, so values can be
                ' negative. A reader must parse it as Integer, because UInteger.Parse would
                ' throw OverflowException on these values.
                elem.Add(New XAttribute(shdcolor, "-1711276033"))
                ' elem has no parent yet, so Add attaches this very element rather than a clone.
                ' Reassigning elem on the next step creates a new element and leaves this one in
                ' place under root.
                root.Add(elem)

                ' The three unshifted layers differ only in Blur, which grows 10, 30, 75, with
                ' a different ShadowColor for each.
                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "0"))
                ' Blur rises 10, 30, 75 across the unshifted layers: 30 is three times 10, and 75
                ' is 2.5 times 30.
                elem.Add(New XAttribute(blur2, "10"))
                elem.Add(New XAttribute(spread, "0"))
                ' Like the first layer's value, this ShadowColor is negative and fits in Int32.
                ' That type's minimum is -2147483648, and -2142656549 sits 4827099 above it.
                elem.Add(New XAttribute(shdcolor, "-2142656549"))
                root.Add(elem)

                ' This layer repeats the previous block except for Blur and ShadowColor. When
                ' copying a block to add a layer, change both values, or the new layer duplicates
                ' an existing one.
                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "0"))
                elem.Add(New XAttribute(blur2, "30"))
                elem.Add(New XAttribute(spread, "0"))
                elem.Add(New XAttribute(shdcolor, "-1302538497"))
                root.Add(elem)

                ' This fourth layer is appended last, so the layer with the largest Blur, 75, is
                ' the final Shadowitem in document order.
                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "0"))
                elem.Add(New XAttribute(blur2, "75"))
                elem.Add(New XAttribute(spread, "0"))
                elem.Add(New XAttribute(shdcolor, "-866330881"))
                root.Add(elem)
            End With

            ' The root is attached only after every layer has been added to it. An XDocument
            ' holds at most one root element, so adding a second Shadowitems element to xmldoc
            ' would throw.
            xmldoc.Add(root)
            ' Each read returns a fresh instance, so two reads are never the same reference even
            ' though their XML is equal.
            Return xmldoc
        End Get
    End Property

    ''' <summary>
    ''' Has the same document shape as LightBluelayer and is also built anew on each read. Eight
    ''' outer layers step PositionY from 1 to 8 at PositionX 0. Only the last layer has any
    ''' blur.
    ''' </summary>
    Public ReadOnly Property LightGrey3DBellow() As XDocument
        Get
            Dim xmldoc As XDocument
            Dim root As XElement, elem As XElement
            Dim shadowitms As XName
            ' As in LightBluelayer, every name lives in the empty namespace, so both styles
            ' produce documents with the same unprefixed element and attribute names.
            Dim xnspce As XNamespace = XNamespace.Get("")

            shadowitms = xnspce.GetName("Shadowitems")
            Dim title As XName = xnspce.GetName("Title")
            Dim forecolor As XName = xnspce.GetName("ForeColor")
            Dim backcolor As XName = xnspce.GetName("BackColor")
            Dim mimetype As XName = xnspce.GetName("Mimetype")
            Dim image As XName = xnspce.GetName("Image")
            Dim shadowitm As XName = xnspce.GetName("Shadowitem")
            Dim inset As XName = xnspce.GetName("Inset")
            Dim posx As XName = xnspce.GetName("PositionX")
            Dim posy As XName = xnspce.GetName("PositionY")
            Dim blur2 As XName = xnspce.GetName("Blur")
            Dim spread As XName = xnspce.GetName("Spread")
            Dim shdcolor As XName = xnspce.GetName("ShadowColor")

            ' This is the same declaration LightBluelayer uses: version 1.0, utf-8, and no
            ' standalone attribute.
            xmldoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With xmldoc
                root = New XElement(shadowitms)
                root.Add(New XAttribute(title, "LightGrey3DBellow"))
                root.Add(New XAttribute(forecolor, "#FFFFFF"))
                ' BackColor is #000000 here, while ForeColor keeps the same #FFFFFF that
                ' LightBluelayer uses.
                root.Add(New XAttribute(backcolor, "#000000"))
                root.Add(New XAttribute(mimetype, "jpg"))
                ' This Image literal is separate from LightBluelayer's, so editing one style's
                ' value leaves the other's unchanged.
                root.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAOq+E/gX/haHxU8G+Dftv8AZn/CRa1Z6R9t8rzfs/2idIvM2bl3bd+du4ZxjI61+lX/AA4x/wCq2f8Alqf/AHbXwB+yaM/tT/Bv/sc9G/8AS6Gv6U6APyr/AOHGP/VbP/LU/wDu2j/hxj/1Wz/y1P8A7tr9VKKAPyr/AOHGP/VbP/LU/wDu2j/hxj/1Wz/y1P8A7tr9VKKAPyr/AOHGP/VbP/LU/wDu2j/hxj/1Wz/y1P8A7tr9VKKAPyr/AOHGP/VbP/LU/wDu2j/hxj/1Wz/y1P8A7tr9VKKAPyr/AOHGP/VbP/LU/wDu2j/hxj/1Wz/y1P8A7tr9VKKAPyr/AOHGP/VbP/LU/wDu2j/hxj/1Wz/y1P8A7tr9VKKAPyr/AOHGP/VbP/LU/wDu2j/hxj/1Wz/y1P8A7tr9VKKAPyr/AOHGP/VbP/LU/wDu2j/hxj/1Wz/y1P8A7tr9VKKAP51v21v2Uv8Ahj34qaV4N/4Sn/hLft2jRav9t/s/7Fs3zzxeXs82TOPIzu3D72McZPgFff8A/wAFqx/xlL4VP/UmWv8A6XX1fAFABRRRQAUUUUAerfsl/wDJ1Hwc/wCxy0f/ANLYa/pSr+a39kv/AJOo+Dn/AGOWj/8ApbDX9KVV0QgoooqRhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB+K/wDwWs/5Ok8K/wDYm2v/AKXX1fn/AF+gH/Baz/k6Twr/ANiba/8ApdfV+f8AVMQUUUVIwooooA9W/ZL/AOTqPg5/2OWj/wDpbDX9KVfzW/sl/wDJ1Hwc/wCxy0f/ANLYa/pSquiEFFFFSMKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPxX/4LWf8nSeFf+xNtf8A0uvq/P8Ar9AP+C1n/J0nhX/sTbX/ANLr6vz/AKpiCiiipGFFFFAHq37Jf/J1Hwc/7HLR/wD0thr+lKv5rf2S/wDk6j4Of9jlo/8A6Ww1/SlVdEIKKKKkYUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfiv/wWs/5Ok8K/9iba/wDpdfV+f9foB/wWs/5Ok8K/9iba/wDpdfV+f9UxBRRRUjCiiigDf+H+rLoHjzw7qbOI1stRt7kuTgLslVs/pX2j/wANW2n/AEFYf+/w/wAa+D6Xe3qatW6i16H3f/w1baf9BWH/AL/D/Gj/AIattP8AoKw/9/h/jXwhvb+8aN7f3jT9zzFqfd//AA1baf8AQVh/7/D/ABo/4attP+grD/3+H+NfCG9v7xo3t/eNHueYan3f/wANW2n/AEFYf+/w/wAaP+GrbT/oKw/9/h/jXwhvb+8aN7f3jR7nmGp93/8ADVtp/wBBWH/v8P8AGj/hq20/6CsP/f4f418Ib2/vGje3940e55hqfd//AA1baf8AQVh/7/D/ABo/4attP+grD/3+H+NfCG9v7xo3t/eNHueYan3f/wANW2n/AEFYf+/w/wAaP+GrbT/oKw/9/h/jXwhvb+8aN7f3jR7nmGp93/8ADVtp/wBBWH/v8P8AGj/hq20/6CsP/f4f418Ib2/vGje3940e55hqfd//AA1baf8AQVh/7/D/ABo/4attP+grD/3+H+NfCG9v7xo3t/eNHueYanrX7S/xCi+JPjiw1OK4S5WHTktiyMGAxLK2P/H/ANa8koJJ680VDKCiiikAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB/9k="))

                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                ' PositionY equals the layer's place in document order, 1 for the first through 8
                ' for the last, so each layer sits one unit below the one before it.
                elem.Add(New XAttribute(posy, "1"))
                ' Blur stays 0 from PositionY 1 through PositionY 7.
                elem.Add(New XAttribute(blur2, "0"))
                ' PositionX and Spread stay 0 on all eight layers, so only PositionY, Blur and
                ' ShadowColor vary.
                elem.Add(New XAttribute(spread, "0"))
                ' Each following layer's ShadowColor is 1118481 lower than the one before it,
                ' e.g. -6710887 - 1118481 = -7829368. The step holds down to -13421773 at
                ' PositionY 7.
                elem.Add(New XAttribute(shdcolor, "-6710887"))
                ' Layers are appended in rising PositionY order, so the document lists them from
                ' the smallest offset to the largest.
                root.Add(elem)

                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "2"))
                elem.Add(New XAttribute(blur2, "0"))
                elem.Add(New XAttribute(spread, "0"))
                elem.Add(New XAttribute(shdcolor, "-7829368"))
                root.Add(elem)

                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "3"))
                elem.Add(New XAttribute(blur2, "0"))
                elem.Add(New XAttribute(spread, "0"))
                ' Third value in the series: -7829368 - 1118481 = -8947849.
                elem.Add(New XAttribute(shdcolor, "-8947849"))
                root.Add(elem)

                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "4"))
                elem.Add(New XAttribute(blur2, "0"))
                elem.Add(New XAttribute(spread, "0"))
                elem.Add(New XAttribute(shdcolor, "-10066330"))
                root.Add(elem)

                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "5"))
                elem.Add(New XAttribute(blur2, "0"))
                elem.Add(New XAttribute(spread, "0"))
                ' The series continues with -10066330 - 1118481 = -11184811.
                elem.Add(New XAttribute(shdcolor, "-11184811"))
                root.Add(elem)

                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "6"))
                elem.Add(New XAttribute(blur2, "0"))
                elem.Add(New XAttribute(spread, "0"))
                elem.Add(New XAttribute(shdcolor, "-12303292"))
                root.Add(elem)

                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                elem.Add(New XAttribute(posy, "7"))
                elem.Add(New XAttribute(blur2, "0"))
                elem.Add(New XAttribute(spread, "0"))
                ' -12303292 - 1118481 = -13421773, the last value in the evenly stepped run.
                elem.Add(New XAttribute(shdcolor, "-13421773"))
                root.Add(elem)

                ' The eighth layer breaks both patterns: it has Blur 7, and its ShadowColor of
                ' -16772811 is not one more 1118481 step below -13421773.
                elem = New XElement(shadowitm)
                elem.Add(New XAttribute(inset, "False"))
                elem.Add(New XAttribute(posx, "0"))
                ' PositionY 8 is the largest offset in either style.
                elem.Add(New XAttribute(posy, "8"))
                elem.Add(New XAttribute(blur2, "7"))
                elem.Add(New XAttribute(spread, "0"))
                ' Continuing the step would give -13421773 - 1118481 = -14540254. The value here
                ' is instead 3351038 below -13421773.
                elem.Add(New XAttribute(shdcolor, "-16772811"))
                ' Appended last, this is the only blurred layer and the final Shadowitem in
                ' document order.
                root.Add(elem)
            End With

            ' As in LightBluelayer, the root is added only after its eight children are in place,
            ' and it is the document's only element.
            xmldoc.Add(root)
            ' The returned document holds exactly one Shadowitems element with eight Shadowitem
            ' children, ordered by PositionY.
            Return xmldoc
        End Get
    End Property
#End Region

End Class
