' Builds, on request, an XML preset for a stacked text shadow: a root element holding display
' metadata and a preview image, followed by twelve shadow layers, each with an offset, blur,
' spread, inset flag and colour. The Droptxt getter does all the work. It creates unqualified
' names, fills the root's attributes, appends each layer in a fixed order, then wraps the root in
' a fresh document. No state is shared between calls, so every read gives a separate document that
' a caller may edit without changing later reads.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel.Composition
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' Read-only and computed in the getter with no caching, so each access rebuilds the whole
    ''' tree, including the long image string; callers that read it repeatedly pay that cost every
    ''' time.
    ''' </summary>
    Public ReadOnly Property Droptxt As XDocument
        Get
            ' XNamespace.Get with an empty string yields the empty namespace, so every name below
            ' is unqualified; a reader that looks elements up by a namespaced name will not find
            ' them.
            Dim xmlns As XNamespace = XNamespace.Get("")
            ' Each name is created once here and reused below, so the spelling of every tag and
            ' attribute lives in one place; the Shadowitem name and each layer attribute name are
            ' each used twelve times.
            Dim xshadowitems As XName = xmlns.GetName("Shadowitems")
            Dim xtitle As XName = xmlns.GetName("Title")
            Dim xforecolor As XName = xmlns.GetName("ForeColor")
            Dim xbackcolor As XName = xmlns.GetName("BackColor")
            Dim xmimetype As XName = xmlns.GetName("Mimetype")
            Dim ximage As XName = xmlns.GetName("Image")
            Dim xshadowitem As XName = xmlns.GetName("Shadowitem")
            Dim xinset As XName = xmlns.GetName("Inset")
            Dim xposx As XName = xmlns.GetName("PositionX")
            Dim xposy As XName = xmlns.GetName("PositionY")
            Dim xblur As XName = xmlns.GetName("Blur")
            Dim xspread As XName = xmlns.GetName("Spread")
            Dim xshadowc As XName = xmlns.GetName("ShadowColor")

            ' Passing Nothing as content adds nothing; the declaration sets version 1.0 and utf-8
            ' encoding and leaves standalone unset, so no standalone value is written when the
            ' declaration is output.
            Dim xdoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            Dim xshadowitemselement As XElement
            Dim xshadowitemelement As XElement

            ' The root is built and filled completely here and only attached to the document at
            ' the end of the getter.
            xshadowitemselement = New XElement(xshadowitems)
            ' Title, ForeColor and BackColor describe the preset as a whole, apart from the
            ' per-layer values; these two colours use #-prefixed hex text, unlike the signed
            ' integers the layers use for ShadowColor.
            xshadowitemselement.Add(New XAttribute(xtitle, "Droptxt"))
            xshadowitemselement.Add(New XAttribute(xforecolor, "#FFFFFF"))
            xshadowitemselement.Add(New XAttribute(xbackcolor, "#808080"))
            ' Mimetype names the format of the Image attribute's content as jpg, so a consumer
            ' decoding the image should read the two attributes together; the image text sits
            ' inline in a single attribute value.
            xshadowitemselement.Add(New XAttribute(xmimetype, "jpg"))
            xshadowitemselement.Add(New XAttribute(ximage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwAooooAKKKKACik3Um6gB1FNyaMmgB1FNzRmgB1FNzRk0AOopuTRk0AOopuTRk0AOopuTRk0AOopuTRk0AOopuTRuoAdRSbqWgAooooAKaTStTGNAC5pu6o2fFQvcBaALPmUnmVTN0PWm/ahQBe8yjeKo/ah60fah60AXt4o8yqP2oetH2oetAF7zKN9UhdCl+0D1oAub6PMqkbketJ9qFAF7zKPMql9oFJ9qFAF7zKPMqj9qHrR9qFAF/f70u6qH2oetSpOG70AXN1LUCvUmaAJaKKKAG1E7VJU2l3NpZ6lbzX9n/aFmjZktfNMfmD03DkfhQBjXkzRoSATXMX+uSxM2EYge1fa3w78B/Drxt4dj1XTtAVFZjHLFNPK7RuMZU5c9iD9CKteIfgt4XWJ1i0eBIZBgYGdp+poem4HwV/wl6rJtZufern9vs0YZQxr3N/g/4B8L+NLGx8R+C5dbi1W/jt4NQgv54Tb+YyoqtGjqrLuOSevJ612Vja/DCbUtf03SvCsYj0C6e0nM0kh8x0JVgMsTgMDz7UB0ufJ0nih1fGGB+lPGvztyI3P4V9seAPhT8MfiFoia7B4ShiZpZIWV55SAyNg4+fGK6K8+GPgXS2kj/4Re1KoOTub0+tPYSd9j4G/t6f+4/5VHL4kkhGXVlHqa+47fw38K9UsdbktdJs/tWlQPPcwkuJI1Ck7sE8jjr0ryj4weB/CureBlutGsozJOv7n7OuWcnoAB1OaXWxXS586WnjCOZ9ofJ+tdDa3U95HmGJpP8AdBNe6/AD9inRvB+lprvjsNq2rzfvl0tnItrMcEKwB/eP65O3nGDjJ9h1m88H+BbF7g+G9KtbOMcrDZxq2PyFVJcrsSnfU+ILx9RgyWtpAB7GsiTxM9u+JQynPev0H0/w74S+IXh221nRoLW4srxN8bxoNrc4II7EEEEdiDXlHjT4C+F2v01K60L+0beEsZtPSd4PM4I+8hDDHXgjOPSp8hny3b+IjcR5TLVFca9LHk7Hx64r7e+H/wAE/hfqXh201LSPC6wwXAOY7i4ndkZSVZTuc8ggj8Kl8TfBHwv9nlhj0mCOKQHYyryvtmgD4Qj8YIZNhf5vSr7a8+wEKxH0r3nwx8Gfh7pfxA0/w74g8Dy6hc6jNJ5GsR6hOighWcK8SuqgALgEZ5PNdPb2fw71jS9Vm0bwzHaQadcy2pMjMxcoxXPzMcDjj60AfKMnjBYHw7bT6GtjSfES3mMNmvMvjVLb6j4vng0qNbVAx+VeAOa1fA8M0axh2LHjJNAHsFrNvUVb3VlaeT5a5rTHSgC3RRRQAyoZKmqGSgD2f4V+NZfAnw5sL1EElvP4ja2uE7mNrdTke4IB/CvpCOSDU7NXQiSGVcgivkjT/wDkjOn/APY0/wDtuK9M8P8AxdtfBXi6y0LWJlg03UmEcFw5wsMxxtU+it0z2OPWtJ6yt6fkgO41rwxFc6nYidAzQXUUyNj+64IP6V4UvhWfw74s+JU7KRHf6jNdL/wJ2P8AWvqi6tUughP3kYMrV534z0mKaHVH2jdJuyayKvo0Zn7LRJ+FYz/0Ebv/ANGGu81Gza+1V4gpKkruOOAMDNcb+zXb/Zfhu0X93Ubr/wBGGu/m1V7XUjE+DCSB06ZxWsviXy/Ixp/C/V/meBah4HuNF8U+NNciiVUvILqwWPoDFICCPoDtOP8AZrzX9lm+vPEXxlk8OXh8zTtAtpdRjVhkFw6RoD9C+4e6ivYvF3xHtPtHiTTZSqT2k0igHuMkV5J+xzqUkP7QPjuwubWa3nksMnzVKlGjmUFGB5DfP0/2TRTte77P8ip3cbeZ9ia9IVsgo/iYD+tfK37WuvS6Z4RlSNiN3HFfU3iAf6Kh7b/6Gvkb9sazkm8KsyjIFZFHQ/8ABOrXrnUvhDrFjcSySrZ6q7RbzkIkkaMVHtuDn6sa+ivElqplzjiRefqK+WP+Ca+mPD4P8X6gc+XNdW1uP96NHY/+jRX1Z4kkG+Id1Uk/j/8AqrWokpK3ZfkTB3T+f5nmesfEB/hbqngOzMYfSNVuL62ulHVGMiMkg+hJyPRj6V7FJHFqFrjIeNxlWH6EV8x/tBXqNdfDFQcmTUbvH4NGDXXfDn4zWuk+NI/BeszeUbwn+zZ5D8pfqYSfU8lfxHoDmtTSWiT/AK3O+k8ORN4n064ljHn2s25Wx6qRkfnXhOk+HJvDejeMYHBAl1K4mX6M5P8AWvqee1WaWKTo8ZyD7eleXeNtJibSdSwoBkDE/rS6oXc/Mbxh83j28z6n+deg+EYR5aGuG8eQ/Z/iJer7n+YrvvCH+pT6UxHdWa4UVoL0qla9BV0dKALdFFFADKhkqapdP1K50fULe+s5fJurdxJHJtDbWHQ4IxQB6ho/gnWLv4N6Sq2UoMniD7bgqQRD5OzeR6ZHX3FcD+1J4Mvb/RDIiFljXkj6VoXnx88e28bFNddm7Zgi/wDia8q8afErxh4mhuYb3UJJlnJLnaBnJ54A4pyfM7/12DofRn7Gf7RS/Ejw+vg/XrwN4r0eFQskr5e9gXA388l14DevB7nHpmu69aahZ6w0UqsbaeaCQZ+6ysVI/SvzZ8H6Hq3g3xlZeJNMu5bfVLSUSwyr2PcH1BGQR3BIr2fRfit4q0vWNU1e3ultrzULqS9cRJ8iSOxY7VbPAJ4zmkPofYf7PcE0Xw8DyxPEJr65lTepG5TIcMPY4rptesriW4maKKRtwBVkUntXwjJ+0p8X7bUJGPilpbf+GM2VuMfiI81dX9qb4oKPm1fd7/ZYv/iaqTu7kRXKrHt1t+znrfib4uxeJNYufsmhxTfaJ7csDJeMDuCFeyk9c9uB1yNXQ/Bdp8LfEHiPxiW8y+1DUZ72TnH7t5GbZ+Rr57b9qb4oN/zGMD/r1j/+JrlfEHxa8Z+INOezudQlMTjBwKV9vIdtz9E9J17TfHXhuLUdIuo7y1mXcjoejDqp9COhB6V5P8Zvh7L428PT2McDPcMMKgXLZ+lfE/wt8XeNfhXq893oGt3Nsly4ee1fDwSn1ZCMZxxkc4719A2f7XnjlbcC4stKkIH31gcE/wDj+KQz3D9mz4TD4G/CyPSr2Qfb7q5kv7vByFd8KqD6IiA++ak+JHxCsvDmn3N3czKrkHamefYV80eIv2oPGOpFs+WmeiouAteYP8UPHH/CT2uu2mqy2uoWrMYZAiuE3KVPyupU8Meoqm+Z3YkrKyPorxJ4Q8SePNH+EestptxBDbXeo3F0JUKtEskqmEsDyAyqSPw9a8s/am8E6pEyalamSGS3YSpNCxVkYHIYEcggjqKWx/aS+K8ceZ/ErTn/AGrOAfyjFcX4x+IXi3xbZy2t/fSTJISW+Uc5qeraKu2kn0PsP9k/9oa3+NXg8WGoXCDxbpMax30ZIBnXoJ1Hof4sdG9iK3/EmuWt/wCHb24hlVkG9Tz0IJBH5ivzx+GEet/C/wAb23ibRLpodQhP8fKSKfvI6jG5T3H0IwQDXp1l498QJpt/bvcfJeSPNIqjgMxJOB2GTQ9w6Hifj2Rbj4jXzKcjcf5iu+8Ip+5SuPm8H3UmvTXsrlzIf616L4c0028agigR01qOKuBeKgt02gVZ20AWKKKKAGmmMtSHmm0AVZoQ45rOm0yNzkrWyy0wx0AYY0lAfu1ILBQMYrW8uk8qgDFk0lG5K/pTP7HT+7W75VJ5dAGF/Y0f92j+xox/DW75VHl0AYq6Sinp+lTfYVxjH6Vq+VR5VAGJJpMbdR+lMXRY1/hH5VveVSeVQBkLpqL0H6UxtJjP8P6Vt+UKPKFAGIukop6fpU62K7fu1qeVR5VAGT/ZaFs7auQWoj4AxVsR04JQA1FqXFKq0tAD6KKKACkxS0UANxSU+igBm0Um2n4FG0UAM20baftFG0UAM20baftFG0UAM20baftFG0UAM20baftFG0UAM20baftFG0UAM20baftFG0UANwKKdgUtADdtOoooA//Z"))
            ' Each layer holds six attributes, all stored as strings: Inset as the text False,
            ' PositionX, PositionY, Blur and Spread as whole numbers, and ShadowColor as a signed
            ' decimal integer, so a consumer must parse each one. Only this first layer offsets
            ' along Y (1) and keeps X at 0.
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "0"), _
                         New XAttribute(xposy, "1"), _
                         New XAttribute(xblur, "0"), _
                         New XAttribute(xspread, "0"), _
                         New XAttribute(xshadowc, "-3355444"))
            ' Add appends, so document order matches the order of these blocks. The variable is
            ' reassigned right after, which leaves the attached element in the tree; reassigning
            ' before this Add would instead lose the previous layer.
            xshadowitemselement.Add(xshadowitemelement)
            ' From here PositionX rises by one per layer, 5 through 15, with PositionY fixed at 0,
            ' so consecutive layers step one unit further along X.
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "5"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "2"), _
                         New XAttribute(xspread, "0"), _
                         New XAttribute(xshadowc, "-3552823"))
            xshadowitemselement.Add(xshadowitemelement)
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "6"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "3"), _
                         New XAttribute(xspread, "0"), _
                         New XAttribute(xshadowc, "-4473925"))
            xshadowitemselement.Add(xshadowitemelement)
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "7"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "4"), _
                         New XAttribute(xspread, "0"), _
                         New XAttribute(xshadowc, "-4605511"))
            xshadowitemselement.Add(xshadowitemelement)
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "8"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "5"), _
                         New XAttribute(xspread, "0"), _
                         New XAttribute(xshadowc, "-5592406"))
            xshadowitemselement.Add(xshadowitemelement)
            ' Spread becomes non-zero from this layer on, and ShadowColor switches from negative
            ' to positive numbers, so a parser must accept both signs within Int32 range.
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "9"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "6"), _
                         New XAttribute(xspread, "1"), _
                         New XAttribute(xshadowc, "436207616"))
            xshadowitemselement.Add(xshadowitemelement)
            ' Blur does not rise steadily: this layer has Blur 0 with Spread 5, and the next has
            ' Blur 1 with Spread 3, so no layer's values can be inferred from its neighbours.
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "10"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "0"), _
                         New XAttribute(xspread, "5"), _
                         New XAttribute(xshadowc, "436207616"))
            xshadowitemselement.Add(xshadowitemelement)
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "11"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "1"), _
                         New XAttribute(xspread, "3"), _
                         New XAttribute(xshadowc, "1275068416"))
            xshadowitemselement.Add(xshadowitemelement)
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "12"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "3"), _
                         New XAttribute(xspread, "5"), _
                         New XAttribute(xshadowc, "855638016"))
            xshadowitemselement.Add(xshadowitemelement)
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "13"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "5"), _
                         New XAttribute(xspread, "10"), _
                         New XAttribute(xshadowc, "1073741824"))
            xshadowitemselement.Add(xshadowitemelement)
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "14"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "10"), _
                         New XAttribute(xspread, "10"), _
                         New XAttribute(xshadowc, "855638016"))
            xshadowitemselement.Add(xshadowitemelement)
            ' The last layer has the largest offset, blur and spread (15, 20, 20); it is appended
            ' last, so a consumer drawing in document order draws it after all the others.
            xshadowitemelement = New XElement(xshadowitem, _
                         New XAttribute(xinset, "False"), _
                         New XAttribute(xposx, "15"), _
                         New XAttribute(xposy, "0"), _
                         New XAttribute(xblur, "20"), _
                         New XAttribute(xspread, "20"), _
                         New XAttribute(xshadowc, "637534208"))
            xshadowitemselement.Add(xshadowitemelement)
            ' The root joins the document only once all twelve layers are in place; an XDocument
            ' accepts a single root element, so adding a second element at this level would throw.
            xdoc.Add(xshadowitemselement)
            ' A newly constructed document is returned on every call, never a shared instance.
            Return xdoc
        End Get
    End Property

End Class
