' Builds the XML description of one text shadow preset, titled "BlurGreenFrom", and returns it as
' a new XDocument. The root element stores the preset's title, foreground and background colours,
' a JPEG picture as a base64 string, and eight shadow layer elements. All layers sit at offset 0,0
' with spread 0 and differ only in blur radius and colour. The layers run from a blur of 10 up to
' 150: the first three use colour value -1 and the last five use -4784384. Nothing is cached or
' shared, so each read of the property runs the whole build again and hands back an independent
' document.
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' Each Get creates a brand-new XDocument, so a caller can add, remove or edit nodes in the
    ''' result without changing what later reads of this property return.
    ''' </summary>
    Public ReadOnly Property BlurGreenFrom() As XDocument
        Get
            ' An empty string converts to XNamespace.None, so every name built from ns is
            ' unqualified and the output carries no xmlns declaration; a reader must look these
            ' names up without a namespace as well.
            Dim ns As XNamespace = ""
            ' The root element is called "Shadowitems" with a lower-case i, despite the variable's
            ' name; XML names are case-sensitive, so a reader must match this exact spelling.
            Dim ShadowtextName As XName = ns.GetName("Shadowitems")
            ' Title through Image become attributes of the root element, not child elements, so a
            ' consumer reads them with Attribute() on the root.
            Dim TitleName As XName = ns.GetName("Title")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim Mimetype As XName = ns.GetName("Mimetype")
            Dim Image As XName = ns.GetName("Image")
            ' "Shadowitem" differs from the root's name only by the missing trailing s; each
            ' shadow layer is one element with this name, placed directly under the root.
            Dim ShadowItem As XName = ns.GetName("Shadowitem")

            ' These six names label one layer's settings. Every value below is written as a
            ' string, so a reader has to parse them back. For example, Inset's "False" parses with
            ' Boolean.Parse, and Blur's "150" parses with Integer.Parse.
            Dim Inset As XName = ns.GetName("Inset")
            Dim PositionX As XName = ns.GetName("PositionX")
            Dim PositionY As XName = ns.GetName("PositionY")
            Dim Blur As XName = ns.GetName("Blur")
            Dim Spread As XName = ns.GetName("Spread")
            Dim ShadowColor As XName = ns.GetName("ShadowColor")

            ' The declaration asks for version 1.0 and utf-8 encoding, and passing Nothing for
            ' standalone leaves that attribute out. XDocument.ToString() omits the declaration
            ' entirely; it only appears when the document is written through Save or an XmlWriter.
            Dim xDoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' The document receives exactly one root element, because an XDocument allows only
            ' one; adding a second top-level element here would throw.
            With xDoc
                ' The XElement constructor takes one mixed list: the five XAttribute objects
                ' become the root's attributes, and the eight XElement objects become its
                ' children, kept in the order listed. The Image value is stored exactly as given,
                ' without being checked as base64 or as a JPEG, and Mimetype "jpg" is only a label
                ' beside it. All eight layers have Inset "False", PositionX and PositionY "0" and
                ' Spread "0", so they vary only in Blur and ShadowColor. Reading the children in
                ' document order gives blurs 10, 20, 30 with colour -1, then 40, 70, 80, 100, 150
                ' with colour -4784384. So a consumer that stacks layers in element order gets the
                ' tight, small-blur layers first and the widest one last. ShadowColor is held as a
                ' signed integer written as text, so a reader must parse it with a signed integer
                ' type before using it.
                .Add(New XElement(ShadowtextName, New XAttribute(TitleName, "BlurGreenFrom"),
                                  New XAttribute(ForeColor, "#FFFFFF"),
                                  New XAttribute(BackColor, "#000000"),
                                  New XAttribute(Mimetype, "jpg"),
                                  New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD80o4/wqxHHTY0q1FH7V4kpGYscdTLFkVJDETVqOAla5ZTJK6Q1Yjt6njtzVuG1JxXNKoK5T+zipkt/ar62ZqdLNvSuaVUm5RW1qZbatCOzb0qxHYnPSueVYLmctr7U/7H7VrJYt6VILFvSsHW8xXMI2ntUbWvtW+1i3pUUli3pVKsFzn2tahktfat57I+lV5LNvSt41hmBJb+1RNb1szWZ9Kga1NdMao7mNJB7VXljrYltz6VUmtz6V0xqFXMwx+1QyRVoNCarypjrXTGQzNkj5NQFPar0q81BsrqjIZPDV+3j3VRhrVsVy1c1RiLlvanFXI7M4q/p1n5qjArah0VmUHH6V5s5EGDDp5rTt9LJArbt9Dfjj9K3bHw3I2OP0rhqSZLOVTR3bFWl0ZgP/rV3kHhd9o4/SrP/CLPjgfpXDKTEcFHorf5FTx6QwP/ANau8j8Kyf5FTr4Vk/yK5pSYjhY9HbFTrorYruV8NSL2/Sp18NvjpWEmyTzx9HIqBtIJr0aTwy/XH6VB/wAIy3HH6U4tgedSaKxqrLorf5FerL4Tdlzj9Kp3XhORRwP0rojJlHk1xpLCqcmmN6V6fdeGX7r+lZ1x4Xkx0/SuyMnYZ5pcaaRms+ayIr0S88PuoOR+lYF9pBFd1OTKRxkluVzWfcR7TXTXViYyc1iX0W3PFd9ORaMaYVVq5ccZ+tU69COwyaGtjT1+esi36itvTFzIKxqiOy8Px7mUdq9S8P8AhldQjXFeceGo8yqK+hvhGsMOpW0s9nDfwxsC1tcFwkg9CUZWx9CDXnW5pWIK1n8L5JI1ZdxGPStuz+HslvgMp/Kv0L+E/wAK/hr4+8H2+qxeExZS7jFNB9tuGCuACcEycjBB/GuT+L3wHs/Dd4t7pFvs0mbgR5LeS+Pu5JJIPUE+4rrxGAlCKluXy8yuj49tvAoZRkEfhWinw7Drxur6R8D+GtFt9asdP1nw7BqkF1OsZmM80Use4hRjY4UgdcEZ963vE+heH7TxLcWWk+GbaC2sp2jYzXFw5n25BB/ecLnnjngc9RXC8GuVSutfX/IlRvdny1D8NCzZ+b8qtp8MeuS35V91eB/hf4Q8ReHoL248Ox285JR1juZ9uR3GXzisPxX4f8H+G9Xlsv8AhDhdLHt/e/2jMmcgHpz6+taTyrkSnKSs/X/IFG6ufFM3w98voT+VUn8HsrYC559K+4LPwf8ADzxR4e1iSy0J7PU7W0klEUtzKSCFOGX58MAcdfxFeM2vgv7UyrHEXdmAVVGSST0rgxGAdNpLW/YThaKkeHw+AzMoypq+nwxjaPdg5xX2t4P+BuheFtHOq+JYlu54081rdj+6i74IH3m/TnGO9YsnjLS/7QxD4J0IWAOPLe0TzSPXdjA/I11rLFSSVWVm/mChpdnx3J4BMPAU1B/wgZm4Kn8q+69c+Dfhvx1oaaroMA0u7kUsI14jZu6svRTkYyvH1ryGz8Ipo+qYvdOS5ELlJLWcsoJ6EEqQePY/nU1MvlSmoy2fXoU46XR8033wrcruCn8qwNQ+Hj24IKH8q/Srw78LfBHiLRba9XQPKEq8xtczHaQcEZ388ivHfjF8F4vDuomWyhJ024OYe+w90J9u2eo/GuyplzpRUtx8ml0fB2reBRtbgg/SuC1zwn9n3Hmv0B+Hfg/wvqHi3TtA8R+E7fU4byQxC9W6uYZkYgkZCyBSO3Cg98mvCPj5Y+Hp9Yv7bw54Xt/D9lZzSxCRLm4nlnAbAZzI7AdM4UDGTkmsXh/ZwUr7/pa/5omKvfy/r9D431bT/L38dK4zVIdqtXq3iCx8vzeO1eaaym1X+tFPcaOTuh1qhWje96zq9SnsUT2/UVu6T/rBWFb9RW9pP+sFZ1RHofhVA068dq9/+GMphuMgcAD+deBeEm23APtXuvw9ugsj8dh/OvP+0SfoL8F/GU3h34Yabex4KHWZIZI+gdfJUkf59K+hsWPinReQtxZXSf5+hB/IivjPwjq/2X4C6fNnH/FSSJ/5LKa9l+EvxLSxmgsbqQCznH3if9W3r9PWvpI1lz+yntaP/pMTSL5Un/W7LeoeD30PxdpsZXci3MTI+PvLvHNZWsWhXxZqzYGDdSHp/tGvc9U0mHVlgZsCSGRZY39MEHH0OK8g8QER+ItROB/r3/ma5q1L2dl/XQtrR/L9T0j4drs8MxDGPnasPxJokus+LViSHehdDI23IVcDOfwre+H7bvDcR/22qDVPFkmk+I0tZNrWrsqHjlcgc5+prvkouMOby/IhfA7nkmoXcmi+I9VNpHGis9xb+Xtwuxiy4wPbp9BW/wDCfRYrrWlnkQH7OhkHH8XQfzz+FYPiSbHiDUhtyftMvb/aNdp8KZDb6pc28qGKbyyCjjBBBGRivJwyUq0b9BPex0PxSuGi8M+Wp/1sqqfoAT/MCvClkf7URXuPxUU/8I/E3YTDP/fJrxFZP9MPFGM/isqXQ9p+E8zNo91Eeiyhh+I/+tWV8TtGij1KO8RQDOnzcdWHGfyxWj8J1zYXr9iyr+QP+NQfFbUI4TaxE/OqMxH1PH8jXdUs6EW/II/C/wCupHofiE6DouhOeYZGmWRB3G8c/UV22qaZZ+KNHe3mxLbzruVx2PZh714rr+qCDwf4bkB+9Jc/o4ro/hz8Qo47xNLu5AIZseU5P3GPb6H+f1qqVSMv3UvL8h35bM5SHwhLoPxS0VJEAMd0pDAcMOcEV8lfFy0aPVNbBA5nlPT/AGjX6Sax4fg1S8sLsjbc2cokR/Ve6mvzz+OUYg1PVyO80n/oRrhxVPkUV/i/9tE42Un3t+p8ieLLfYsxx2ryDXvuvXsnjCTMc30rxvXvuvXlR3MzkL3pWdWje9Kzq9OnsUT2/UVuaW2JBWFB2rXsJNrVnVA9B8N3G2Yc17R4B1MQsSccgV4Dot0UkBr1TwT4quvD95b3tjeTWN5A4eK4t5THJGw6FWBBB9xXmvSWpmffFn4d12z/AGYdNv30u5WM6496w8k7ktzBsEpGMhSV69OQehrnNB8amGaD58YFeI6f+0d49O3d488Rt/vaxcH/ANnprePLnUL5726u5bu5mYvLNNIXd2JyWZjyST3NaYjEKUuaPl+CS/Qq6UUup+j3wX+K1v4gji0O8mAvFTNs7H/WKByv1H8vpXH+J9fSPxNqybhlLqRfyY18haL8TLjTrq1uba5eCeFldJEbBVgcgiu4s/i9fTalJqbX0keoSyGZriJvLbe3JI24x1PStZZgqsYqW6/4A1LRo+5vhjJJL4RtpJEZN7My7hjK54Ncj8SLPWH16VrTTbq5iYKUkt4WcdB3UcHNfN1v8dNcaMZ8Raln3vJP/iqmPxt1xlH/ABUmoj/t9k/+KrepmFKcFDVWBSSjY+g/B/w/1fUtWjv9Zha2tUfzWWY5kmbOcEdQM9c1xsHj9tO8UXWoQsGIunkCk8MpY8fiK8kuvjZr2048S6nj/r+k/wDiq5GTx1tZsS5z7159bHQhy+y0tf79P8ieZWaPu64vrL4k+DZ30uZZHdcqpIDRyDnaw7Ht+Oa8Oe3vINUNlJYzLe5x5HlnefoO9eL+H/ile6HcLcWF/NZzdC0MhXI9D6j2Nd0v7TXiv7P/AMhwZx/z7Q5/9ArpeNo4i05XT621/UrmurM+nNDa2+Hvg0XGsSrascyyqTk7iOEHqcAdPevBfF/xIbxBqV1dMdvmNhIxztUcAf571494q+Luo+ILgz6jqU15IM7fMfIXPXaOij6Vy9v8SrvTbxbqyvprK5QnZPbylHXIwcMDkcE1jiMwVSSitIoHKysj6a8cWuqaf8LfC17NYzRxxvcNMWjP7oO4KFh2BA715UvjbybxTvxwK4a6+PviyPGPF2tD/uIzf/FV57rHjmSa6aeSdpZXJZ3diWYnkknuampiVKXNDb+kLm0SP0U+CvxftfG0DaPdTAavbJuTceZ4x3Hqw7/gfWvh34268l1qWroG5E8o/wDHjXAWvxg1HwzrNtqml3z2d/auJIZoyMqR7HgjsQeCCQa4jxN8QZdZkuJp5vMmmZnduBlick4HHWumri/rCjfdXv8Ahb/gjjL3HFnEeLZ9yy89q8m1tsq/NegeINQE6vzXnOtP1rCO4jmb3pWdWheNWfXp09iiaGtG1b5qzoauQsBSmB0enT7O9dFa6gFUfNXHW83HWtCO4+XrXm1I6kM7u21bbt+bt610uneINqqN/wCteWQ3uMfNWtaahtA+auCpFks9ctvEpVVO/wDWte38XFQP3n615BHqwVR81W49YH9+uCSYj2q28WBuDJ+tXV8UJj/WD868Vh1tf71XI9bXP3q5pXEeu/8ACTr/AM9B+dO/4SRW/jz+NeUrrS4++KmXWlx979awlJ2JPT38UbV4kx+NU5PFrLn963515vLrA5+f9apy6t/tfrVxkwPTW8Ub1P7zJ+tZt14kx/HXnjavj+P9arT6sGH3v1rbVlHaX3iQs336zrrxJxjfXFXWrf7Waz5dSLZ+auyKdhnT6hr5bJ3frXP3WtNu+9+tZN1f9eay7i7967qcSka91qhkUgmuc1ObfmmyXRyeap3E27vXdCOpSM676mqNXLlsmqdejDYodG1W45KzY3wKsxyVcojNSCQVbjm+WsqOSp1kOK45QJNeOcVegusd6wY5TVmOY1yzpknQLdD1/WrEd6P71c95xqeOY4FckqKFY6KO9HrVqO+H979a5tZjUy3BzXNKihWOmXUB/eqVdRX+9XNLcNT1uDWDw6FynQtqA/vVXkvh61j/AGk1FJcGnGggsakl4P71VpLz3rNac1BJOa6Y0UVYvTXY9arPde9UJpjmoGmNdUaSsFi1Nce9U5pxxzUUsxqrNIcV1xplJErTc9arTSZJpm81DJJ1FdUYlIZM9QbhSSycmod1dUYjP//Z"),
                                  New XElement(ShadowItem, New XAttribute(Inset, "False"),
                                               New XAttribute(PositionX, "0"),
                                               New XAttribute(PositionY, "0"),
                                               New XAttribute(Blur, "10"),
                                               New XAttribute(Spread, "0"),
                                               New XAttribute(ShadowColor, "-1")),
                                  New XElement(ShadowItem, New XAttribute(Inset, "False"),
                                               New XAttribute(PositionX, "0"),
                                               New XAttribute(PositionY, "0"),
                                               New XAttribute(Blur, "20"),
                                               New XAttribute(Spread, "0"),
                                               New XAttribute(ShadowColor, "-1")),
                                  New XElement(ShadowItem, New XAttribute(Inset, "False"),
                                               New XAttribute(PositionX, "0"),
                                               New XAttribute(PositionY, "0"),
                                               New XAttribute(Blur, "30"),
                                               New XAttribute(Spread, "0"),
                                               New XAttribute(ShadowColor, "-1")),
                                  New XElement(ShadowItem, New XAttribute(Inset, "False"),
                                               New XAttribute(PositionX, "0"),
                                               New XAttribute(PositionY, "0"),
                                               New XAttribute(Blur, "40"),
                                               New XAttribute(Spread, "0"),
                                               New XAttribute(ShadowColor, "-4784384")),
                                  New XElement(ShadowItem, New XAttribute(Inset, "False"),
                                               New XAttribute(PositionX, "0"),
                                               New XAttribute(PositionY, "0"),
                                               New XAttribute(Blur, "70"),
                                               New XAttribute(Spread, "0"),
                                               New XAttribute(ShadowColor, "-4784384")),
                                  New XElement(ShadowItem, New XAttribute(Inset, "False"),
                                               New XAttribute(PositionX, "0"),
                                               New XAttribute(PositionY, "0"),
                                               New XAttribute(Blur, "80"),
                                               New XAttribute(Spread, "0"),
                                               New XAttribute(ShadowColor, "-4784384")),
                                  New XElement(ShadowItem, New XAttribute(Inset, "False"),
                                               New XAttribute(PositionX, "0"),
                                               New XAttribute(PositionY, "0"),
                                               New XAttribute(Blur, "100"),
                                               New XAttribute(Spread, "0"),
                                               New XAttribute(ShadowColor, "-4784384")),
                                  New XElement(ShadowItem, New XAttribute(Inset, "False"),
                                               New XAttribute(PositionX, "0"),
                                               New XAttribute(PositionY, "0"),
                                               New XAttribute(Blur, "150"),
                                               New XAttribute(Spread, "0"),
                                               New XAttribute(ShadowColor, "-4784384"))))
            End With
            ' The returned document is fully built at this point and holds the declaration, one
            ' root element and eight Shadowitem children.
            Return xDoc
        End Get
    End Property

End Class
