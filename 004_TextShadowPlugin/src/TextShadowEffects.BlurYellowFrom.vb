' Builds a description of a layered text shadow as an XML document and returns it from a read-only
' property. Each read creates a new XDocument that has a UTF-8 declaration and a single
' Shadowitems root element. The root's attributes carry a title, foreground and background
' colours, a mimetype label and an embedded image string. Eight Shadowitem children follow, one
' per layer, all outset with zero offset and spread, and with blur rising from 10 to 150. Nothing
' is cached or shared between reads, so a caller can change the returned document without
' affecting later reads.
Partial Public Class TextShadowEffects


#Region "ShadowColors"

    ''' <summary>
    ''' Each Get rebuilds the whole tree, including the long image attribute, so every access
    ''' allocates a fresh document. Callers that read it repeatedly pay that cost each time unless
    ''' they keep the result.
    ''' </summary>
    Public ReadOnly Property BlurYellowFrom() As XDocument
        Get
            ' xdName names the root element, and xnGroup holds that root. xnDef is reused for each
            ' layer element in turn; reassigning it does not detach the element already added to
            ' xnGroup.
            Dim xdName As XName
            Dim xnGroup, xnDef As XElement

            ' XNamespace.Get with an empty string gives the empty namespace, so every name below
            ' serializes without a prefix or xmlns declaration. Readers must look names up without
            ' a namespace too.
            Dim XNS = XNamespace.Get("")
            ' All names are created once here and reused, so each layer element is built with
            ' exactly the same attribute names. Consumers matching on these names must use the
            ' same spelling and casing.
            xdName = XNS.GetName("Shadowitems")
            Dim seaTitle = XNS.GetName("Title")
            Dim seaForeColor = XNS.GetName("ForeColor")
            Dim seaBackColor = XNS.GetName("BackColor")
            Dim seaMimetype = XNS.GetName("Mimetype")
            Dim seaImage = XNS.GetName("Image")
            ' Shadowitem is the child element name, and the six names that follow are its
            ' attributes. The names declared above are attributes of the root element.
            Dim seaShadowitem = XNS.GetName("Shadowitem")
            Dim seaInset = XNS.GetName("Inset")
            Dim seaPositionX = XNS.GetName("PositionX")
            Dim seaPositionY = XNS.GetName("PositionY")
            Dim seaBlur = XNS.GetName("Blur")
            Dim seaSpread = XNS.GetName("Spread")
            Dim seaShadowColor = XNS.GetName("ShadowColor")

            ' Passing Nothing as the standalone argument leaves the standalone attribute out of
            ' the declaration, so only version and encoding are written.
            Dim xdReturn = New XDocument( _
                   New XDeclaration("1.0", "utf-8", Nothing))

            With xdReturn
                ' The root is built apart from the document and attached only after all its
                ' children are in place, once at the end of this block.
                xnGroup = New XElement(xdName)
                ' The Title value matches the property name, so a consumer holding only the
                ' document can still tell which preset it came from.
                xnGroup.Add(New XAttribute(seaTitle, "BlurYellowFrom"))
                ' Colours are stored as hash-prefixed hex text, not as colour objects; a reader
                ' must parse the string to use it.
                xnGroup.Add(New XAttribute(seaForeColor, "#FFFFFF"))
                xnGroup.Add(New XAttribute(seaBackColor, "#000000"))
                ' Mimetype tells a reader how to interpret the Image attribute that follows; the
                ' two must stay consistent if either is changed.
                xnGroup.Add(New XAttribute(seaMimetype, "jpg"))
                ' The image is kept verbatim as one attribute string, and nothing here parses or
                ' validates it. Replacing it means replacing the whole literal.
                xnGroup.Add(New XAttribute(seaImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD80kj4qzHHTY14q3DGfSvDlI6ASOp0jp8UNW4rcntXO5F2Kyw1Yjt/arEdsfSrkNqeOKwlULSKS2tTJbiry2bVZjsm/u1zSql8pRW19qmS156VorZN6VOli2awdUpRM1bWn/Y/atdLBvSpVsT6Vg6y7j5TANr7Ux7Xit9rE+lQyWJ9KpVl3DlMBrX2qCS19q33smqvJZt6VtGqTynPy21Qtb+1bc1m3piq7WpHaumNQmxiyW/tVeSLFbMtufSqs1ua6IzIaMkx+1QyRVpND7VXkjx2rdS1IsZcsdQ+XV6ZPaoNorpjLQixPF0FaNtHuxWfD2rWsFywrmqMsuQ2p4q9DZNirun2fmgVt2+iuw4/lXBKRqYMOnsSP8K07XS2bFbdvoT8cfpW9p/huRscfpXHUkzSJykejsatporcf4V3cPhd9o4/SrY8LPxgfpXHKTNLHArozf5FTR6Q27/61d6vhWT/ACKmj8Kybv8A61c7ky7HDx6O1TLorYruV8MyL2/Sp18Nvg8VhJso88k0cj/9VQNo5Ir0aTw09Qf8Iy/HH6U02B5zJoren6VWl0VsZxXqi+FHZc4/Sqt14TkVeB+ldEZNEs8muNJb/IqlJpbZxXp9z4Zfuv6VnXHheT0/SuqMmZnmdxprAms+ayIzXot94fdM5H6VgX2kFc12QkzNnFyWxGaz7iMrmunurEx5z/KsO9j2g13QkZMxZhVbFW7iqtdsdjMkh7Vs6auZBWPb/wANbmlLmYVlVKR2egx7nUdq9S8O+GRqEa44rzfw3HmZRX0P8IUhh1K3lns4b+GNgWtrhnCSD0JRlbH0IrhtzOzNHorlWz+GEjqrLuP4VuWXw9kt8bkP5V+hPwo+Fnw28e+D7fVYvCYspdximg+23DBXABOCZORgg/jXKfF34E2nhu8W90m32aTNwI8lvJfH3ckkkHqCfcV1V8DKEVLdEQqKR8e2vgXcBkEVpx/DwOBjd+VfSHgfw3osOtWNhrPh6DVILqdYzMZ5opY9xCjGxwpA68rnnrW74m0Pw/aeJbiy0rwzbQW1lO0bGa4uHM23IIP7zgZ54weBz1Fcf1Rcqlda+v8Akac+58uR/DUs38WPpVpPhljOSw49K+6PBHwx8IeIvD8F7ceHo4JySjrHcz7cg9Rl81h+KvD/AIP8OaxNZ/8ACHC6WPb+9/tGZM5APTn19a0llnIlKUlZ+v8AkKNbm0R8VzfD0RZwSfwqm3g9kbAXP4V9u2vg/wCHnijw7rEljoT2ep2tpJKIpbmUkEKcMvz4YA46/iK8btfBn2p1VIi7swCqoySSegrhr4F02ktb9jWNS6ueIQ+AzMoypq8vwxjMe7ac19qeEfgdoPhbRzqviSJbueNPNa3Y/u4vYgffb68c4x3rGk8Y6X/aGIfBOhCwBx5b2ieaR/vYwD+BrrWXKmkqrs2Z+2ctYo+PJfAXk8BTUP8AwgfnLjafyr7o1z4N+HPHWhpqug266ZdSKWWNeI2burL/AAnIxlePrXkVn4RTR9Uxe6clyIXKy2s5ZQT0IJUgjHsfzqZ4B05qMvv6DVRSV0fNV98K327gD+VYGofD14eqH8q/Sjw/8LvBPiLRba9XQPKEq8xtczHaQcEZ388ivHfjB8F4vD2omWyhJ024OYe+w90J9u2eo/Guqpl8qcVLczjV5j4Q1bwKNpyCD9K4LXPCf2feRmv0A+Hng/wvqHi3TtA8R+E7fUobyQxC9W6uYZlYgkZCyBSO3Cg+5rwn4+WPh641a/tvDvhi38P2NnNLGsiXM88s4DYDOZHYDpnCgdTknisnQ9nFSvv+lr/milLmbXb+v0PjfV9P8vfgVxeqQ7Vb616v4gsfLEuRXmmsx7Vb60oaMGcjdjiqVX7zoaoV6NPYxZLb9Vrf0f8A11YFv1Wug0f/AFtZVSkeheFkBuF47V9A/C+UwzkgcDFeAeFG23Kn2r3f4d3QWSTgdB/OuLqadD9Avgz4yl8O/DHTb2PlDrMkMkfZ18lSR/n0r6FIsfFGi4IW4srpP8/Qg/kRXxp4T1f7L8B9Plzj/io5F/8AJZTXsvwm+JUdlLBZXUgFnOPvE/6tvX6etfSRqrm9nLa0f/SYnI4tLmXn+Zbv/B76H4u02MruRbmJkfH3l3jmsvV7MjxXqzYGDdSnp/tGvcdU0mHVlgZsCSGRZY39MEHH0OK8h14iPxFqPH/Ld/8A0I1zVqfJZf10NIyumekfD1dnhmEYx87fzrD8R6JLrHi5Y0h8yMuhkbbkKuBnP4VveAW3eG4j/ttVfU/Fkmk+I0tZMNauyoeOVyBzn6mu1qLjBS8jFbS+Z5NqF3JoviLVTaRxorPcW5TbhdjFlxgenb6Ct/4T6LFdays8iA/Z0Mg4/i6D+efwrA8Rzf8AE/1EbQf9Jl7f7RrtPhTIbfVLm3lQxS+WQUYYIIIyCK8vDpOrG/Q3qfC7HQfFK4aLwz5anHmyqrfQAn+YFeGLI/2rHavcPioD/wAI/C3YTDP/AHya8RWT/TOlGK/iscPhPaPhPMzaLcxHoku4fiP/AK1ZfxM0eOPUku0QAzp83HVhxn8sVo/Cdc6fevjgsq/kD/jUHxU1COE20RI3qhYj6nj+Vd1Szoxv5GMfidiLRPEB0HRdCc8wyNOsiDuN45+orttU0yz8T6O9vLiW3mXcrjseoYe9eLa/qgt/CPhuTP3pLn9HFdH8OfiFGl4ml3cgEMuPKcn7jHt9D/P606dSMv3UvL8gknG0l/WpysHhGXQviloqSIAY7pSGA4YYOCK+Svi1aNHqet5A5nl7f7Rr9ItW0CDVLywvCNtzZyiRH9V7qa/PX44R+TqWrkd5pP8A0I1xYqnycq/xf+2mtPVyfp+p8ieK4Nscp+teQa99x/rXsnjCTMMteN67/q2+teWtzY4+86GqFX7zoaoV309jFktv1Wt3SW2zVhQ9q2NPk2yVFUpHoHhy4KTjntXtPw/1IQsxOOQK8B0a6KSjmvVPA/iy60C9t72xvZrG8hcPFcW8pjkjYdCrAgg+4rg2epp00Pve18Oa7Z/sx6ZfvpdysZ1171h5JDJbmDYJSMZCkr16cg9DXOaD408ma3+fHy/1rxHT/wBo3x4du7x54jb/AHtXnP8A7PSHx5c6hfNeXN3LdXMzGSWaaQu7sTkszHkknua0xFdOXNHy/BJfoEI+7Zn6OfBn4rW/iCOPQ7yZReImbZ2P+sUDlfqP5fSuP8Ta8sfibVo8jKXUi/kxr5E0X4mXGnXVrc2100E8LK8ciHBVhyCK7iz+Ll7NqUmptfSR6hLI0zXETeW29skkbcY6npWsscqkYqW6JVPlvY+5Phm0knhG2kkRk3szLuGMrng1yHxHs9YbXpWtNOu7mJgrJJbws46DuBwcivnGH46a40Yz4i1HP/X5J/jUv/C7Nbcf8jHqI/7fZP8A4qt6mPpTio66ExpSjdn0F4P+H+rajq0d/rMTW1sj+ayzHMkzZzgjsM9c1x1v4+bT/E9zqMLA4uXkCk9VLHj8Qa8luvjXr2DjxLqWP+v2T/4quRk8c7WbEmfxrhq42MeX2Wlv+Aaxp3T5up92XF7ZfEjwbM+lzLI7ruVSQGjkHO1h2Pb8c14e1vdw6obJ7GZb3OPI8s7z9B3rxjQPihe6HcC4sNQms5u7RSFcj0PqPY13K/tMeKhb864M4/594c/+gVu8ZRrtTldPrb/hyFTlFWR9NaG1t8PfBouNYlW1Y5llUnJ3EcIPU4AHHvXg/i74jtr+pXV0x2+Y2Ejznao4Arx7xT8XNQ8QXBn1HUZryQZ2+Y+Queu0dAPpXMW/xKu9Ou1urK+msrlM7JoJCjrkYOGBBHB/Ws6+PVRqK0iio0uVeZ9M+OLXVNP+F/ha9msZo442uGmJjP7oO4KFh2BA715UvjbyL5fnxwO9cNdfHzxWnTxbrI/7iM3/AMVXn+seOJJrp53naWRzuZ3YlmJ5JJ71FTEpy5obDUXazP0R+C/xetfG0DaPdTAavapuXceZ4/UerDv+B9a+HfjXryXWo6sgYEieUf8AjxrgbX4wal4Z1q11TS757O/tXEkU0ZGVI+vBHYg8EEg1xHiX4gS6xJczTy75pnZ3bgZYnJOB710VMV7dR7q9/wACIw5E16HE+LJtySDNeS623yN9a9A8QagJlfmvOdZb5TXPHcpnMXnQ1Qq9eHiqNejT2MWSQ9q07NsNWZF0FXrd9p5qZjOi0+fYw5ro7PUPLAG6uMt5uRzWnDccda4KiNVsdzbatgr81dNpviDaq/P29a8shveR81a9nqG0D5q4qiNUeuW/iUrt+f8AWta38XbcfP8ArXkEerAY+arkerjj5xXHK5Z7VB4sDAAyfrVxfFCf89P1rxaPWh/eq5Hri7vvVzSuX0PXW8UDtJ+tPXxIp/j/AFryhdaU/wAVTprS4+/WMmyj02TxPtHEmPxqpJ4tYKf3p/OvOJNZB/jqlLrHH3v1qotgelyeKN68yZ/Gs+68SAD79edtrH+3UE+rAr979a21ZJ2d54ky33/1rNuvEnbd+tcXdat/t1nTaluPWuuKdjNnTalr5Yn58/jWBda024/NWRdahyfmrMuLzrzXZTRmzXutU81WBNc3qU29TTXujk81SuJ93U12RRmzOu6p1aumzVSu+GxkxY2+WrkMg9ay424q1E5qpRFc1YpBVyGYetZCP0NTxyGuWUbmlzZjnGetXYbrbjmsCOU1ahnIrnlTLTOgW8H96rMd6PWudExqdJjXLKii+Y6Rb3HerUeoDd96uZW4NTrcHNc8qKL5jp11Af3qlXUR2b9a5hbg09LluawdBD5jom1AEfeqCS+X+9WMbgmoZLg040UHMasl8PX9aryXvHX9ay3uDioJJzXRGiieYvT3g9arPde9UJpjUDTnrXTGkrEcxamuBnk1UmnFQSTGqsshNdUaZDZK03J5qtLJmmmQ1BJJXRGJDYyZ6gzSTOag8yuqMdDM/9k="))
                ' Inside each nested With, the leading-dot Add targets xnGroup, the innermost With
                ' object, not the outer xdReturn.
                With xnGroup
                    ' Every layer sets the same six attributes in the same order, and only Blur
                    ' and ShadowColor differ between layers. Child order in the output follows the
                    ' order of these blocks.
                    xnDef = New XElement(seaShadowitem)
                    ' Inset is written as the text "False" rather than a Boolean, so readers must
                    ' convert it. Every layer here is an outer shadow.
                    xnDef.Add(New XAttribute(seaInset, "False"))
                    xnDef.Add(New XAttribute(seaPositionX, "0"))
                    xnDef.Add(New XAttribute(seaPositionY, "0"))
                    xnDef.Add(New XAttribute(seaBlur, "10"))
                    xnDef.Add(New XAttribute(seaSpread, "0"))
                    ' ShadowColor is stored as signed integer text. The first three layers (blur
                    ' 10, 20, 30) use -1, and the remaining five use -8933.
                    xnDef.Add(New XAttribute(seaShadowColor, "-1"))
                    ' The element is attached directly to xnGroup; because it had no parent yet,
                    ' the added element is this same object rather than a copy.
                    .Add(xnDef)
                End With
                With xnGroup
                    xnDef = New XElement(seaShadowitem)
                    xnDef.Add(New XAttribute(seaInset, "False"))
                    xnDef.Add(New XAttribute(seaPositionX, "0"))
                    xnDef.Add(New XAttribute(seaPositionY, "0"))
                    xnDef.Add(New XAttribute(seaBlur, "20"))
                    xnDef.Add(New XAttribute(seaSpread, "0"))
                    xnDef.Add(New XAttribute(seaShadowColor, "-1"))
                    .Add(xnDef)
                End With
                With xnGroup
                    xnDef = New XElement(seaShadowitem)
                    xnDef.Add(New XAttribute(seaInset, "False"))
                    xnDef.Add(New XAttribute(seaPositionX, "0"))
                    xnDef.Add(New XAttribute(seaPositionY, "0"))
                    xnDef.Add(New XAttribute(seaBlur, "30"))
                    xnDef.Add(New XAttribute(seaSpread, "0"))
                    xnDef.Add(New XAttribute(seaShadowColor, "-1"))
                    .Add(xnDef)
                End With
                With xnGroup
                    xnDef = New XElement(seaShadowitem)
                    xnDef.Add(New XAttribute(seaInset, "False"))
                    xnDef.Add(New XAttribute(seaPositionX, "0"))
                    xnDef.Add(New XAttribute(seaPositionY, "0"))
                    ' Blur steps are uneven: 10, 20, 30, 40, then 70, 80, 100, 150. This fourth
                    ' layer is where the colour switches.
                    xnDef.Add(New XAttribute(seaBlur, "40"))
                    xnDef.Add(New XAttribute(seaSpread, "0"))
                    ' From this layer on, every ShadowColor is -8933, so the five widest blurs
                    ' share one colour.
                    xnDef.Add(New XAttribute(seaShadowColor, "-8933"))
                    .Add(xnDef)
                End With
                With xnGroup
                    xnDef = New XElement(seaShadowitem)
                    xnDef.Add(New XAttribute(seaInset, "False"))
                    xnDef.Add(New XAttribute(seaPositionX, "0"))
                    xnDef.Add(New XAttribute(seaPositionY, "0"))
                    ' Offsets and spread stay at 0 for every layer, so the layers differ only in
                    ' blur radius and, from the fourth layer on, in colour.
                    xnDef.Add(New XAttribute(seaBlur, "70"))
                    xnDef.Add(New XAttribute(seaSpread, "0"))
                    xnDef.Add(New XAttribute(seaShadowColor, "-8933"))
                    .Add(xnDef)
                End With
                With xnGroup
                    xnDef = New XElement(seaShadowitem)
                    xnDef.Add(New XAttribute(seaInset, "False"))
                    xnDef.Add(New XAttribute(seaPositionX, "0"))
                    xnDef.Add(New XAttribute(seaPositionY, "0"))
                    xnDef.Add(New XAttribute(seaBlur, "80"))
                    xnDef.Add(New XAttribute(seaSpread, "0"))
                    xnDef.Add(New XAttribute(seaShadowColor, "-8933"))
                    .Add(xnDef)
                End With
                With xnGroup
                    xnDef = New XElement(seaShadowitem)
                    xnDef.Add(New XAttribute(seaInset, "False"))
                    xnDef.Add(New XAttribute(seaPositionX, "0"))
                    xnDef.Add(New XAttribute(seaPositionY, "0"))
                    xnDef.Add(New XAttribute(seaBlur, "100"))
                    xnDef.Add(New XAttribute(seaSpread, "0"))
                    xnDef.Add(New XAttribute(seaShadowColor, "-8933"))
                    .Add(xnDef)
                End With
                With xnGroup
                    xnDef = New XElement(seaShadowitem)
                    xnDef.Add(New XAttribute(seaInset, "False"))
                    xnDef.Add(New XAttribute(seaPositionX, "0"))
                    xnDef.Add(New XAttribute(seaPositionY, "0"))
                    ' This is the last and widest layer. A layer added after this block would be
                    ' appended after it in the output.
                    xnDef.Add(New XAttribute(seaBlur, "150"))
                    xnDef.Add(New XAttribute(seaSpread, "0"))
                    xnDef.Add(New XAttribute(seaShadowColor, "-8933"))
                    .Add(xnDef)
                End With

                ' Adding the root is the last step, and a document takes only one root element. A
                ' second root Add on xdReturn would throw at run time.
                xdReturn.Add(xnGroup)
                ' A new document is returned on every read, and no reference to it is kept, so the
                ' caller alone owns it.
                Return xdReturn
            End With
        End Get
    End Property


#End Region

End Class
