Imports System.Drawing.Drawing2D
Imports System.Xml.Linq

Partial Public Class TextShadowEffects

#Region "ShadowItems"
    ''' <summary>
    ''' Builds the "3DGlow3" preset as a new XDocument on every read, so callers can change the
    ''' result without affecting later reads.
    ''' </summary>
    Public ReadOnly Property TreeDGlow3() As XDocument
        Get
            ' Each XName is built once here and reused for all twelve layers. Names are
            ' case-sensitive, so any code that reads this document must use the same spellings,
            ' such as "Shadowitems" and "Shadowitem" with a lower-case i.
            Dim ns = XNamespace.Get("")
            Dim nsShadowitems = ns.GetName("Shadowitems")
            Dim nsTitle = ns.GetName("Title")
            Dim nsForeColor = ns.GetName("ForeColor")
            Dim nsBackColor = ns.GetName("BackColor")
            ' The local names written are "Mimetype" and "Image", not the variable names. Lookups
            ' against the output must use the strings in the GetName calls.
            Dim nsExMimetype = ns.GetName("Mimetype")
            Dim nsExImagedata = ns.GetName("Image")
            Dim nsShadowitem = ns.GetName("Shadowitem")
            ' The six per-layer names below are the complete set of attributes each Shadowitem
            ' gets. Every layer carries all six, so no layer leaves a value out.
            Dim nsInset = ns.GetName("Inset")
            Dim nsPositionX = ns.GetName("PositionX")
            Dim nsPositionY = ns.GetName("PositionY")
            Dim nsBlur = ns.GetName("Blur")
            Dim nsSpread = ns.GetName("Spread")
            Dim nsShadowColor = ns.GetName("ShadowColor")

            ' The declaration is written by Save and XmlWriter output but not by ToString.
            Dim shadowitems = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' One variable holds the root and another is reused for each layer. A layer survives
            ' the next reassignment only because it has already been added to the root, so each
            ' Add must come before the following New.
            Dim XEShadowitems As XElement
            Dim XEShadowitem As XElement

            ' Root element. Title, colours and preview are attributes on it, and the twelve shadow
            ' layers are its child elements in the order added below.
            XEShadowitems = New XElement(nsShadowitems)
            ' Title is the only value that names the preset inside the document. It is stored as
            ' an attribute, so the root has no text content.
            XEShadowitems.Add(New XAttribute(nsTitle, "3DGlow3"))
            ' Text and background colours are "#RRGGBB" hex strings, unlike ShadowColor, which is
            ' a signed integer.
            XEShadowitems.Add(New XAttribute(nsForeColor, "#FFFFFF"))
            ' White text on a black background. Swapping these would change only the document's
            ' colour hints, because each layer carries its own ShadowColor.
            XEShadowitems.Add(New XAttribute(nsBackColor, "#000000"))
            ' Names the format of the Image attribute, so it must stay in step with whatever data
            ' is placed there.
            XEShadowitems.Add(New XAttribute(nsExMimetype, "jpg"))
            ' The preview is stored as base64 text inside an attribute. Replacing it means
            ' replacing this whole string and keeping Mimetype consistent.
            XEShadowitems.Add(New XAttribute(nsExImagedata, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACijbT1SgqwyipRF7UvlH0qeZFcjIaKn8o+lHkn0o5kPkZBRVjyTR5J9KOZB7Nleip/JPpTfJ9qOZC5GRUVL5PtS+SfSjmQcjIaKm8o+lHlH0o5kPkZDRU3lH0o8o+lHMg5GQ0VN5J9KQx+1HMhcjIqKcVptURYKKKKBBQtFPjXJFBSQ+OMsavQWLSdqn0uxM7gYr0Hw/4NkvNuI8/hXlYnFwoK8me5g8DLEOyRwaaS7fwmpRoz/wB2varf4YztGD5JP4VN/wAK1lQ8xH8q8GWd0e59dS4fnNbHiS6G/wDdp40J/wC7+le72/wvlk6Q/pV1fhRN/wA8T+Vc8s+or7R2x4bn2Pn3+wZP7ppDoLj+E/lX0Ovwmmb/AJYn8qR/hLMP+WJ/Ks/9YKP8xf8Aq1LsfOr6K4/hqBtJf+7Xv198LZ4wf3J/KsSb4fSq5Bi/SuynnVKa0Zy1OHZx6Hjq6O5/hNSf2K/92vabP4byTYxF+laP/Cq59ufJP5VMs8oxdrkx4dn2PBf7Fb0pf7Ff+7Xt83wzmjPMR/Kn2/w0kk4ERP4Uf23Ste5a4cm+h4b/AGI/900n9iv/AHa99b4VzheIT+VVH+GkyNgxH8qlZ5Rf2i/9W59jwxtGf+6arzaaydRXvb/DOUqSIj+VczrvgSa0ViYiPwroo5xSqOyZxYjIZ043seNzW5XtVV1xXV6xpZt2YFcVzlxHtNfSUaqmro+MxWHdF2ZTopWFJXWeUwqWH7wqKpIj8wpPYqO52fhWFZJkBHevr74CfDQ+LJokji3/AEFfH3habZcJ9a+//wBizx9Z+GvEFoL23S4ichSj5x6diK/N+JIzlHljLlv17H6LkzcaUpwV2ke/aT+zGGs1L2/OPSsDxR+z+umNnyMfhX35ocWnarpcF1BbqsciggZPFc3488Fw31s0kcYxj06Gvz7MuFczwGFeOp1lUjvpfbub4PiqosQqdWNkfFvhT4AtfoG+z5X6V1zfs6pGBm3/AEr6N+HZtbaT+z5rNC+7AkyQf54rQ8YeJtN8P30cLWqH5sHJPP615lPJZYjBRx8sZFRbtbXR9tjvr8RYyWKdClD09D5rg/Z0Vh/x7/pT5P2cU/59/wBK+vtHgstR06G5S3VRIM4BNVtUutP02cRyWoYn/aNexV4LxFCisRVxsVB21167dDyFxXjJTcIx1PjbUv2aUaFm+z9B6V4x4s+C6affmMQ85x0r9NVi07ULGZo4gCqE4JPHFeAX/gpPEvjBokjDKH5wPevGzLKsbkvsnCsqqqbctz6DKOI54iU3iVZRR81+Cv2f5tU2n7McfSvSYv2aVWH5rfnHpX194d8E6b4a09d0SlkXLEjgVy+o/F7QNO1xdPeC3+9tztGfzr25cL4inThUzHFqlKW0bX+882fEuLxtWSwVK6R8keIf2dVt42It/wBK53Q/gU11feWIM8+lfoPe+HdO8Raes0MagSLuUgcGvN4dJt/CfiANNbLJGxxtbI/lXj5lkeYZVWp069VeyntPW3zOvBcUTrU5R5ffXQ8Dg/ZsEluCbfnHpXFeKvgKumyYEGPwr9CbOxsbq1jljgARhkDJriPiB4JhuYzNHGMdRx+ldmZ8LZnlWF+uwrKpHra+3f0OTA8W1J11CqrI+NfD37O76lAGNvkH2rk/ix+ziuj6TNcNDtAUnpX3n8OWs3QWElmgkTjzMnJ+vOK8h/a88Q21n4TurS0tQs4U8qSSfzP8qWHyyvDC08xhik1J2tre/VbdDpedYjFY14Xk0/Q/G34naKmm6hNGo+6SK8mvl2sa9Y+J2oG81S4Zuu415RffeNft2V83sY8x8tnMVGo0jOfvTKdJ1NNr6FbHxkgqSP7wqOpYfvCh7DjudT4a/wCPhK+tP2fXK61Yf76/zFfKPhaPdcJ9a+tfgHan+2LDA/jX+dfnHE0l7Jo/SuH9Ls/YjwBfiz8C6VM5wu0A/lXYgxX1uCMPFIK8vsXaH4S2bLwyrn9Kx/hD8XIbvUpdCv5QkgbEbMe9dWBzinRrUcur/DKnCz82tn6nydbAVK0KuJpa8snf0ud/D4fGn66kyrwWBz+NeXfGjI1yL/rp/WvfJYhLtPdTkGvBvjUP+J1F/wBdP618nxXlVLKssdOh8Mql0u11sejkNeVXHRc+iseweCP+RXsP9yi+0sX2rq7LuVSM5HHSjwT/AMivYf7lW5tWW31FbdzwxAH41+gOjhsRluFhinaPufN20R85UlOOIqOG93+Z5p448Zv4NvrgRICkism3HAzkU/4LxjVJLnU5FyxORn3rJ+JOiv4g15oEUt8xHH1rs/hfpf8AYNvNYuu2RRkqeK/McpqVMTxFGhVV6VOU+Xsnq0fV4mVGllXufxJJX9DovGVybXQLll67T/KvgHxzrNyvjTcHbPm5zn3r778awmbQZ1Hof5V8N+NPDEr+K2YIeZPT3pcdVpRzKEXty6Hv8ETpwVVy6n2V8G9QfUPAti8hLMFxz9KT4jaekiwz4+bIzSfBuxax8F2qMMHA/lUnxMv0tbOBCfmY9Pxr6/MIxxHC0HW35YtevQ+JWmay9ltzM1tL1BLHR7BpGwrKQfzramijvrcqcNG4yD/WvOvF1y9v4Fs5UOGCMR+dZfwa+LEHiBn0e7lC3UZIQsevtXdgc4pfWI5ViFo4Qt53irp+pjPL6k6EsXT+y3f79zs9L0EaXrnmBcAmvkn9tq5ks9LuJI22NjrX29JCJGRujKa+Gf27pPL0O5PT/wDXXgZ1ldPK8PQw9H4XUbXldLQ9XIsRKpjeefY/Jrx5M0uoTszFmZiST3rzi8b5jXc+NLjfezc964O6bLGv0DL42pojOKnNUZSfrTaVutJXtnyT3CpIj8wqOlVttJhF2Ov8M3QhmQn1r7b/AGSNJ/4SnxBaRxnJVgcV8C2V4YWBBxXuHwL/AGitW+DuuQ6lps7RTxnIZTg18lm+WfXo8t7H1GBx7oQajufvaNDkh8AQ2ew5VOePavhP4v8AjI/DXxsbmKbypUk3EA4rB8K/8FObnVtLDX+qRWtwBhlYlCD9S3NfMH7THxwHxG1t9dtdYtrtpDiaFJRvz/e+8c+//wCuvn8dkMcVWpVqV04RUdey2OzLMVLCOXtGmpH7Bfs5/HLTvi74Vh23CHUYUAdM8sMdax/ioF1DxUlqpy4fkfjX45/BD9qrXvg/rkV9p12yFGztJyD7EV9H6t+35eaxAfFthdC21iFgZoUbaVJOCRjsc9vpXXm2Aq5pg6eErXvF7+X+ZnQjDD4qVag9GtPU/WDwrbta6DaRMMFUrK8T6TdXV6stur5GMMoNfnl4U/4KaT6hYo97qUMMuMNHIShB+pbmtxv+CkEJ/wCYzbD/ALbj/GvSxeHo4zBQwU1JKNrNWv7p5lPC1qdR1VJXd/xPvPQ/DMkdyLq85kzn5uSTXkfjf412Pw/+IERuJlW3aTbICexOP618w3H/AAUgRoWUa3bKSOGEw/xr5Y/aE/aRj8YQ/a7TVIri4klGRFKGK988HpxXnSyxUqdKGCTi4y5m3q2/M78NTXtJSxbTTVtD9s7TUrHxdoK3VhOlzbXCbkdDn8DXlWpfC8XevB2iyd2cYr8sfgD/AMFAvEnwpljtbm5ku9MJAaMtkr7j/CvsPR/+CklnrdistrcWsjkfdO0MPqMcU84yfC546dTFqUZx/l6owoqvgZSWGmmmfcNnHbeGdEQTOsMUS5ZjxXhniLxsnjzxitpZSb4omx8pzXyf8UP21r3xFaSCXUo7eDByA+AK+fNH/bg1DwN4lF1oly5dCd04JGfUD2qszwc8woQwcE4Uo29dDpwVKOG5q05XqPY/YLxNosk3g2GAocpGc8dM18DePviQ3ws8e+fDP5bxzZIzjvVfQf8AgplLq2kK91q0VrcEYZWYxlW/FufrXyD+0T8Xh418RTa3a6vbXYuHzJHC43AnufmOc+tefjMhjicXDE0rqyS18lZHVluJlg4zhVaaf6n7XfAn4yab8XvCMF7azo15GgE0Ybn618d/8FCvEcNnpVzFvG7cBj8a+E/gP+2F4j+COrJeadcllU8xOcqw9CK6T9pr9pCH42eEf7YgnUTySr51vn5o25yMenvXvYvB1cfCjCrvB3v3PNounhK86lN+69j5g8TXwuLqQg965aZsk1PdXRmYkmqTNX01Gn7OKR5WKr+1k2NakoorrPNCiiigQ5WK1KtwV71BRSauWpNFv7W3rR9qb1qpk0ZNTyI09qy4Lxh3p4vnH8Rqhk0u6l7NDVaXc0Bfv6/rR/aD+v61n7qN1L2aK9vLuXvtzetMN03rVTdSZNPkQvbS7l1b1vWnjUJF6MR9DWfk0u6j2aD20u5oHUJD1dj+NM+2t61S3UmTR7NC9tLuXTeN6037Ux71UyaMmjkQe1l3LX2hvWmNOxGMnFQZNFPlRHtGPZqZRRVkNhRRRQSFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAf/9k="))
            ' First of six glow layers. Blur grows 2, 4, 4, 6, 11, 18 and spread grows 0, 2, 2, 4,
            ' 6, 8, while PositionY steps 0, 0, -2, -4, -6, -8.
            XEShadowitem = New XElement(nsShadowitem)
            ' Every value is written as a string. "False" is the Boolean.ToString form, and all
            ' twelve layers use it.
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            ' Offsets, blur and spread are written as whole-number strings. The first glow layer
            ' sits exactly under the text, with zero offset on both axes.
            XEShadowitem.Add(New XAttribute(nsPositionX, "0"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "0"))
            XEShadowitem.Add(New XAttribute(nsBlur, "2"))
            ' A spread of 0 keeps this innermost layer the same size as the text outline. The
            ' later glow layers widen it.
            XEShadowitem.Add(New XAttribute(nsSpread, "0"))
            ' Read as a signed 32-bit ARGB value, -1118482 is 0xFFEEEEEE, opaque light grey.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-1118482"))
            ' The root receives the layer once all six attributes are set. Children keep the order
            ' in which they are added, so this becomes the first Shadowitem.
            XEShadowitems.Add(XEShadowitem)
            ' A fresh element is needed for every layer. Adding a second Inset or PositionX
            ' attribute to the previous element would throw InvalidOperationException, because an
            ' element cannot hold two attributes with the same name.
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            XEShadowitem.Add(New XAttribute(nsPositionX, "0"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "0"))
            XEShadowitem.Add(New XAttribute(nsBlur, "4"))
            ' The offset is the same as the first layer, with a larger blur and spread, so this
            ' layer forms a wider ring centred on the same point.
            XEShadowitem.Add(New XAttribute(nsSpread, "2"))
            ' As ARGB, -1 is 0xFFFFFFFF, opaque white.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-1"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            XEShadowitem.Add(New XAttribute(nsPositionX, "0"))
            ' From here the glow layers take negative Y offsets, so they move the opposite way on
            ' Y from the depth layers, whose offsets are all positive.
            XEShadowitem.Add(New XAttribute(nsPositionY, "-2"))
            XEShadowitem.Add(New XAttribute(nsBlur, "4"))
            XEShadowitem.Add(New XAttribute(nsSpread, "2"))
            ' As ARGB, -205 is 0xFFFFFF33. The next glow layers run 0xFFFFDD33, 0xFFFF8800 and
            ' 0xFFFF2200, so the hue moves from yellow towards red as the layers grow.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-205"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            ' This is the first glow layer with a non-zero X offset. Together with Y of -4, it is
            ' placed diagonally, unlike the layers before it.
            XEShadowitem.Add(New XAttribute(nsPositionX, "2"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "-4"))
            XEShadowitem.Add(New XAttribute(nsBlur, "6"))
            XEShadowitem.Add(New XAttribute(nsSpread, "4"))
            ' Taken as ARGB, the step from -205 to -8909 is 8704, which is 0x2200. It lowers only
            ' the green channel from 0xFF to 0xDD, and red and blue stay the same.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-8909"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            ' The X offset alternates 0, 0, 0, 2, -2, 2 across the glow layers.
            XEShadowitem.Add(New XAttribute(nsPositionX, "-2"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "-6"))
            ' Blur jumps from 6 to 11 here, which is the largest step up to this point. The outer
            ' layers spread much further than the inner ones.
            XEShadowitem.Add(New XAttribute(nsBlur, "11"))
            XEShadowitem.Add(New XAttribute(nsSpread, "6"))
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-30720"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            XEShadowitem.Add(New XAttribute(nsPositionX, "2"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "-8"))
            ' Blur 18 and spread 8 are the largest values in the preset, so this is the widest
            ' glow layer.
            XEShadowitem.Add(New XAttribute(nsBlur, "18"))
            XEShadowitem.Add(New XAttribute(nsSpread, "8"))
            ' From -30720 to -56832 is a change of 26112, which is 0x6600. It takes green from
            ' 0x88 down to 0x22 and leaves red at 0xFF, giving the reddest layer.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-56832"))
            XEShadowitems.Add(XEShadowitem)
            ' First of six depth layers. Each has blur 1 and spread 0 and moves one pixel further
            ' on both axes (0, 1, 2, 3, 4, 5).
            XEShadowitem = New XElement(nsShadowitem)
            ' The depth layers begin at child index 6, straight after the six glow layers. Code
            ' that picks layers by position depends on this order.
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            XEShadowitem.Add(New XAttribute(nsPositionX, "0"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "0"))
            ' Blur 1 and spread 0 keep each copy close to the text's own outline, unlike the
            ' widening glow layers.
            XEShadowitem.Add(New XAttribute(nsBlur, "1"))
            XEShadowitem.Add(New XAttribute(nsSpread, "0"))
            ' As ARGB, -6710887 is 0xFF999999. The following layers darken by 0x11 per channel per
            ' step: 0xFF888888, 0xFF777777, 0xFF666666, 0xFF555555 and 0xFF444444.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-6710887"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            ' Both axes always move by the same amount, so each depth copy is shifted one step
            ' further along the diagonal in the positive direction on X and Y.
            XEShadowitem.Add(New XAttribute(nsPositionX, "1"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "1"))
            XEShadowitem.Add(New XAttribute(nsBlur, "1"))
            XEShadowitem.Add(New XAttribute(nsSpread, "0"))
            ' The gap between consecutive depth colours is exactly 1118481, which is 0x111111. For
            ' example, -6710887 minus 1118481 gives -7829368, and that subtracts 0x11 from each of
            ' red, green and blue.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-7829368"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            XEShadowitem.Add(New XAttribute(nsPositionX, "2"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "2"))
            XEShadowitem.Add(New XAttribute(nsBlur, "1"))
            XEShadowitem.Add(New XAttribute(nsSpread, "0"))
            ' This is the third depth step: -7829368 minus 1118481 is -8947849. Alpha stays at
            ' 0xFF because the subtraction never borrows from the top byte.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-8947849"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            XEShadowitem.Add(New XAttribute(nsPositionX, "3"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "3"))
            XEShadowitem.Add(New XAttribute(nsBlur, "1"))
            XEShadowitem.Add(New XAttribute(nsSpread, "0"))
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-10066330"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            XEShadowitem.Add(New XAttribute(nsPositionX, "4"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "4"))
            XEShadowitem.Add(New XAttribute(nsBlur, "1"))
            XEShadowitem.Add(New XAttribute(nsSpread, "0"))
            ' This is the fifth depth step: -10066330 minus 1118481 is -11184811. The same
            ' constant links the first glow colour too, since -1118482 is -1 minus 1118481, which
            ' is white lowered by one step.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-11184811"))
            XEShadowitems.Add(XEShadowitem)
            XEShadowitem = New XElement(nsShadowitem)
            XEShadowitem.Add(New XAttribute(nsInset, "False"))
            XEShadowitem.Add(New XAttribute(nsPositionX, "5"))
            XEShadowitem.Add(New XAttribute(nsPositionY, "5"))
            XEShadowitem.Add(New XAttribute(nsBlur, "1"))
            XEShadowitem.Add(New XAttribute(nsSpread, "0"))
            ' This last layer sits furthest out at offset 5,5 with the darkest grey. The chain
            ' -6710887 to -12303292 is five steps of 1118481.
            XEShadowitem.Add(New XAttribute(nsShadowColor, "-12303292"))
            XEShadowitems.Add(XEShadowitem)
            ' The root is attached only after all twelve layers are added, so the document holds a
            ' single root with its children already complete.
            shadowitems.Add(XEShadowitems)

            ' Every read builds 13 elements and 77 attributes again: 5 on the root and 6 on each
            ' of the 12 layers. Callers that read the property repeatedly pay this cost each time.
            Return shadowitems
        End Get
    End Property

#End Region

End Class
