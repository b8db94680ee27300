' Builds, on each read of the GlowGreenLight property, a new XML document that describes one named
' box-shadow preset for the partial BoxShadowEffects class. The document has a single Shadowitems
' root. Its attributes carry the preset's title, foreground and background colors, an image type
' and a Base64 image payload, and its eight Shadowitem children each describe one shadow layer.
' All element and attribute names are created first in the empty namespace. They are then used to
' assemble the tree in one nested constructor call, which is added to the document as its root
' before the document is returned. Nothing is shared between reads, and every call allocates the
' whole tree again.
Imports System.Xml.Linq

Partial Public Class BoxShadowEffects
    ''' <summary>
    ''' Returns a new document on each access, so a caller may edit or re-parent the result without
    ''' changing what the next caller receives. The price is that every element and attribute is
    ''' rebuilt on each read.
    ''' </summary>
    Public ReadOnly Property GlowGreenLight() As XDocument
        Get
            ' A string converts implicitly to an XNamespace, and this one gives the empty
            ' namespace. Every name made from it is therefore unqualified, and the output carries
            ' no xmlns declarations.
            Dim Namespace0 As XNamespace = ""
            ' Element names are matched case-sensitively, so a reader looking for this root must
            ' use Shadowitems exactly, with a lower-case i. The Shadowitem child name below uses
            ' the same spelling.
            Dim vShadowItems As XName = Namespace0.GetName("Shadowitems")
            ' The five names from Title through Image are used only as attributes of the root
            ' element, never as child elements.
            Dim vTitle As XName = Namespace0.GetName("Title")
            ' ForeColor and BackColor values are written as # followed by six hex digits, unlike
            ' ShadowColor, which is written as a signed integer string.
            Dim vForeColor As XName = Namespace0.GetName("ForeColor")
            Dim vBackColor As XName = Namespace0.GetName("BackColor")
            Dim vMimetype As XName = Namespace0.GetName("Mimetype")
            ' The Image attribute built from this name holds the whole picture as one Base64 text
            ' value, and the Mimetype attribute beside it is set to jpg to label that payload.
            Dim vImage As XName = Namespace0.GetName("Image")
            ' Name of each shadow layer element; the six names after it are used only as
            ' attributes of that layer.
            Dim vShadowItem As XName = Namespace0.GetName("Shadowitem")
            Dim vInset As XName = Namespace0.GetName("Inset")
            ' PositionX and PositionY hold each layer's offsets, and every layer in this preset
            ' uses 0 for both, so no layer is shifted in either direction.
            Dim vPositionX As XName = Namespace0.GetName("PositionX")
            Dim vPositionY As XName = Namespace0.GetName("PositionY")
            ' Blur and Spread are written as whole-number strings; Spread is 0 for every layer
            ' here, so only Blur varies in size between layers.
            Dim vBlur As XName = Namespace0.GetName("Blur")
            Dim vSpread As XName = Namespace0.GetName("Spread")
            Dim vShadowColor As XName = Namespace0.GetName("ShadowColor")

            ' The declaration gives version 1.0 and utf-8 encoding with no standalone value. The
            ' content argument is Nothing, which LINQ to XML ignores, so the document starts with
            ' no root element.
            Dim doc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            ' Typed as XNode rather than XElement, which is all the Add call below needs; the
            ' value assigned is an XElement.
            Dim Effect As XNode


            ' Every attribute value is a string, including the numbers and the False inset flag,
            ' so a consumer must parse them. The eight layers share zero offsets, zero spread and
            ' no inset, and differ only in blur and color. Blur rises 5, 10, 15, 20, 35, 40, 50,
            ' 75; the first three layers use ShadowColor -1 and the last five use -4784384.
            ' Children keep the order in which they are passed, so a reader iterating the
            ' Shadowitem elements sees them from smallest to largest blur.
            Effect = New XElement(vShadowItems, _
                             New XAttribute(vTitle, "GlowGreenLight"), _
                             New XAttribute(vForeColor, "#FFFFFF"), _
                             New XAttribute(vBackColor, "#000000"), _
                             New XAttribute(vMimetype, "jpg"), _
                             New XAttribute(vImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8ureHdgVrWumGTHFV9Ph3Oteg+F9E+1Mvy5rxsViPYxuzNuxz9r4deTGENa9r4Okkx+7avavC/wAOXvFTbDu/CvU9A+C886qfshP/AAE/4V8FjOJadBtXOeVWx8s2vgGaTH7pq04fhvMcfuWr7P0v4HvtGbTn/drdh+ChVR/on/jtfJ1uNIRdkY+3PiBfhrLt/wBS1L/wrWX/AJ4tX3SvwZ+X/j1/8dp3/CmT/wA+v/jtcP8Arqifbnwp/wAK1l/54tR/wrWX/ni1fdf/AApk/wDPr/47R/wpk/8APr/47R/rqg9ufCn/AArWX/ni1H/CtZf+eLV91/8ACmT/AM+v/jtH/CmT/wA+v/jtH+uqD258Kf8ACtZf+eLUf8K1l/54tX3X/wAKZP8Az6/+O0f8KZP/AD6/+O0f66oPbnwp/wAK1l/54tR/wrWX/ni1fdf/AApk/wDPr/47R/wpk/8APr/47R/rqg9ufCn/AArWX/ni1H/CtZf+eLV91/8ACmT/AM+v/jtH/CmT/wA+v/jtH+uqD258Kf8ACtZf+eLUf8K1l/54tX3X/wAKZP8Az6/+O0f8KZP/AD6/+O0f66oPbnwp/wAK1l/54tR/wrWX/ni1fdf/AApk/wDPr/47R/wpk/8APr/47R/rqg9ufCn/AArWX/ni1V5vhtMP+WLV95/8KZP/AD6/+O1Xl+C27/l1/wDHaqPGquHtz4Dufh5NHn9y1ZN14Jljz+6avv8AvvgixVv9E/8AHa43XPgnNGGItD/3ya9fD8ZU6js2Wq6Phq68LyR5yhrHutHMeflNfWPiX4WSWm7db4/CvIfFXhX7Lv8Akx+Ffa4HPIYm1mbxqXPFLq18vPFUWj+Y102sWvls3GOawWX5jxX2lGpzRudCNvR4d0q17f8ADfR/tDJ8teO+H4d06V9L/B3SfO8v5fSvjOIMR7Ki2YVHZH1r+zf8KYPE2oWlvMu2OR1UvtztBOM4r7V0r4B6FpcIQESEfxeUB/WvGP2WNMW1ubZtuDuX+dfWteHwjl2CzTCTxGKpqb5ra3M6MYzjdo4eP4SaPH0Uf9+x/jUv/CrNJ9B/3wK7Oivt/wDVnJ3vh4/j/mdHsodjjf8AhV+leg/74FH/AAq/SvQf98Cuyopf6s5P/wBA0fx/zF7GHY43/hV+leg/74FH/Cr9K9B/3wK7Kij/AFZyf/oGj+P+Yexh2ON/4VfpXoP++BR/wq/SvQf98Cuyoo/1Zyf/AKBo/j/mHsYdjjf+FX6V6D/vgUf8Kv0r0H/fArsqKP8AVnJ/+gaP4/5h7GHY43/hV+leg/74FH/Cr9K9B/3wK7Kij/VnJ/8AoGj+P+Yexh2ON/4VfpXoP++BSf8ACrdK9B/3wK7Oij/VnJ/+gaP4/wCYexh2OJb4U6Q3UD/vgVTuvgrol0hVlAz/ANMx/jXoVFUuG8ojth4/j/mP2UOx8d/tDfAuw8O6a09piVWjLbvL24PPHX2r89/iZ4d+ztP8vrX68fH61F14XkUjP7s/1r8z/i/ogT7SQvrX5NmPssszx4agrRsnY4pWhUsj4i8UWvlzOMd65CRPnNej+NrXy55eO9efyx/vGr9fwNTmpJnbHY6jwvDuuY6+tPgfYgrEcZ6V8r+EYt11FX198D4cJF+Ffn3FlS2Hkc9Z6H6Afs5wCOa3wP4lr6Xr5w/Z9XbPB/vL/Ovo+urw5d8pk/7zHhfgCiiiv1Y7AooooAKKKKACiiigAooooAKKKKACiiigAooooA86+NCeZ4fcf7B/rX56fGSxHl3Py+tfod8Yv+QE/wDuH+tfAvxgh/c3H0r+auLJuPE3yR5db+KfBHxDtvLuZuP4q8xmX943HevX/iTDi5m/3q8nnj/fN9a/ZsrnzUEdsNjqvB7D7VFX2B8D2HlxfhXxr4Tl23UfNfXvwOuBsi59K+J4uh+4kYVtj9Ef2fz++t/95a+jK+bv2e23T2/+8v8AOvpGu7w3/wCRTL/EysL8AUUUV+rnYFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHn3xg/5Abf7h/rXwV8XWAhuPoa+9PjFxoL/wC4f618AfGGYLDc89jX8z8WxvxN8keVW/inxL8SmH2ib/erySdv3zfWvTviRNm5m5/iryuaT963Pev2XKY2oI7obGt4am23EdfVfwS1IR+Xk+lfI2gzbZkOa+ifhLq3kGP5q8XiXD+1oSRnVWh+pn7Nd4Lia3xz8y19P18Xfsn+Jo5dUsoGcZkkRRz6mvtGlwBT9lls4dpMMNpAKKKK/TjrCiiigAooooAKKKKACiiigAooooAKKKKACiiigDzb43SiHw67H+4f61+dHxj1VSlyM+tffX7SWtR6Z4bZGYB2iJA/OvzI+LWvCU3Pzevev594iw/tuI3JdEjzaqvVPmHx9deZcy85+avN5ZP3jfWux8Y3XmTSc964WR/3jV+u5fT5aKR2x2LWkzbZFr1/wDrIt2T5sV4nZTbWFddoutfZcc0sxw3t4OIpK6PuT4W/Fh/DrRPHJhhjvX0x4b/aovPISN5c4H9+vzB0bx8bYL8/613Gk/Fowbf3n61+V4nJ8ZRbeFm437HI4SWx+nNj+0hPcKD5g/77rRX9oCZv+Wn/AI/X5y6b8bfLUDzP1ret/jiu0fvf1r5atg89i9K8vvMeWp3P0BHx7n/56f8Aj1H/AAvuf/np/wCPV8Fr8cE2/wCt/Wnf8LwT/nr+tcf1bP8A/n/L7xctTufeX/C+5/8Anp/49R/wvuf/AJ6f+PV8G/8AC8E/56/rR/wvBP8Anr+tH1bP/wDn/L7w5anc+8v+F9z/APPT/wAeo/4X3P8A89P/AB6vg3/heCf89f1o/wCF4J/z1/Wj6tn/APz/AJfeHLU7n3l/wvuf/np/49R/wvuf/np/49Xwb/wvBP8Anr+tH/C8E/56/rR9Wz//AJ/y+8OWp3PvL/hfc/8Az0/8eo/4X3P/AM9P/Hq+Df8AheCf89f1o/4Xgn/PX9aPq2f/APP+X3hy1O595f8AC+5/+en/AI9TG+P0y/8ALT/x+vhD/heCf89f1qtN8cFH/LX9accLn7f8eX3hy1O593XH7RE0Sk+Z/wCP1zmr/tRXNvG22QZ/36+Hr744Ag4l/WuU1b4xedu/efrXrYbA53J+/Xl95ajU7n018Tvj5c+JIZUmmyCD/FmvlH4geJRdeb8/X3rntY+JBuN3z5/GuD1vxQbrd82a+zy3JqsantKur7s2jTd9Tn/EV15kjnPeuVeT5jWjqd15jHmsdn+Y1+pYenywsdiGQy7avQ3jL3oorqnFMpl6HVJF71eh1yVcYaiiuOdKD6El2HxJMv8AGavReKrhf4zRRXHPD030Jsi0vi242/fNL/wltx/fNFFc/wBWpfyisg/4S24/vmj/AIS24/vmiij6tS/lCyD/AIS24/vmj/hLbj++aKKPq1L+ULIP+EtuP75o/wCEtuP75ooo+rUv5Qsg/wCEtuP75o/4S24/vmiij6tS/lCyD/hLbj++agl8WXB/jNFFNYalf4QsinN4mnbq5qjNr8zfxGiiuuNCmuhVkUZtYkbq1UZtQdupoorshTiugyjNOW6mqpfmiiuyKVij/9k="), _
                             New XElement(vShadowItem, _
                                New XAttribute(vInset, "False"), _
                                New XAttribute(vPositionX, "0"), _
                                New XAttribute(vPositionY, "0"), _
                                New XAttribute(vBlur, "5"), _
                                New XAttribute(vSpread, "0"), _
                                New XAttribute(vShadowColor, "-1") _
                             ), _
                             New XElement(vShadowItem, _
                                New XAttribute(vInset, "False"), _
                                New XAttribute(vPositionX, "0"), _
                                New XAttribute(vPositionY, "0"), _
                                New XAttribute(vBlur, "10"), _
                                New XAttribute(vSpread, "0"), _
                                New XAttribute(vShadowColor, "-1") _
                             ), _
                             New XElement(vShadowItem, _
                                New XAttribute(vInset, "False"), _
                                New XAttribute(vPositionX, "0"), _
                                New XAttribute(vPositionY, "0"), _
                                New XAttribute(vBlur, "15"), _
                                New XAttribute(vSpread, "0"), _
                                New XAttribute(vShadowColor, "-1") _
                             ), _
                             New XElement(vShadowItem, _
                                New XAttribute(vInset, "False"), _
                                New XAttribute(vPositionX, "0"), _
                                New XAttribute(vPositionY, "0"), _
                                New XAttribute(vBlur, "20"), _
                                New XAttribute(vSpread, "0"), _
                                New XAttribute(vShadowColor, "-4784384") _
                             ), _
                             New XElement(vShadowItem, _
                                New XAttribute(vInset, "False"), _
                                New XAttribute(vPositionX, "0"), _
                                New XAttribute(vPositionY, "0"), _
                                New XAttribute(vBlur, "35"), _
                                New XAttribute(vSpread, "0"), _
                                New XAttribute(vShadowColor, "-4784384") _
                             ), _
                             New XElement(vShadowItem, _
                                New XAttribute(vInset, "False"), _
                                New XAttribute(vPositionX, "0"), _
                                New XAttribute(vPositionY, "0"), _
                                New XAttribute(vBlur, "40"), _
                                New XAttribute(vSpread, "0"), _
                                New XAttribute(vShadowColor, "-4784384") _
                             ), _
                             New XElement(vShadowItem, _
                                New XAttribute(vInset, "False"), _
                                New XAttribute(vPositionX, "0"), _
                                New XAttribute(vPositionY, "0"), _
                                New XAttribute(vBlur, "50"), _
                                New XAttribute(vSpread, "0"), _
                                New XAttribute(vShadowColor, "-4784384") _
                             ), _
                             New XElement(vShadowItem, _
                                New XAttribute(vInset, "False"), _
                                New XAttribute(vPositionX, "0"), _
                                New XAttribute(vPositionY, "0"), _
                                New XAttribute(vBlur, "75"), _
                                New XAttribute(vSpread, "0"), _
                                New XAttribute(vShadowColor, "-4784384") _
                             ) _
                          )
            ' An XDocument accepts only one root element, so this single Add is where the root is
            ' attached; adding a second element to the document would throw.
            doc.Add(Effect)
            ' The returned document is not cached or stored anywhere, so the property keeps no
            ' state between reads.
            Return doc
        End Get
    End Property

End Class
