' Builds a text-shadow preset as a fresh XML document on every read. It has a single Shadowitems
' root that carries the preset's title, fore and back colors and an embedded preview picture, and
' thirteen Shadowitem children beneath it. Each child describes one shadow layer as string
' attributes: inset flag, X and Y offset, blur, spread and color. The layers step diagonally one
' unit at a time toward larger X and Y, alternating between two color values, so their offsets
' grow from 1 up to 7. Nothing is cached or shared between reads, so callers never see each
' other's edits.
Imports System.Drawing.Drawing2D, System.Drawing.Imaging, System.Drawing
Imports System.Runtime.InteropServices, System.Collections.Generic
Imports System.Xml.Linq

Partial Public Class TextShadowEffects

    ''' <summary>
    ''' Read-only and rebuilt from scratch inside Get, so a caller that modifies or re-parents the
    ''' returned document cannot affect what the next read returns.
    ''' </summary>
    Public ReadOnly Property TreeDGlow() As XDocument
        Get
            ' Every element and attribute name below is drawn from this one namespace object, so
            ' changing it would re-qualify all names in the output at once.
            Dim xn As XNamespace = XNamespace.Get("")
            ' SE names the single root element, and SI (below) names each per-layer child; every
            ' other XName here is used only as an attribute name.
            Dim SE As XName = xn.GetName("Shadowitems")
            Dim Title As XName = xn.GetName("Title")
            Dim ForeColor As XName = xn.GetName("ForeColor")
            Dim BackColor As XName = xn.GetName("BackColor")
            Dim Mimetype As XName = xn.GetName("Mimetype")
            Dim Image As XName = xn.GetName("Image")
            Dim SI As XName = xn.GetName("Shadowitem")
            Dim Inset As XName = xn.GetName("Inset")
            Dim PositionX As XName = xn.GetName("PositionX")
            Dim PositionY As XName = xn.GetName("PositionY")
            Dim Blur As XName = xn.GetName("Blur")
            Dim Spread As XName = xn.GetName("Spread")
            Dim ShadowColor As XName = xn.GetName("ShadowColor")

            ' G14 is a scratch reference that is pointed at a new layer element for each shadow;
            ' the branch keeps every element added to it, so reassigning G14 loses nothing.
            Dim xmldoc As XDocument
            Dim branch As XElement
            Dim G14 As XElement


            ' The declaration records version 1.0 and utf-8 with standalone left unset;
            ' XDocument.Save writes it, while XDocument.ToString leaves it out.
            xmldoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With xmldoc

                ' The root is filled with attributes and all layers first, and is attached to the
                ' document only at the end.
                branch = New XElement(SE)
                ' Colors are stored as hash-prefixed hex text and every value is a string, so
                ' readers must parse them; Image holds the preview picture as text in the format
                ' named by Mimetype.
                branch.Add(New XAttribute(Title, "3DGlow"), _
                           New XAttribute(ForeColor, "#FFFFFF"), _
                           New XAttribute(BackColor, "#000000"), _
                           New XAttribute(Mimetype, "jpg"), _
                           New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiug+H+oaHpfjXRrvxNpq6x4fiuUa+sXaVRNFn5lzE6P/AN8up4601uJ6K5z9Fful8Lf+Cfv7KHxW8C6T4o0n4as9lfwrIu7XNVQ8jkYNzmvlz9vn/gmNpPwz8O3Hjj4R2N3HpVqu+90AzSXJjQD5niZ2ZzgAsQSTjOOmKT0dmUtT80KK+vv+CeXhf4K/FDx0fAvxS8FR69qWpTg6bfJd38EgyFXyiYLhE2g/NymfmPzYwB9yfE3/AIJ8/ALT1lk8P/DYxPptwXkt01PU7k3aqCCjD7UCFOc/KVOVHzYyC3pYXRs/F2iv3W+Gv/BOr9mPx54PsdYf4VSWks25ZIZdZ1WIqynB+U3RIH4mnX3/AATs/Zhs9YuNPHwo8x4tpBHiLVcsCAegnPrS2dgWquj8J6K/eK7/AOCaP7Md9oOovb/DaWxuktpGSQa7qRaNtpwyhrgg4PqCPUV+SH7UP7Meq/Af4rr4d063vdW0nVHU6PcLAzPcFzgQjH3pASFwOTkUK7dkN6R5meGUV+xf7JP/AASm8FeAPCNl4u+NNmPEvieSJbo6BJIfsGndCI3VD+/kHRtxMfJUK2Nx+krL4D/Be8mwnwS+Hq23Ta3hmyL/AIsY/wClXKPK+W+pEZcyvbQ/nior90fj9/wS1+D3xj0O4vvCGkx/D3xIUZoZtIXbaO/ZZLfOwDjqm3rnmvyj/wCFQwfs4/tGaf4a+M/hv+09DgnK3NurzrFdwtlFlR4ZI5MAnPysCGXBBGQYjq7PQt7XR4VRX7z+Ef8Agm/+yt4z8Nadren/AA1L2d9Cs0TNruqKSD7G5r4Y/wCChH/BOW2+AtpL44+HEN3N4O3FrvTJHad7BSfvK5JZkHQ7skDBJOCaT0dgPz/or7x/4JvfDX4DfHi+fwR8Q/Aa6v4qUySwahHfajbtLHywDeVcrH8oGOEX3Jr3L9qT/gnj8LG8B6jc/DPwjc+HNZsC7Rizu7y+afHQOJ5nUDjttPJ5NN6CWp+TlFWdU0y70XULiwv7eS0vLdzHLDKu1kYdQRVagAooooAKKKKACiiigD9mP+CSvi6/s/2T55Li6luILPxhdWsccjFgkJtLZti+gDMzY9TX6CXFva69pjxSKs9rcJgj1B/rX5uf8ErP+TP9Y/7Ha6/9IrWvrfw/8d9G8GePfDvgjXrpbSbxD5qaXNIQEeaMKxhz/eZSSvrtI64B7MWl7S392H/pESIbX9fzPz6/aH/Y7ufgD+2d8LPG/he2aDwnq/jLShOlqu1LKd7yPOAPuxyc8dA25ehUV+hniK7a08QanIOi3EhI9fmNereKPCen+LLW2ivreOf7PcRXMRkUNh0dXU/moIPYgHtXkPi3/kMat/13k/8AQjXHfRL1/Q0tu/T9Sf8AY7+KUvxg+FF7r8unw6YE13ULFLeEkgLDMYwxJ7nGT9a6TWNNudS+Izpbo5UPGZHUcKu0ZyfpmvIP+Can/Jud9/2NWs/+lb19AHxZLa+M7jTJ3BtyUEeQBtJUHGfqa2qpRqK3Zfkjmw7cqcr95f8ApTPn/wCOn7SGp/AbU2vLnwpNrvhN7mS31C6sJcTWURJUyCPGHA64yOAfpXc+CPCvhr4h65omrS29lrthZbNX0y6dFkVZBjy5UJ6MN2c9iPasv4g6TDrEuu2VzGskU0kylWGRyTXx1/wSx+J/iXSP2hviB8KfEkl5aWdpa3l3pum38bRPbMl2ivGqsAQMNnb22tU0rtqzs7N/crm1T4dVp/mfo/8AE26a38PJGpwJplVvoAT/ADAr5/8AjF8aNJ+Bvw61PxbrDFrayTEVupw08p+6g9ya96+Kan+xLVuy3Az/AN8tX5hf8FXvENzZ/D3wbo8T7be8v5JZV/vbEG38iaxW7LfQ+uv+Cdf7V+tftV+CfGWo63plppk2kastvbx2e4jyHiDKGLE5YENkjA5HFQft/fst6R+0N4RFuUjtPEcMTT6XqGOY5lGCjHujjaCO2AeorwP/AIIe6LND4L+K2rt5n2e61CxtUyfk3RRys2B64mXP4V94fFidXvLCEH5442cj2YgD/wBBNdGIjGM4qPZfjFN/iZUZc0W/N/meF/sAanrXg/8AZR+HFh4iNwt9aXOq6ddxXBJePy7+ZFXn+6AAPavqvXtDsfFmh3OnXsSXNldRlGV1DAgjHQ9fpXks9jDY+DtHWBBGkk91KQox8zSZY/iST+NQfD/9oDRYfihD8MdXuhba9dWLX+m+acC6jViJEU/314OO6kn+E1k7S0LV0v67nwFof7Juofsu/wDBSD4ZXmjwyxeC9c1WYWjx52W7Nbyl7Yn+7j5kz1XI5KE195a9qbaR/aV2F8wReY5jPRsZOK9k17wnp/iG80u7uoI5LnTrlbmB2XJVl9PQ8n9exNeG+N/+QXrX/XOb+Ro5vdUeqv8AoSovnlPo0v1/zPwy/aI+L0/xo+JWo67caLp2iusjwiPT4yu9QxALkn5j715jV7Xv+Q5qP/XzJ/6Eao0iwooooAKKKKACiitnwX4t1DwH4s0nxFpMz2+paZcpdW8scjRsrqcghlIYH3BzTVr6id7aH7C/8E0/h34h8H/sa+drGlXWn/2r4luNVto7iJkdrY28MSy7TztZomIPcYI4INeD/wDBVi/udLtfh3e2VxJa3ltfTTQ3ELlHjdVQqysOQQQCCPSvsn9kX9pT/hf3w7tdSn1uJ9SRQk9ta3ErSRuByHLtnP4V4p/wU2/Z58QfFf4d6frXh6P7dd6HcSXU1uSTJLGy4bac8ngHmtKtR1Zcz7Jfckv0FGPKrNntX/BO/wDbOtv2oPhoNM1ueOL4gaDGkWpQ8L9rTol0g9GxhgPutnsVz6D4oXzNc1Rem6eQf+PGvwN+Cfxi8S/s9/FDSPGXhyZrbVNMmxLbyEqlxETiSCQf3WHB9DgjkA1+4fwn+Nvh746eDdO+IPhK93Jdc3toZB59hc4+eKTHQ5JwehGCODWXW5fSxZ/4J06HqGh/s6uNQsp7JrrxHq91AtxGUMkLXb7JAD/C2Mg9xyODXpXjnQ9Tk8UT3NtZ3EqNsZJIY2booHUdDkV5r+zx8eh8XNHvZTrkM01rcy2zw21xK0kbI5Uq+5gQePSvZDdzdr26/wC/jf8AxVXUlzy5vT8FYypQ9nFx73f3u5zvgXw/rXiq+u73xJosujC1vpUTzmU/bo1b5JQoJKgjruAPB45zXzl8YvAN34b+Mnh/4xeEbaMazoV/JNfW8agPfWcm5Z4c+pR2Iz/EAa+rVurjndfXJHs7D/2avOfiFbw6Doeq3kgP2GK2lmZm6AKpYg/lU3aaa6GnRpnrTXmn/EzwPFe6Rcpc2t7CtxbSqevcZ9PQ+nNfl/8A8FTfAHiTxJY/DzT9J0PUdV1KS/nt0sbK1eaZ3MYICooJOQD0HauC/YT/AOChSfCDxPqHgvx1fTHwNqN/NPp+qZLHS5JJCxDY5MLE5OPukk4wTj9adN8YHxBpdvqOka1BqGn3KCSG6t2SSORT0KsoOaSte4a2seOfsEfAKf8AZR/Zn07SfEoW18SancSaxq0CuH8qeRVVYQRwWSOONTgkbg2CRzXZ67qEutahNeSDBkOEX+6OgH5frW3qivdSeZdTvcP2yScewz0H0FeH/tBftKeG/wBm7w3LreqXsf8AawQ/YNLilxNO+MAYHIX1arnL2k+ZkxjyR5Uez61pl1D4P0dnt5FWNpS+V+7ubIz6Zr8pP+ClXirVvA/x68Ba/oV9NpmsabaNc2t3AcPFIsuQR6/Q8EZB4r9Hv2bP2gbb4+fDuz8QW+tRy3Eo/e29nNLmBu6NuYHI+gr4/wD+Con7NfiDxta6V450G3W+XSYZI7yBdxmZGYNuHPOOfeo6ldD7O/Yi/az0r9q74S22qhorXxVpoW21rTVODFNjiRQefLfBZT9VzlTTPGY3aZrY/wCmUx/Q1+IP7L/7RviH9l34s6f4u0YvLbqfs+p6YW2peWxPzxn0YdVbswHUZB/aSz8eeHfit8Mm8Y+E9RTU9D1SykkV1I3wuUO6KQfwup4KnoRStrcfSx+Bmvf8hzUf+vmT/wBCNUava9/yHNR/6+ZP/QjVGmIKKKKACiiigAooooA1/DvjLX/CMzy6FrmpaLK/3n067kt2b6lCM1u3Hxt+It5C8M/j7xPPC4w0cms3LKw9CC/NcXRQA6SR5pGkkZnkYlmZjkknqSa6bwP8UPFvw1a8bwv4gv8AQzeIEuBZzFBKAcjcOhwa5eigDoNK+IXijQdQu77SvEWq6Vd3cjTTzWF5JA0jk5LMUIyck1sf8L2+JX/RQ/FX/g7uf/i64eigDuP+F7fEr/oofir/AMHdz/8AF1V1L4xePdZtHtdQ8b+I761fhobnVriRG+qs5BrkaKACu/8Ahz8fviN8I1dPB/jLVtBhY5a3trg+ST6+W2V/SuAooA98vP29Pj7qFs0E3xL1Py2GD5cMCN/30sYP614v4k8Vaz4w1SXUdc1S71e/kOXuLyZpXP4k1l0UAbfhvx14k8HeZ/YHiDVdD8w5f+zb2W33HGMnYwzWtffGj4g6lbPb3njrxLdW7jDRT6vcOjfUF8GuOooAVmLMWYkknJJ7113gr4veNPhzY3tl4Z8S6hotnekNcW9rMVjkIGASvTOO9chRQA6aZ7iV5ZGLyOxZmPUk8k02iigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA//Z"))

                ' Layer 1 sits at offset (1,0) with the first color value; all thirteen layers
                ' share Inset False, Blur 1 and Spread 0, so only position and color distinguish
                ' them.
                G14 = New XElement(SI)
                ' Inset is the literal text "False" and ShadowColor is a signed integer written as
                ' text, not the hex form used on the root, so a reader needs a different parse for
                ' each.
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "1"), _
                        New XAttribute(PositionY, "0"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-3355444"))
                ' The layer is attached immediately so the next New XElement can safely reuse G14
                ' without detaching it.
                branch.Add(G14)

                ' Layer 2 mirrors layer 1 across the diagonal, at (0,1) with the second color
                ' value; from here the layers come in pairs, with pair k placed at (k+1,k) and
                ' (k,k+1).
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "0"), _
                        New XAttribute(PositionY, "1"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-1118482"))
                branch.Add(G14)
                ' Pair k=1 begins: (2,1) with the first color, then (1,2) with the second color at
                ' the next layer.
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "2"), _
                        New XAttribute(PositionY, "1"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-3355444"))
                branch.Add(G14)
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "1"), _
                        New XAttribute(PositionY, "2"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-1118482"))
                branch.Add(G14)
                ' Pair k=2 continues the pattern, so (3,2) is followed by (2,3), each one unit
                ' further out than the previous pair.
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "3"), _
                        New XAttribute(PositionY, "2"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-3355444"))
                branch.Add(G14)
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "2"), _
                        New XAttribute(PositionY, "3"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-1118482"))
                branch.Add(G14)
                ' Pair k=3: (4,3) then (3,4), keeping the rule that the larger coordinate takes
                ' the first color when X leads and the second when Y leads.
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "4"), _
                        New XAttribute(PositionY, "3"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-3355444"))
                branch.Add(G14)
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "3"), _
                        New XAttribute(PositionY, "4"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-1118482"))
                branch.Add(G14)
                ' Pair k=4: (5,4) then (4,5).
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "5"), _
                        New XAttribute(PositionY, "4"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-3355444"))
                branch.Add(G14)
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "4"), _
                        New XAttribute(PositionY, "5"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-1118482"))
                branch.Add(G14)
                ' Pair k=5: (6,5) then (5,6), the last complete pair.
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "6"), _
                        New XAttribute(PositionY, "5"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-3355444"))
                branch.Add(G14)
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "5"), _
                        New XAttribute(PositionY, "6"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-1118482"))
                branch.Add(G14)
                ' The final layer (7,6) has no (6,7) partner, so seven layers use the first color
                ' and six use the second, and the deepest offset reaches 7 in X but only 6 in Y.
                G14 = New XElement(SI)
                G14.Add(New XAttribute(Inset, "False"), _
                        New XAttribute(PositionX, "7"), _
                        New XAttribute(PositionY, "6"), _
                        New XAttribute(Blur, "1"), _
                        New XAttribute(Spread, "0"), _
                        New XAttribute(ShadowColor, "-3355444"))
                ' Children keep the order in which they were added, so the layer list reads
                ' outward from the smallest offset to the largest.
                branch.Add(G14)

                ' Inside the With block this adds to xmldoc; an XDocument accepts only one root
                ' element, so adding a second element here would throw.
                .Add(branch)
            End With
            ' Each read returns this newly built document, which no other caller shares.
            Return xmldoc
        End Get
    End Property


End Class
