' Builds an XML description of a named box-shadow preset called BlurFioletStrong and hands it back
' as a new XDocument on every read. The document has one Shadowitems root. Its attributes hold a
' title, foreground and background colours, a Mimetype value and an embedded Image string. Under
' the root are eight Shadowitem children, each describing one shadow layer. All eight layers share
' the same inset flag, offsets and spread, and differ only in blur radius and colour. The document
' is assembled top-down: element names are created first, then the root and its attributes, then
' each layer in order.
Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' The getter builds a brand-new tree on every access, so each caller gets an independent
    ''' document and changes made to one copy never show up in a later read.
    ''' </summary>
    Public ReadOnly Property BlurFioletStrong() As XDocument
        Get
            ' XNamespace.Get("") yields the empty namespace, so every element and attribute name
            ' built below is unqualified and serialises without a prefix or xmlns declaration.
            Dim rootXmlNamespace As XNamespace = XNamespace.Get("")
            ' Each XName is created once and reused, both as an element name (Shadowitems,
            ' Shadowitem) and as an attribute name for the rest.
            Dim Shadowitems As XName = rootXmlNamespace.GetName("Shadowitems")
            Dim Title As XName = rootXmlNamespace.GetName("Title")
            Dim ForeColor As XName = rootXmlNamespace.GetName("ForeColor")
            Dim BackColor As XName = rootXmlNamespace.GetName("BackColor")
            Dim Mimetype As XName = rootXmlNamespace.GetName("Mimetype")
            Dim Image As XName = rootXmlNamespace.GetName("Image")
            Dim Shadowitem As XName = rootXmlNamespace.GetName("Shadowitem")
            Dim Inset As XName = rootXmlNamespace.GetName("Inset")
            Dim PositionX As XName = rootXmlNamespace.GetName("PositionX")
            Dim PositionY As XName = rootXmlNamespace.GetName("PositionY")
            Dim Blur As XName = rootXmlNamespace.GetName("Blur")
            Dim Spread As XName = rootXmlNamespace.GetName("Spread")
            Dim ShadowColor As XName = rootXmlNamespace.GetName("ShadowColor")

            ' The declaration records version 1.0 and utf-8 with no standalone value;
            ' XDocument.Save writes it out, but XDocument.ToString leaves it out.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim Shadowitems_XE_0 As XElement = New XElement(Shadowitems)
            ' One variable is reused for every layer: each New XElement rebinds it only after the
            ' previous element has been added to the root, so earlier layers stay in the tree.
            Dim Shadowitem_XE As XElement
            ' Root attributes must have distinct names, because adding a second attribute with the
            ' same name to one element throws InvalidOperationException.
            Shadowitems_XE_0.Add(New XAttribute(Title, "BlurFioletStrong"))
            Shadowitems_XE_0.Add(New XAttribute(ForeColor, "#FFFFFF"))
            Shadowitems_XE_0.Add(New XAttribute(BackColor, "#000000"))
            ' Mimetype and Image are both plain string attributes, and nothing here checks that
            ' the Image text matches the format Mimetype names.
            Shadowitems_XE_0.Add(New XAttribute(Mimetype, "jpg"))
            Shadowitems_XE_0.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8so03VbitS3ao7dMsK6DS7HzscV30aXO7HsYXDus7Iz4tOLdquRaOzY+U12uleG2uNu2Mn6Cus0/wJcSAEWzn/gBr6PD5VKp0PusHw5Ur2djymPQHb+A1aj8Nv/cNe12vw/nwM2r/APfBq8ngGYf8ur/98Gvap5DK2p9VR4NnJXZ4YPDT/wBw0v8AwjL/ANw17uPAc3/Pq/8A3waX/hA5f+fV/wDvk10f2Azt/wBTWeD/APCMv/cNH/CMv/cNe8f8IHL/AM+r/wDfJo/4QOX/AJ9X/wC+TT/sBh/qazwf/hGX/uGj/hGX/uGveP8AhA5f+fV/++TR/wAIHL/z6v8A98mj+wGH+prPB/8AhGX/ALho/wCEZf8AuGveP+EDl/59X/75NH/CBy/8+r/98mj+wGH+prPB/wDhGX/uGj/hGX/uGveP+EDl/wCfV/8Avk0f8IHL/wA+r/8AfJo/sBh/qazwf/hGX/uGo38Nv/cNe+f8IHL/AM+r/wDfJpjeApv+fV/++DSeQMmXBrsfPsnh11/gNVJNEZf4TX0HP8P5uf8ARX/74NY194BuFBP2V8f7hrhq5FKKPKxHCE6aukeEy6Wy/wANU5bMr2r1rVPCckG7dCw+orj9U0vyd3y14GIy+VLc+MxuSzw920cVLFtqDbWleRbSaoMvPSvAnGzsfG1afLKxes0ywrt/Ddn5hXiuO09MyLXpfg+137eM172WUueokfY5Dh/a1kj6a/ZZ+EUPxI8Wafpc58qK4uI4ml2btgZgC2MjOPTNfo1pH7EfhLS7cRtdeew6t9lA/wDZq+T/ANge1WPxtYnHPnx/+hV+ntejneKxGDrxpUZWVj2+LMwxmV4uGHw1TlXLfSx4Iv7HnhJekn/kuP8AGnf8MgeE/wDnp/5AH+Ne80V89/a2O/5+s+KXEmbLbES/D/I8H/4ZB8Kf89P/ACAP8aP+GQfCn/PT/wAgD/GveKKf9r47/n6x/wCsmb/9BEvw/wAjwf8A4ZB8Kf8APT/yAP8AGj/hkHwp/wA9P/IA/wAa94oo/tfHf8/WH+smb/8AQRL8P8jwf/hkHwp/z0/8gD/Gj/hkHwp/z0/8gD/GveKKP7Xx3/P1h/rJm/8A0ES/D/I8H/4ZB8Kf89P/ACAP8aP+GQfCn/PT/wAgD/GveKKP7Xx3/P1h/rJm/wD0ES/D/I8H/wCGQfCn/PT/AMgD/Gj/AIZB8Kf89P8AyAP8a94oo/tfHf8AP1h/rJm//QRL8P8AI8H/AOGQfCn/AD0/8gD/ABo/4ZB8J/8APT/yAP8AGveKKP7Xx3/P1h/rJm//AEES/D/I8FP7H/hM/wDLT/yAP8ar3H7GXhC4jZTLjPf7OP8AGvoKil/a2Of/AC9ZL4jzaW+If4f5H5l/te/su6b8L9PW506X7VDLCZN/kiPacsMYyc9Bz71+fHibTfL38V+zH7dkIl8C4Iz+5b+tfkX4vsdvm8V9phefF5eqtR3Z+q5f7XMslWJru8tdTxHVItrtWQy/Ma6PW49sjfWsBl+Y18PiI2m0fkuNp8tVo09LTMi1614Hg4XivK9IXMi16/4HT5Vr6fJY3qI+94Vp3rxPvL9hOPb40sf+u8f/AKFX6XV+av7DAx40sf8ArvH/AOhV+lVYcU6Y1eiObxDVs0iv7qCiiivjT8tCiiigAooooAKKKKACiiigAooooAKKKKACiiigD5k/bgXd4Ix/0xb+tfk74xg+WTiv1j/be/5En/ti39a/KbxgvySV+sZLG+U/Nn9HcLQUuG/mzwTxFHtkf61zDL8x4rsPEifvH+tcnIPmNfB4yNqjPx7M4Wrs1dHP71a9f8Dt8q143pLfvVr17wPJ8q17+SS/eI+z4Tl+/ifff7DP/I6WX/XeP/0Kv0or81P2F2z40sv+u8f/AKFX6V1z8Vf76vRHF4if8jWP+FBRRRXxh+WBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB8zftu/8iT/2xb+tflR4uPySV+q37b3/ACJP/bFv61+UfjB/kk5r9ZyR2yn5s/pHhSVuG/mzxPxKf3j/AFrkpD8xrp/Ekn7x/rXKu3zGvhMY/wB4z8fzSV67LemviRa9V8E3O3bXkdi+HWvRPCd35e3mu/KanJUR7HDdf2ddM/Rj9g+bzPGlj/13j/8AQq/TKvyq/YL8QxQ/ELSrd2AMt1Ei/Utiv1Vp8Sy5sVGXkPjyftMxhPvFBRRRXyJ+ahRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB8xftyNt8D5/6Yt/WvyX8Y3Q2yV+qH7fmuQ6f4QjtmcCWS3Zgvtlh/SvyR8WX+7zOa/Tcrq+zypJ+Z++cP4j2PDyi+rZ5hr8m6R/rXNs3zGtnWJd0jc96wmb5jzXxGJlebZ+TY+pzVWyW1fDCuv0G88sjmuJhfBFa9le+VjmjC1fZyuPL8T7GakfQnw7+JFz4TuUntn2yAg8HFfR3h/wDba8T2dqkHnMwUYH7z/wCtXwZZ68Y8c1uWnizy8fN+tfZUcdQqJKtFP1P1DDZvg6ySxMFK3c++If22PEsg/wBY3/fz/wCtVlf20vEp/wCWjf8Afz/61fC1t422/wAX61fj8cD+9+texTr5c1rTR9PRxmRyWtCP3H25/wANneJf+ejf9/P/AK1L/wANneJf+ejf9/P/AK1fFC+OB/epf+E4H96t/a5b/wA+0df1jIv+fEfuPtb/AIbO8S/89G/7+f8A1qP+GzvEv/PRv+/n/wBavin/AITgf3qP+E4H96j2uW/8+0P6xkX/AD4j9x9rf8NneJf+ejf9/P8A61H/AA2d4l/56N/38/8ArV8U/wDCcD+9R/wnA/vUe1y3/n2g+sZF/wA+I/cfa3/DZ3iX/no3/fz/AOtR/wANneJf+ejf9/P/AK1fFP8AwnA/vUf8JwP71Htct/59oPrGRf8APiP3H2t/w2d4l/56N/38/wDrUf8ADZ3iX/no3/fz/wCtXxT/AMJwP71H/CcD+9R7XLf+faD6xkX/AD4j9x9rf8NneJf+ejf9/P8A61NP7aHiUf8ALRv+/n/1q+K/+E4H96o38cD+9+tJ1st/59ol4nIl/wAuI/cfacn7aviVf+Wjf9/P/rVmX37cHidY2AlYH/rp/wDWr40n8cDn5v1rJuvGG/PzVx1cRl6Xu00eXicdksV7lCP3Hu/xO/aB1fx5HIt/Mzhh/E+a+fvEGpebv5rPvPEhkz81YN9qnnZ5rwMVjoSjyQ0R8dmOcUpU/Z0lZdkZ+oy7mNZTN8xqzdS7s1TLc18fVleR+Y4ipzSuIrVMkxFFFYps5YyaJ0umHep0vnHeiit4zkdkak11J11Jx3qZNVk/vUUV0RqT7nZGvUXUlGrSetL/AGvJ60UVp7Wfc6PrFX+YP7Xk9aP7Xk9aKKPaz7j+sVf5g/teT1o/teT1ooo9rPuH1ir/ADB/a8nrR/a8nrRRR7WfcPrFX+YP7Xk9aP7Xk9aKKPaz7h9Yq/zB/a8nrTG1aT+9RRR7WfcmWIq9yBtTc96hfUHPeiisJVJdzllWqPqQPeMe9QPcE0UVhKTOKdSXcgeTdUW6iisGcsmf/9k="))
            ' Every layer sets Inset False, PositionX 0, PositionY 0 and Spread 0, so the layers
            ' stack as centred halos that differ only in Blur and ShadowColor.
            Shadowitem_XE = New XElement(Shadowitem)
            Shadowitem_XE.Add(New XAttribute(Inset, "False"))
            Shadowitem_XE.Add(New XAttribute(PositionX, "0"))
            Shadowitem_XE.Add(New XAttribute(PositionY, "0"))
            Shadowitem_XE.Add(New XAttribute(Blur, "5"))
            Shadowitem_XE.Add(New XAttribute(Spread, "0"))
            ' ShadowColor is written as signed integer text, unlike the hex strings on the root's
            ' ForeColor and BackColor, so a reader must parse the two colour formats differently.
            Shadowitem_XE.Add(New XAttribute(ShadowColor, "-1"))
            ' The order of Add calls fixes document order, so a reader walking the Shadowitem
            ' elements meets the blur 5 layer first and the blur 75 layer last.
            Shadowitems_XE_0.Add(Shadowitem_XE)
            Shadowitem_XE = New XElement(Shadowitem)
            Shadowitem_XE.Add(New XAttribute(Inset, "False"))
            Shadowitem_XE.Add(New XAttribute(PositionX, "0"))
            Shadowitem_XE.Add(New XAttribute(PositionY, "0"))
            Shadowitem_XE.Add(New XAttribute(Blur, "10"))
            Shadowitem_XE.Add(New XAttribute(Spread, "0"))
            Shadowitem_XE.Add(New XAttribute(ShadowColor, "-1"))
            Shadowitems_XE_0.Add(Shadowitem_XE)
            ' The third layer (blur 15) is the last to use ShadowColor -1, which marks the end of
            ' the tight inner group.
            Shadowitem_XE = New XElement(Shadowitem)
            Shadowitem_XE.Add(New XAttribute(Inset, "False"))
            Shadowitem_XE.Add(New XAttribute(PositionX, "0"))
            Shadowitem_XE.Add(New XAttribute(PositionY, "0"))
            Shadowitem_XE.Add(New XAttribute(Blur, "15"))
            Shadowitem_XE.Add(New XAttribute(Spread, "0"))
            Shadowitem_XE.Add(New XAttribute(ShadowColor, "-1"))
            Shadowitems_XE_0.Add(Shadowitem_XE)
            ' From this layer on, ShadowColor switches to -65314 for the remaining five layers, so
            ' the inner three layers (blur 5, 10, 15) share one colour and the outer five (20, 35,
            ' 40, 50, 75) another.
            Shadowitem_XE = New XElement(Shadowitem)
            Shadowitem_XE.Add(New XAttribute(Inset, "False"))
            Shadowitem_XE.Add(New XAttribute(PositionX, "0"))
            Shadowitem_XE.Add(New XAttribute(PositionY, "0"))
            Shadowitem_XE.Add(New XAttribute(Blur, "20"))
            Shadowitem_XE.Add(New XAttribute(Spread, "0"))
            Shadowitem_XE.Add(New XAttribute(ShadowColor, "-65314"))
            Shadowitems_XE_0.Add(Shadowitem_XE)
            Shadowitem_XE = New XElement(Shadowitem)
            Shadowitem_XE.Add(New XAttribute(Inset, "False"))
            Shadowitem_XE.Add(New XAttribute(PositionX, "0"))
            Shadowitem_XE.Add(New XAttribute(PositionY, "0"))
            ' The blur step is not uniform: it grows by 5 up to 20, then jumps by 15 to 35, so
            ' spacing cannot be worked out from a single increment.
            Shadowitem_XE.Add(New XAttribute(Blur, "35"))
            Shadowitem_XE.Add(New XAttribute(Spread, "0"))
            Shadowitem_XE.Add(New XAttribute(ShadowColor, "-65314"))
            Shadowitems_XE_0.Add(Shadowitem_XE)
            Shadowitem_XE = New XElement(Shadowitem)
            Shadowitem_XE.Add(New XAttribute(Inset, "False"))
            Shadowitem_XE.Add(New XAttribute(PositionX, "0"))
            Shadowitem_XE.Add(New XAttribute(PositionY, "0"))
            Shadowitem_XE.Add(New XAttribute(Blur, "40"))
            Shadowitem_XE.Add(New XAttribute(Spread, "0"))
            Shadowitem_XE.Add(New XAttribute(ShadowColor, "-65314"))
            Shadowitems_XE_0.Add(Shadowitem_XE)
            Shadowitem_XE = New XElement(Shadowitem)
            Shadowitem_XE.Add(New XAttribute(Inset, "False"))
            Shadowitem_XE.Add(New XAttribute(PositionX, "0"))
            Shadowitem_XE.Add(New XAttribute(PositionY, "0"))
            Shadowitem_XE.Add(New XAttribute(Blur, "50"))
            Shadowitem_XE.Add(New XAttribute(Spread, "0"))
            Shadowitem_XE.Add(New XAttribute(ShadowColor, "-65314"))
            Shadowitems_XE_0.Add(Shadowitem_XE)
            ' This final layer has the largest blur, 75, so its extent sets the outermost reach of
            ' the combined shadow when the layers are drawn with their zero offsets.
            Shadowitem_XE = New XElement(Shadowitem)
            Shadowitem_XE.Add(New XAttribute(Inset, "False"))
            Shadowitem_XE.Add(New XAttribute(PositionX, "0"))
            Shadowitem_XE.Add(New XAttribute(PositionY, "0"))
            Shadowitem_XE.Add(New XAttribute(Blur, "75"))
            Shadowitem_XE.Add(New XAttribute(Spread, "0"))
            Shadowitem_XE.Add(New XAttribute(ShadowColor, "-65314"))
            Shadowitems_XE_0.Add(Shadowitem_XE)
            ' The root is attached only after all its children and attributes are in place, and it
            ' is the document's single root, since adding a second element directly to an
            ' XDocument throws.
            doc.Add(Shadowitems_XE_0)
            ' The caller receives the complete, fully populated document, and because nothing is
            ' cached, it is free to modify or save that copy.
            Return doc
        End Get
    End Property
End Class
