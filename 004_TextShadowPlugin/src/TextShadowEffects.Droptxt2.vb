' Builds a new XDocument on each read of Droptxt2 that describes a text-shadow effect. The
' document has one Shadowitems root holding the effect's title, text and background colors and an
' embedded image. Under the root are 24 Shadowitem children, and each child records inset, X and Y
' offset, blur, spread and color as string attributes. The XName values are created once at the
' top of the getter and reused, so each element and attribute name is spelled in one place. The
' getter reads no fields and needs no earlier call. The layers form two runs of twelve: the second
' run repeats the first with PositionX moved 17 further, except for each run's first layer, which
' stays at 0,1.
Partial Public Class TextShadowEffects

    ''' <summary>
    ''' Drop shadow 
    ''' </summary>
    ''' <value>XDocument</value>
    ''' <returns>Droptxt2 type XDocument</returns>
    Public ReadOnly Property Droptxt2() As XDocument
        Get
            ' ret is given d only at the end and then returned. Nothing is cached, so every access
            ' to Droptxt2 builds and returns a separate tree that a caller can change without
            ' affecting later reads.
            Dim ret As XDocument = Nothing
            ' d gets the declaration first and the single root element last. XDocument allows only
            ' one root element, so adding a second element directly to d would throw instead of
            ' adding a sibling.
            Dim d As XDocument = Nothing
            ' elem becomes the Shadowitems root. The effect-level attributes are put on it before
            ' any Shadowitem child is appended.
            Dim elem As XElement = Nothing
            ' chileElem only serves as a cursor. Each layer block below starts with New XElement,
            ' so every Shadowitem is a distinct object before elem takes it.
            Dim chileElem As XElement = Nothing
            Dim xn As XName = Nothing
            ' Every name below comes from ns, which is the namespace with no name. The elements
            ' and attributes are therefore written without a prefix or xmlns declaration, and
            ' changing ns would change every name at once.
            Dim ns = XNamespace.Get("")
            ' Shadowitems and Shadowitem differ by one letter. xItems names the root and xItem
            ' names each child layer, so mixing them up would put layers at the wrong level.
            Dim xItems = ns.GetName("Shadowitems")
            Dim xTitle = ns.GetName("Title")
            ' ForeColor and BackColor are written as hex text starting with #, while ShadowColor
            ' below uses decimal integer text. A reader of this document has to handle the two
            ' color forms differently.
            Dim xForeColor = ns.GetName("ForeColor")
            Dim xBackColor = ns.GetName("BackColor")
            Dim xMimetype = ns.GetName("Mimetype")
            ' Image and Mimetype go together: Mimetype labels the format of the data held in
            ' Image. Replacing one without the other leaves them mismatched.
            Dim xImage = ns.GetName("Image")            'parent image
            Dim xItem = ns.GetName("Shadowitem")
            ' Inset through ShadowColor are the six attributes that each Shadowitem receives.
            ' Every block below adds them in this order: Inset, PositionX, PositionY, Blur,
            ' Spread, ShadowColor.
            Dim xInset = ns.GetName("Inset")
            Dim xPx = ns.GetName("PositionX")
            Dim xPy = ns.GetName("PositionY")
            Dim xBlur = ns.GetName("Blur")
            Dim xSpread = ns.GetName("Spread")
            Dim xColor = ns.GetName("ShadowColor")

            ' The declaration sets version 1.0 and utf-8 encoding and leaves standalone unset. It
            ' matters only when the document is written out, not for the element tree.
            d = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            ' Inside this With block, the leading-dot .Add at the end is the only call made on d.
            ' Every other call names elem or chileElem explicitly.
            With d
                elem = New XElement(xItems)                     ' Shadowitems
                ' Title holds the same text as the property name, Droptxt2, so the document stays
                ' identifiable after it leaves this property.
                elem.Add(New XAttribute(xTitle, "Droptxt2"))    'Effect name
                elem.Add(New XAttribute(xForeColor, "#FFFFFF")) 'Text color
                elem.Add(New XAttribute(xBackColor, "#B8860B")) 'Background color
                ' Mimetype is the format label for the Image data on the next line and has to
                ' change whenever that data is replaced.
                elem.Add(New XAttribute(xMimetype, "jpg"))      'Parent image
                ' The image data is one long literal on a single line. It must be replaced as a
                ' whole and kept in line with Mimetype, because any partial edit gives a different
                ' or unreadable picture.
                elem.Add(New XAttribute(xImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDTooor+RD9dCiiigAopN1JupgOopm6k3miwElFRbj60bj607AS0VFuPrRuPrRYCWiotx9aNx9aVgJaKj3H1o3H1osBJRUe4+tG4+tFgJKKj3H1o3H1osBJRUe4+tG80WAkopm6lyaLAOooopAFNJoamsapAGaY0lRySbarSXG3vWkYtktloyY703zqz5L5V71WfUV9RWypNkc5r+f70nnCsVtUX+9Tf7UX+9V+xZPtEbnnijzhWH/ai/3hR/ai/wB4UexYe0RuecKXzv8AOaw/7UT+8KUamv8Aeo9iw9ojb8/3/Wjz/f8AWsT+01/vUv8AaS/3qPYsftEbXn+/60faPesX+0h/eFN/tRfUUexYvaI3PtHvR9o96w/7SU9xR/aSjqRR7Fh7Q3PP9/1pfO96wxqif3qkTUFPel7Fj9ojbEgNO8z3rKS9B/iqYXQx1rN02VzGvRRRXKaDKjkbFSVNpl1Z2epQTX9n/aFmjZkthKY94x03Dkc+lb04qU1FuyfV7Lz0u/uRMnZNpXMK+uDGpIBNcnqWvyxM2EbH0r7T8C+A/h54x0GPU9P0NfLdikkc08rMjjqpy59R+dP8RfBfwusbiLSIEhkGOBkqfqa/WsBwdzUo1KtVO6uuW7VntvY+SxGcWk4xg1bufBVx40EbFSeaz7rxdcMMxxOw9ga+kv8AhUXgLwn41srHxF4Mk1qPVb+O3g1CG+mi+zmRlRVaNHVSu45J6813lvo/w0kvtZsdM8K24j0W5e1m8xnPmMhKsOWJwCDz7V7VHhOjF+/I4p5rUaukfC8vjy4jm2FXB9MGrcfiy9kXKwyEf7pr748EfBn4WfEDSV12PwdBHIZZImVppThkbBwN+MV0Vz8LvAejs8S+FbTYg7M3p9a7f9V8NfVnOs0qNaI/N6TxZfK2DDKPwNRy+MLyFdzxSKPVga/QuHwx8KNWstblttHsftWk27z3ULbhJGoUtuwTyODz04rzH4seAfCmq+C0uNJ06EvMv7nyEyzE9AAOpqv9WcLtcP7Sq2ufH1v8QHkbbzmt6z1vUL5cwW8sn+6DX1j8C/2L/D/hLS11rxtbJqmrTfvhpzn9xaDqFYA/O3rn5ecYOMn1XWLnwb4FsHuD4Z0m1s4xkrDZRK2PyFTLhbDXs5BHNatr2Pz6l1HWIj81pMB/umoP+Equo22vG4b0wa/RzTvDXg/4heHLXWtEt7O5sbxN8ckSDa3OCCOxBBBHYgg15h4q+BfhiDUE1KbQxfwwljLYrM0PmcEfeXB4PPUZxSlwvhXonYpZpV7Hxv8A8JFeyqTHDIfwNZ1z4svrfJaGQL67TX6KeBfhP8ONa8O2upaX4bSK3uAf3c0srMjKSrKdznkMCPwqv4r+BvhWa3lhGj26xSghWCcj2zTXC+FirXF/alVn53W/xCLNsyS3pVuTxddsm5IpCPYGvprwj8E/hzofxE07w5r/AIDk1C71KaT7PrS386oCFZwjxK6qAAuARkknmu4XRfh7qemajJpHhmC2gsZ5Lc7ssXKErnkn0/Wso8L4fm96RX9qVGtEfDM3xGe1k2zHYfQ1t6b45N0gZTmuL/aM063uPFE76RbC3RGyVTgDmvQ/2c4dK8RaTI11YJJJbjDFhnPFY1eGcO5KKlYuOZ1LXaJf+EzEON7bfrxV2PxojIDv/WuJ+OM9nNrgtNNgW1bOMLwK5vTbO6jsYVeRmYLgnNfNY7JKGGlbmPToY6dRXsfWdFFFfk59WMqCSp6hkrRbiZ7F8MPGb+B/h1p94EElvP4ga2nXv5bQA5HuCAfwr6CR4dSs1ZSJIZVyCK+VrT/kjenf9jN/7Qr0DQPi5a+C/F1loOsTLDp2pMsdvcOcCKY4AU+zHj2OPXj+iMhxMvZQoTeihTt84I/Psypr2jnHe7/M7bWvDEV1qliJ0DNBdRTI2P7rgg/pXi0fh+fw74q+IkrgiG91Ca6T/gTsf619OXVql0EJ+8jBlavOvGmkxTQao+0bpN2T+dfXdTxr6NFb9mlt3wzz/wBRC6/9GGuz1Gza+1V4gpKkruOOAMDNcZ+zTGYvhoUPO3Ubof8AkQ16BNqr2upGJ8GEkDp0zitJfEvl+RjD4X8/zPn3UvAdxo3i7xrr8UKhLy3utOWPoDDICCPoCFOP9muN/ZjvrvxB8WG0C7y9hodtJfIGGQXDoiA/QvuHutemeMviXZpc+JNMmZUntJpFAPcbiK85/ZG1CSH44eM7K4tZoJpLHJEqlSjRyqCjA8g/P0/2TSp2vd9n+Rc7uNvM+stekK2QUfxMB/Wvk79sLxNNovguZYmI38cV9XeIB/oqHtv/AKGvjv8AbW0+a78Iny1LY9KzezKR0n/BNfWr3UPgjqtrdzSTLbaxK8G85CRuiNtHtv3t9WNfSXiS1Uy5xxIvP1FfLP8AwTPs3T4b+JbphhWvYrf8URmP/owV9V+JJBviHdVJP4//AKqrovRfkJdTy7WviI/wo1bwBYmMNo2r3N9bXSjrGxkRo5B9CWBHox9K9nkji1C1xkPG4yrD9CK+Wv2jL5DefCxQQTJqV5j8HjBr0D4dfFq20rxVD4Q1ebyjdk/2fM54L9TET6nqv5egqIu7aNJKyi/63Z2knhuJvFGm3EsY8+1m3q2PVSMj868V0fRZ/Dul+LIJc7H1G4lTPozk/wBa+nJ7VZpYpOjxnIPt6V5b440qNtH1IqoBkDMfrzVdUR3Pz217TY9W8bX8Ei7gwI/8eFd/8EfBreF21pNuIpAGXiuEW9RviZe25OJFJGPX5hX0p4M09H012wAWTBqHFS1Hex8hfFDP/CeYPTc1aVnCDaxHH8NQ/GK2+y/EIqP7zVbsVzZxf7tfm2eaVkfS4H4D6Nooor8RPthlQS9DU9Safqd1ot/BfWUvk3UDb45NobafXBBFb0+VySm7LrbX8NPzRMr203PStO8G6tdfB3SEWzlBk137ZgqQVh8opvI7DI6+4rzf9qTwbe32hmSNCyovJH0rZvvjp46t42MetuW7Zgi/+JryXxp8RPGHiWG5hvdRkmWckv8AIBnJyeAOK/Z8uzfK1S5YSkmoxWqS+FW6NnxeKwuKlO8kt29PM+iP2Nf2il+JXh0eENduw3ivR4VUSSPl72AAAPzyXXgN65B7nHp3iPWLe5stXZJATBLLE49CpIP8q/NbwnpeseBfGFp4l0m6kg1S0k82GTtnuD6gjII7gkV6Ra/Hzx7peranqkF0kFze3Ml2VjiBSJ3YsQitngE8ZzX0uHz3COKjOeqPMqYGqrtI+3f2dYJofhurzQvCJr66lTepG5TIcMPY4rqtesriW4maKKRtwBVkUntX5yf8NYfG+DUmZvFbS2xPETafbDH4iLNdHZ/tefFXy/3uqhz6/ZYh/wCy16Es4wd785zRwVZK1j35f2a9c8W/GS28T6xd/Y9BgmFzPbbgZL1gdwQr2UsPmz24HXI6fSPCdr8Ndd1/xZu8y8vr+a8kycfI7s2z8jXyfdfthfFlJvl1ZRH6fZIv/iK5bXv2gvHevac9pPdyGNxg4XFaLNcI7WmL6pVV9D9NdM1vT/G3h2O/0m5ju7aZdyOh6MOqn0I6EHpXk/xi+H8njTQZ7JIGe4IIVAvzZr4C+Gvxc+Ifwv1ia80HV5oY7hw89pKoeCU+6HjOOMjBx3r3yw/bo+Iaw4utJ0Zz/ejgkB/9GVH9rYO+syvqla3wn0v+zX8Ix8C/haulXjgX13dS6hdgNkK7hVVB9ERAffNWPiJ4+tNBsLm6nlVXIO1M8+wr5C179sPxxrDNmKKLd0WNCAv0rgI/jV49TxJba5bajJBf25YwvsVwu5Sp+VgQeGPUVU82wd7uYo4StayR9L+KfAvib4gad8HtYfTriCCzvNSubzzVKtEskymEsDyNyqSPw9a4f9pzwvqFnGmo25kha2YSJNGxVkYchgRyCCOtcnF+118VreM+brPnN6tawj+SV5344+M3jbxtZzWl9dM8UhO75cZzUrNMHdyjPcp4etZJx2Puj9kz9pKx+OnhSawup1XxZoyrFfwtgGdcYWdR3B6H0bPYrnpfFmrQXPh2+nRwVXep56EZBr8xfhHf+JfhL44t/FGgTmHUIyQVkBMcqH7yOoI3KfTPoRggGvT/APhdXjWTTtRt5pwyXkjysqJgKWJJC+3NY/2zhL2civqdW2iPHfHXiQ6P8Wp7yF+VlJIz1GRX2d8JfEVt4h8JpeQuPufMvocV8M6h4Lv9U8QSX1wzOztmva/hvf6r4U0+SC3kZY5Fwy9q8+pneHw9S/NeLN44KpUja1mc18ZplufiIxQ5+Zqt2MeLOL/dqDWfCV1qniE6hK7MST8uPWuotdBdbeMY6Cvi82x9HEVFODPawmHnTjaSPZqKKK/JT60aajZalPNNqkBSnhDe9ZlxpccmTtrdZM1E0XtXRGo47GbinuczJosf9wVVm0GN8jZXWND7VE1sD2rpjiJLqZOmmcVJ4WhY5MYpV8MxKOEH5V2RtR6Un2UelbfW59yPYo4qTwrDJ1jFR/8ACIwf88xXcfZR6UfZRVfXKncXsV2OKXwnCP8AlmPyqX/hGYv7grsPso9KX7KPSl9cn3H7FHF/8IpCT/qx+VPXwzEv/LMV2P2UelH2UelH1yfcPYo49vDMTf8ALMVCfCcP/PMflXbfZR6UfZVoWMmuoexXY46PwzEn/LMVJ/wjkRH3P0rrfsoo+yj0pfW59w9ijj18Lw7s+WPyrSttGSJcBcCt8Wo9KetuB2qJYqUt2UqSRjrpCE521aXTkVQMVpLCPSn+WPSud1m+pooIuUUUVwmwUmKWimA3FNKg1JRTuBDtpNoqbAo2j0ouBDsFJ5YqbaPSjaPSncCHyxR5YqbaPSjaPSi4EPlijyxU20elG0elFwIfLFHlipto9KNo9KLgQ+WKPLFTbR6UbR6UXAh8sUeWKm2j0o2j0ouBFsFG2pdo9KXaKVwI9lLtHpT8ClouB//Z"))       'Parent image datas
                ' This is the first of 24 layers and the only one in the first run with a non-zero
                ' PositionY: X 0, Y 1, with no blur and no spread.
                chileElem = New XElement(xItem)                 ' Shadowitem
                ' Inset is the text False in every layer rather than a typed Boolean, so whoever
                ' reads the document has to parse the string.
                chileElem.Add(New XAttribute(xInset, "False"))              'inset
                chileElem.Add(New XAttribute(xPx, "0"))                     'positionX 
                chileElem.Add(New XAttribute(xPy, "1"))                     'positionY
                chileElem.Add(New XAttribute(xBlur, "0"))                   'blur
                chileElem.Add(New XAttribute(xSpread, "0"))                 'spread
                ' Shadow colors are decimal integer strings, some of them negative. Every value
                ' here lies within signed 32-bit range (from -5592406 up to 1275068416), so
                ' parsing them as Int32 will not overflow.
                chileElem.Add(New XAttribute(xColor, "-3355444"))      'shadowColor
                ' Each elem.Add appends at the end, so the document order of the layers is exactly
                ' the order of the blocks here. Reordering the blocks reorders the output.
                elem.Add(chileElem)
                ' Layers two to five step PositionX through 5, 6, 7, 8 and Blur through 2, 3, 4,
                ' 5, with zero spread and zero vertical offset. Each of them has its own negative
                ' color value.
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))  'inset
                chileElem.Add(New XAttribute(xPx, "5"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "2"))       'blur
                chileElem.Add(New XAttribute(xSpread, "0"))    'spread
                chileElem.Add(New XAttribute(xColor, "-3552823"))  'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)    ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))    'inset
                chileElem.Add(New XAttribute(xPx, "6"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "3"))    'blur
                chileElem.Add(New XAttribute(xSpread, "0"))  'spread
                chileElem.Add(New XAttribute(xColor, "-4473925"))   'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)    ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))   'inset
                chileElem.Add(New XAttribute(xPx, "7"))    'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "4"))     'blur
                chileElem.Add(New XAttribute(xSpread, "0"))     'spread
                chileElem.Add(New XAttribute(xColor, "-4605511"))    'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)   ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))     'inset
                chileElem.Add(New XAttribute(xPx, "8"))       'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))        'positionY
                chileElem.Add(New XAttribute(xBlur, "5"))     'blur
                chileElem.Add(New XAttribute(xSpread, "0"))    'spread
                chileElem.Add(New XAttribute(xColor, "-5592406"))    'shadowColor
                elem.Add(chileElem)
                ' From this layer onward Spread is non-zero and the colors are positive. Layers
                ' six and seven share 436207616 but differ in blur (6 vs 0) and spread (1 vs 5).
                chileElem = New XElement(xItem)   ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))  'inset
                chileElem.Add(New XAttribute(xPx, "9"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "6"))        'blur
                chileElem.Add(New XAttribute(xSpread, "1"))    'spread
                chileElem.Add(New XAttribute(xColor, "436207616"))    'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)   ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))   'inset
                chileElem.Add(New XAttribute(xPx, "10"))    'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "0"))     'blur
                chileElem.Add(New XAttribute(xSpread, "5"))     'spread
                chileElem.Add(New XAttribute(xColor, "436207616"))      'shadowColor
                elem.Add(chileElem)
                ' Layers eight to eleven keep stepping PositionX by one (11 to 14) while
                ' Blur/Spread grow as 1/3, 3/5, 5/10, 10/10. The value 855638016 appears twice, at
                ' X 12 and at X 14.
                chileElem = New XElement(xItem)    ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))    'inset
                chileElem.Add(New XAttribute(xPx, "11"))    'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))    'positionY
                chileElem.Add(New XAttribute(xBlur, "1"))      'blur
                chileElem.Add(New XAttribute(xSpread, "3"))    'spread
                chileElem.Add(New XAttribute(xColor, "1275068416"))     'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)   ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))    'inset
                chileElem.Add(New XAttribute(xPx, "12"))      'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))    'positionY
                chileElem.Add(New XAttribute(xBlur, "3"))     'blur
                chileElem.Add(New XAttribute(xSpread, "5"))    'spread
                chileElem.Add(New XAttribute(xColor, "855638016"))     'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))      'inset
                chileElem.Add(New XAttribute(xPx, "13"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))    'positionY
                chileElem.Add(New XAttribute(xBlur, "5"))   'blur
                chileElem.Add(New XAttribute(xSpread, "10"))     'spread
                chileElem.Add(New XAttribute(xColor, "1073741824"))        'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))      'inset
                chileElem.Add(New XAttribute(xPx, "14"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))   'positionY
                chileElem.Add(New XAttribute(xBlur, "10"))   'blur
                chileElem.Add(New XAttribute(xSpread, "10"))     'spread
                chileElem.Add(New XAttribute(xColor, "855638016"))      'shadowColor
                elem.Add(chileElem)
                ' Layer twelve, at X 15 with both Blur and Spread set to 20, has the largest
                ' values of the first run and closes it.
                chileElem = New XElement(xItem)       ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))      'inset
                chileElem.Add(New XAttribute(xPx, "15"))      'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))      'positionY
                chileElem.Add(New XAttribute(xBlur, "20"))     'blur
                chileElem.Add(New XAttribute(xSpread, "20"))     'spread
                chileElem.Add(New XAttribute(xColor, "637534208"))      'shadowColor
                elem.Add(chileElem)
                ' The second run begins here and repeats layer one exactly (X 0, Y 1, no blur or
                ' spread, -3355444), so that thin offset appears twice in the list.
                chileElem = New XElement(xItem)   ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))  'inset
                chileElem.Add(New XAttribute(xPx, "0"))    'positionX 
                chileElem.Add(New XAttribute(xPy, "1"))      'positionY
                chileElem.Add(New XAttribute(xBlur, "0"))     'blur
                chileElem.Add(New XAttribute(xSpread, "0"))     'spread
                chileElem.Add(New XAttribute(xColor, "-3355444"))    'shadowColor
                elem.Add(chileElem)
                ' Layers fourteen to twenty-four copy layers two to twelve attribute for
                ' attribute, except PositionX, which is 17 larger: 5 becomes 22, 9 becomes 26 and
                ' 15 becomes 32. Editing one run without the other breaks this correspondence.
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))   'inset
                chileElem.Add(New XAttribute(xPx, "22"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))    'positionY
                chileElem.Add(New XAttribute(xBlur, "2"))     'blur
                chileElem.Add(New XAttribute(xSpread, "0"))     'spread
                chileElem.Add(New XAttribute(xColor, "-3552823"))    'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))     'inset
                chileElem.Add(New XAttribute(xPx, "23"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "3"))      'blur
                chileElem.Add(New XAttribute(xSpread, "0"))      'spread
                chileElem.Add(New XAttribute(xColor, "-4473925"))         'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)         ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))        'inset
                chileElem.Add(New XAttribute(xPx, "24"))      'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))      'positionY
                chileElem.Add(New XAttribute(xBlur, "4"))      'blur
                chileElem.Add(New XAttribute(xSpread, "0"))        'spread
                chileElem.Add(New XAttribute(xColor, "-4605511"))     'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)   ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))     'inset
                chileElem.Add(New XAttribute(xPx, "25"))        'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))       'positionY
                chileElem.Add(New XAttribute(xBlur, "5"))          'blur
                chileElem.Add(New XAttribute(xSpread, "0"))         'spread
                chileElem.Add(New XAttribute(xColor, "-5592406"))            'shadowColor
                elem.Add(chileElem)
                ' This matches layer six (Blur 6, Spread 1, color 436207616); only X differs,
                ' since 9 + 17 = 26.
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))         'inset
                chileElem.Add(New XAttribute(xPx, "26"))         'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))        'positionY
                chileElem.Add(New XAttribute(xBlur, "6"))               'blur
                chileElem.Add(New XAttribute(xSpread, "1"))           'spread
                chileElem.Add(New XAttribute(xColor, "436207616"))          'shadowColor
                elem.Add(chileElem)
                ' This matches layer seven: zero blur, Spread 5 and color 436207616, at X 10 + 17
                ' = 27.
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))    'inset
                chileElem.Add(New XAttribute(xPx, "27"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "0"))     'blur
                chileElem.Add(New XAttribute(xSpread, "5"))       'spread
                chileElem.Add(New XAttribute(xColor, "436207616"))       'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))       'inset
                chileElem.Add(New XAttribute(xPx, "28"))      'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))      'positionY
                chileElem.Add(New XAttribute(xBlur, "1"))       'blur
                chileElem.Add(New XAttribute(xSpread, "3"))     'spread
                chileElem.Add(New XAttribute(xColor, "1275068416"))     'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)   ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))      'inset
                chileElem.Add(New XAttribute(xPx, "29"))      'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "3"))        'blur
                chileElem.Add(New XAttribute(xSpread, "5"))      'spread
                chileElem.Add(New XAttribute(xColor, "855638016"))      'shadowColor
                elem.Add(chileElem)
                ' This is the counterpart of layer ten: X 13 + 17 = 30, Blur 5, Spread 10, color
                ' 1073741824.
                chileElem = New XElement(xItem)       ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))     'inset
                chileElem.Add(New XAttribute(xPx, "30"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))     'positionY
                chileElem.Add(New XAttribute(xBlur, "5"))     'blur
                chileElem.Add(New XAttribute(xSpread, "10"))     'spread
                chileElem.Add(New XAttribute(xColor, "1073741824"))       'shadowColor
                elem.Add(chileElem)
                chileElem = New XElement(xItem)    ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))     'inset
                chileElem.Add(New XAttribute(xPx, "31"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))      'positionY
                chileElem.Add(New XAttribute(xBlur, "10"))     'blur
                chileElem.Add(New XAttribute(xSpread, "10"))     'spread
                chileElem.Add(New XAttribute(xColor, "855638016"))        'shadowColor
                elem.Add(chileElem)
                ' This is the last layer and the counterpart of layer twelve: X 15 + 17 = 32, with
                ' Blur and Spread both 20, making it the largest offset in the document.
                chileElem = New XElement(xItem)     ' Shadowitem
                chileElem.Add(New XAttribute(xInset, "False"))    'inset
                chileElem.Add(New XAttribute(xPx, "32"))     'positionX 
                chileElem.Add(New XAttribute(xPy, "0"))      'positionY
                chileElem.Add(New XAttribute(xBlur, "20"))     'blur
                chileElem.Add(New XAttribute(xSpread, "20"))     'spread
                chileElem.Add(New XAttribute(xColor, "637534208"))     'shadowColor
                elem.Add(chileElem)

                ' The root is attached only after all 24 children are in place. It must remain the
                ' only element added directly to d, because the document accepts a single root.
                .Add(elem)
                ' ret only refers to d and no copy is made, so the caller receives the same
                ' document object that was built above.
                ret = d
            End With
            ' The getter has no branch or early exit, so it returns the document built above. Any
            ' exception thrown while the XML is built passes to the caller instead.
            Return ret
        End Get
    End Property
End Class
