' Builds, on each read of the DropGreenYellow property, an in-memory XML description of a
' text-shadow preset. The result is a Shadowitems root with title, foreground and background
' colours and an embedded image, followed by 25 Shadowitem children. Every child carries Inset,
' PositionX, PositionY, Blur, Spread and ShadowColor as attribute strings. The first 24 children
' have zero blur and spread, small offsets and one of two ShadowColor values; the last is offset
' (10,10) with blur 4 and a third colour. Nothing is cached: each Get builds a fresh document and
' returns it once the root is attached.
Partial Public Class TextShadowEffects

#Region "[Methods]"

    ''' <summary>
    ''' Read-only and computed: every Get builds a brand-new XDocument from literals. A caller may
    ''' edit or save the returned tree without affecting later reads, but each read pays the cost of
    ''' rebuilding all 25 elements and the large Image attribute.
    ''' </summary>
    Public ReadOnly Property DropGreenYellow() As XDocument
        Get
            ' xml is the document that gets returned, root is the single Shadowitems element, and
            ' nxml is reused for whichever Shadowitem is being filled; reassigning it with New
            ' XElement leaves the previous child already attached to root.
            Dim xml As XDocument
            Dim root, nxml As XElement
            ' An empty namespace name gives XNamespace.None, so every XName below is unqualified
            ' and the output carries no xmlns declarations; a reader that looks elements up by
            ' plain local name will match them.
            Dim xn As XNamespace = XNamespace.Get("")
            ' Root element name; the plural Shadowitems wraps the singular Shadowitem children
            ' declared below. XML names are case-sensitive, so these spellings must match exactly
            ' whatever reads the preset.
            Dim name As XName = xn.GetName("Shadowitems")
            ' Title, ForeColor, BackColor, Mimetype and Image become attributes of the root and
            ' describe the preset as a whole rather than any one shadow layer.
            Dim Title As XName = xn.GetName("Title")
            Dim ForeColor As XName = xn.GetName("ForeColor")
            Dim BackColor As XName = xn.GetName("BackColor")
            Dim Mimetype As XName = xn.GetName("Mimetype")
            Dim Image As XName = xn.GetName("Image")
            ' Element name for each shadow layer; every layer uses the same six attribute names
            ' declared next.
            Dim shadowitem As XName = xn.GetName("Shadowitem")
            ' Per-layer attribute names. All values are written as strings, so the exact text, for
            ' example "False" or "-1", is what a reader will have to parse.
            Dim Inset As XName = xn.GetName("Inset")
            Dim PositionX As XName = xn.GetName("PositionX")
            Dim PositionY As XName = xn.GetName("PositionY")
            Dim Blur As XName = xn.GetName("Blur")
            Dim Spread As XName = xn.GetName("Spread")
            Dim ShadowColor As XName = xn.GetName("ShadowColor")
            ' Version 1.0 and utf-8 encoding, with Nothing for standalone so no standalone
            ' attribute is written; XDocument.Save emits this declaration, while
            ' XDocument.ToString leaves it out.
            xml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' xdoc is a second reference to the same document, not a copy; adding root through it
            ' at the end is what fills the xml that gets returned.
            Dim xdoc As XDocument = xml
            ' The root is built detached and is attached to the document only after all its
            ' attributes and children exist.
            root = New XElement(name)
            ' Title equals the property name, which lets a reader of the XML tell which preset it
            ' holds.
            root.Add(New XAttribute(Title, "DropGreenYellow"))
            ' Foreground and background are six-digit hex strings with a leading #, a different
            ' colour format from the ShadowColor values on the layers.
            root.Add(New XAttribute(ForeColor, "#FFFFFF"))
            root.Add(New XAttribute(BackColor, "#000000"))
            ' Mimetype is the bare extension jpg rather than a full media type, and it is set
            ' right beside the Image payload it accompanies.
            root.Add(New XAttribute(Mimetype, "jpg"))
            ' Image holds a long encoded text payload that is stored verbatim as an attribute
            ' value. Because attributes serialize before child elements, it comes out ahead of
            ' every Shadowitem and dominates the size of the returned document.
            root.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiug+H+p2Oj+MdKutS0m31yxSYCbT7s4imU8FWO5Tj6Mp/wBodauEeaSj3D1Ofor9jfgj+y58A/i54Jj1eb4UWOlahDJ9nvLQX08qJJsSQFHWYhlZJEYEE/exzivmv9uD9iXS/hzcLrXg/T00/Qbo4t44QSsEoXJhckkkMBuVjn+IZ4+Zyjyvl6/1+fTud1HDLEScKcve6J9fTVnwNRX1H+x9b+Cda1yHwz41+G2meJlfUYoJb65uzBcwLJIsWAFmQttZlIXy3Y5c7lVOPrLX/wBlnwFq0uq3nhr4X+H7fTLG+ntLe3YXF1dXpglaJy2+9gSNS6OAM7sAHIqMRKlhYxnVlZPr93+ZxYiphsHS9tiqnJG6V2ur6b+T+4/Kqiv2O+CX7JPwX+JHgk6jrnwj03R9Ytryexu7VLucqskbYJGJ3AzxwGbBz8x61lav+zD8JY/EmvadpHwP8PahbaTdLaNNdeI7y3klYwRSkhBE4AAmA5fnB6Uqs6VFXnKy79PzFUq4ajTdapUtBdXa29t7n5DUV+tl1+z18BNU8HeM4F+FMXhbxjpGi3Oox2d5cyyghYmKzQuJSkqB8A8cHhlGa+Jv2mv2U9R+G3xMh03w9Y3d3pmqTBbB/KGJAccDb/ErHaQAOcHaA6ilzRc404u7lqvP07/12ZtFUqih7Kom5qTiv5lHlu002npJPfVXfQ+bKK/WT4E/sG+APgb8P28Z/E+2XWNWtrf7XPbTZMVtwCE2qf3jk/LtztJOMN1Pfjw3NdWv9p23wj+HVvaEb49Bu9MT7ayYyA1yF2JIfTYwB43d6K9Shhmo1aiX5ff/AEjmxGIwmDhGeKrKCk7K/V+WvS+r2XV6o/Fyiv19+Iv7Gvw3/aO+Ha+JvBWlL4c1qRJP9BkBVBMhKvA65PlOrKVyhC9yCDX5xWPgpvg38Vra38S+FofEunLNJbPpepsYldgSrI5DIQ6kHG11yVHUblreFPnnyXPT+qKUPaUpcy2emq+V/wBTx+iv2e+FP7Jf7PfxS8C6f4hg+F9hZmffHNb/AG6eVY5Uco4V1l2uu5ThhwRg18bftsfsaw/CnxA974asxBol1ulsBGoC+rW7Hu654J5II64YrMo8suXqKlhfbuUKcveXR9fTV6nxVRX2X+xLovw8+IWo6R4X8ZfDHS9cMt2bSTV3u2iuUZgShZEnUsAQVx5QwMEuSQD7N45/ZL8IeO/BOqX/AIU+H1hoolaZdLg0iR3vJNkhVWmlubhY1VgpOEXcpKnLAFGxxFSlhoxlUlZM4K9XC4SCniavIm0rtaXd7dfJu9tl6H5nUVseLPC9/wCD9cudN1GzubKeF2QxXSBJBgkEMATggggjPBFY9UXOLhJxluFFFFBAUUUUAFFFFAH6V/sY+MvE3hj9nPwff+H91/fnxVfLNYyOf9MgSyV2hz/eKx/L6MF7V93Z8NfHP4b9tQ0HWIOn3XjYH80kRx9VZfavhb9hf/khfw//AOxu1P8A9NzV3vgn4/Q/Bv8AaQ8U+G9TkSDwlq16skmeFtLh40Jm+jE/P9Q3bnrxVR1swnhba8qkn8kmv1X/AARxr1KmOWFprWNJVL9fjcX6va3z30PnrXv2fNQ+Dv7WHhATOy7dYtT5yLtjvIGmAjkGOM8DI7FSP4QT9P8AxZ1q+0H4C+MLvTrmSzuv7Y1CMTRHDKr6tKrYPbKkjPvX0P8AFL4U6Z8ULfRLmQrFqWkX0F/ZXi8n5JEdoyR1Rwo/EKe1fNXxw/5N48Yf9hu9/wDTxJXi4+SmsPCX/PxX+dv6ZGeVaeM+otx1eJo8y6N+/wDgz0b9gmG4t/2f4I7qZ7i4Gp3e+WT7zEsDk1k+MJH8UfEDxn4I06Ka61PVfENq1z5UbFLWy+y2ZlllfG1QVjdACcljgVtfsIzPP8BYpJGLO2qXWSf94Ve1r4o+KfCvxG1u7nvob7whZ63baTcafJboslrFLBbETxyDBOJZ/mVt3y5xjFehWUKlWn7V6+7bzell83/w6FiYUKkZqu9OZNa/a5/dWzvd+l+54D48sdS8L2z+K4Lqb/hH2u9d0fUrfzNy2sNxdT24liiOOFJRiisAxROBlmHtVjpOj/Eb46eB7qK4t9St9Csb3VMwyLJHvf7MISSM9nEg+imvMfjQrf8ADOPioL9/+3L0D6/2vLXnP/BNqTXPDPxj8RaF4oWeC/l0x44obobJEdJULoVPIOMnB54NefgISxFVVm7eydVL0t+acjzsPRnjqssW3b6vWxEEktOWVt/O0mvNJLpr9ofHV1vB4M0eQ/uL/W0eZeu5YIJrhQR6eZFHXyp+1x8RPFF1qlt4D8H3EtncywrPe3Nu2HAYnamR0AAyR33L2BB+qPjXGV8QfDyc8Rrq88ZJ4GWsbnH5lcfjXzhKlra/Ef4ta/cxq89pJZwxFu3+j/8A2IrwM2rPD1ZVrXcIppebko/r+ARwkMXn1H2yuqdFySe3M6jjf1S/FI7v9gGPVtF8F+JvD+sXEt3c2d7HcCaTqRLHjGP+2dch+2h8ALH4ga9ri21v/wATK+0j+14NgOWlt2WKcDHVmR4COPvRDkBmzuf8E/8AVrnxQ/xI1y43lZb+3tY2P3cRrIcD8ZP5V6z49mW++NGnxR/MdO0Cbz/9n7RcR+WD9fs0n5V9Hi61Snh4Vpv3uWLfryp2+89HMMdPA4fEYuk/hSevXWOj8m9H3T8z56/Z78XeJPh18I/hbc6f5mrWtnZatNq9ipJe7gS7gRnQd5E8wuM9cMP4q+sfF/hfw78dvhq1nJKl5pGqQLPaXkOCY2IzHKue4z0PXkHgkV4F8JbCHS/+EasrdBHb2yeJIY1HRVXU7YAfkK5b9nT9oKLwH8XfEvgDWZVg8PXmtXSac5wqWUxmcBMdkc4HoGx6k12QrPFVp0UtUlJd9enr1Xz8jeOKniMdVhQVvZxU0+tnKW/e1vuv2R4P8Mfgjqfwj/bX8LW92htZRqe25hjJEUwKsUlUHqrcEdfzDAe3/F7Vr/Sf2Y7b+zrqWznubhbdpYWKttMrkgEeuBn1GRX1V4++E+m+NPFHhXxKQLfWtAvEninA/wBbDn54m9RySPQ+xNfJPxuYr+zHpjA4IvkIP/bSWvMzKanHDxe6l/wTlzaVPE4vBVFH4q1O66XtU/4DPz58ffDC50e3/tK/vrq7mk4LzEE/TpXlrDaxHvXufxu1q+uPDtssl1Iw87GN3tXhdPA1KlSlz1XdnbW1ncKKKK9EwCiiigAqazsrjULhYLWGS4mb7scalifwFQ1r+EfEd54R8TabrGn3clheWc6zRXUIJeIg/eXBBBHqCCOxB5q4JOSUtg9T9Mv2WfCGr/C/9nPwFqviLT7qwsYfEd5fXEjQsfs8Etm0SSuAMhN+Bu6DIOcc14V+0XrFpqnxl1/UNNu4b20klRo7i2kEkbjykBwwODyCK938C/tQfC678NWdx4l+K2opqkyB5IbfWNathESPulTdy8++78B0rzf4/a/8NfiNDHrPg7xhaapqFuFhmikivZrq6BP35LmVmDsmQBuwdnG4hUWvJxlZ1sXKvGE4yta7Vo6NNa/LfRHHhMVTqZnzRoVozcPZqThaFlPnTur9dOb4euh9B/sLftNQeMNMXwBrd4ralY7otNnlb5pUTrAeeWUcr6r/ALvND45TRx/s9+K0kkVGl168RAzAFm/teU4HqcAn6A1+Zug/EG/+G/xPn1OzuJYfLuw5aFiGVlYFXX3B5/Ov0W1z42eGvE3wPivvCPiCR9fnu01KGyjvWhuzNJeCSaP9yY2IzM4G3BI5HKkjqx8lW+rV0t5xcvJ9/n/mVmkvaVcH7KDb9vTk7LRcvMrvsm5LyWu2l/d/2K9Gn0T4IQRSxPHHLqN1NAzqV8yIv8rjP8JwcHvXOfF6z1S1b4oaYPD+u3c+rn7ZpdxpumXF1FK/2OCNAHhRgjrLCeH29j0rhH+MngTwzbtJ4u8b+JtDlkIK213qWuW7Qcco7G4dXYH+JSAe1XtB+NPws8VSeXovjvxVrEmcbLDWNcnOfTCOa4a+Mo1kpSp1OVW1SXS3W9un+R52MxtOrKVGpg8Q1zJ+7T6qSkrNvVXVttVt3Om+Hvw78X/EbR/D9j4q8Pv4a8P2k66lqgvnzcalciQylFjLMUjMh3sXIJ+6ABXnvjKKTwt4T8P/ABc0+Xyda0nUJ9QjXYuLu3u7x2MLt1A2TEjrjc/GWyOp8RfEz4e+FY2bXfFfjPR48cnUdR16AY/4Gwrx39oT49/D/wAYfB+38JeAfEFvqkvmQ262sCTbkgRGC4LrzhhGOpPeso4u86UsJTlGKlzO601+K7u91oZUMRUqYrD4fCYSrSg6vPNzg0uVqSndty3UmtfK3Q+vL/xFp37RXwhGqeDbuOTVrWWG/tbeZgrwXcRDiGUfw7hlCehV8jIr5R8UeI5brxZ8RNM/s3ULXVdbFlPbaTJayfavNWIxyR7AOSG7jIIwQcV4x8HviqnwZvra18WyahZ27/uYNY0m5a3vbYkggEghZEJHKSZXuMHcG+z9E+Mela3pkc9r8cryOBxwLxtLgkx9JLQN+Nb42ODxKbak4Stql2cZWvr/ACrdel9z38RjMPl1b2s6U3o4ppN6Np2fKn1j1Uetrp3Ok+A3hbT/ANlf4Cwt4plFpqV5O17dW6HzJZLiTGy3jUfffAUYXPOe3NZ0fiFfCek61428Zzw6ZqesTfaJLd5OYUVCILROfnZUU8L1ZnIrBn8afDDwxcN4j1nxxZ6/qdurY1HUNUW+niB6iKNCRHn/AKZoteUap+0RqHxp8XW9l4DF2mjaXKZ/MgvZLKTUHUEBPOjIKIQT0PORkr24MdinjH78XCl1b006JX+W/wA7K7PlsRLE8SVI4GhRnDDt3nOS5ea2qjG99L27vZvlSPS/AE1/4L8E+A/Eni20n0q2vItYF1cyxMsdtJc3kM0Rl/55q4jbDNxyAcZr4n+KeoxzfErxHeWk0dxby6pdSRyxMGSRDKxBBHBBHIIr6/Pxs+Hfh2yj/wCEq8d+JtHvmG5oLvU9btWizzsYGdwWHQlWIOOOK8B/aB1T4e+PGTX/AAb4rsdTmXEckC2141xMMcvJcSswlcHqTtOOpYgV01MQpVnXoQlHza0Vttdf8j6LB4uEsyqShh61Ocly3lBqHuyclZ623td2WiPrP9iX9pq3+LvhGPw5qt55niHTYtsM0r5a7hXjnJyZE6N6jDc8484+L1qb79nPQ7YcmbU4ox+Msgr87vgz8XLz4Q/Eyz1eOaZLa3vhO4hkKMpDckHBwCuVPByDyD0r9DfF3j/wf4w+FvhHT/C2spqkn9o2M4tHZDd7fMYsXRQBuBDZ2jHQjggnrzZqbo14LRvXsnZ/8P8A1pGYNzxODdKD/ixk7LSNlJO/ZO6av5rofDP7QujzaDZrZzrteO4xzXhFfWH7c0ccfiJjEAFabPFfJ9cuT1HVwcJvqepiFy1Ggooor2jmCiiigAooooAdHjzFz0zzmvcfhj8QNC8K6PJBcPaK7nJ3KpNeGUVy4jDxxMeSb0NITcHdHXfEPUrHV9YuLuzMJEjlv3QH9KpeB/F934N1yC+tpGTawJwa56irVGPs/ZPVE8zvzHtPxi+Lw+I+nxrMQ0iupJP1rpPgH8ZtK+FTJOZLVJA27oua+cqK4JZbQlh/qz+E1VaSnz9T7a+J37VmhfEq2aK8ntcMu35kU/0rh/CPxU8G+GbxLgyWcjqcjbGv+FfLtFclPJMNSp+yg2omjxM5Pme56t8cPihB4/v0a02iJX3DYAP5VsfBP9onUPhxMLeWVmtG+VlJ4xXiNFeg8voSofVpRvEy9rJT51ufWHjDxh4P+JE6X00dm0x5bfgGtDS/jzoPws0N7fRhbrcbcDyfWvj+iuD+xqMoqnKTcV0NfrEr3S1Ox8efES+8f6813eys6M+cOeK9M8A/EjQfDvhsWc0loJOTyq55rwKivRq4KlUpqlsl2MY1JRfMdD4yurO81Oaa0MRV3LfuwO/0rQ+GPxAvPAPiK3vLeVkRXBIBrjqK6HRjKn7KWqI5mnzI9d+NvxSHxGjhlJBlV8mvIqKKWHoQw9NU4bIcpObuwoooroICiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/9k="))
            ' an is only another reference to root. Each an.Add below, and each an = root that
            ' follows it, targets the same element, so all layers end up as direct children of
            ' root in the order they are added.
            Dim an As XElement = root
            ' First of four layers at the diagonal offsets (-1,-1), (1,-1), (-1,1) and (1,1). All
            ' four use the first ShadowColor with no blur or spread.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "-1"))
            nxml.Add(New XAttribute(PositionY, "-1"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            ' ShadowColor is a signed integer written as text, unlike the # strings on the root;
            ' this exact value is reused in 15 of the 25 layers.
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            ' Add appends, so document order equals the order of these blocks; moving a block
            ' changes the sequence in which any consumer sees the layers.
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "1"))
            nxml.Add(New XAttribute(PositionY, "-1"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "-1"))
            nxml.Add(New XAttribute(PositionY, "1"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            ' Fourth diagonal layer. Of the straight one-pixel neighbours, (1,0) and (0,1) appear
            ' later in the second colour, while (-1,0) and (0,-1) appear nowhere in this preset.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "1"))
            nxml.Add(New XAttribute(PositionY, "1"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            ' Second group: nine layers in the second ShadowColor stepping down and right in
            ' pairs, (1,0) and (0,1), then (2,1) and (1,2), each pair shifted by (1,1) from the
            ' one before, and ending with an unpaired (5,4).
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "1"))
            nxml.Add(New XAttribute(PositionY, "0"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            ' Second colour value, shared by exactly the nine layers of this group and no others.
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "0"))
            nxml.Add(New XAttribute(PositionY, "1"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            ' Second pair of the group: both coordinates are one more than in the (1,0) and (0,1)
            ' pair, which continues the diagonal step.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "2"))
            nxml.Add(New XAttribute(PositionY, "1"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "1"))
            nxml.Add(New XAttribute(PositionY, "2"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "3"))
            nxml.Add(New XAttribute(PositionY, "2"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "2"))
            nxml.Add(New XAttribute(PositionY, "3"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "4"))
            nxml.Add(New XAttribute(PositionY, "3"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "3"))
            nxml.Add(New XAttribute(PositionY, "4"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            ' Last of the second group. No layer in this group has a negative offset, so this
            ' colour only extends right and down from the text.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "5"))
            nxml.Add(New XAttribute(PositionY, "4"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-10095997"))
            an.Add(nxml)
            an = root
            ' Third group returns to the first ShadowColor: (3,5) and (6,5) here, then two
            ' diagonal runs that add 1 to both X and Y per layer.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "3"))
            nxml.Add(New XAttribute(PositionY, "5"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "6"))
            nxml.Add(New XAttribute(PositionY, "5"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            ' First diagonal run, from (0,3) to (2,5), with each layer one pixel right and one
            ' pixel down from the last.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "0"))
            nxml.Add(New XAttribute(PositionY, "3"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "1"))
            nxml.Add(New XAttribute(PositionY, "4"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "2"))
            nxml.Add(New XAttribute(PositionY, "5"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            ' Second diagonal run, (2,-1) through (7,4): six layers with the same +1 step on each
            ' axis. It starts at the only negative Y in this group.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "2"))
            nxml.Add(New XAttribute(PositionY, "-1"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "3"))
            nxml.Add(New XAttribute(PositionY, "0"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "4"))
            nxml.Add(New XAttribute(PositionY, "1"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "5"))
            nxml.Add(New XAttribute(PositionY, "2"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "6"))
            nxml.Add(New XAttribute(PositionY, "3"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            ' Largest offset among the zero-blur layers. Taken together, those 24 layers span X
            ' from -1 to 7 and Y from -1 to 5.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "7"))
            nxml.Add(New XAttribute(PositionY, "4"))
            nxml.Add(New XAttribute(Blur, "0"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-9560232"))
            an.Add(nxml)
            an = root
            ' Last layer and the only one with a non-zero Blur. Its offset (10,10) lies further
            ' out than any other, and its colour appears nowhere else.
            nxml = New XElement(shadowitem)
            nxml.Add(New XAttribute(Inset, "False"))
            nxml.Add(New XAttribute(PositionX, "10"))
            nxml.Add(New XAttribute(PositionY, "10"))
            ' Blur is 4 while Spread stays 0, as it does in every layer of this preset.
            nxml.Add(New XAttribute(Blur, "4"))
            nxml.Add(New XAttribute(Spread, "0"))
            nxml.Add(New XAttribute(ShadowColor, "-2440631"))
            an.Add(nxml)
            ' Attaching root is the last change to the tree. XDocument accepts only one root
            ' element, so adding a second element here would throw InvalidOperationException.
            xdoc.Add(root)
            ' Returns xml, the same object as xdoc, now holding the declaration and the fully
            ' populated root.
            Return xml
        End Get
    End Property

#End Region

End Class
