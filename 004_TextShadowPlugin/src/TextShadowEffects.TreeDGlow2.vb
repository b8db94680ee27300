' Builds, on every read, a new XML document that describes a layered text-shadow preset. The root
' Shadowitems element carries the preset's title, fore and back colours and an embedded picture
' with its Mimetype label. Twelve Shadowitem children each describe one shadow layer by inset
' flag, X and Y offset, blur, spread and colour. All values are written as strings, so whatever
' consumes the document has to parse them. The layers appear in the document in the order the
' blocks below add them, so reordering the blocks reorders the layers.
Partial Public Class TextShadowEffects
#Region "3D look"
    Public ReadOnly Property TreeDGlow2() As XDocument
        Get
            ' Getting the empty namespace yields no namespace at all, so every element and
            ' attribute name below is unqualified and has to be looked up without a namespace
            ' prefix.
            Dim ns As XNamespace = XNamespace.Get("")
            ' The root element name; every Shadowitem element is added beneath one element of this
            ' name.
            Dim root As XName = ns.GetName("Shadowitems")

            ' Preset-level attribute names for the root. XML names are case-sensitive, so the
            ' exact spellings here, such as "Mimetype" with a lowercase t, are what any reader
            ' must match.
            Dim aTitle As XName = ns.GetName("Title")
            Dim aForeColor As XName = ns.GetName("ForeColor")
            Dim aBackColor As XName = ns.GetName("BackColor")
            Dim aMimeType As XName = ns.GetName("Mimetype")
            Dim aImage As XName = ns.GetName("Image")
            ' Element name repeated once per shadow layer; each such element is created new before
            ' it is filled.
            Dim item As XName = ns.GetName("Shadowitem")

            ' Per-layer attribute names; every Shadowitem block below sets all six of them, in the
            ' same order.
            Dim aInset As XName = ns.GetName("Inset")
            Dim aPositionX As XName = ns.GetName("PositionX")
            Dim aPositionY As XName = ns.GetName("PositionY")
            Dim aBlur As XName = ns.GetName("Blur")
            Dim aSpread As XName = ns.GetName("Spread")
            Dim aShadowColor As XName = ns.GetName("ShadowColor")
            'End Items

            Dim DocElementx As XElement


            ' The declaration states XML 1.0 and UTF-8, and passing Nothing for standalone leaves
            ' that attribute out of the declaration.
            Dim Doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' The With block is used only by the final .Add, which makes the root element the
            ' document's content.
            With Doc


                ' The root is built completely, attributes and all layers, before it is attached
                ' to the document at the end.
                Dim topElement As New XElement(root)
                topElement.Add(New XAttribute(aTitle, "3DGlow2"))
                topElement.Add(New XAttribute(aForeColor, "#FFFFFF"))
                topElement.Add(New XAttribute(aBackColor, "#000000"))
                topElement.Add(New XAttribute(aMimeType, "jpg"))
                ' A long encoded text payload that the Mimetype attribute above labels "jpg"; it
                ' is stored as a single attribute value, so the XML grows with it.
                topElement.Add(New XAttribute(aImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACijbT1SgqwyipRF7UvlH0qeZFcjIaKn8o+lHkn0o5kPkZBRVjyTR5J9KOZB7Nleip/JPpTfJ9qOZC5GRUVL5PtS+SfSjmQcjIaKm8o+lHlH0o5kPkZDRU3lH0o8o+lHMg5GQ0VN5J9KQx+1HMhcjIqKcVptURYKKKKBBQtFPjXJFBSQ+OMsavQWLSdqn0uxM7gYr0Hw/4NkvNuI8/hXlYnFwoK8me5g8DLEOyRwaaS7fwmpRoz/wB2varf4YztGD5JP4VN/wAK1lQ8xH8q8GWd0e59dS4fnNbHiS6G/wDdp40J/wC7+le72/wvlk6Q/pV1fhRN/wA8T+Vc8s+or7R2x4bn2Pn3+wZP7ppDoLj+E/lX0Ovwmmb/AJYn8qR/hLMP+WJ/Ks/9YKP8xf8Aq1LsfOr6K4/hqBtJf+7Xv198LZ4wf3J/KsSb4fSq5Bi/SuynnVKa0Zy1OHZx6Hjq6O5/hNSf2K/92vabP4byTYxF+laP/Cq59ufJP5VMs8oxdrkx4dn2PBf7Fb0pf7Ff+7Xt83wzmjPMR/Kn2/w0kk4ERP4Uf23Ste5a4cm+h4b/AGI/900n9iv/AHa99b4VzheIT+VVH+GkyNgxH8qlZ5Rf2i/9W59jwxtGf+6arzaaydRXvb/DOUqSIj+VczrvgSa0ViYiPwroo5xSqOyZxYjIZ043seNzW5XtVV1xXV6xpZt2YFcVzlxHtNfSUaqmro+MxWHdF2ZTopWFJXWeUwqWH7wqKpIj8wpPYqO52fhWFZJkBHevr74CfDQ+LJokji3/AEFfH3habZcJ9a++v2NfHVv4e1m3SeOOTfwolBK57ZwQcfQivzfiOM5x5Yy5b9ex+iZNJwpSnCN2lsfQek/sxhrNS9vzj0rA8Ufs/rpjZ8jH4V9wfDzVdO8ZaE9wLE2tzbTG2uIQ8hVZAqt8pbBKlWUg471g/EHw/HFerDOiC0uuLWbpiTGTE3uQCVPfkdRz8DmfCeaZdhnjKdZVEtbK+z6o3wPFVR11GpGyPkPwp8AWv0DfZ8r9K65v2dUjAzb/AKV7l4e1B9BmtIBp8Nzb/aEhuMmRZVV2Chl25HBOSCOmeRivPfHv7T1j4d+JN7oH2OysbCxuWt5Li7aZ3kKkqWwp4Ge3BPqKwwPC+JzTCRxtLFKz3VndWtdbdLnTjOKMTTxDpqNl/nscxB+zorD/AI9/0p8n7OKf8+/6V9PfDPU7bxp4Wi1GWCAS72jZrSSQwvjBDJu5wQQe/sSOa8n+LP7Tej/CvxxeeHbrwybz7OIz9p/tJo9+5A33dh6Z9a9b/iH+OaUli1rrszylxfiney2/4Y8l1L9mlGhZvs/QeleMeLPgumn35jEPOcdK+4PBvx18H/E/wj4iudDRoNY0uwlu2sLpyThUJDDB+Zd2Aeh9QMivNPDP9m/Fq7g1KyMbRtjz4lOTDJxuQ8dQfz4NeJm3D+aZAqcuf2im7aX3e33n0OT8TPEOTxGiSf4f8OeGeCv2f5tU2n7McfSvSYv2aVWH5rfnHpX1NZ+G9H8C+GbjVdWxbWdnCZpFHG1QM845LdsDjnHNfNesftz22n+ICIvC2m/2MrY8uXP2hh6+YPlB9tp+pr6HD8D5jiYKeJxChJ9Er29X/keNiuMKs5t0Ye70OM8Q/s6rbxsRb/pXO6H8Cmur7yxBnn0r7h8PzaJ8VPBFh4k8NnfaXkZdYJfUEhkP91gQRwcfzrio7ePSbw3VlHE7bmUR3AYKHBIKPtIIIORx0I79K+bzLh/MsoxEKOJqpU5u3PrZevU9XA8VTr0ZcsbyS2PFoP2bBJbgm35x6VxXir4CrpsmBBj8K+8fBd1p3i3w7b6jHZPalmeKSF3f5JEYowGcEjIOCQMjHArjfHfh1P7Sa0miA80GS0mA4kA+8n++vX3HI6NjpzThPM8pw7xcayqRW9r7d/Q5MBxbUq1+WqrI+SPD37O76lAGNvkH2rk/ix+ziuj6TNcNDtAUnpX2t4S1Q6bqem2MlhBLZTzC2kkBkWaN2ztbjKlc4HO36npXzV+0N+0Jb642uaJDp9tYwW0kkMbeY7TSbWIDEn5RnHTjGeprqwOQY2rhIZjh8Qpp62V76Wutt1cqrxFUqYx4apGyv+ezPzB+J2ippuoTRqPukivJr5drGvWPibqBvNTuHPdjXlF9941+w5Xzexjzbnz2cxUajsZz96ZTpOpptfQrY+MkFSR/eFR1LD94UPYcdzqfDX/HwlfWn7PrldasP99f5ivlHwtHuuE+tfWvwDtT/bFhgfxr/OvzjiaS9k0fpXD+l2fpp40+Jl38J/hn4V8Q2iebGmoIl3b9PPiMJ3L9eAQexAr2XT9Q0D4t+Bbe8tJV1DRNVgWSORDhhzkEHqrqw+qsvqK+ZP2lBt/Z10Uf9Py/+iWqv+xr8Trfw94H0rTriQJauH+0KTjZ85xKPoMBvYA/w4P1OCxVGlg8PSrP41FL15Fp8/zPg61CpUrValJX5bt+nNv8vyPdNDs57LVLnTtS2f2pZ7SZFGBcwk/JMo7Zxhh2YEdME/DHxV0G08S/tS3Wm36NJZz6tdGSNWI3BS7AHHbIFfo/4j8MxeIGsLuKQQX9nIHhuFGcoSPMjPqrqPzCnqor88fG3P7XT/8AYVvP/QZK8url8Mny/FrCvlTU5K3R8vQ6cLU+s4ml7TVc0F+LPvb4Q6PZaB4MgsNOto7OzhbbHDEuFX5FP86+TPjh8LdR+Kv7W9lptvpk19paXlnLqMmxvJjt1jRn3sOBlVIGepIHevr/AOHP/IvD/rp/7IleIeNf2mNT+HX7R0PhPUmhn8M309taqGjVXt2kRMMGGMjc2TuzxnFfT5c3LD4dvV8kfv5UeVWsnW7Xl/6UeUadB4M8H/ETxlb6PaJoniCSbULCOOGRxbywSF1K+Vu2jb1CqFA2r1wavfsI+H57b4jfECK8jMbW/wBkfY468zYI9s7T+VedX1k+r/tfT2K8iTU7/j6eaa+1vhf4dtfDuqMfKjivJITA7hQHfadwUnqcfNx2ya+Sji69HO1gKt5UpxUk39mSu0k/VXt06Hr1IUZZf7SOlRSafmnZX/Q5X9tLX5dF+DbxRHH2y9jhfH90Kz/zRa/Ojwf4fTxTrDX2op51ik3lpCT8rnIyT7c1+gX7d0DyfB+1lUZWPUF3e2YpK+R/hj4ZaXwfocyJ/rS7kgdSZDUcXZjVy7L26L5ZTko3W9rX/Sx7HC2FoYrHx+sq8Yxbs9m72X5/gfen7POm2Oj+CVtdNsYtPtGCz+VAmyPewIYgDgH5RnHrnvXB/HTxDH8N/ipoU85CaN4lUQz54EVyhCrL+IZFP0B7V6b8F7drPwzHAyEFIkO71zu4/T9a+bv+CiOrwmPw9YJJi6t4Jbg46gMyhT+cZr0KOFjm2TUaOK154r8tH+TPCrVPq+Oqzo7KT/P+kenfFL4xSfBebwZqrhpdHuJriHUIF/ijPlfOP9peo9eR3r2XULPTPiL4Vhkt7oS2d3Gl1Z31u3KNjdHKh9R6HgjIPBIr4r/ag1iXXvgL8OtTmOZru1edz7tHCT/OvVP2V/ifbWHhHQdJuJdtpJaQIQTxBKUA3eyucZ9G57sa9OjXo0qNDB4jecUl5tJaf5fcczo1J89ektI6v73r/mem6DDIt95N5CLbU7S7hjuYl+6TvG2RPVGHIP1B5BFfmb8dIUm+IWuB8lVluGAzjnea/WfXPCsWratpupxSNb3lnIu5l6TRbgTGw74IDA9QR6E5/Jj47SeX4/19v9u4/wDQ68yOXwynA1aOHdl77XlflOzB1PrGNpyqK6vFfmfGfjqTdfTZPc151eN8xrufGlxvvZue9cHdNljXo4CLVNXPVzealUdik/Wm0rdaSvbPknuFSRH5hUdKrbaTCLsdf4ZuhDMhPrX21+yTpQ8T69aIhHykE18DWV4YWBBxXtvwR/aF1T4R6vFf6fO8UqHIZGKsPoR0r5LNsr+vR5b2PqMDj5UINR3P2E/aZ8M3998AbUWFlPdR2d2sshiQtiPymBfj+HJxmvj7Q/HB+H/hnQLxJvLkCsxXOP4zXNaf+3rr2tW/mt421axk/ijfUpVx9Pnrw/43/F6TxdP/AGlHrkWoyu5acGXdKzMSS5JYliSeanMsq+tYSjRpPSDXrpHlM8rxX1XFSlV+0mvLV3P2B/Zj+OWneP8AQbbTftCl1XFvluRgZMX4DJX2BH8Iz8p+JoftP7ZAi/vate/+gy18NfB39pzWfhfqSz2ly6qGDAbuhByCPcEZr1O6/apkvPEkHxDtL9o/EFvPJLcGNvKk3SBlZhtxjO89PWu+UZ4rBTw2IfvOMot901v6nPVpRw+IVTD/AA8ya8vL0P2X8CwmHQ8fwM+Vbsw2qMj8Qa+Qv2j/AIW+LtW/aY8Pa1p3h3U9Q0ltSsJje2dq80UaIYwxdlBC42nOccDNfLNp+3dr2rW6yf8ACa6vZv8AxI+pSjH/AI/Uv/Da/iH/AKKHqf8A4NJf/i69KlTh9XjRi7JR5fPa33nlyjOnOV1dt/rc+5PD37L12v7QVr4/a6WDRoo5Z5LeYN58s8isrLg9F+YsWJzzjHceX6P+07/wifxWv7G7ctYXmpTTQTM2RES5O0/7JHp6n1r5sf8AbZ14jn4hakB/2FJf/i68J+LHxesr6OK80/UIp7oyc+U4JB6561zVcLFUIxjK8oLRvV3Wzb6m2H1q2mtJPXtbqftF4+03S/2hPhBrGm6RdwzTTR5jUsMxTrhlV/TPTPo2RxXiXwF+GNxY+BtK03WrOTT9W0+ea2ntLhCrhhKxXAPUFcEEcEHivzb+F/7ZXiLwPeW80Oq3VpNGAn2i3lKsUBztYZ+Zc9jX0/o//BQ/xlq1qrQeLLeQY6G1tww+v7vNebmeVYfiDDwpYhuNmpNLuk1+N/yOmNStltRuk7rZPyfc/Re41rS/hn4Rm1LWrlLK1jGcMRuPHyoo7scdPc1+afx/+I1/8YvH08sSM1xfzrbWlsp3bFyFRB+HX3JNct8Rv2kdQ8XM15ruvyXjLkjzpsqmeoUdFBwOABXjHh/9pz/hCPHlvrmkzSi6tQ6xTwyMhXcpVsEEHoSPxr3VGGFpxjFWUVZJeWhwU6c60ml13Z+if7VngLUNJ+A/g2CztJ7qx0mF4Jpo4j+7GyNVZh2B2Hnp09RXz8vxGHw5t/D8okGGs4fMjbowKLkEVx9n+3bruqW4m/4TnVrNjw0cmpSgg/8AfdfPvxq+Kb+JNQGoxazDqBkP7wLJl8/3jyc59a+dzbLHjoUXTl8D+e1j3spxSwlWcaq0at5b3P2l/Z1+NVh8SvDdvbC6867jjzE7tlpEA+6T1LL79Rg8ndj8y/2ldQXTvGGvyscAzTr/AOPmvE/gx+1l4g+Ed8lxYXciGNg6c52sOhGePwPBBIOQcVN8cPi7afEjwu+uW1wrXc8ubiMYDK5OTkfX8K9dKpiaDhV+KzT89tf8zglGGFxClS+G6a8vL/I8I8TXwuLqQg965aZsk1PdXRmYkmqTNXbRp+zikY4qv7WTY1qSiius80KKKKBDlYrUq3BXvUFFJq5ak0W/tbetH2pvWqmTRk1PIjT2rLgvGHeni+cfxGqGTS7qXs0NVpdzQF+/r+tH9oP6/rWfuo3UvZor28u5e+3N60w3TetVN1Jk0+RC9tLuXVvW9af/AGg46MR+NZ+TS7qPZoPbS7l/+0JD1Zj+NN+2t61S3UmTR7NC9tLuXTeN6037Ux71UyaMmjkQe1l3LX2hvWmNMxGM8VBk0U+VEe0Y9mplFFWQ2FFFFBIUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB//9k="))
                ' Doc_Child is only a second reference to topElement, so each later reassignment
                ' changes nothing and every Add lands on the root.
                Dim Doc_Child As XElement = topElement
                ' DocElementx is reused as a variable, but each block creates a new element, so
                ' layers already added to the root keep their own attributes.
                DocElementx = New XElement(item)
                ' Inset is the text "False" in every layer of this preset, so none of the twelve
                ' layers is marked as inset.
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "0"))
                DocElementx.Add(New XAttribute(aPositionY, "0"))
                ' The first six layers form a staircase: X and Y both step 0, 1, 2, 3, 4, 5 with
                ' blur 1 and spread 0. Each step's colour number is 1118481 lower than the one
                ' before, for example -6710887 minus 1118481 gives -7829368.
                DocElementx.Add(New XAttribute(aBlur, "1"))
                DocElementx.Add(New XAttribute(aSpread, "0"))
                ' Colours are stored as signed integer text, not as names or hex strings, so
                ' changing a colour means writing another integer in the same form.
                DocElementx.Add(New XAttribute(aShadowColor, "-6710887"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "1"))
                DocElementx.Add(New XAttribute(aPositionY, "1"))
                DocElementx.Add(New XAttribute(aBlur, "1"))
                DocElementx.Add(New XAttribute(aSpread, "0"))
                ' Second staircase step, one unit further right and down than the first.
                DocElementx.Add(New XAttribute(aShadowColor, "-7829368"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "2"))
                DocElementx.Add(New XAttribute(aPositionY, "2"))
                DocElementx.Add(New XAttribute(aBlur, "1"))
                DocElementx.Add(New XAttribute(aSpread, "0"))
                DocElementx.Add(New XAttribute(aShadowColor, "-8947849"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "3"))
                DocElementx.Add(New XAttribute(aPositionY, "3"))
                DocElementx.Add(New XAttribute(aBlur, "1"))
                DocElementx.Add(New XAttribute(aSpread, "0"))
                DocElementx.Add(New XAttribute(aShadowColor, "-10066330"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "4"))
                DocElementx.Add(New XAttribute(aPositionY, "4"))
                DocElementx.Add(New XAttribute(aBlur, "1"))
                DocElementx.Add(New XAttribute(aSpread, "0"))
                DocElementx.Add(New XAttribute(aShadowColor, "-11184811"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "5"))
                DocElementx.Add(New XAttribute(aPositionY, "5"))
                DocElementx.Add(New XAttribute(aBlur, "1"))
                DocElementx.Add(New XAttribute(aSpread, "0"))
                ' Last staircase step, at offset 5,5. Its colour continues the same 1118481
                ' decrement, since -11184811 minus 1118481 gives -12303292.
                DocElementx.Add(New XAttribute(aShadowColor, "-12303292"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                ' From here on the layers no longer step diagonally. This one goes back to offset
                ' 0,0 and uses a slightly larger blur of 2.
                DocElementx.Add(New XAttribute(aPositionX, "0"))
                DocElementx.Add(New XAttribute(aPositionY, "0"))
                DocElementx.Add(New XAttribute(aBlur, "2"))
                DocElementx.Add(New XAttribute(aSpread, "0"))
                DocElementx.Add(New XAttribute(aShadowColor, "-1118482"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "0"))
                DocElementx.Add(New XAttribute(aPositionY, "0"))
                ' Zero offset with blur 4 and spread 2 widens this layer evenly on all sides
                ' instead of shifting it.
                DocElementx.Add(New XAttribute(aBlur, "4"))
                DocElementx.Add(New XAttribute(aSpread, "2"))
                DocElementx.Add(New XAttribute(aShadowColor, "-1"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "0"))
                ' The last five layers push upward: Y runs 0, -2, -4, -6, -8 while blur runs 4, 4,
                ' 6, 11, 18 and spread runs 2, 2, 4, 6, 8, so each higher layer is also wider and
                ' softer.
                DocElementx.Add(New XAttribute(aPositionY, "-2"))
                DocElementx.Add(New XAttribute(aBlur, "4"))
                DocElementx.Add(New XAttribute(aSpread, "2"))
                DocElementx.Add(New XAttribute(aShadowColor, "-205"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                ' X offset in the upward layers varies as 0, 0, 2, -2, 2 across the last five, so
                ' these layers do not all sit directly above one another.
                DocElementx.Add(New XAttribute(aPositionX, "2"))
                DocElementx.Add(New XAttribute(aPositionY, "-4"))
                DocElementx.Add(New XAttribute(aBlur, "6"))
                DocElementx.Add(New XAttribute(aSpread, "4"))
                DocElementx.Add(New XAttribute(aShadowColor, "-8909"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                ' Negative X and Y values are written with a leading minus sign, so any reader of
                ' these strings has to accept signed integers.
                DocElementx.Add(New XAttribute(aPositionX, "-2"))
                DocElementx.Add(New XAttribute(aPositionY, "-6"))
                DocElementx.Add(New XAttribute(aBlur, "11"))
                DocElementx.Add(New XAttribute(aSpread, "6"))
                DocElementx.Add(New XAttribute(aShadowColor, "-30720"))
                Doc_Child.Add(DocElementx)

                Doc_Child = topElement
                DocElementx = New XElement(item)
                DocElementx.Add(New XAttribute(aInset, "False"))
                DocElementx.Add(New XAttribute(aPositionX, "2"))
                DocElementx.Add(New XAttribute(aPositionY, "-8"))
                ' Largest blur and spread in the preset, on the layer furthest up at Y -8.
                DocElementx.Add(New XAttribute(aBlur, "18"))
                DocElementx.Add(New XAttribute(aSpread, "8"))
                DocElementx.Add(New XAttribute(aShadowColor, "-56832"))
                Doc_Child.Add(DocElementx)
                ' Attaches the finished root as the document's single root element; an XDocument
                ' accepts only one root element, so adding a second one here would throw.
                .Add(topElement)

            End With

            ' A fresh document is returned on each read, so a caller can edit the result without
            ' changing what the next read returns.
            Return Doc
        End Get
    End Property
#End Region
 
End Class
