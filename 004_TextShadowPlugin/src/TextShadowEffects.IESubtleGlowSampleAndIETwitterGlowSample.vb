' Supplies two ready-made shadow presets as XML documents, and each property builds its document
' from scratch on every read. Each getter resolves the same set of unqualified element and
' attribute names and creates a document with an XML declaration. It then fills one Shadowitems
' root with preset-wide attributes (title, fore and back colour, mime type and an inline image
' payload) and appends one Shadowitem child per shadow layer. The two properties share no state,
' so a caller can edit a returned document without affecting later reads. The subtle sample holds
' one layer and the Twitter sample stacks four.
Partial Public Class TextShadowEffects

#Region "IE's"
    ''' <summary>
    ''' Returns a one-layer preset: a single non-inset shadow with offset 2 and 2, blur 6 and spread
    ''' 0. A new XDocument is built on each Get, so two reads return distinct objects. Each read
    ''' also pays for a full rebuild, including the long image attribute.
    ''' </summary>
    Public ReadOnly Property IESubtleGlowSample As XDocument
        Get
            ' Holds the same reference as xDoc once it is assigned below; it only carries the
            ' finished document to the Return.
            Dim result As XDocument
            ' XNamespace.Get with an empty string yields the no-namespace value, so every name
            ' below serializes without a prefix or xmlns declaration, as in <Shadowitems
            ' Title="...">.
            Dim ns As XNamespace = XNamespace.Get("")
            ' LINQ to XML atomizes XName instances, so resolving each name once and reusing the
            ' variable yields the same object as passing the string at every call. Element and
            ' attribute names share this one block.
            Dim xShadowitems As XName = ns.GetName("Shadowitems")
            Dim xTitle As XName = ns.GetName("Title")
            Dim xForeColor As XName = ns.GetName("ForeColor")
            Dim xBackColor As XName = ns.GetName("BackColor")
            Dim xMimetype As XName = ns.GetName("Mimetype")
            Dim xImage As XName = ns.GetName("Image")
            Dim xShadowitem As XName = ns.GetName("Shadowitem")
            Dim xInset As XName = ns.GetName("Inset")
            Dim xPositionX As XName = ns.GetName("PositionX")
            Dim xPositionY As XName = ns.GetName("PositionY")
            Dim xBlur As XName = ns.GetName("Blur")
            Dim xSpread As XName = ns.GetName("Spread")
            Dim xShadowColor As XName = ns.GetName("ShadowColor")

            ' The declaration records version 1.0 and utf-8, and passing Nothing for standalone
            ' leaves that pseudo-attribute out. The declaration appears when the document is
            ' saved, but XDocument.ToString omits it.
            Dim xDoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim xEl As XElement
            Dim xSub As XElement

            ' The root carries the settings that apply to the whole preset. Per-layer settings
            ' live on the Shadowitem children added under it, so a reader gets the complete preset
            ' from this single element.
            xEl = New XElement(xShadowitems)
            ' Attribute names must be unique per element, so adding a second Title here would
            ' throw InvalidOperationException rather than overwrite. The title text is the only
            ' root value that labels which preset this is.
            xEl.Add(New XAttribute(xTitle, "IE-SubtleGlowSample"))
            ' ForeColor and BackColor are written as #RRGGBB hex text, while ShadowColor on the
            ' children is written as a signed decimal integer. Code reading these attributes
            ' therefore needs two different parsers.
            xEl.Add(New XAttribute(xForeColor, "#FFFFFF"))
            xEl.Add(New XAttribute(xBackColor, "#000000"))
            xEl.Add(New XAttribute(xMimetype, "jpg"))
            ' The image is stored as one attribute string with Mimetype as its format label. This
            ' getter neither reads nor validates it and copies it into the document as-is.
            xEl.Add(New XAttribute(xImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiitvwZqFtpPiSxvLzSrTXLWGQNJp188yQ3C/3XMLpIB/uup96a3E9FcxKK/bj9lP9mH9mz9oj4Q2Hi23+E6aRdGRrW9sm1nUJEjnUKTsYz/MpVlI+uO1fO37eX/BP3TfhbdN4l8D6e0HhO7wv2VWaQ2UoH3CzEsVbBIJJ5yPTJUTpy5Zf12+/oOHvq6PzQor6i/Y/tfBEnxT0TwV4++Gmn+L7PVtTjtTqL6hfWl5bCRkjG3yZ1iZFJ3YMe45Pz4xj139p7Sfhp4H+IuqaT4P+E2j2WleHb+SCVr/UdSnbUPL3Rsr4uV2RlvmGwh/lX5sEqSXu28/+B/n/AJArtN9v1vb8mfAFFftr+yX+yj8BPj58F9K8X6n8J7PS9Tmkkt7mC21jUWhLocbkD3BIBBBwSccjJ61yXx4+FnwE+Cfiq80k/ACHWra3CMLweKL6AuGQMfk+bGM469qJLlfKyYSVSLlHp/nb8z8d6K/Y7wX8H/2XPjj8JfGmoeGvhvJoPibSdHubsWd5qN2zxusLFZYz55WRQ+OoHbK4Iz+Xfjr4f3C+IrHTdLtJLi6vJlghggQs8jscKqqOSSSAAKWvNy2NLe4ql9Ltfdb/ADPNVUscAZPtU62NzIMrbysPZCa/Y79l3/gmL4D+EPgSLxp8Y7NfEPiFLf7ZLpEjE2dgMBhGyqf38nY5JTJwFONx5/xf8fPBXhXxUsNr8APhyPDyttNrNosIu3X180JtU9ONjY9T1qpJRlyX1/rqRFuUea2h+R0lvLH9+J0/3lIqOv29+IX7Cnwl/ae+GNv4y+HGmx+EtXvoGmit4xttpJBwYZI8kRkFSuY8DvhuK/LrWvhhJ8EficqeJPClvrtvYXDxXeianJPDHJjKlWeCSORSDyCrYyBkMMgyvi5JaMr7PNHVHg9Ffuv8A/2Pf2avjV8J9B8Y2PwrGmx6lCTJZzaxfyGGVWKSKG8/5gGU4bAyMHA6V8W/t3fsHw/BXXp9V8MWkh8JagzSWfVzbN1MDMSScfwk8kdyQTRL3JcrCPvK6Pz6or7N/YO0P4deOPifovw98f8Awu03xAt/M0K65HqWoW15G53Mu9UuBEyjAXCopxySx60v2ttG8Fw61qVv4K8BWPg7StMuprdJYr27up7pQ21WkM0rKv3cgIoxuIJbiiXutLv+lr/miYvmbW1v1vb77M+P6KfN/rm+tMoGFFFFABRRRQAU6ORo2DIxU+optFAH6w/sQ/Gy++Ev7KHhTXPM82GXxrNZ3ULHiWFrGJiv1yAQfUCv0hli8PfF7wG0brHqmgaxbYKnup/kyn8QR7V+NPhC6ksv+CevhqaM7WXx/L/6bkr3D9h/9tBPBPj4+DPE14E8Oal5YWaVsC0nKgCTP904Ab04PY56Kq9pVlB9o2/8Ajp/XUi7hFTXn+bOU8Vfsu6p8Ev2wvBioHfTW1q0ntrlRhZoftCYPsR0I7EfQ14r+2DrF9H8VPivGLmRVTWr8KA3Qee2K/bjxt8P9J8eLpU15Cj3em3Ud5Z3OMsjKwYgH0bAz9Ae1fjH+3t4bOi/Er4h3G3AutRupfrulJrj1vFPpf8AQ6dOSTXXl/8Abv8AM/Q//glzPJcfsj6G8rtI/wBuuvmY5P3hWb+0R8LfEPxW+PenaRp8MzaU09sb2YLmOKAKpkLHGB8oYDPU4FX/APgln/yaHof/AF/3X/oS16t4v+NEvgj4pQ6RfTwnSJ2ijKOAGiLAfMG+pyc54rulpWi1vZfkjzaOtCae15f+lM/Kfxt8UvEvwD+K3xWbSEt7fTm1HV9NismjKwJayvNEFVVK4CqQVA4BVeCBiur/AOCZHhe2+M37SkGu6rELmHwvZy6nErgMv2jKxRk57gyFx7oK8+/bXvILzxz8QILdg841m+UqvXInfivW/wDgjkl14P8AjZ418O61ZT6Xqz6bJE9pextDNFLFNGWjZGAIYDdkHkbTxWOE+y3/ACv8E3+bOnEX5Wltdfi0n+CP0Z/ak1xtD+E926nHnTKh+gBb+aivwe/aC+JGq3/jm4SO7kRY2zhW96/cX9s6F5Pg7IyAkLdLn8UevwE+MCsvjzUN3r/U1it2avZH7Ef8Ei/Ht34t+BevWF3K8x0/UldGc5wJIwCB+MZP41zH/BT34R2txc2fie0iEV1e2xWZkGNzx4G4++0qP+A1S/4IqaXJD8LfHeoMH8ue+toFJ+7lFkY49/3g/SvXP+Cimo26+E9MtXYebHFNIR7MVA/9BNb4hLnjbsv/AEkxoP3ZW7v8zzz9m/44T/Bn4JfBE3kjSabqMmsW17CT95Vulww/2lzx9SO9fbXjLwloHxl+H9zpN9svtH1SANHNHztyMpIp9QcH9D3r8nfi5qT6f+zL8Crm3Yrtu9dIx/18x17V/wAE/wD9suJfE9z8O/E17ixurjGm3ErcW8zf8sz/ALLn8m/3iRCXtLwf9f10NG/ZxjNed/vZ578K/wBnXWfgh+3J4asbqN1hi1FGSRQQk0Z3bXX2I/I5HUV8xftJaldvL4rV55Dt1KcYJ/6atX7u+KPh/pfibXND1qeFV1TSJxLBcAfNtz8yH27+x+pr8Pf2yPD58P614oj27RJfyt+cjGsLvmgn05vx5f8AIaik5yXXl/Dm/wAz5AJJOTyaKKK1EFFFFABRRRQAU6ONpnCoMk02tXwvr1/4X16y1XStQudJ1KzkE1vfWczQzQuOjI6kFSPUHNNWvqJ36H6IaD8DfGUP/BOrw0z6HeIf+Erk1l0aIho7Q2YiEzA8hCyfe6YIPQ5r4i8X3l74R8dm4VtoVUyVb0Fe0aD+2h8Q7fT1juvit4seVVxuk8QXTE/iZK8F+Jvi+Xxtr95q15qEupX107Sz3VxKZZZXJyWZiSWJPc0SblNz72/BJfkhrSKXX/Ntn7I/8E5f2vIPip4UtfAuv3inXbCHGnzyvzcwqP8AVHJ5dB09VH+zz8k/8FF7iLUvFXixYNrSx3k6Ng9w5FfFXwp+KOq/DXX7bUtMvZrK6tnEsE8LbWjccgg+oNd54l/aQ8TeIPElx4mTX7zT/Eslw93/AGpYzG1nSZySzo0e3YTuP3cdacnzSUn8xR92LivK34n7Df8ABMvQdQ0D9kjw3HqNpLZvcXFxcxLMpUvGzDa4HocHB7jmvP8A9uX4V+PPE3ii41Hwromp6l5kKeXJptvJKQwQD+AHBBFfBfw7/bq8daDFH/anxJ8R35XGftetXEpP/fTmum8Q/t8+JtYz5HxD12yz/wA8NVnT+T05y5pKXa34KxFOCpxcd73/ABdz2H9lD/gnz8R/FXxJtPGXxht5bDRbe6GozWupTebeanNu34dSSQpblzJhjnABySPKIviRP8F/2lte+ItjKrTz6/dagI2biSOWZy0ZPoyMV/Gudsf23vFVhbyiT4n+JrtmGB5mt3LfzevnX4k/E7/hJpCbeUt827dnk81PM1KMo6KN/wAbf5F2XLJPd2/C/wDmfv1ca94e/am+Bt5N4Yvo7lL63DJG7ASW9wMMI5B/Cc8emDkZBBr8VP2gP2Z/HC/FV9Is/DeoT6rM+xLKK3dpn5P3VAyw9xxWV8Df2qvEXwru0k03WLvS5QADJbzFNwBzhscMOOhyK+nF/wCCknxNvoV8jx7HbrjkHT7Mn8zDmlZc3MvuHry2Z91fsbfCKD9kH9mPTNO8VzQ6fq9w7ajqa+YG2TuoCwrj7zKiIpxkZDEHHNfE/wC3X+0B/wAJvq11DZvuL/u4o1bO1egH1/qa8e+In7ZGteIvMuNX8R3Ws3vzbXmmLKmeoRfuqPZQBXzmfjR4ig8ZQa/pGuX+hanbszQ6hp909vPFuBVtsiEMuVJBwehIqpSc5c0hJcseWJ93/Fv4M+MoP2OfgrdXeiXVuNOfVJr7zYyrWy3EyvCZAeVDKp5PqB1Ir4KuNav/AAT4/urhXKKJ85VvpXuOmftpfEGPTws3xW8VtKFxl9fuif8A0ZXzp4814+JNZutQkumvLi5kaWWaRy7uxOSzE8kk85NR9ptbMu/uxT6f5t/qfud+wT+1jbfHjwJDoWr3YbxXpcIG+RsteQgYD+pdejevB7nH52/t93kN9rGsywkH/SpAcf75r5r+Cfxu174Q+IbbV9E1KXTtQtG8yC4jIyrfQ8EEZBBBBBIIINP+J3xWufiBBcy3k/nXM8hlkbgbmJyTgcDk9qc/empff+BMfdi4/ceV0UUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH/2Q=="))
            ' Each shadow layer is its own Shadowitem element, and every value is written as a
            ' string. A consumer must parse them back, for example Inset as a Boolean from "False"
            ' and the offsets, blur and spread as numbers.
            xSub = New XElement(xShadowitem)
            xSub.Add(New XAttribute(xInset, "False"))
            xSub.Add(New XAttribute(xPositionX, "2"))
            xSub.Add(New XAttribute(xPositionY, "2"))
            xSub.Add(New XAttribute(xBlur, "6"))
            xSub.Add(New XAttribute(xSpread, "0"))
            ' Written as the decimal text of a signed integer, with no conversion or range check
            ' here; -1 fits a signed 32-bit parse but would fail an unsigned one.
            xSub.Add(New XAttribute(xShadowColor, "-1"))
            ' xSub has no parent yet, so Add attaches this instance directly instead of cloning
            ' it.
            xEl.Add(xSub)
            ' An XDocument accepts only one root element, so adding a second element at this point
            ' would throw. The root goes in here with its attributes and single child already in
            ' place.
            xDoc.Add(xEl)
            result = xDoc

            Return result
        End Get
    End Property

    ''' <summary>
    ''' Returns a four-layer preset with the same fore colour as the subtle sample but a different
    ''' back colour. Its first layer is sharp (blur 0) with offset 0 and 1, and the other three have
    ''' zero offset with blur growing 10, 30 and 75. Each layer has its own colour value, and like
    ''' the subtle sample the whole document is rebuilt on every read.
    ''' </summary>
    Public ReadOnly Property IETwitterGlowSample As XDocument
        Get
            Dim result As XDocument
            Dim ns As XNamespace = XNamespace.Get("")
            Dim xShadowitems As XName = ns.GetName("Shadowitems")
            Dim xTitle As XName = ns.GetName("Title")
            Dim xForeColor As XName = ns.GetName("ForeColor")
            Dim xBackColor As XName = ns.GetName("BackColor")
            Dim xMimetype As XName = ns.GetName("Mimetype")
            Dim xImage As XName = ns.GetName("Image")
            Dim xShadowitem As XName = ns.GetName("Shadowitem")
            Dim xInset As XName = ns.GetName("Inset")
            Dim xPositionX As XName = ns.GetName("PositionX")
            Dim xPositionY As XName = ns.GetName("PositionY")
            Dim xBlur As XName = ns.GetName("Blur")
            Dim xSpread As XName = ns.GetName("Spread")
            Dim xShadowColor As XName = ns.GetName("ShadowColor")

            ' Same construction as the subtle sample; only the root attribute values and the list
            ' of Shadowitem children differ.
            Dim xDoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim xEl As XElement
            Dim xSub As XElement

            xEl = New XElement(xShadowitems)
            ' The hyphenated title is the only root value that identifies this preset; it is not
            ' checked against any other title.
            xEl.Add(New XAttribute(xTitle, "IE-Twitter-Glow-Sample"))
            xEl.Add(New XAttribute(xForeColor, "#FFFFFF"))
            xEl.Add(New XAttribute(xBackColor, "#696969"))
            xEl.Add(New XAttribute(xMimetype, "jpg"))
            xEl.Add(New XAttribute(xImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDhKWilFUZhgUtL/Ol5pkjcUu2lpQKdhXExRinbaULTFcbtNLtp+0+lKFp2JuM20u2pNtFOwrkW2k21NSbaLBzEW2kIqXbSFaVh3IsUm2n7aTBpFXG7aSn0lKxVxmBRt9KdgetIRikMZRTiKbSKH0o60lKvWmJiilwacq5p23npVpGPMMC5p+005VqUR9KpRIciLacUKpqz5fy0LHV8pnzkG2l2HHWp9lKI+OlPlFzkCxmn+X71OsdKU9qrlI5ysyUzYcirZj4pnl80uUfOV9hpGU81b8umtHS5R+01KZU0m2rXl0xo+lTymimV9tMIq0U4qFl5qeUuMiKkx8tOK0nO2oNUNoooqTRBSr1pKVfvUClsTJ0qYJuqNa1/D91Z2GsWtxf2C6rZRyBpbN5WiEy913KQw+oNdMFd2OGpLlVyktuSKkWE19zfCX4O/Bz4seDodcsPCLW/ztBPbyahdExSKASufN54IP4143+0x+z/AB/DDVYdY0K3ZfDF4RGI97ObWXH3CzEkhsEgk+o9M6e6p+zas/6/pGTjU9n7RO6PBFh+WnLb16t8F5fBl1run6F4p8Kf2w2o3qQR3y3s8TxbyqKuxHVSAec9ea2fixdfD3wz44l0bQ/A6+RpN40d282o3P8ApW1WVo+XO0biDuGD8voa6OXlkoW3OPmbpuonov6/Q8Pa3py2/wAtfb3wh+Dfws+KXge117/hDfsUju8UkP8AaV0wVlODg+byK4n4kW/wW+Gvi+78P3nw+vrua2EbNNDqU4U7kDdDLnvUXjz8nK7/ANeZpyydP2qkuX5/5HywLekaP8a+wNE8EfBP4heB/EV94c0N4NU0+wmnME17ciSJhGSrYMhDAHHqK+UIbKS6uI4YY2mmkYIkcYJZmJwAAOpJq4pTk42aaJqXpQjUck077eVv8zP8kkUgt+a+z/hj+y34c8F+GT4j+IKreXUMJuZbOV8W9ooGcMAf3jDvn5ecYPU8PeftA/D2PXvKtvhToM2jK23znsYBOw9QNmPzNTeMpOEFew3GUYqdR8t9u580+TimNDX2x4p/Zy8FfFzwfD4l8CKmjXlzEZYUjyLeVuhjdP8AlmQQRlcYOcg18pabbweE/FnleI9EOox2crxXemTSvCSwBUgshBBB54POPSnDlqNx2a6CqKVJKTd4vqcp9nOKikhxX3x4A+Bfwh+IXhHT9fsPCrpbXaE+XJf3W5GBKsp/e9mBFfOX7R3wQf4U+Jln0+KRvDd+xa0kYlvJbqYWJ5JHUE9R6kGs+aDn7PZmvJUjD2t015Hh/lVBJHg17v8AAGDwF4m8RaX4W8T+Dxf3d7K0aaol/cRtuIJUMiuqgcYyOa5L41Xfg8+I7jTPCXhn+woNPuJoJLhryaZrna20HDswUDaSMf3uaia5ZKNtzSnLmTlfb+v0PLmWo26VYdagfpXNJHbF3I6KKKzOhBTk+8KbTo/vChbilsWI+1WofvGqsfarMf3jXVT3PPqbH1D8GfidcfCn4I6brMSedbP4te3u4e7wtaKSB7gqCPpX1rcW+hfFPwS0biPU9D1a37HhlPIIPZgefUEV8G7sfssW3/Y4P/6Riu3/AGVPjl/whurJ4X1ifGiX0n7iWQ8W0x/krfoefWuuvS9s5W+JW/8ASY/0jCnX9hKKl8L/AA1ev+Zz1x8M7/4WfHXw5o94DJD/AGtaSWt1jieIzrtb2PYjsQfY1zPxg/5K14v/AOwpcf8Aow199eOvh9p3jtdImuFCXulXsN9aXKj5lKOrMv8AusFwfwPavgf4xD/i7Pi7/sKXH/oZow9V1pq+6T/QyxeHWHoz5dnJW+6R9cfsif8AJHLf/r9n/mK8k+KngO++IH7UE2nW1nJc2pkszdyqhKRQiJC5Y9B8oOM9TgV63+yJ/wAkct/+v2f+Yqn4h/aAvPCXx3bwlfwQyaJNJbwpMoxJE0iLyT3G5vwFF5xxcnBXdv8AImlGEsuUartG7v8A+BM+ZNS8USfDn4reMzpltEltJcajpptUGyMQuzoFAHQL8pA/2RXUfsl+E4PEfxYhurmMSRaVbPeqGGQZMqiZ+hfcPdRXnvxRGfih4u/7DF5/6PevZP2OWk0f4na3pl7DJa3jaeymGZSjqySJlSp5B5PHtXVH+E5deX9P+CcWsq0ab+Hm/Nr/AC/A9a/a+1yTSfhE9tGxX+0b2K2Yg/wgNIf/AEWPzr4T3fvK+2f20oXk+GOlyKMrHqse72zFKP518S/8tK5MHpT07/5HbmDbrJPov8z7Q/Yp1iS68C61pzszLaXwkTJ4VXQcD8VJ/GvOv20PCcGk+ONL1qBFQ6tbMJgB96SIgFvxVkH/AAGuy/YftGTRvFVyd2ySeCMemVVyce/zD9Kx/wBuO/ik1PwnZqwM8MNzK69wrtGFP5o35U6lo45Wfb/0kKfvZa29dX/6Xb/gD/h38WH+FPwx+GNxOC+kX02owXqKOQon4ce6kn8Ca+i/F3hfRvit4Jn027K3Wm6hCHhuIjkqcZSRD6g4P6Hg18S+Om/4sB8MP+u+p/8Ao8V6N+yj8cRpt1F4L1u4xazN/wAS6eQ8RuesRPoe3vx3FRUo+1g5R+JN/n+aN6WI9jKEJ/C4r5P/ACPPvh74F1L4c/tJeHtD1SPbcW9+u2QD5ZoyG2yL7EflyOoNeTePuPGniD/r/uP/AEY1fpR4u+HOn+KvEHh3XXUQ6rot0JoZ1HLxnh429RzkehHuc/mx8Qhjxp4g/wCwhcf+jGrFVfbSi3uk7/8AkoPDuhKdvhbjb/ybT5HLSfdqtJ0qzJ92q0nSsZHbTIqKKKxOtBSr96kpV+8KBS2J1arMLfNVIZFaeia1eeH9VtdS0+4a1vrWRZYZkxlGHQjNdFN66nHUjdaHvd14I123/ZNs520u62t4jbUSvlHclubcxiUjqF3Dr6EHpXh8c21hzXdr+0t8TP8Aob778o//AImuD1TWrvXdVutRv52ur26kaaaZ8Zd2OSTj3roVSXO5Prb8El+hyzpxlFLqj7j/AGVfjiPGWkp4W1mfOtWUf+jzSHm5hHbPdl/Uc+tfMHxkl/4ux4vH/UUuP/RhriNB8RXvhvVbTU9OuGtr21kEsUqHlWFajfEDWW8ZT+KYbr7LrUty919ogUDbIxJJUHOOpraLiqvtF13/AAMJOUsP7CXRq3pZn3L+yZY3Nl8G7E3MEkBmuZpYxIpBZCwww9jivE/2lvh/4uvvi/farpPh7VNQtpo4JILqwtJJ1BVFU8oDghlPBrzEftIfEfH/ACNt7+Sf/E0v/DSHxGx/yNt7+Sf/ABNSudVvbJoE6Sw31ZptfLvc9V+EP7N/irxN40i8SeNbV7CxW4+2zR3RHn3khYtgoPugty27HHAHOR5o3xJn8K/HHUfFdmfNEer3E2zP+shaRgV/FDj8qq/8NHfEYg/8Vbe/kn/xNeczXJkkZ2bczHJJ7mtIzmp80mrWtb1MpQp+z5aad7p3flf/ADP0U8aWumftA/By+j0K7juDdxLNasSAUmQhlRv7pyNp9Mmvgy68I65Y+IDos+j3qavu2iy8hjKT7KBkj3HBpfBvxK8Q/D+6NxoWqTWLMfnjQ5R+nVTwenXrXpq/tl/EMLt83TT7m05/9CrKnF0W+TVPobVZRxCXtNJLqj6X+Dfhm3+BPwhEviOeOwndmvr4u4IjdgAEHqQqqMDvnFfGnxe+JE/xQ8eX+ssrJA5ENrCeSkK8KPqeSfdjWX46+LXif4iTB9c1WW7iViyW6/LEn0Uf1rB8P+KNR8K6xBquk3b2OoW+TFcR43JkFT19iR+NKN1UdWe7/AdRqVJUaa91fie3fEjwjren/s7fDqe40y6iS0lvXud0RBgWWXdGXH8IYDqfUeorwoXTQzJIjlHU7lZTggjoRXff8NJfEnH/ACN17n6J/wDE15vqGozaheTXVxIZbiZ2kkkbqzMckn6k04zlFvte4ThGoopdFY+/f2ZfjgnxN8OjStTmH/CR6cgEm483EfQSD37H35718L/ECTPjTxB/2ELj/wBGNUPhLxpqngfxBaa1o9yba/tW3I3UH1Vh3BHBFZGqapLq2o3V7cEGe5laaQqMDcxJOB9TXPJL2vtI7NP79Dpi5SpKnLo/wKclQSdKlZqgk6VjI6oDKKKKyOlBSr1pKVetAnsOBp2cGmUv0qzImV6kV6rK1SBqpMzcS2JPlpVkqr5ny0qSVpzGXIXPNpfN+WqvmUvmfL1quYjkLayUpkqqslO8z3/WnzEchOZOKb5hqEye9M8zkUcxXsyx5lML1D5lIz1PMXyE3mcVG0nIqIvTS3IqXItQJPMqJm5o3VGTzUXNFEfupjdKKb/D+NRfQ0SEoooqTVDd1KDTaUUgJM0U2jdVEWHU7dTM0tO4miTdQrYplFMmxNuo3A1Fupd1O5NiXNLuNRZpdxp3FYk3Gkpm6kzRcLD91IzVHuo3UrlWFLUm6m0VJVh26m0U2lcdh2fem0Uh4pFBupN1JRSKP//Z"))
            ' Children keep the order in which they are added, so the layers appear in document
            ' order with blur 0, 10, 30 and 75. Any consumer that walks the children in sequence
            ' sees them in that order.
            xSub = New XElement(xShadowitem)
            xSub.Add(New XAttribute(xInset, "False"))
            xSub.Add(New XAttribute(xPositionX, "0"))
            xSub.Add(New XAttribute(xPositionY, "1"))
            xSub.Add(New XAttribute(xBlur, "0"))
            xSub.Add(New XAttribute(xSpread, "0"))
            ' The getter writes any integer as text, so negative values are accepted here. A
            ' reader must parse into a signed 32-bit type: -1711276033 lies within Int32's minimum
            ' of -2147483648, but an unsigned parse would reject it.
            xSub.Add(New XAttribute(xShadowColor, "-1711276033"))
            xEl.Add(xSub)
            ' Reassigning xSub does not detach the previous layer, which is already a child of
            ' xEl. The variable simply points at a fresh element for the next layer.
            xSub = New XElement(xShadowitem)
            xSub.Add(New XAttribute(xInset, "False"))
            xSub.Add(New XAttribute(xPositionX, "0"))
            xSub.Add(New XAttribute(xPositionY, "0"))
            ' Zero offset on both axes with blur 10; only the first layer of this preset has a
            ' nonzero offset.
            xSub.Add(New XAttribute(xBlur, "10"))
            xSub.Add(New XAttribute(xSpread, "0"))
            ' At -2142656549 this is the most negative colour value of the four and still within
            ' Int32, so the same signed parse applies to every layer.
            xSub.Add(New XAttribute(xShadowColor, "-2142656549"))
            xEl.Add(xSub)
            xSub = New XElement(xShadowitem)
            xSub.Add(New XAttribute(xInset, "False"))
            xSub.Add(New XAttribute(xPositionX, "0"))
            xSub.Add(New XAttribute(xPositionY, "0"))
            ' Blur 30 with zero offset and spread; the three zero-offset layers differ only in
            ' blur and colour.
            xSub.Add(New XAttribute(xBlur, "30"))
            xSub.Add(New XAttribute(xSpread, "0"))
            xSub.Add(New XAttribute(xShadowColor, "-1302538497"))
            xEl.Add(xSub)
            xSub = New XElement(xShadowitem)
            xSub.Add(New XAttribute(xInset, "False"))
            xSub.Add(New XAttribute(xPositionX, "0"))
            xSub.Add(New XAttribute(xPositionY, "0"))
            ' Largest blur of the set at 75. Across the four layers Blur runs 0, 10, 30 and 75,
            ' and every layer has Spread 0 and Inset "False".
            xSub.Add(New XAttribute(xBlur, "75"))
            xSub.Add(New XAttribute(xSpread, "0"))
            xSub.Add(New XAttribute(xShadowColor, "-866330881"))
            xEl.Add(xSub)
            ' The root is attached last, so the document ends up holding one Shadowitems element
            ' with exactly four Shadowitem children.
            xDoc.Add(xEl)
            result = xDoc

            ' Each read hands back a new, independent document, with the four layer elements and
            ' the image string rebuilt every time.
            Return result
        End Get
    End Property
#End Region

End Class
