' Builds, on each read of the property, a new XML preset for a "3DInset" text shadow style. The
' root element carries a title, text and background colours and an inline preview image. Sixteen
' child elements follow, each describing one shadow layer. The layers alternate between two colour
' values and move one unit further along negative X and positive Y with each pair, so together
' they form two interleaved diagonal runs of offsets. Every name is in the empty namespace, so
' elements and attributes serialise unqualified, and nothing is cached between calls.
Imports System.Drawing
Imports System.Xml.Linq

Partial Public Class TextShadowEffects
#Region "Shodwoeffects"
    ''' <summary>
    ''' The getter rebuilds the whole tree every time it runs, so repeated reads each pay for a full
    ''' rebuild and return distinct XDocument instances. A change a caller makes to one result never
    ''' shows up in a later read.
    ''' </summary>
    Public ReadOnly Property TreeDInset As XDocument
        Get
            'Three-D Inset
            Dim ns = XNamespace.Get("")
            ' Name of the root element
            Dim shadowitems As XName = ns.GetName("Shadowitems")
            ' Inner Shadow name elements
            Dim title As XName = ns.GetName("Title")
            ' ForeColor and BackColor are stored on the root as hex colour strings, while each
            ' layer's ShadowColor holds a signed decimal integer as text. Code that reads this
            ' preset therefore has to parse the two colour formats differently.
            Dim textColor As XName = ns.GetName("ForeColor")
            Dim backColor As XName = ns.GetName("BackColor")
            ' Images
            Dim imageType As XName = ns.GetName("Mimetype")
            ' The image is kept as an attribute rather than as element text, so the whole preset,
            ' preview included, sits on the single root element and its children.
            Dim image As XName = ns.GetName("Image")
            ' Shadowitem attributes name
            Dim shadowitem As XName = ns.GetName("Shadowitem")
            ' This variable is called inner but maps to the attribute name "Inset". Every layer in
            ' this preset writes "False" to it.
            Dim inner As XName = ns.GetName("Inset")
            ' PositionX and PositionY hold whole-number offsets written as strings. Blur and
            ' Spread are written as "0" on all sixteen layers, so only the offset and the colour
            ' differ from one layer to the next.
            Dim positionX As XName = ns.GetName("PositionX")
            Dim positionY As XName = ns.GetName("PositionY")
            Dim blur As XName = ns.GetName("Blur")
            Dim spread As XName = ns.GetName("Spread")
            ' ShadowColor values are negative decimal integers in string form, and only two
            ' distinct values occur in this preset.
            Dim shadowColor As XName = ns.GetName("ShadowColor")
            ' Creating a document using the Name
            Dim document As XDocument

            ' Creating new document instance
            Dim declaration As XDeclaration = New XDeclaration("1.0", "utf-8", Nothing)
            ' Passing Nothing as content adds nothing, so the document starts with only the
            ' declaration. The root is attached at the very end, once all of its children have
            ' been built.
            document = New XDocument(declaration, Nothing)
            ' node is the one root element. shadow is a scratch variable that is set to a
            ' brand-new XElement before each layer, so no layer's attributes carry over into the
            ' next.
            Dim node As XElement
            Dim shadow As XElement

            ' Creating elements
            node = New XElement(shadowitems)
            ' adding a title and color attributes
            node.Add(New XAttribute(title, "3DInset"))
            node.Add(New XAttribute(textColor, "#FFFFFF"))
            node.Add(New XAttribute(backColor, "#000000"))
            ' add image
            node.Add(New XAttribute(imageType, "jpg"))
            ' The encoded image data is stored inline so the preset needs no external file. Its
            ' format is named by the Mimetype attribute added just before, and the value has to
            ' stay a single unbroken string to remain readable.
            node.Add(New XAttribute(image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiivrP9kn9mnSfElr/AMJZ8RvC19qGgXkbrpENzP8AZrK6I4aSQwzLdEA8LsQITnL8Yq4xctjOU1C1/wCv+GPkyiv3R+F//BPX9mH4jeEbfVz8J2sZmYxywnX9UK7hjlT9p5U5HNfEP7e3/BOfU/hF8TtEvPhToN3qXgzxPOtlZ6bA7zyadebcmFnkYsY2VWkEjtgYcMQFBMTvCag1q9P69TWH7yLkumv9eh8GUV+o/wCz5+x/8Gr/APsTQfE/wzn16+DCHUL7VtZuLe8dyQGlVbK7a3EQJwqgsxAGWOc1e+JX7MfwL8P/ABEn0bTvgTc22k2t29tFqs/iC7e2uWTKu0q/2h54jVunlxZLD72FZTpKDUkr3uZKonFy7H5VUV+6fwx/4Jyfs3+NPB9rqeo/CmK0vHJWRIPEGqmMkfxLm6yAQehrzb4lfsq/sw/DvxpfaAfgd9vFr5f+kf8ACW6nHu3Irfd804xux17VLi1Ll6jUk48/Q/HWiv2L1b9kH9lfxV8F/iDrHhz4bz6N4k0Xw/fX8MdxreoOY5I7d2SRM3JV1DgfeHbkYNfkn4C8B678TvGGl+F/DOnS6rrmpTCG2tYRyx6kk9AoAJLHgAEngUlGTqeyS10/G/8AkbONqKr391tr7km/zRgUV+1/7PX/AAS/+FHwF8GDxR8VLa38deI7eD7TdC+Utp1qccxx2/SXrjMgbcQCFXOKr3Gr/CZtcBtf2e/hn/ZG7Ahm8N2n2hh6+YI9qn/gJx6mr5Pe5U7sw57Lmasj8WKK/Zz4+f8ABMn4XftBeAH8X/COxj8BeK5omnhsoSV0+6kA/wBTJDkiA5GA0WFGclW4r4//AGcf2P7Dw+upXvxn8B6jJqDs0Vjo+rXLWdsESTbJI/2adbnzCysE3Kke0Fg0mQBEE5ScJaNd/wBO5cmoxU1qmfEdFfvB4F/4Jx/sweNfC1hrC/CmSya4TL28mv6mSjA4Iz9p5Geh9Ow6V+e/7YH/AATr8R/Cb4+WGk+BNH1DVvA/iaR59Mlg2yHT1X5preSSWRVHlr8ytK6hlIy2QxqZPlmoNb/1/XT8BxtKLmnsfE9FfrH+z7+x38CfFd5o+i638LJdQDIIZ73UdcvYtQ8z/npKttdG3+Y/wxcAdyevxN+2wnwp0H4mXHhP4YeAk8Iw6Hcz297djVbm9a8bcAoPmzSBdoUnACkFyGHy06n7uSi+oqX71NrS2/8Al/X5HzrRRRQMKKKKACiiigDS8M6tbaF4g07UbzS7XW7W1nSWTTrwuIbhQclHKMrYPsf8K/WT9m/xVa/tMeHE8Tw2z6bYW8v2G4tCoVbdkVSIIsALsCsmMAAAjjPA/Imv1R/4JY/8m/67/wBjJP8A+k1tXTTk1Tm+yuvW6X6nFiFytTW70/M+z9T8aXHwv8F6Df6eo8iPV/s8ltk7ZIfI5T68DHuB1r2iKbR/iZ4MJRvtekapblTtbB2sMEZHRgfyIr5y+MkIm+E9gp4/4nJIPp+4PNYv7PPxfbwPrJ0jVJQujXjgOzHiCQ4Ak+h4B/A+grKEfaxae/8AwEEJunyvp/wTrdG+GafDHxRaafjzma5jZbphgypvGD7fT1rzXQWg+InxC8dazdRyAaZ4k1DSRHK+7JgmZAR7EY47dPevszxD4dt/EUNszbRPbyrNDKO2CCR9CB/Kvi74N/8AIV+K3/Y/65/6UVtCfM7dVF/nFX/FnZGjFxu9nOK+XLUdvvSPrT4RgL4RUAYAncAD8K8f1v4Zt48/aD1+6urKSXT7WW2j/exny3byI2J5GGUA49M8c4Ir2D4R/wDIoj/ru/8ASvPNW+M+t+Hfj1eeHZ3iufD26FTE0aq8AeNMurjBPzNkg564GO0K/tdN7f5Cq2UJc23/AAT44/aq+MK/Ae28Y6Ro2nx3+peJJb7Q7HSocAlblZIiFjU7iFDDaADyUGPmyPRP+Cbv7G9v8A7ca74ijjufHepWokusYZdPi4ItkbudxBdgcFlUDIUMfln4R6PcfFn/AIKW/EXUvEEr6hbeEdY1eezikGUjMV40Nuir0G0vvGOSy565r9N/hNq3/Fc3dpcAwzG3eMRycMGVgSuD3xmnSvGmpveS/BX/ABve/wDwWTUfN+6XwRf3ydv0tb0vpoeff8FHvjlF8C/gVpt/PYyahBq2uW+nSxQyBGCeXLMWGRzgwjjjr1r50+Feqab8VfCthr+jSNPY3yExh12ujAkMrjsVYEHtxxkc12P/AAWqs5Zv2Z/Cc6KWjg8WQbyOwNpdAH88D8a+df8AgmHqkupfD7xZpDbnW01OOZOckiSMDaPQZjJ/Gowvve1T6a/gv8xYiL/d2W+n56/h/TP0v/ZskaLwvfWh3FY5lcMx+8zLhj+a1yXx2+GlldfEO21x1Xyrq3Xzosf6yRDjJ9tu38q734H6d9hs9TO35i0as46EgMcD6Zqh8a7xJNX0+1B/eRQtI30ZsD/0E1ppOvF9P+ARblpSS/rU5W++Jc/wxsfBN2A0mn3El5Fd24P34w0fI7bl6j8eea9l8QaLpPxQ8FTWUkvnabqUAaOeE4Izyrj3BwcH0wa+YvjdH5ngfwbg7XWW8KtnGDuj/wA/550v2a/jB/YF8vhjVpCmn3EmLd3OBbzH+H2Vj+R/E1U4e05l1uyYz9nyvpY6LwD4CHw98aafprx4njuFBlx/rF7MPY1+Cvxm/wCSweOf+w7ff+lD1/TBrHh2DVb7T70jZdWcodX9Vzyp/wA9a/me+M3/ACWDxz/2Hb7/ANKHryaknLFU778s/wA4HpRjGNCSirK8f/bjj6KKK6znCiiigAooooAK/VH/AIJY/wDJv+u/9jJP/wCk1tX5YRRPNIkcaNJI5CqijJYnoAPWv1N/ZL0HX/2d/gM2gasZtO8UatfyaqYbWXy5tOjeKJESRsHEhEe4qMFQwBIORXTTjenUv1SX/kyf5I5K/vcsfO/4M+n/ANo6+vfB/wAG9C1KfSLy40pteAv7qGIsNPt2t5ALmUAcRB1VWY4A3gk4zXi0yF8Sx/fXkf7Q9/z/AF9wBxHx2/ai8ZfCnwj/AGnH8QL+1vnYrbWd1Pc3LXbgfdVVuI9oGQWckgDsSQD5P+yz+1BqHxUvr3QPGmo/bPFMkkl3b38xAe9Uks6n1dckjHVc9NrEqkrScV/WiCUeWnGfTb8d/wBP6Z+mX7NHxgGtWMXhbVJv9LgT/QZpG5kQdYjnqyjpjt6YGfFvg3/yFfit/wBj/rn/AKUV5D48+IyfCfSZNehmKakjKLG2iLedcXR/1Uce0Fi7NxwD3OMdN74S+IPFvgP4e3o8UzNaeP8AxDql3r2pf2VKITYS3D7/ACiwB+YdWVcYzt3davRzlLyt824v9Hf/AIJtTq+zpRi/5k16KM0/xkrf8A++fhXay2vhOMTRtGXld1DDGVOMGvlb9tKPxt4V1DWNY8GeD/EHiTWr5ESxOi6TPejzPKCrvaIfu1DLkkkYAODkrnh/+Fo+M/8Aobtd/wDBlN/8VR/wtHxn/wBDdrv/AIMpv/iqzcG3dMn2yd7ol/4J3/sV+O/h7r/iP4o/Fh3tvFXiRmkk06Z0ecBpTLJLMVJAkkfB2j7o68sQnW6l8RLnw98S5dftWB/0t5UXtjcd0eewIPPucdjXzt8ev2yvEXwb0iFU8W6xf6/csjQaa2pzkGION7PhxtUqGUH+92IBxveD/iVo/wAVPDNrrmi3IuLOYANGcCSBwOY3GflYZ6e+QSDltE3KSa2jpbt/X5mUkoxu1rLW59fftJ/D/Tf20P2WPE3h3w9dQtql1ClzYLMQrQX0LCRI5M/c3FTGW/uuSMivh3/gmX8JfFfgG9+Jul+I/D2paHraXdnayWl9btHIuxZSdoI5B3g7hkEYI9a9I0PxJqvhi+F5pOo3OnXI48y2lKEjOcHHUcDg8V3DftLfEWGFi3iXZGoyWaztuAO5JjrONNUpTlHaS1Xo1r+FvuLdZ1IRhPo/6X36/f3PrGTWtE+C/wAPbzWvEt9Dpdlbo1zcyzOABhc7R6nA/nXzF8IfjY/7Rnhmfx4lu1tbapqN1HZ25ySlvFM0UQPuVQMR6sa/Of8Aa1/ay8Q/HjXF8G6FqV94gtpZxBJcRlpWvpWYAQ26DpHux90fOcY+X731t8A7TW/gH8BPDvgm5uZLLxXAZri9l0252mzaSV5BB5i/eYBgH2EAEEbmGaMPJ80q0trWXrdfp/WqCs1yRgu936Wf6nt/7Sl5qPg3wv8ADpr3R7w6Pc3N3b3OqRxlo7CZ2jNuJsD5FkIdQ54DBR1YEeUTIY2EsfVR8wU9R1/z9PYE+b/tD/tX+OPhN4bjubL4hX0GqXAZbewuZrm4knP94EXCBFXuxDDtg9K4/wDZW/aLm+Lmlz6N4juzL4usgZXuHI3X0Zb/AFnH8YJAbjuDyT8rpy55SXb+vnb8vmTU+CLtpt+O/wCiP00/Z3+Ly+NNGXRNSm3axZx/u5JDzcxDjPqWXofz55Nfz3/Gb/ksHjn/ALDt9/6UPX6QfFH43D9n/Q5fE1jfR22sQnOnwl8NJP2UYByMdeMY68YNfl94g1u68S69qWr3pVr3ULmS7nZF2qZJGLNgdhkniuGtHnxUakekWn6txf6a/LuddGTjRcH1at8r/wCZQooorYAooooAKKKKALui61f+G9Ws9U0u8m0/UbOVZ7e6t3KSROpyGUjoQa9Qk/a0+K8sjO/ixndjlmbT7Ukn1J8qvIqKrmdrXJ5Yt3aN7xp48174iax/aniLUpNTvtgiEjqqKqjoqqoCqOp4AyST1NZek6teaHqdrqOn3D2l9ayrNDPGcMjqcgj8aq0Uk3F3RT95WZ6H4o+P3jjxV4w0rxPNrc1jq+lbWsZLAmEW7gDLqAfvN/F65x93AG037WfxWZizeKiWJySdPtcn/wAhV5FRRzMnlT3R65/w1j8Vf+hp/wDKdaf/ABqj/hrH4q/9DT/5TrT/AONV5HRT5n3Dlj2NHxF4j1PxbrV1q2sXkl/qN0++WeU8sfTA4AA4AGAAABWl4H+IniP4cak194d1WbTZpABIqYaOUDoHRgVbGTjI4zxXOUUk3HYclzfEfQ0P7cXj6KJUbTvD8zAYMj2swJ9+JgP0rhfiL+0X44+Jlq9lqWprZ6Y/37DTk8mJ/wDeOSzD2ZiOBxXmdFDbluKMVHVI1fCvivWPA/iCx13QNRuNJ1eyfzLe8tXKvG2MHnuCCQQeCCQcg16P/wANZfFU8nxV/wCU+0/+NV5HRT5na1w5U9WjY8WeMNZ8da3Nq+vX8mo6hKArTSADAHRVUABR7AAcmovDPibU/B+vWWs6PdvY6lZyeZDPH1B6EEHgggkEHggkHg1mUVMfcs46FPXRnVfEf4ma98VPEDavr1yJZtuyKGIFYoV9EUk4yeTkkn1rlaKKSSWiAKKKKYBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB/9k="))
            ' xnodeItem refers to the same XElement as node, not a copy, so every layer added
            ' through it becomes a direct child of the root.
            Dim xnodeItem = node
            ' Adding shadow item icon Left
            shadow = New XElement(shadowitem)
            ' Layers are written in pairs. For pair k, with k running from 0 to 7, the first layer
            ' sits at (-k, k+1) and the second at (-(k+1), k). This first pair, k = 0, gives (0,
            ' 1) and then (-1, 0).
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "0"))
            shadow.Add(New XAttribute(positionY, "1"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            ' This colour value is used by the first layer of every pair.
            shadow.Add(New XAttribute(shadowColor, "-8352365"))
            ' Children are appended in call order, and that order is their document order, so the
            ' alternation of colours is preserved for any reader that walks the children in
            ' sequence.
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Top
            shadow = New XElement(shadowitem)
            ' The second layer of each pair swaps the magnitudes of the first layer's offsets and
            ' uses the other colour value. This keeps the two colour runs one unit apart along the
            ' diagonal.
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-1"))
            shadow.Add(New XAttribute(positionY, "0"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            ' This colour value is used by the second layer of every pair.
            shadow.Add(New XAttribute(shadowColor, "-3288363"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Left
            shadow = New XElement(shadowitem)
            ' Pair k = 1 places layers at (-1, 2) and (-2, 1), one unit further out on both axes
            ' than pair 0.
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-1"))
            shadow.Add(New XAttribute(positionY, "2"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-8352365"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Top
            shadow = New XElement(shadowitem)
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-2"))
            shadow.Add(New XAttribute(positionY, "1"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-3288363"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Left
            shadow = New XElement(shadowitem)
            ' Pair k = 2 places layers at (-2, 3) and (-3, 2).
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-2"))
            shadow.Add(New XAttribute(positionY, "3"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-8352365"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Top
            shadow = New XElement(shadowitem)
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-3"))
            shadow.Add(New XAttribute(positionY, "2"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-3288363"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Left
            shadow = New XElement(shadowitem)
            ' Pair k = 3 places layers at (-3, 4) and (-4, 3). Within each pair the first-colour
            ' layer always comes before the second-colour layer.
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-3"))
            shadow.Add(New XAttribute(positionY, "4"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-8352365"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Top
            shadow = New XElement(shadowitem)
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-4"))
            shadow.Add(New XAttribute(positionY, "3"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-3288363"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Left
            shadow = New XElement(shadowitem)
            ' Pair k = 4 places layers at (-4, 5) and (-5, 4).
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-4"))
            shadow.Add(New XAttribute(positionY, "5"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-8352365"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Top
            shadow = New XElement(shadowitem)
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-5"))
            shadow.Add(New XAttribute(positionY, "4"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-3288363"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Left
            shadow = New XElement(shadowitem)
            ' Pair k = 5 places layers at (-5, 6) and (-6, 5).
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-5"))
            shadow.Add(New XAttribute(positionY, "6"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-8352365"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Top
            shadow = New XElement(shadowitem)
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-6"))
            shadow.Add(New XAttribute(positionY, "5"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-3288363"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Left
            shadow = New XElement(shadowitem)
            ' Pair k = 6 places layers at (-6, 7) and (-7, 6).
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-6"))
            shadow.Add(New XAttribute(positionY, "7"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-8352365"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Top
            shadow = New XElement(shadowitem)
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-7"))
            shadow.Add(New XAttribute(positionY, "6"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-3288363"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Left
            shadow = New XElement(shadowitem)
            ' Pair k = 7 is the last pair, at (-7, 8) and (-8, 7), so the largest offset magnitude
            ' in the preset is 8. A further pair with k = 8 would follow the same formula at (-8,
            ' 9) and (-9, 8).
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-7"))
            shadow.Add(New XAttribute(positionY, "8"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-8352365"))
            xnodeItem.Add(shadow)
            ' Adding shadow item icon Top
            shadow = New XElement(shadowitem)
            shadow.Add(New XAttribute(inner, "False"))
            shadow.Add(New XAttribute(positionX, "-8"))
            shadow.Add(New XAttribute(positionY, "7"))
            shadow.Add(New XAttribute(blur, "0"))
            shadow.Add(New XAttribute(spread, "0"))
            shadow.Add(New XAttribute(shadowColor, "-3288363"))
            ' This is the sixteenth and final layer, which gives eight pairs in total, half using
            ' each colour value.
            xnodeItem.Add(shadow)

            ' An XDocument accepts only one root element, so the root is added exactly once, after
            ' its full subtree has been built. A second element added here would throw.
            document.Add(node)
            ' The caller receives the newly built document, complete with its declaration and the
            ' root that holds all sixteen layers.
            Return document
        End Get
    End Property
#End Region
End Class
