' Builds, on every read, a fresh XML description of a layered box-shadow preset and returns it as
' an XDocument. The property first creates unqualified element and attribute names. It then builds
' a root Shadowitems element with display attributes and an embedded image payload. Under that
' root it adds seventeen Shadowitem children, each with offset, blur, spread and colour values.
' The children are appended in a fixed sequence, so their document order is the layer order a
' consumer sees. Nothing is cached or shared between calls.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports System.Xml.XPath


Partial Public Class BoxShadowEffects

    ''' <summary>
    ''' Each access rebuilds the whole tree. A caller may modify the returned document without
    ''' changing what the next caller receives, at the cost of reallocating every element on each
    ''' read.
    ''' </summary>
    Public ReadOnly Property ShadowLayers2 As XDocument
        Get
            ' document and content end up referring to the same XDocument. content is the one
            ' being built, and document is assigned only once the root is attached.
            Dim document, content As XDocument
            ' item is a scratch variable. Each Shadowitem is created into it, filled, and handed
            ' to the root before the next layer overwrites the variable.
            Dim header, item As XElement

            ' The empty string converts to XNamespace.None, so every name below is unqualified and
            ' the output carries no xmlns declaration. Readers must look these names up without a
            ' namespace.
            Dim ns As XNamespace = ""
            ' Each name is created once as an XName and reused for all seventeen layers, which
            ' keeps spelling consistent. Renaming one here renames it in every layer.
            Dim shadowitems As XName = ns.GetName("Shadowitems")
            Dim Title As XName = ns.GetName("Title")
            Dim ForeColor As XName = ns.GetName("ForeColor")
            Dim BackColor As XName = ns.GetName("BackColor")
            Dim Mimetype As XName = ns.GetName("Mimetype")
            Dim Image As XName = ns.GetName("Image")
            ' Shadowitem names the child element, while Shadowitems (plural) names the root. The
            ' two differ only by the final letter.
            Dim shadowitem As XName = ns.GetName("Shadowitem")
            ' The next six names are the per-layer attributes. Every layer below sets all six, so
            ' none is missing in this preset.
            Dim Inset As XName = ns.GetName("Inset")
            Dim PositionX As XName = ns.GetName("PositionX")
            Dim PositionY As XName = ns.GetName("PositionY")
            Dim Blur As XName = ns.GetName("Blur")
            Dim Spread As XName = ns.GetName("Spread")
            Dim ShadowColor As XName = ns.GetName("ShadowColor")

            ' The declaration records version 1.0 and UTF-8 with no standalone value.
            ' XDocument.Save writes it out, whereas XDocument.ToString leaves it out.
            content = New XDocument(
                New XDeclaration("1.0", "utf-8", Nothing))
            With content
                ' The root holds the preset-level metadata as attributes and all shadow layers as
                ' child elements.
                header = New XElement(shadowitems)
                ' ForeColor and BackColor are six hex digits after a leading #, unlike ShadowColor
                ' on the layers, which is a signed decimal integer, so code reading both kinds
                ' must parse them differently. Mimetype names the format of the text stored in
                ' Image, which is kept verbatim.
                header.Add(
                    New XAttribute(Title, "ShadowLayers2"),
                    New XAttribute(ForeColor, "#FFFFFF"),
                    New XAttribute(BackColor, "#696969"),
                    New XAttribute(Mimetype, "jpg"),
                    New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD7S/4R+w/54f8Aj7f40f8ACP2H/PD/AMfb/GrN5cNbxBlAJ3Y5qn/akv8AdT8j/jX+ZEXVkrqT+82w3DkcXT9rSowt6L/If/wj9h/zw/8AH2/xo/4R+w/54f8Aj7f40z+1Jf7qfkf8aP7Ul/up+R/xqv338z+86/8AVOX/AD5h9y/yH/8ACP2H/PD/AMfb/Gj/AIR+w/54f+Pt/jTP7Ul/up+R/wAaP7Ul/up+R/xo/ffzP7w/1Tl/z5h9y/yH/wDCP2H/ADw/8fb/ABo/4R+w/wCeH/j7f40z+1Jf7qfkf8aP7Ul/up+R/wAaP338z+8P9U5f8+Yfcv8AIf8A8I/Yf88P/H2/xo/4R+w/54f+Pt/jTP7Ul/up+R/xo/tSX+6n5H/Gj99/M/vD/VOX/PmH3L/If/wj9h/zw/8AH2/xo/4R+w/54f8Aj7f40z+1Jf7qfkf8aP7Ul/up+R/xo/ffzP7w/wBU5f8APmH3L/If/wAI/Yf88P8Ax9v8aP8AhH7D/nh/4+3+NM/tSX+6n5H/ABo/tSX+6n5H/Gj99/M/vD/VOX/PmH3L/If/AMI/Yf8APD/x9v8AGj/hH7D/AJ4f+Pt/jTP7Ul/up+R/xo/tSX+6n5H/ABo/ffzP7w/1Tl/z5h9y/wAh/wDwj9h/zw/8fb/Gj/hH7D/nh/4+3+NM/tSX+6n5H/Gj+1Jf7qfkf8aP338z+8P9U5f8+Yfcv8h//CP2H/PD/wAfb/Gj/hH7D/nh/wCPt/jTP7Ul/up+R/xo/tSX+6n5H/Gj99/M/vD/AFTl/wA+Yfcv8h//AAj9h/zw/wDH2/xo/wCEfsP+eH/j7f40z+1Jf7qfkf8AGj+1Jf7qfkf8aP338z+8P9U5f8+Yfcv8h/8Awj9h/wA8P/H2/wAaP+EfsP8Anh/4+3+NOtdSMk6xybVL8LjucZx+QP5VfrOU6sXZyf3nkYnJ6GEqeyq0Y39F/kU9U/491/3v6GvP/ipe3Gn+A9UuLWeW2uE8rbLC5RlzKgOCORwT+degap/x7r/vf0Nec/GD/knOr/8AbH/0clenliTxFJP+Zfmj9d4QSl7BPbnX/pSPAdL8beIdS8c+E/Dv9u6nH/b2ow6f9p+2SHyPMlSPftz82N+cZHTrX1b/AMMk+If+iqan/wCAsn/yRXxx4Y/5Ll8KP+xjs/8A0pgr9Wq/sThnhjJ8wy+NfE4dSk763a6vs0fdeIWaYrI54NZe1DnjJy92Lu1Ky+KL6dj5s/4ZJ8Q/9FU1P/wFk/8Akij/AIZJ8Q/9FU1P/wABZP8A5Ir6Tor6z/Urh/8A6BV98v8AM/I/9cs7/wCfy/8ABdP/AOQPmz/hknxD/wBFU1P/AMBZP/kij/hknxD/ANFU1P8A8BZP/kivpOij/Urh/wD6BV98v8w/1yzv/n8v/BdP/wCQPmz/AIZJ8Q/9FU1P/wABZP8A5Io/4ZJ8Q/8ARVNT/wDAWT/5Ir6Too/1K4f/AOgVffL/ADD/AFyzv/n8v/BdP/5A+bP+GSfEP/RVNT/8BZP/AJIo/wCGSfEP/RVNT/8AAWT/AOSK+k6KP9SuH/8AoFX3y/zD/XLO/wDn8v8AwXT/APkD5s/4ZJ8Q/wDRVNT/APAWT/5Io/4ZJ8Q/9FU1P/wFk/8AkivpOij/AFK4f/6BV98v8w/1yzv/AJ/L/wAF0/8A5A+bP+GSfEP/AEVTU/8AwFk/+SKP+GSfEP8A0VTU/wDwFk/+SK+k6KP9SuH/APoFX3y/zD/XLO/+fy/8F0//AJA+bP8AhknxD/0VTU//AAFk/wDkij/hknxD/wBFU1P/AMBZP/kivpOij/Urh/8A6BV98v8AMP8AXLO/+fy/8F0//kD5s/4ZJ8Q/9FU1P/wFk/8Akij/AIZJ8Q/9FU1P/wABZP8A5Ir6Too/1K4f/wCgVffL/MP9cs7/AOfy/wDBdP8A+QPzp+O0fiD4KfE7SvCB8WalrH27Tl1D7Z58kGzc8ybNm9s/6nrkfe6cc9R8C/Ed/qt5q9vf3t1fERxyRtcTNJswWBAyeM5H5Vzf7e//ACc94X/7F+1/9KrytD9n3/kN6r/17r/6FX4Rx/lOCyz2lLCU1GPKn8+bu7s/fKkliuFqGLqRXtJwi27JXftLX0SS0XQ9xi/5CWn/APXVv/Rb10Nc9F/yEtP/AOurf+i3roa/nWvuvT9Wfzbn3++v0RT1T/j3X/e/oa85+MH/ACTnV/8Atj/6OSvRtU/491/3v6GvOfjB/wAk51f/ALY/+jkr0sr/AN5o/wCJfmj7ng/fD/8AXxf+lI+Z/DH/ACXL4Uf9jHZ/+lMFfq1X5S+GP+S5fCj/ALGOz/8ASmCv1ar+6+Df+RVD1f8A6Uz6PxY/iYD/AAT/APS2FFFFfdH4IFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH52/t7/wDJz3hf/sX7X/0qvK0P2ff+Q3qv/Xuv/oVZ/wC3v/yc94X/AOxftf8A0qvK0P2ff+Q3qv8A17r/AOhV/NPib/Eqf4V/6Uf1bT/5I3C/9e4/+nWe4xf8hLT/APrq3/ot66Guei/5CWn/APXVv/Rb10Nfy9X3Xp+rP5xz7/fX6Ip6p/x7r/vf0Nec/GD/AJJzq/8A2x/9HJXo2qf8e6/739DXnPxg/wCSc6v/ANsf/RyV6WV/7zR/xL80fc8H74f/AK+L/wBKR8z+GP8AkuXwo/7GOz/9KYK/Vqvyl8Mf8ly+FH/Yx2f/AKUwV+rVf3Xwb/yKoer/APSmfR+LH8TAf4J/+lsKKKK+6PwQKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPzt/b3/AOTnvC//AGL9r/6VXlaH7Pv/ACG9V/691/8AQqz/ANvf/k57wv8A9i/a/wDpVeVofs+/8hvVf+vdf/Qq/mnxN/iVP8K/9KP6tp/8kbhf+vcf/TrPcYv+Qlp//XVv/Rb10Nc9F/yEtP8A+urf+i3roa/l6vuvT9Wfzjn3++v0RT1T/j3X/e/oa85+MH/JOdX/AO2P/o5K9G1T/j3X/e/oa85+MH/JOdX/AO2P/o5K9LK/95o/4l+aPueD98P/ANfF/wClI+Z/DH/JcvhR/wBjHZ/+lMFfq1X5S+GP+S5fCj/sY7P/ANKYK/Vqv7r4N/5FUPV/+lM+j8WP4mA/wT/9LYUUUV90fggUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfnb+3v8A8nPeF/8AsX7X/wBKrytD9n3/AJDeq/8AXuv/AKFWf+3v/wAnPeF/+xftf/Sq8rQ/Z9/5Deq/9e6/+hV/NPib/Eqf4V/6Uf1bT/5I3C/9e4/+nWe4xf8AIS0//rq3/ot66Guei/5CWn/9dW/9FvXQ1/L1fden6s/nHPv99foinqn/AB7r/vf0Nec/GD/knOr/APbH/wBHJXo2qf8AHuv+9/Q15n8aruCx+Gesz3M0dvCvk7pJWCqMzRgZJ9zXpZWm8TRS/mj+aPuOEGo+wb/nX/pSPiL42anY2NvpkN9N5SXCzoPlY5GEB6D3rxTyfDn/AEEn/wC/T/4V9N32ueG9StzBdanps8Wc7WukxkfjWb5Pgn/nvpP/AIEp/wDFV/V2T8RVMrwkcMqU9L7O17tvt5n9IYjFRrKMJRpTUdua99dXtJHzt5Phz/oJP/36f/CjyfDn/QSf/v0/+FfRPk+Cf+e+k/8AgSn/AMVR5Pgn/nvpP/gSn/xVe3/rpV/591Pv/wCAcnNS/wCfVD/yb/5I+dvJ8Of9BJ/+/T/4UeT4c/6CT/8Afp/8K+ifJ8E/899J/wDAlP8A4qjyfBP/AD30n/wJT/4qj/XSr/z7qff/AMAOal/z6of+Tf8AyR87eT4c/wCgk/8A36f/AAo8nw5/0En/AO/T/wCFfRPk+Cf+e+k/+BKf/FUeT4J/576T/wCBKf8AxVH+ulX/AJ91Pv8A+AHNS/59UP8Ayb/5I+dvJ8Of9BJ/+/T/AOFHk+HP+gk//fp/8K+ifJ8E/wDPfSf/AAJT/wCKo8nwT/z30n/wJT/4qj/XSr/z7qff/wAAOal/z6of+Tf/ACR87eT4c/6CT/8Afp/8KPJ8Of8AQSf/AL9P/hX0T5Pgn/nvpP8A4Ep/8VR5Pgn/AJ76T/4Ep/8AFUf66Vf+fdT7/wDgBzUv+fVD/wAm/wDkj528nw5/0En/AO/T/wCFHk+HP+gk/wD36f8Awr6J8nwT/wA99J/8CU/+Ko8nwT/z30n/AMCU/wDiqP8AXSr/AM+6n3/8AOal/wA+qH/k3/yR87eT4c/6CT/9+n/wo8nw5/0En/79P/hX0T5Pgn/nvpP/AIEp/wDFUeT4J/576T/4Ep/8VR/rpV/591Pv/wCAHNS/59UP/Jv/AJI+dvJ8Of8AQSf/AL9P/hR5Phz/AKCT/wDfp/8ACvonyfBP/PfSf/AlP/iqPJ8E/wDPfSf/AAJT/wCKo/10q/8APup9/wDwA5qX/Pqh/wCTf/JHk/wvvtIt/E1haWd400k04YK0bDoDnkj0Ffbv7Pv/ACG9V/691/8AQq+f7V/B1ncJPBdaVHKhyrLcpkH/AL6r3b9m/VrHVNb1j7HeW935dum/yJVfbluM4PHQ/lX5XxpmEs0oTxHJJWik7/4jzM+xCqZXUhLkVlFJR2tzp9W31Z73F/yEtP8A+urf+i3roa56L/kJaf8A9dW/9FvXQ1/PFfden6s/lXPv99foinqn/Huv+9/Q1y/ibw3p/i7Q7rSNVtku7C6ULLDIoIOGDA8jqCAR7iiitsPOVO04OzTuj6jIf9yXqzzz/hl/4ef9AOP8l/8AiaP+GX/h5/0A4/yX/wCJoor3P7ZzH/oIl/4Ez6EP+GX/AIef9AOP8l/+Jo/4Zf8Ah5/0A4/yX/4miij+2cx/6CJf+BMA/wCGX/h5/wBAOP8AJf8A4mj/AIZf+Hn/AEA4/wAl/wDiaKKP7ZzH/oIl/wCBMA/4Zf8Ah5/0A4/yX/4mj/hl/wCHn/QDj/Jf/iaKKP7ZzH/oIl/4EwD/AIZf+Hn/AEA4/wAl/wDiaP8Ahl/4ef8AQDj/ACX/AOJooo/tnMf+giX/AIEwD/hl/wCHn/QDj/Jf/iaP+GX/AIef9AOP8l/+Jooo/tnMf+giX/gTAP8Ahl/4ef8AQDj/ACX/AOJo/wCGX/h5/wBAOP8AJf8A4miij+2cx/6CJf8AgTAP+GX/AIef9AOP8l/+Jo/4Zf8Ah5/0A4/yX/4miij+2cx/6CJf+BMA/wCGX/h5/wBAOP8AJf8A4mj/AIZf+Hn/AEA4/wAl/wDiaKKP7ZzH/oIl/wCBMA/4Zf8Ah5/0A4/yX/4mun8C/Cfw38Obi6n0GxFnJdIqS7cfMASR0A9T+dFFZVczxteDp1a0pRfRt2A6+L/kJaf/ANdW/wDRb10NFFeFX3Xp+rPzbPv99foj/9k="))
                ' cs is a second reference to the same root element, not a copy. Adding through cs
                ' here and through the With header block below both append to one child list.
                Dim cs As XElement = header
                ' Layer 1 sits 2 down with no blur and no spread. In all seventeen layers Inset is
                ' False and PositionX is 0, so the layers differ only in vertical offset, blur,
                ' spread and colour.
                item = New XElement(shadowitem)
                ' ShadowColor values are decimal strings of signed 32-bit integers, all negative
                ' in this preset. They must go through a signed parser such as Integer.Parse,
                ' because an unsigned parser would reject the minus sign.
                item.Add(
                    New XAttribute(Inset, "False"),
                    New XAttribute(PositionX, "0"),
                    New XAttribute(PositionY, "2"),
                    New XAttribute(Blur, "0"),
                    New XAttribute(Spread, "0"),
                    New XAttribute(ShadowColor, "-8388544"))
                ' XElement.Add appends at the end of the child list, so this call makes layer 1
                ' the first Shadowitem in document order.
                cs.Add(item)
                ' After layer 2 completes the spread-0 pair, five groups of three layers follow,
                ' each sharing one Spread value. Each group has one layer at a base offset with no
                ' blur, one 2 lower with no blur, and one with Blur 2.
                With header
                    ' Layer 2 shares Spread 0 with layer 1 but sits one unit lower (3) with Blur
                    ' 2.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "3"),
                        New XAttribute(Blur, "2"),
                        New XAttribute(Spread, "0"),
                        New XAttribute(ShadowColor, "-2142502874"))

                    ' This targets the same header element as cs above, so layer 2 lands directly
                    ' after layer 1.
                    .Add(item)
                    ' Layer 3 opens the Spread 3 group at PositionY 3, the same offset as layer 2.
                    ' Each new group starts where the previous group's blurred layer sat; for
                    ' example, the Spread 9 group starts at 6.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "3"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "3"),
                        New XAttribute(ShadowColor, "-65494"))

                    .Add(item)
                    ' This is the second layer of the Spread 3 group: it moves 2 lower (3 to 5)
                    ' and stays unblurred.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "5"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "3"),
                        New XAttribute(ShadowColor, "-8388587"))

                    .Add(item)
                    ' This is the blurred layer of the Spread 3 group, at offset 6 (one below the
                    ' previous layer) with Blur 2.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "6"),
                        New XAttribute(Blur, "2"),
                        New XAttribute(Spread, "3"),
                        New XAttribute(ShadowColor, "-2142502899"))

                    .Add(item)
                    ' Spread jumps from 3 to 9. Across the groups the spreads run 3, 9, 18, 30,
                    ' 45, and their differences 6, 9, 12, 15 grow by 3 each step.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "6"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "9"),
                        New XAttribute(ShadowColor, "-43776"))

                    .Add(item)
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "8"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "9"),
                        New XAttribute(ShadowColor, "-8377856"))

                    .Add(item)
                    ' The blurred Spread 9 layer sits at offset 9, which is also where the Spread
                    ' 18 group begins.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "9"),
                        New XAttribute(Blur, "2"),
                        New XAttribute(Spread, "9"),
                        New XAttribute(ShadowColor, "-2142496256"))

                    .Add(item)
                    ' The Spread 18 group uses offsets 9, 11 and 12, the same +2 then +1 pattern
                    ' as earlier groups.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "9"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "18"),
                        New XAttribute(ShadowColor, "-11264"))

                    .Add(item)
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "11"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "18"),
                        New XAttribute(ShadowColor, "-8361472"))

                    .Add(item)
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "12"),
                        New XAttribute(Blur, "2"),
                        New XAttribute(Spread, "18"),
                        New XAttribute(ShadowColor, "-2142486528"))

                    .Add(item)
                    ' The Spread 30 group uses offsets 12, 14 and 15.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "12"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "30"),
                        New XAttribute(ShadowColor, "-2818304"))

                    .Add(item)
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "14"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "30"),
                        New XAttribute(ShadowColor, "-9797632"))

                    .Add(item)
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "15"),
                        New XAttribute(Blur, "2"),
                        New XAttribute(Spread, "30"),
                        New XAttribute(ShadowColor, "-2143269888"))

                    .Add(item)
                    ' The Spread 45 group is the widest and last, with offsets 15, 17 and 17.
                    ' Unlike the earlier groups, its blurred layer shares the previous layer's
                    ' offset instead of sitting one lower.
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "15"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "45"),
                        New XAttribute(ShadowColor, "-8323328"))

                    .Add(item)
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "17"),
                        New XAttribute(Blur, "0"),
                        New XAttribute(Spread, "45"),
                        New XAttribute(ShadowColor, "-12550144"))

                    .Add(item)
                    item = New XElement(shadowitem)
                    item.Add(
                        New XAttribute(Inset, "False"),
                        New XAttribute(PositionX, "0"),
                        New XAttribute(PositionY, "17"),
                        New XAttribute(Blur, "2"),
                        New XAttribute(Spread, "45"),
                        New XAttribute(ShadowColor, "-2144973824"))

                    ' This is the last append, leaving seventeen children with the widest spreads
                    ' at the end. A consumer that paints in document order therefore paints them
                    ' after the narrower ones.
                    .Add(item)
                End With
                ' The root is attached only after all its children are added, so the document
                ' receives a finished tree. Inside With content this .Add targets the XDocument,
                ' which accepts a single root element.
                .Add(header)
                ' This assignment does not copy: document and content are the same object.
                document = content
            End With
            ' The returned XDocument was created during this call, so no earlier or later read of
            ' the property shares it.
            Return document
        End Get
    End Property




End Class
