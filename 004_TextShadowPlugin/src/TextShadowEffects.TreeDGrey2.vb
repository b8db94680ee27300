' Builds, on each read, a new XML document that describes one text-shadow preset. Its root
' Shadowitems element carries a title, fore and back colours and an embedded picture, followed by
' ten Shadowitem children. The getter first creates every XName from a single namespace object,
' then fills the root's attributes, then builds each child with the same six attributes in the
' same order and appends it to the root. The finished root is attached to the document only at the
' end. No state is kept between calls, so each access returns an independent tree that callers may
' edit or save freely.
Imports System.Xml.Linq
Partial Public Class TextShadowEffects

#Region " Inset "

    ''' <summary>
    ''' Every Get constructs a new XDocument rather than returning a stored one. Two reads therefore
    ''' yield two separate trees with identical content, and a change made to one never shows in the
    ''' other.
    ''' </summary>
    Public ReadOnly Property TreeDGrey2() As XDocument
        Get
            Dim document As XDocument
            ' Holds the root element while its attributes and children are filled in; it becomes
            ' part of the document only when it is added at the end of the With block.
            Dim element As XElement
            ' Reused for every child. Each New replaces only this local reference, and the earlier
            ' children stay in the tree because element.Add has already attached them, so the
            ' reassignment removes nothing.
            Dim elementShadowitem As XElement
            ' Every tag and attribute name below is obtained from this one namespace object.
            ' Changing it here would change the namespace of every name in the output together.
            Dim ns As XNamespace = ""

            ' Precomputing each XName keeps its spelling in one place. XML names are
            ' case-sensitive, so a change in letter case here produces a different element or
            ' attribute name in the output.
            Dim tagShadowitems As XName = ns.GetName("Shadowitems")
            Dim attrTitle As XName = ns.GetName("Title")
            Dim attrForeColor As XName = ns.GetName("ForeColor")
            Dim attrBackColor As XName = ns.GetName("BackColor")
            Dim attrMimetype As XName = ns.GetName("Mimetype")
            Dim attrImage As XName = ns.GetName("Image")
            ' Child elements use their own tag, distinct from the root's. The six attribute names
            ' that follow are the per-shadow fields written for every child, always in this order.
            Dim tagShadowitem As XName = ns.GetName("Shadowitem")
            Dim attrInset As XName = ns.GetName("Inset")
            Dim attrPositionX As XName = ns.GetName("PositionX")
            Dim attrPositionY As XName = ns.GetName("PositionY")
            Dim attrBlur As XName = ns.GetName("Blur")
            Dim attrSpread As XName = ns.GetName("Spread")
            ' ShadowColor is the only per-shadow field whose values vary between items other than
            ' the two position fields.
            Dim attrShadowColor As XName = ns.GetName("ShadowColor")

            ' The declaration gives version 1.0 and utf-8 encoding and passes Nothing for
            ' standalone, so no standalone attribute is written. XDocument.Save emits this
            ' declaration, while XDocument.ToString leaves it out.
            document = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With document
                'shadowitems begin
                element = New XElement(tagShadowitems)
                ' Title holds the preset's name as a literal string whose spelling differs from
                ' the property name, so a text search for one will not find the other.
                element.Add(New XAttribute(attrTitle, "3DGrey2"))
                ' ForeColor and BackColor are written as six-digit hex strings with a leading #.
                ' This differs from ShadowColor below, which is written as a decimal integer
                ' string.
                element.Add(New XAttribute(attrForeColor, "#FFFFFF"))
                element.Add(New XAttribute(attrBackColor, "#000000"))
                element.Add(New XAttribute(attrMimetype, "jpg"))
                ' Image is one long encoded text literal stored verbatim, and Mimetype above
                ' labels its format. Any edit must replace the literal whole. XAttribute escapes
                ' reserved characters itself when the document is written, so no manual escaping
                ' is needed here.
                element.Add(New XAttribute(attrImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiun+HS2EPiixu9U0u31ywt5A8um3cjpFcD+65jljkC/7jA+9OKu7EyfKr2uW/Cvwp1vxdYfbLY29tAThDdMylx6gBTx9a1L/AOA/iOxs5rjzbG48tS3lQu5dsdlBQAn8a/Y/9l79n39n/wCO3wpsvE9h8Nm0eUSNaXVn/bN86RzIFJCN5/zKQykemcdq8T/bK/Zbj+CutQ694ZtJF8E6gRGI97SGwnx9xmYlirYJVieuQe2Sr+7lyvT+tPv6FU/3kbn5PWOn3Op30VnawtNcyNtWNRzn+n9K9CX4B+IGj8z7ZpoTGSTJJx/5Dr63+Afgn4f23xQ0ix8SfDix8U2niHUorW51BdQvLW6tGlZEBTybhYzGG+YgpuJJ+bGAOo/akg8FeGvEWu6F4Q+EcP8AZOh35tZlu73UZjqWxtjK225UrFk7vkIY7RlsblJK0VHu/wDgf5jinJu2y/W/+TPhLSfg3rOtLI9rd2DQq+1JmeTbMB1ZPkyVzxkgZxkZHNaP/DPviP8A5+tN/wC/kn/xuv2A/ZP/AGa/gx8aPg3pfiu/+GMWiapLJJbXNtb6xqBi3xttJQNcEqD/AHSSRyMnrXF/GzR/gp8H/GmteH/+FI3Wtpp0aObqHxHfxiXdEsmAMtjG7HXtTmuR8rIpv2seaP8AWtvzPyz/AOGffEf/AD96b/38k/8Ajdc140+HmpeBVtG1Ca1l+0lgn2dmONuM5yo9RX7DeC/h/wDs/fFz4Q+MNb8OfDzUvDviLS9IuruOz1LULxnDpCzLJH+/ZZFD4HI+q4Iz+Xvx0huda1jw5odnZ3NxrMzlIrGOBzNI0hRY1VcZLMwwAOenrUO/PyW10/H/AIY2jFOHtG9NfwS/zR4vb28t5cRwQRPNNIwVI41LMxPYAda9P0P9n/Vb61E2pX0OmMwyIgvmuP8Ae5AH4E1+oX7Kf/BN/wADfs8/Dt/iH8Z0j1jxNFafbbmwkbNnpaYB8rCn99L/AAsclSTtUH7zcbrn7Vnh/wD4WAbTR/2ePAdz4TiwGW806BLyXPIIk27F4I/gbuMmtJcsZ+zvd/gvmYxvKPPbT8z8/br9nadYWa21yOaTsslsUX8SGOPyrzTxJ4W1LwnffZdRtzE55Rxykg9VPf8AnX7ieMP2Qfh78fPhzbeM/hpZ/wDCH6zdwGaOzU4tnkHDQyxglYyCpXdH8vfDDFfBc3grTrXxM1l4y8K2+tPpVy6XGi6lJLEnnLlSrNDIki4Po2CQM5GQc/t8ktGv60/r8zTePMtUfKPhr4P694n01L6E21rFJyi3TOrMvZsBTwe2fr0xVjWvgj4h0XTZ713s7lIV3tFbu5cjuQCgzjr1r9s/gX+zB8Afi18L9E8Wad8O5dMi1CNvMtJtYvnMUiMUkXd5/wAwDKcHjIxwOlfK/wC1x+zbL8C/Ggm0yGR/BurMWsJmJYWz9Wt3YknIHILcsvqVY06nuS5RQ95XPzC0XRbvxBqUVlZR+ZPIfwUd2J7AV3cnwG16G3eeS/0uOFAWaR5ZAAB1JPl19rfsp/Db4aX3xS0bwp4j+GVjrVlrk7odah1K9t7qGYhmUMsdx5TR8AAKikDJJJ6+fftpQ6PfWep6X4D+H03hnS7DUGtQ8M95dTXiq5UM/mOygfLkBQOvJPGJnLkUe7/4F/uughaUpK+3/Bt99mfEtzCtvcSRLKk6oxUSx52tjuMgHH1FR0EFSQRgiiqB7hRRRQIKKKKACnwyvDMkiMVdTkMO1MoX7wqo7oD9ef2P/ize/Cn9mPwrqtkd8cnjaSzurduFmiaxjLL9eAQexA69K/QK6tfDPxs+Hc1vOker+HdZtyjqfTv7q6sPqrL6ivyp+HNw9r+xn4UdT/zUQg/T+z469D/Y9/a8j+G3xb1rwd4hvFTwtqV7jzZWwtlOQAJc9lOAremAeMHPZiIqrVlTe9l/6RDT8TGMnTipr+tXqVLP4K6r8Dv2mdD8OakGntP7VtJtPviPlurc3C7W9mHRh2IPbBPjn7ZN9d2t58VFS4kUf8JXcIpViCFNznb9M1+vXxG+GOlfEmPRbi6VU1DR76HULG8UZZCjqzJn+64XBH0PUCvyD/bWUrefFEEYP/CWTHn/AK+K8nXSMun+cT0YWcZSXVr8pH6G/wDBNv8A5Nb0b/r9uP5ivP8A4yfC3Ufi1+1FqmjWsFw1k09kb64hDBYoBFGX3MBgZUMAD16V6B/wTb/5Nb0b/r9uP5itrxR+0NqHgf48Xfh3UJoZPDnnW0JEiqjW/mRp8wcYz8zZIbPHTFelV/3iPfT8keRhf91nfb3r/wDgTPz4+Nnxq1/4C618S73wtHbLFHqmpaMtpcITbRwTSyQ7QisuAqnKgYAKLkEDB0/+CbPw7sPjD+0lpfj3UoBcR6Foj31uj/Mq3RkMeTnupdiD6rmvJf26tUt9L1bxtpMRNzdX/iu8d2XgR/6RIwHuflAx759j9Lf8Ej/C998P/E2u6br1nPpOr3VjJGbC8jMU0TpKhZHRgCHxn5TyNvPtnhNffl0Wj/7d/wA2dOIk1DkS0b1+bX6I+wP22tUaz+EFvZDBTUNThikU91QPKP8Ax5FP4V+I37Q3xAv4fihf6dazyQWdm6CVI2I85iik7vUAHGPxr9q/25rd5PhnosqjKx6ugb2zDLX4a/tFaTJZ/Em/vSp8q+JcN23KdpH6D864Y6VH6/ojqesPl+rP19/4JS+LJ9c+CmuafNI8i2eopLGWOQokiAKj0GYyfxrkv+ChnwzttL+IWleLLCMQz6pa4u1QY8x4iFLn32Mg+i1J/wAEeNOkT4UeK9RcPtuLi1hGfu/Ijtge/wC8GfwrrP8Agoh4ks7O88OWjupnt7O4laM9/NZVQfiY2/KuzG2jVi15f+knJg7ypyW+/wD6UY/wP+M83wn+FvwekQtJpOoXet297bA/fjW74Zf9peSPqR3r688ceDfDfx2+GtzpN6y32i6tbrJBdQn5kJGY5UPZlOD+h4yK/M430kP7PP7P8m4kvc6+W9/9IU5r0P8AYI/a7i0fxZe/DnxHeY0m8vpF024kb5bWdnP7s/7Eh/Jv94kJRVaLpvf/AIb+kayfsVGqtv8Agy1/DUx/gr8L9Y+Ef7VWjeFtdixc2epRtFMFIS4iOSkqexA/Agg8g18r/tY3t3D4L1iPz5MHxBcISGPKiV8A+3PSv2v8a/C/TPGHiTwz4hkQQ6zoN2s8Fyo5ePPzxN6g9R6Ee5z+Jv7XalfCOqgjBHiG5yP+2rVwVJO8Iy3V/wA4alwjaU5rZ2/Keh8e0UUV2GYUUUUAFFFFABSopZlAGSTgAUldD4F8WT+B/EdnrthdXNlqljIJrW5tCUlhcdHVwylWHqKqNuZX2FK9tNz9NvC/wg8U+H/2IPCV1e6Jer/xV41mSIQNvgtWtREJXXGQu5OvTDA9K+JviR4s0DQvGlzcWrzf2tLcHzDHJiNcHG5wR1IAGAR6ntnptI/bV+I+oX8N5qPxi8V6fBG+TZ/2lfMz46crIVA+ufpXg/xGvoPEHibVNeHiN9fu9RunuZ5bsTG5d3YszO7r83J6lsnPSipOU6nO+v6KKX4IqCUYcr3/AOC3+B+z/wDwTv8A2tIfiN4btvAHiG8U61YxY0y4lf5riFRzCcnl0GcY6qP9nJ+NP2/9as7XXvGFgoLXt74jkRUjGTkTMcn8FxXx34B+LWsfD5kvdJvZbPVbN1ls7mNiGR1YFWB9QR+lehal+0jrGtSweN5taubTx4mpm6mvbJvIn81lfdLGY2TZu3EHaMDJHQ0VbVJKf3/etf8AMKL9nCUPu+5/0j9mf+Ce/h6/8Ofsw+HodRtpLWWeaa4RJFKkoxG089jivF/2xvhv431D4jeItQ0TwvrWr297Fbtb3GlWMtyPlRFbmMHawKng88Zr4I8Lft1fEFryC51b4reJLe3UkvbNf3ru3pnDFcfjXV6l+3hrN9ZTQR/FbxXbO4+WWO8vAVOc9iP506snOSmZ4eKowdPdP9Xc+ov2av2BtU8ReKrDxP8AEzQri0srHU/7ZEes3LXF1fXBJcmRXdiAXJZjJgnJ45yPCB+0yPCfx21TxjoVx5xt/FNxNuJ/dzK8kpeLPoUbaSOmeOa8r1H9sTxdqNi1q/x08ZIj4DNbXd9DJt7gPvbGa8Q8feMtI/s/SLPw1cb4raR3kHluvJA+8WALE5Yk1PPJTjJbLp621+5FxjHkknu/y10/E/fLWNV8P/tZfAW8l8K30dw91GssMbsBJbXSYYRSj+E/w56YbIyCDX5SfEr4L6jr/jS78Hat4a1GTWzcMYrBbZ/tGSThowBkgjuMg+4rx/4L/tZeIfhLqSXWmapfabnAl+zyspYA5xkfeHswwe9fTs//AAUx+IWsaaH0j4l2dncKuDDfabax5PuXhzn3BIpShHn547Pdf1/WwRlLl5Xv3PvT4B+D/DX7Dv7MtsvizUk0sKxu71riQPI9w6hUgQD777VVdq9SD25r83/2lvj1qXxc8Yat4ouo2hjmkWDTtPXLFFJCRJgdW5Gcdycda8r8efHDV/iJ4iTxL8RviD/wk93bbvsdnDcGaG3LcMUReFyAOAoA9689tf2gNU0XxhZ69oV5faJc6ezGynspGinQspVm3q4IJVmXA7EjPJqZXq1Oep+HT/g/l95UbU4csP8Ah/8AgH6G+KvhX4m8Jfsx/BG51TRryBNMl1R7790f9EFxJviMgx8oYDqeM4HcZ+CPEHjDQvD3iwtprzDUJpd8xSQeShJ5yCPvH2OAeT1rtdD/AG0viHc3yX2p/GTxZaxAN/oI1K+JyQRklXK479/wr508XLb3GrXd/Frv9uSXc7zSTTLL57sxLM8hdfmJJOTkkk5od1U5lt+W2g+a9NRe6/4L/U/dr9g39qyD42+CovDet3e/xXpUACyyvlr63AwHyTkuvRvXg85bH5oftza5ZRx3emoc3U+sTSEIOBhjkmvAvhx8dvEvwsnttW8OanLpniCxlWS0u4+SrDuQQQwxkFWGGBwcgkU/4rfERfiRothqlxOr6vNcyS3sfAbzGGWbA/hJORjjt2qcRH2k1UXz+9f5a/1ZUX7ODg/l9z/z0/q/mNFFFaEhRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB//Z"))

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                ' Every shadow item in this preset writes Inset as the string False and both Blur
                ' and Spread as 0, so the items differ only in PositionX, PositionY and
                ' ShadowColor. All values are stored as strings, so any code reading them back has
                ' to parse them.
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                ' The first item sits at (4, 4), which is off the diagonal that the remaining nine
                ' items follow.
                elementShadowitem.Add(New XAttribute(attrPositionX, "4"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "4"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                ' ShadowColor values are decimal strings of signed integers, positive in the first
                ' four items and negative from the (0, 0) item onward. This code writes them as
                ' given, without checking or converting them.
                elementShadowitem.Add(New XAttribute(attrShadowColor, "1722987186"))
                ' Appending in this order fixes the children's document order. This item comes
                ' first, and the one at (5, -5) comes last.
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                ' From here on, each item keeps PositionY equal to minus PositionX and steps X up
                ' by one. The series runs (-3, 3), (-2, 2), (-1, 1), (0, 0), then (1, -1) through
                ' (5, -5), which is nine items on one diagonal line.
                elementShadowitem.Add(New XAttribute(attrPositionX, "-3"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "3"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                ' Each ShadowColor literal is written exactly as it appears. Changing one affects
                ' only that item, because no value is computed from another.
                elementShadowitem.Add(New XAttribute(attrShadowColor, "865704345"))
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                elementShadowitem.Add(New XAttribute(attrPositionX, "-2"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "2"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                ' This item and the next one, at (-1, 1), use the same ShadowColor string, so only
                ' their offsets tell them apart.
                elementShadowitem.Add(New XAttribute(attrShadowColor, "867349170"))
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                elementShadowitem.Add(New XAttribute(attrPositionX, "-1"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "1"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                elementShadowitem.Add(New XAttribute(attrShadowColor, "867349170"))
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                ' This is the only item with zero offset on both axes. Three diagonal items
                ' precede it and five follow it.
                elementShadowitem.Add(New XAttribute(attrPositionX, "0"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "0"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                ' From this item through the last, every ShadowColor string is negative. All the
                ' values shown lie within the signed 32-bit range of -2147483648 to 2147483647.
                elementShadowitem.Add(New XAttribute(attrShadowColor, "-2139062144"))
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                elementShadowitem.Add(New XAttribute(attrPositionX, "1"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "-1"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                ' This step and the four that follow, (1, -1) up to (5, -5), each use a different
                ' ShadowColor string.
                elementShadowitem.Add(New XAttribute(attrShadowColor, "-1723052980"))
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                elementShadowitem.Add(New XAttribute(attrPositionX, "2"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "-2"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                elementShadowitem.Add(New XAttribute(attrShadowColor, "-1303622580"))
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                elementShadowitem.Add(New XAttribute(attrPositionX, "3"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "-3"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                elementShadowitem.Add(New XAttribute(attrShadowColor, "-867020206"))
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                elementShadowitem.Add(New XAttribute(attrPositionX, "4"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "-4"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                elementShadowitem.Add(New XAttribute(attrShadowColor, "-431207348"))
                element.Add(elementShadowitem)
                'shadowitem end

                'shadowitem begin
                elementShadowitem = New XElement(tagShadowitem)
                elementShadowitem.Add(New XAttribute(attrInset, "False"))
                ' The final item has the largest offset magnitude in the series: 5 on each axis,
                ' with opposite signs. Extending the series would mean adding another full block
                ' like this one before the root is attached below.
                elementShadowitem.Add(New XAttribute(attrPositionX, "5"))
                elementShadowitem.Add(New XAttribute(attrPositionY, "-5"))
                elementShadowitem.Add(New XAttribute(attrBlur, "0"))
                elementShadowitem.Add(New XAttribute(attrSpread, "0"))
                ' After this Add, the root holds all ten children. Nothing else is appended to it
                ' before it is placed in the document.
                elementShadowitem.Add(New XAttribute(attrShadowColor, "-11776948"))
                element.Add(elementShadowitem)
                'shadowitem end

                .Add(element)

            End With
            ' The root was attached to the document just above, after all ten children had been
            ' appended. An XDocument accepts only one root element, so adding a second element to
            ' it would throw InvalidOperationException.
            Return document
        End Get
    End Property
#End Region

End Class
