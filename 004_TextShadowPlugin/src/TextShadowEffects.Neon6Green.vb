' Builds, on each read, an XML description of the Neon6Green text shadow preset. The Shadowitems
' root carries the preset's title, its foreground and background colours, and a base64-encoded
' JPEG preview image, followed by eight Shadowitem layers. Every layer sits directly under the
' text with zero offset and zero spread, and the layers differ only in blur radius and shadow
' colour, so stacking them gives a glow that widens outward. All values are written as attribute
' text, which leaves parsing and rendering to whatever code consumes the returned document. The
' property keeps no state between calls.
Option Strict On

Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports TextShadowPlugin.ShadowStack
Imports TextShadowPlugin.WpSKKEnum
Imports System.Xml.Linq
Imports TextShadowPlugin.WpTextBoxBase
Imports SHNC.GdipLib
Imports TextShadowPlugin.My.Resources
Imports SHNC.Win32Api


Partial Public Class TextShadowEffects

#Region "Prest shadow:Neon6Green"

    ''' <summary>
    ''' Each Get constructs a new XDocument from scratch, so callers receive independent trees and
    ''' edits to one returned document never reach another; the cost is rebuilding all nine elements
    ''' and the long preview string on every access.
    ''' </summary>
    Public ReadOnly Property Neon6Green() As XDocument
        Get
            ' An empty namespace name yields the no-namespace XNamespace, so every element and
            ' attribute name built below is a plain unqualified name, and readers must look them
            ' up without any namespace.
            Dim ns As XNamespace = XNamespace.Get("")
            ' Root element name; the document holds exactly one root of this name, and every layer
            ' element is its direct child.
            Dim xElName_Shadowitems As XName = ns.GetName("Shadowitems")

            ' Root attribute names. Title identifies the preset, ForeColor and BackColor are given
            ' as #RRGGBB hex strings, and Mimetype names the format of the base64 data held in
            ' Image.
            Dim xAttrName_Title As XName = ns.GetName("Title")
            Dim xAttrName_ForeColor As XName = ns.GetName("ForeColor")
            Dim xAttrName_BackColor As XName = ns.GetName("BackColor")
            Dim xAttrName_Mimetype As XName = ns.GetName("Mimetype")
            Dim xAttrName_Image As XName = ns.GetName("Image")

            ' Element name used once per shadow layer, eight times in this preset.
            Dim xElName_Shadowitem As XName = ns.GetName("Shadowitem")

            ' Per-layer attribute names. In this preset Inset is the text False, both positions
            ' and Spread are 0, Blur is a whole number that grows from layer to layer, and
            ' ShadowColor is the text form of a signed integer.
            Dim xAttrName_inset As XName = ns.GetName("Inset")
            Dim xAttrName_PositionX As XName = ns.GetName("PositionX")
            Dim xAttrName_PositionY As XName = ns.GetName("PositionY")
            Dim xAttrName_Blur As XName = ns.GetName("Blur")
            Dim xAttrName_Spread As XName = ns.GetName("Spread")
            Dim xAttrName_ShadowColor As XName = ns.GetName("ShadowColor")

            ' The declaration records version 1.0 and utf-8 encoding; passing Nothing for
            ' standalone leaves that attribute out when the document is written with its
            ' declaration.
            Dim xdoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' The root is filled completely before it is attached to xdoc at the end, so the
            ' document only ever gains a fully populated root.
            Dim xroot As XElement = New XElement(xElName_Shadowitems)
            ' The title repeats the property name, which lets a consumer identify the preset from
            ' the XML alone.
            xroot.Add(New XAttribute(xAttrName_Title, "Neon6Green"))
            ' Foreground #FFFFFF and background #000000 are the text and canvas colours for this
            ' preset, written as hex strings rather than as the integer form used for the shadow
            ' colours below.
            xroot.Add(New XAttribute(xAttrName_ForeColor, "#FFFFFF"))
            xroot.Add(New XAttribute(xAttrName_BackColor, "#000000"))
            ' Mimetype says jpg, which tells a consumer how to interpret the bytes once the Image
            ' text is base64-decoded.
            xroot.Add(New XAttribute(xAttrName_Mimetype, "jpg"))
            ' The preview is embedded as one long base64 string, so the preset needs no external
            ' file. Changing the picture means replacing this whole literal, and the new value
            ' must remain valid base64 of a JPEG to agree with Mimetype.
            xroot.Add(New XAttribute(xAttrName_Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8sNtPRaeqipFjrJswbGBadtqZYeakEHtWfMZ8xV21IsdW1t/apltvY1LmQ6hn+X7U5Y/atIWp/ufpT0tD/dqPaGftDN8v605Yfatb7GfT9KUWbf3f0qPaIj2qMsQn0p3k+1ay2RI6Gn/YT/dqfaEe2RitD7Uwwn0re+wn+7UTWJHahVUNVkYhi9qQx1sGzb+7TWs2/u/pV+0L9qjFaP2phjNa7WhH8NQtb+2KtTRoqiM3Z7U1lrRa3qKSD2q1ItTKO32pCtWmh9qiZMVXMXzFZlpu2p2UUzaKu5oSLV23j3AVTWtOzXpWM3ZHPUdkTJbH0qVLc+ladpa+Z2q/Hpp7JmuGVW2550q1tzGhsy38NXodOZv4a3LXSW/uVrWujscDYa5J4hI4KmKSOVXS24+WrEelsf4a7SHQXI+5ViPQXH8Ga5JYtHFLHI4r+ynx9yk/stv7td7/AGFJt/1Zpp0GQf8ALM1n9bRj9eXc4hNMbj5SalXSm/u12y6CwAylPXRW/uVDxSIeOXc4U6WRn5f0pjaWT2rvpNDf+5UP9hvuHyULFIFjV3OD/sls/d/SmtpLY+7+leir4fY87Kim8PsM/JT+uIpY9dzzSbTW/u1Uk008/LXo0+hNg/JWdNojjPyGuqOKR2QxifU4GSwYfw1VltSvau6uNHIz8prIvNNZc/LXVCupHbTxKkcnJbkdqpyxEV0Vxalc5FZVzDt7V3Rnc9GFS5jyLg0yrNwmDVauyL0O6LuiSMdK1bJeRWXHWvYj5krGpsY1tjqNJi3MBXpXhbwada2iNck+9eeaPH+8X8K+of2antrPxNZTXVpHfQK43W8u7Y49DtZT+RFeBWd5JXPlsTL3rGTY/Am/lh8xYMr16mpv+FT3Gn8SQkV+u3gXwP4M8Q+GrS+ttAhgSVfmjLu2Dj1LV5t8bv2f9P8AKOo6TarHCfvRrzsP49qnE5fUhT54u4YrK6qourCVz837X4aySdI/1NbWn/COS4/5ZjP+8a+1fg74V0Sx1iLStZ0CG/WeXaLhnlWRc4AHyuFx/wABzz1rqfG2m+HNM8Wf2fpnh23ijtZcSFpJm83qCD+8GBnnjnjr2ryvql6aqOa106/5HhxwLlR9tKaWtra3ufC0PwRuZfuw5/E1a/4URPtBMOD/AL1fp94W8C+GtR0W3uTosMTsPmUM5GfbLGsvxZpfhXw3OI5fDiXC4zuWV1r0JZRyQ55TVvmeo8i5aftJVFb5/wCR+X2o/CGezzmHp71iSeAJUk27Oa/VCPwj4C8Y6DqLW+jpHcRQM+x3cMp2nBHzc818x6X8KTrWvGGKHdukKjC+9eZiMDOjKKjK/N2PJxeWTocjhNSUr2t5W/zPmfS/hHc6gy7YCc/7Oa6cfs7XTQiT7M2f+uZr9FvA3wT0DwZpa3N/bR3Nwib33jKp+Hc1m3HxH0SLWvsieH9PNsG25aFd31zjj8q9D+zI0Yr287NnpLJ40YRlianK2fm3qXwjudPchoCMe2KoQ/DGS6baI6/UzxT8IfDfj3SRdWlrHaXEibkZBhSfQjt+FeEaX8OYvBvioC+09LqKNyGhk3BT+KkH9a5MRls6M1d6PqcWLyirh5RfNeL6nxfP8C70x7xASvsTXMal8KZ7NiJIWHNfsPpPgLwtqOlwzR6NEsci52szHHt1rw345/AO0t5ft2m24FrIfugZ2H0rrrZZUoU+eMrnfWyarQo+1hK5+Zl58MZpAdkYP1JrkNc8By2UbM8eB9TX6k/BHwb4budQi0XXPDVveM5IW7Lyq+STjID7cduFFeBftiWHh5dQnsNB8Pw6RFayMjTRySu82OPm3uQBxxgDryTVwounSVRy3Lo4dwo+2cl6an53atYeSzDHtXL30O2vQ/EdrsaQe5rhtTWvQw8+Y9TC1OY5u7WqTdav3v3qoN1r2obH0FPYkj6itnT/ALyVjR9RWzp/30rKpsZVtjtNGX94v1FfQnwTuTb6rAcYxJ/SvnvR/wDWJ9RXufwncpfwkE/6z+lfM4m/NofH4u/OrH64/BHxQll8LtLuZCNjTmI/98Ka9dZYNUsypAlglXB9xXyb4O1h9P8A2ddOuQ2CuokZ/wC2S16n8H/ihFqGLC6lGGbCsx6Gvfp4qKmqM+qj+MUfRYbGxhyUqnVFy98BjRvF1lcRJ+688MGH+8K4HxlAR8RdRJXIM+f1NfSdxax3SrvGSp3KfQ14F4/txH42un/vSZ/WvLzLDqlBcu1zzs2wyoUb09nJP8GezeC+PDtt9Kz/ABR4bOvapApTdFxvPbHFaPgv/kXrb6U7VPESaTqUMEuPLkIBPp7179oypQ5/I921OWFiqr00Pnfxj4ouPAvjTVFsI41jkaSHyiDs2tuXGAR0B4+gruvgXo8Vy76g6AuuSMjua8v+Ldu9/wCOL8RAsfPYcezGvZfgjFJYWc9pcRtDOo+aOQbWB9CDXyeXylPHNS+FXsfHZfKc8ylCXwRbt2v/AEjrviFeNZ+Frpl4LDH9f6V8e3OvSf8ACT7c8eZivrv4nRtJ4TuMDOD/AENfGVzZv/wlWcf8tM1nxBOcasOUz4qqVIVaSgfZHwtvGu/C8W45Kn+lZfxS0eJ/KvAg34IY+uKufCGEx+GFJ7kVH8WNQS10yJC3z4Y4/wA/Svo6lngk5dkfVP3stTn2Lfh3XY9N0DSfMOElLJ+RrqLyzt9WsXhlAkhlX/JrwzxZrjab4B8O3CtjdNL/AOhCur+E/wASIdahSwuJR5n8BJ9+lTh8XGU/q8+y/JE4XHQ544efVL8irp3gY+HvHNnIqAR+YCGA7Zr4m/astWTxFqxK9Z3P86/S+a1jnkjdh88bZU1+dn7YFqIdc1FumZWP865MwpKlTSj3f6HLmdBUKD5Nm/8AM/PjxVHtL8Y+Y15zqwr0fxafmf8A3jXnOr9qwweyOPAbI5m9+9VButX7371UG619FDY+pp7EkfUVsWP3krGjrVs32stZ1NjOtsdjpUm2Ree9e+fBrN1qUCLlm3jjIHavnXTrgbxk16/8LfHtx4L1S21KyupLW9gcPFNEzK6MOhDAgg/SvEq01zK+x85Xp+9c/VRfBGq2H7NFrH9kk8xbg3TL3WPy9u4+3FeC+H/iFJoGuKplKlZf71eb237anjeS12HxTqROMZ+0zbvz3V57q3xLude1aXUrq7kubudzJLNK7M7sTySSSSfc1wZhNTkp091b8FY87MpwlGDpXvE/WT4P/Faz8bafHaSTKL5F+UE8uB2+tee/EbWE/wCE4u4VOXWXGM4718I+D/jpqHhm6iuLO7aGeJtysrYIPrXfaf8AtEX9/rj63NfMmpu5kM0Z2HcTyRtxjqelKvmHtqMYT3W/9dyK+a+3w0aNRaprXyP0g8EB/wDhG7QupUsMjPpXL/EzR9U1C4Q2NtNL8vDRAnH5CvkvTv2udZjjAfVp392kc/zNW3/ay1aQAjV7hfo7f416E8zw9SkqbuepLN8JVw/sXc+j/Bnwpu5dWXU9cDZVvMKytuaRs55/rmuZ/wCFlw6D47vJFkBjNw24Z6gsa+ftW/ay17y2SLWrpcjGVlcH+deV33xYe6vGmMxLs24nNeZVx9KkoLDq1nc8mtmWHowjHCp3vdt9T9PnuLPxp4clNnMsscycc/db0PpXz3dfDm+XxSIjaS+Zv6ba+e/BH7SWpeGZENvfPF2I3HB9j616mP2z9SFuCb2Hfj/nmn/xNddTGYXGqMqt00dtXMMHmMIuvdSXY+stKS28F+GYzfSrAkS7nZj3x0Hqa+e/iB8TF8Wa1JHbtlMlI1DdugrwDx/+05qfiiRhcX7SLzhQ3A+g7VwGj/Gi80LUkv7O9ltruMnZLE7Ky5GDggg9DWWKzGNa1KGkUY47NoVoxoUlaC+8+2fid4e1G3+EeiSfZ5AbZneXsUDEEE/lXzp4Z+Jknh3XIx5pQq/973rlb79r7xa1uUXxJfocdVuJQfz3V4lrnxElvdTkvJLhpJpHLu7MSWYnJJJ6kmuLFVY1KkalG62/CxwYytTqThUoXTSS+4/Wz4U/FCx8faWqCZTfRrllzyw9a+Ff2xteim17UolYFlkYH8zXi/hX9pDV/At9De6ZfNBdQnKsD0P0PBHseDXCfEb4wT+N7i4u7uXfcTMXc9Mk8k16lbFPFUoxa1W57VbGvF4ZU5L3keR+KpdzPz/FXn+qHJrrdavBNuOcmuN1JstW+FjZI3wcXFJGDe/eqg3Wr143zVRbrXvQ2PpKewKav2snSs+rELUSQ5q6Ogtbjaa2LXVCmPnI+hrl4Zqsx3WK4J07nm1KNzubTXG2jMjfnWzZ6+VA+dj+NecQ3xXvWlbakVA5rgqYdM8yrhFLoel2/iJl/jrStPFjof8AWMPxry6PVyMc1ah1gj1rhlg0zzZ4BPoetw+L228yv+Zqb/hMGwP3sn5mvKF1sipk1wnvXK8Cuxxyy1dj05vFTNj94x/E0i+JCTyzH8a83XWjxUn9tVH1PyM/7PXY9FbxU8f3ZSKik8aTbgPPbH1rzubWie9VZNY56/rVxwZpHL0ejyeLGk5aUn8arTeJmwcOfzrz3+2qRtZyp5rVYNGqy9djsbjxI3P7xs/Ws2bxETn52/OuSn1Y+tUZNTPPNdUMIjup4Fdjp7nXCc/Max7jWn5+esSXUC3eqc12WzzXbTw6R6NPCqJqz6l5g61k3k289arNdH1qB7jd3rtjT5TvhS5ditdn5qqHrU87bmqvXdHY9GOwgNSI1Vt1PjaraNGi6s2KlWf3qiGNP3GsnEycTSS4qxHdY71jLIVqVZjWbpmUqZtLe471LHqGKwvPanrcNWbpIydFHQjUqempVz/2hqUXTVHskZugjpl1QY60/wDtQeprmRdNT/tTVHsUZ/V0dC2pD1NQPqP4Vi/ampjXDU1RQ1QRs/2lTW1KsQ3DUhuGq/ZI09ijUkvs1We696z2namGY1oqZrGkXmuKhkuPeqvmGo2c1ooGsaaRO01RtJUO40ma05TTlHM2c1GaYzU3dVpGqVj/2Q=="))

            ' First of three inner layers that share ShadowColor -1 and use small blurs of 3, 7
            ' and 11. With PositionX and PositionY at 0, each shadow is centred on the glyphs, so
            ' only the blur sets how far it reaches.
            xroot.Add(New XElement(xElName_Shadowitem, _
                                   New XAttribute(xAttrName_inset, "False"), _
                                   New XAttribute(xAttrName_PositionX, "0"), _
                                   New XAttribute(xAttrName_PositionY, "0"), _
                                   New XAttribute(xAttrName_Blur, "3"), _
                                   New XAttribute(xAttrName_Spread, "0"), _
                                   New XAttribute(xAttrName_ShadowColor, "-1")))

            ' Second inner layer; its blur of 7 is 4 more than the first, the same step as the
            ' next layer, keeping the core of the glow evenly graded.
            xroot.Add(New XElement(xElName_Shadowitem, _
                                   New XAttribute(xAttrName_inset, "False"), _
                                   New XAttribute(xAttrName_PositionX, "0"), _
                                   New XAttribute(xAttrName_PositionY, "0"), _
                                   New XAttribute(xAttrName_Blur, "7"), _
                                   New XAttribute(xAttrName_Spread, "0"), _
                                   New XAttribute(xAttrName_ShadowColor, "-1")))

            ' Last layer in the first colour, blur 11; wider layers after this one switch colour.
            xroot.Add(New XElement(xElName_Shadowitem, _
                                   New XAttribute(xAttrName_inset, "False"), _
                                   New XAttribute(xAttrName_PositionX, "0"), _
                                   New XAttribute(xAttrName_PositionY, "0"), _
                                   New XAttribute(xAttrName_Blur, "11"), _
                                   New XAttribute(xAttrName_Spread, "0"), _
                                   New XAttribute(xAttrName_ShadowColor, "-1")))

            ' From here the colour switches to -13762771 for the five outer layers, with blur
            ' growing 17, 27, 37, 47 and then 77. Steps of 10 between the middle layers give an
            ' even halo, and the final step of 30 stretches it further.
            xroot.Add(New XElement(xElName_Shadowitem, _
                                   New XAttribute(xAttrName_inset, "False"), _
                                   New XAttribute(xAttrName_PositionX, "0"), _
                                   New XAttribute(xAttrName_PositionY, "0"), _
                                   New XAttribute(xAttrName_Blur, "17"), _
                                   New XAttribute(xAttrName_Spread, "0"), _
                                   New XAttribute(xAttrName_ShadowColor, "-13762771")))

            ' Blur 27 is 10 above the previous layer; changing one layer's blur alters only that
            ' ring, because each layer is a separate element with its own values.
            xroot.Add(New XElement(xElName_Shadowitem, _
                                   New XAttribute(xAttrName_inset, "False"), _
                                   New XAttribute(xAttrName_PositionX, "0"), _
                                   New XAttribute(xAttrName_PositionY, "0"), _
                                   New XAttribute(xAttrName_Blur, "27"), _
                                   New XAttribute(xAttrName_Spread, "0"), _
                                   New XAttribute(xAttrName_ShadowColor, "-13762771")))

            ' Blur 37; the same colour value and zero offsets are repeated for each layer, so
            ' recolouring the outer halo means editing all five ShadowColor strings.
            xroot.Add(New XElement(xElName_Shadowitem, _
                                   New XAttribute(xAttrName_inset, "False"), _
                                   New XAttribute(xAttrName_PositionX, "0"), _
                                   New XAttribute(xAttrName_PositionY, "0"), _
                                   New XAttribute(xAttrName_Blur, "37"), _
                                   New XAttribute(xAttrName_Spread, "0"), _
                                   New XAttribute(xAttrName_ShadowColor, "-13762771")))

            ' Blur 47, the last of the evenly spaced outer layers before the jump to 77.
            xroot.Add(New XElement(xElName_Shadowitem, _
                                   New XAttribute(xAttrName_inset, "False"), _
                                   New XAttribute(xAttrName_PositionX, "0"), _
                                   New XAttribute(xAttrName_PositionY, "0"), _
                                   New XAttribute(xAttrName_Blur, "47"), _
                                   New XAttribute(xAttrName_Spread, "0"), _
                                   New XAttribute(xAttrName_ShadowColor, "-13762771")))

            ' The widest layer, blur 77, is added last, so in document order the layers run from
            ' tightest to widest, and any reader iterating the children sees that same order.
            xroot.Add(New XElement(xElName_Shadowitem, _
                                   New XAttribute(xAttrName_inset, "False"), _
                                   New XAttribute(xAttrName_PositionX, "0"), _
                                   New XAttribute(xAttrName_PositionY, "0"), _
                                   New XAttribute(xAttrName_Blur, "77"), _
                                   New XAttribute(xAttrName_Spread, "0"), _
                                   New XAttribute(xAttrName_ShadowColor, "-13762771")))


            ' Attaching the root last makes xdoc complete at the point it is returned.
            xdoc.Add(xroot)
            ' The caller receives the only reference to this fresh document, so it can be changed
            ' or saved without affecting later reads of the property.
            Return xdoc
        End Get
    End Property

#End Region

End Class
