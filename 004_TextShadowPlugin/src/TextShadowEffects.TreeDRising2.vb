' Builds a fresh XML document describing one named text-shadow preset each time a read-only
' property is read. The document holds one root element and eight child elements. The root carries
' the preset's title, foreground and background colours, an image format and encoded image data.
' Each child defines one shadow layer. All names are created once at the top from a single
' namespace object and reused for every element and attribute. Layers are appended in a fixed
' order, and the root is attached to the document only after every layer is in place; then the
' document is returned.
Imports System.Xml.Linq

Partial Public Class TextShadowEffects

    ''' <summary>
    ''' The getter constructs new XDocument, XElement and XAttribute objects on every read, so each
    ''' caller gets its own tree. Editing the returned document does not change what the next read
    ''' produces, but each read pays the full construction cost, including the large image
    ''' attribute.
    ''' </summary>
    Public ReadOnly Property TreeDRising2() As XDocument
        Get
            ' Every XName below comes from this one namespace object, so all element and attribute
            ' names share the same namespace. Changing it here would move the whole vocabulary
            ' together, and readers would then have to look names up with the matching namespace.
            Dim ns As XNamespace = ""

            ' Namen enumerieren
            Dim shadowitemsName As XName = ns.GetName("Shadowitems")
            Dim titleName As XName = ns.GetName("Title")
            Dim foreColorName As XName = ns.GetName("ForeColor")
            Dim backColorName As XName = ns.GetName("BackColor")
            Dim mimetypeName As XName = ns.GetName("Mimetype")
            Dim imageName As XName = ns.GetName("Image")
            ' Shadowitem is the child element name and differs from the root name Shadowitems only
            ' by the trailing s, so swapping the two variables below would still compile but would
            ' produce a different structure.
            Dim shadowitemName As XName = ns.GetName("Shadowitem")
            Dim insetName As XName = ns.GetName("Inset")
            Dim positionXName As XName = ns.GetName("PositionX")
            Dim positionYName As XName = ns.GetName("PositionY")
            Dim blurName As XName = ns.GetName("Blur")
            Dim spreadName As XName = ns.GetName("Spread")
            Dim shadowcolorName As XName = ns.GetName("ShadowColor")

            ' XDokument anlegen
            Dim shadowitems As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' XElemente anlegen
            Dim shadowitems_ As XElement
            ' The root element keeps the preset-wide settings as attributes, and all of them are
            ' stored as text. A consumer has to parse the two hex colour strings itself. The Image
            ' value is only meaningful together with Mimetype, which names the format of the
            ' encoded data.
            shadowitems_ = New XElement(shadowitemsName, _
                                        New XAttribute(titleName, "3DRising2"), _
                                        New XAttribute(foreColorName, "#FFFFFF"), _
                                        New XAttribute(backColorName, "#000000"), _
                                        New XAttribute(mimetypeName, "jpg"), _
                                        New XAttribute(imageName, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiu4+Cen6RqfxU8O2+vaK3iPR3uD9p0tJzCbhQjHbvEkZUZAJw6nAODmmldibsrnD0V+4/wAHf2CP2WPi54Jt9dtvhW1pJvMNxbt4g1M+XIACQD9p5GGB/GvhT/gpJ+wpD+zP4otfFngixlT4a6wywJAZHmOl3QXmFndmZkcKWVmJOdynoMzN+zkoy6/0vv6FwjzptdD4jor7P/YF+HHwo+JBTSPiN8Nj4qlvNZW0i1garc2hhV1iVY9sNymcMS2TGc7sbuMD0H9p74S/A34c/FTQNA8KfBt2sLTXZLXUP+J5dudQRIJsw5lvVKDzArZG0/usb+drW1Zpdyd032Pzvor9v/gZ+wN+zN8XvhzYeJJ/hGdMuJmeOW2/4SDUjtZTg4xdsP1P1rhPid+zN+yp8NPHF/4cn+Cr3j2nl5uF8U6omd6K/wB3zj03evak/ddmEfeTa6f8Mfj3RX7D6t+yT+yj4u+CfxE1rwr8PZNM8SaJ4fvr+GObXNRdopI7d3SRQbkq4Dheo+owa/ICx0661S+t7Kyt5bu8uZFhht4ELySyMQFVVHJJJAAHJJpauXKl/T/4Ytx5aaqt6NtfdZ/qV6K/YP8AZb/4JaeA/hX4Fh8c/HO3XxB4gS3F7LocshFhpoADCNwh/wBIlHRskx5O0K2Ax1Lvxt8EY9e8m2+AHw4OkKcbZPDtobhhnGd/l8H/AICfrVSSjLlvr/XUyi3Jc1tD8aKK/Zj46/8ABMz4VftEfDs+Mvg7aReBvE08LTwWkDEaddyAcwyRZIhOV2hosKMklWr8zPgb4D0/SvjwPDvxF8G3WuRabJPbaj4fkuTassqEowkdZYmAQkt8j5JUcMMgxF3k4S0a/r+vx3NHH3eeOq/r+v6Z41RX7s/Dn/gnj+yx8R/Bum+IbP4XNDFdoSYn1/UyUZSVYZ+08gEHmvzX/wCChH7F8/7KnxOW60KCeX4d687S6TcMS/2STq9m7kkkqOVZuWU9SVY0pS5JKL6/1+P9dAjHmTa6f1/X/DnydRX39+wD8G/gz8XtO0HQvH/wtbW9Svp5o/7f/tm6t/MO5yq+XDdAYUKF5jX1y1eVft6eC/hr4E8XaXpHw38Af8IdZwT3kVxdtqVxeG92MipxNPIU2/Mfur98ctg4uWjS7kxtK/S39fjY+VqKKKQBRRRQAUUUUAFa/hzWJ/D+rW2oWpAuLdtybunQj+tZFTQE5rWnvqTLY/Xv9i/9om88P/su6N4mfqPG82mXUDHiVPsMblc/kQexFfd/ibw34R/aG+FN7o2q28WteFfEFp5csZ64PIIPVXRgCCOVZQeor8XfDHia68I/8E59J1O0YrJF8W5NwBxuX+yBkf59K+yP2Ev2rLX7PbaVqF2v9jX5GWdv+Pabpu+hxg+nXtz1YyinUcLaNR/9IjoZ05uNpLdf5vU+SNA+Ffi79jv9tLwX8ONTH2nSb7xVp0un6iAVW9tZbqNElHYMANrL2ZWGSME8D+2B8UtWk/aa+INvGVSPSvFF+Id2TysskeevoTX7a/G79n/w98cZPBuoaiiw634T1yz1zStSRQXjaKeOSSLPdJVTaR67W6qK/BX9ro/8ZS/Fv/satT/9KZK5qD5pKM1qk/nt/TOqol7KU49XH5fF+HY/ZT/gmbr1x4m/ZE8M6ld4+0TXl8Gx0+W4df5LXzD8cNL8YfFT/gpDqHgnQ9Eur/RYrzS31W+jDGG0tTawSSvI20qvyhwoY/M2AOTX0Z/wSp/5Mr8Jf9fuof8ApXJXV+IP2lLzwj+0dc+C76SGbRWmtoAhUCSAyxIdwIwT8z5Oc8elaycY4hXV+33I5KV3h5q+97v/ALePzy8S/tAHwr8TP2gPDmnQw2wtU8SaTFaMu2LyMzxBVCkcAYwO2BxXI/8ABJj4VWHxB/avg1TUoBPb+FdMm1iFHUMhud8cMWQe6mVnHo0antXh/wC0pqU+nftO/F9rdsNL4p1qBh6q93MpH5GvtD/gjXFN4X+MfxO0LV7K40zWRp8ET2t5EYponjlffGyMAysM8g8/Ka6KMI048/8Ad0+79G7k1ZTmuTpf82r/AHpfgfaP/BQv4jD4b/s63t4z+Wt1eRW7YPUYZ8e/KCvxTuPj9r0mrNdKEEJPEZY7uvr/APWr9T/+CzH2hf2YvDzw58o+KbdJv9021yR/48q1+LPmHdiuKjGPvOS6/ojepze700/Vn7uf8EyfiUfiN8D9Ql3M32XUNpDH7pZFyv5jP418g/8ABWzwWPhP+0V4V+IuixRW83inTJI7tQD+8uLYojSH3MUkC/8AAM17D/wRRtJ1+EvxDvGDfZ5NbhhQk8blgDMAPo6/nXB/8FuNShm174R2CsDcW9vqkzr3CyNahf8A0W35VdSnH6xCN9P/ALXYilN+ym1/XvHsf7NH7RknhP8AZ9+B+t3O42WsnV4by3J5ZY7zZuHqVPI+p9a+rvjH8JvCf7TXwg1LwrrYW80TWLcSW95D9+3kxuinjPZlOD78g5BIr8gPGnjW68Cfsa/ss6hbs3l/afEyyoP4l+3r+or7i/YZ/aetNW0+z8O6jdhtPvObOZm4hkP8B/2WP5H6ms6lLmvF7dP6/I1UvZqE4vpr97/pnx/+yf4M8Zfs7ft5eEvhL4ntxGbXUJzHOoIS5hNvNJHPGejI4GfY5B5UgfMf7U/i688SfGjxlaXO0Q6bruowQ4Jzj7QwP/oIr99/iF8CPD3j/wCJHgLx7PF9n8T+D7uSW0vIwMzQSRPHJBJ6r8+8dwy8cM2f56v2iD/xfj4kf9jLqX/pVJUwlzNcy1Sfz21/rqKUbOUo7O3y+LQ83b71JQetFS9xhRRRSAKKKKACpYPvVFXe/A3Wr3w18VvDOq6deR6ff2l2ssF3LG0ixOAcNtV0JwemGHPetKe+pMttD6s1b4M+NdO/4Jc6VeS+G9S2SfEF/EDILZt8VgbBrcXDrjKxl0+8RjDKehBr5s+DfxQuPh74hjZpT9gmYCRc8Kcj5q++3/a08YGyKp46v1u9vErTTGPPrs83OPbd+NfnF8UNavdf+JXirU9SvDqF/eardTz3eGHmu0rEsAzMQCexY49T1rrdZ1pS5lo7fgkl+RlyKEVrr/wW/wCtz91/2Of2h7f4heHbbw5qN0r6hBFmymZuZowPuf7yjp7D25/F/wDa6/5Om+Lf/Y1an/6UyV237K/x4vPBmvWVhLePBJFIJLS4DYKkcgZ9v5fSsLTviDrMf7XmqeMbPVUsNak8Q6hdpqLRFlR3abLbUaM9GPRh1/CojG03J9F/lqXzfunBdWrfK/8Amfrp/wAEudJvdI/Yu8GJfWk1m8099cRpOhRmja6kKOAezDkHuCCODXyn+2d4B+Mun/traj4i8O+BvE2v+Fb42EtvfaLpc13GqrBFG5LxK2xldG4bBxg9CDVm1/a18VrboLjxvqUs4HzvFcyopPspkOPzNSf8Nb+Jf+hz1X/wMl/+LrCU+apz2Kpr2dNw7/53MP8AZ2/4Jy+P/iL+0je/Eb4paW+heEYddn1r7LqLq13q0hnaVFaLJKRlsFzJgkHAB3Fl8q+Dnxmn+H/7fHxG1+3lyl54j1SQKzcSD7ZIdn0KMwr3E/tbeJSDnxnqpH/X5L/8XX5val4vnT4gX/iK0fE0moTXaMT13uzdfcE/nXTCcqr7JLT52/yMXFQTvq3+Wv8AmfvR+0Z4D0z9s79ljxJoHhy7hk1C8gS604ykAwXsTCSON/7m4gxlv7rkjIr8FdV+EPjfR/HjeDLzwlrUPiwSeWNF+wyG6c8/djAywOMgrkEcg4r7c+Bf7UlzZ2sF1pmrzaddgKsnlylTnAJVgD69uhr6CX9t7xoIsf8ACQwY9TbQ5/8ARdccf3c2+j3X9f1sdF3KCXbZ/wBf1ue2fsUfB+L9jX9leytfGU0ena1ezSazq8RkD+XcSKqrAuOrLHHGpAJG4MQSOa/MD/god8YZfjF8aILgg4t4mWGFefLRmAVB74QE+5NewfHD9qq81K1nu9Y1qbUJlDeWjyEqpOOFXoPoABXyf8F/iRrVl+0FpHiyz1T+ytVWWd0u2Vn8pTBIpACuhztJGQw5Oeeh6qbdSq68+n9fkYytCn7OPU95/aM+EXjPQ/2BP2dr2+8NalbQaPNrcmpeZbMGslursSW7SrjKB1GQWwOQOpAPgfwD+Lk/gPX4bSeZhYTPhTnHlsT/ACP86+4bz9rPxlJYstp47voLzHEs0s0kYPrsEynHtur80/FeoTal4q1i8uZ/tNxcXs00k2CPMZnYlsEk8k55J+pojP2jkmtG7+n+fqVK6jBdUreurf6n9Bf7K/x6g+KnhWLTL65D63ZxDDs2TcxAcN7sO/5+tfg1+0R/yXj4kf8AYy6l/wClUle9/sj/ALReoeFNYs7Y372uo2bb7e43feAHf19CD1/Ovm74taq2u/E3xfqTsHe81i8uGZehLzO2f1rLlfO5Pt/kNS93l8zjKKKKxZYUUUUgCiiigAq1a3T20iyRu0cinKshII+hqrRVxlyiaubv/CS6lj/kI3f/AH/b/Gsu4uGmlaR2LuxJZmOSSe5NV9xpK0dS5CiXLW8e2mSWNzHIhDKynBBHerTatcSXj3hncXTuZGlU7W3E5J4+tZOaXcacarQOCN3/AISTUv8AoI3X/f8Ab/Gj/hJdS/6CN1/3/b/GsLcaNxqvbeQuQ3G8S6l/0Ebr/v8At/jWW0/NV9xpKl1X0GoI09P1e402YS208kEg/ijYit4fEjxAF2/2pJj/AHV/wrjsml3Gj2vdBydjV1HWrrVJjLd3ElxJ6yNnH09Kgtr6W1mWWGV4pF6PGxUjt1FUMmjNHtWHIjd/4SXUsf8AIRu/+/7f41kzTGRixJJJySah3GkpSqXGo2NDT9Tn066juLaVoZ4zuR16g1BdXLXEryO253JZmPcnrVbNFS6jasHKFFFFZFhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB/9k="))

            ' Each Shadowitem is one layer. Inset is written as the literal text False. The
            ' offsets, blur and spread are passed as Integers, which XAttribute turns into their
            ' invariant string form, so 0 becomes "0". ShadowColor is already a string holding a
            ' negative whole number and is stored as written.
            shadowitems_.Add(New XElement(shadowitemName, _
                                          New XAttribute(insetName, "False"), _
                                          New XAttribute(positionXName, 0), _
                                          New XAttribute(positionYName, 1), _
                                          New XAttribute(blurName, 0), _
                                          New XAttribute(spreadName, 0), _
                                          New XAttribute(shadowcolorName, "-6710887")))

            ' The first seven layers differ only in PositionY and ShadowColor. PositionY rises by
            ' one per layer, from 1 up to 8 in the last layer. Each colour value is 1118481 lower
            ' than the previous one; for example, -6710887 minus 1118481 gives -7829368.
            shadowitems_.Add(New XElement(shadowitemName, _
                                          New XAttribute(insetName, "False"), _
                                          New XAttribute(positionXName, 0), _
                                          New XAttribute(positionYName, 2), _
                                          New XAttribute(blurName, 0), _
                                          New XAttribute(spreadName, 0), _
                                          New XAttribute(shadowcolorName, "-7829368")))

            ' Third layer: PositionY 3, and the colour is -7829368 minus 1118481, which is
            ' -8947849. PositionX, Blur and Spread stay 0, so this layer is shifted only along Y,
            ' with no blur or spread.
            shadowitems_.Add(New XElement(shadowitemName, _
                                          New XAttribute(insetName, "False"), _
                                          New XAttribute(positionXName, 0), _
                                          New XAttribute(positionYName, 3), _
                                          New XAttribute(blurName, 0), _
                                          New XAttribute(spreadName, 0), _
                                          New XAttribute(shadowcolorName, "-8947849")))

            ' Fourth layer: PositionY 4, colour -10066330. Add appends, so document order matches
            ' call order, and any reader that enumerates the children meets the layers with Y
            ' offsets ascending.
            shadowitems_.Add(New XElement(shadowitemName, _
                                          New XAttribute(insetName, "False"), _
                                          New XAttribute(positionXName, 0), _
                                          New XAttribute(positionYName, 4), _
                                          New XAttribute(blurName, 0), _
                                          New XAttribute(spreadName, 0), _
                                          New XAttribute(shadowcolorName, "-10066330")))

            ' Fifth layer: PositionY 5, colour -11184811, again 1118481 below the fourth layer's
            ' value.
            shadowitems_.Add(New XElement(shadowitemName, _
                                          New XAttribute(insetName, "False"), _
                                          New XAttribute(positionXName, 0), _
                                          New XAttribute(positionYName, 5), _
                                          New XAttribute(blurName, 0), _
                                          New XAttribute(spreadName, 0), _
                                          New XAttribute(shadowcolorName, "-11184811")))

            ' Sixth layer: PositionY 6, colour -12303292. A layer inserted anywhere in this
            ' sequence would break both progressions unless the PositionY and colour values of the
            ' layers after it are shifted as well.
            shadowitems_.Add(New XElement(shadowitemName, _
                                          New XAttribute(insetName, "False"), _
                                          New XAttribute(positionXName, 0), _
                                          New XAttribute(positionYName, 6), _
                                          New XAttribute(blurName, 0), _
                                          New XAttribute(spreadName, 0), _
                                          New XAttribute(shadowcolorName, "-12303292")))

            ' Seventh layer: PositionY 7, colour -13421773. This is the last value that follows
            ' the 1118481 step.
            shadowitems_.Add(New XElement(shadowitemName, _
                                          New XAttribute(insetName, "False"), _
                                          New XAttribute(positionXName, 0), _
                                          New XAttribute(positionYName, 7), _
                                          New XAttribute(blurName, 0), _
                                          New XAttribute(spreadName, 0), _
                                          New XAttribute(shadowcolorName, "-13421773")))

            ' The eighth layer breaks the pattern. It is the only layer with nonzero Blur (7) and
            ' Spread (6). Its colour, -16774367, does not follow the step either, since continuing
            ' from -13421773 would give -14540254.
            shadowitems_.Add(New XElement(shadowitemName, _
                                          New XAttribute(insetName, "False"), _
                                          New XAttribute(positionXName, 0), _
                                          New XAttribute(positionYName, 8), _
                                          New XAttribute(blurName, 7), _
                                          New XAttribute(spreadName, 6), _
                                          New XAttribute(shadowcolorName, "-16774367")))

            ' The root is attached only after all its children have been appended. An XDocument
            ' accepts a single root element, so adding a second element to the document here would
            ' throw.
            shadowitems.Add(shadowitems_)

            ' The declaration given to the constructor is written out when the document is saved
            ' through Save or an XmlWriter. ToString on the returned document leaves it out.
            Return shadowitems
        End Get
    End Property


End Class
