' Supplies a fixed glow preset for the BoxShadowEffects class as an XML document. The document has
' one root Shadowitems element and eight Shadowitem children. The root carries the preset's title,
' its foreground and background colours, and an embedded picture. Each child describes one shadow
' layer. The property takes no input and reads no shared state, so the document it returns depends
' on nothing else in the class and can be fetched at any time and in any order. Every value is
' written as attribute text, which leaves the parsing of numbers, booleans and colours to whatever
' code reads the document.
Option Strict On

Imports System.ComponentModel
Imports System.ComponentModel.Composition
Imports System.Drawing
Imports System.Resources
Imports System.Xml.Linq
Imports System.Security
Imports SHNC.Log
Imports SHNC
Imports System.Windows.Forms

Partial Public Class BoxShadowEffects

#Region "Shadow"
    ''' <summary>
    ''' Get GlowGold for Shadowbox
    ''' </summary>
    ''' <value>The GlowGold Document</value>
    ''' <returns>The GlowGold Document</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property GlowGold() As XDocument
        Get
            ' A fresh XDocument is built on every read of the property, so a caller that edits or
            ' moves parts of the returned tree does not change what the next caller receives.
            ' Passing Nothing as the standalone value leaves that attribute out of the written XML
            ' declaration. The Image attribute holds an encoded picture whose format is named by
            ' the Mimetype attribute beside it, as jpg, so the two must be changed together. All
            ' eight Shadowitem layers share Inset False, zero PositionX and PositionY, and zero
            ' Spread. Only Blur and ShadowColor tell them apart.
            Dim value = New XDocument(New XDeclaration("1.0", "utf-8", Nothing),
                                        New XElement("Shadowitems",
                                                    New XAttribute("Title", "GlowGold"),
                                                    New XAttribute("ForeColor", "#FFFFFF"),
                                                    New XAttribute("BackColor", "#000000"),
                                                    New XAttribute("Mimetype", "jpg"),
                                                    New XAttribute("Image", "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD4N02x3Y4rqdP0ndj5c1X0ex3beK9A8P6P5zKNtfl+MxXLc+3w9DmMyw0Mtj5a6Gx8PFsfJ+leh+HfAb3QXbFmvRdF+Ec04XEANfKVsVUl8KPdp0IR3PFrPw0Tj5K2rTwweP3f6V79Z/BuUKP9HH5VqwfCGVcf6OPyrxK1TEvaJ6dONFdTwKDwycfc/SraeGT/AHP0r6Aj+E8i/wDLAflU6/CuT/n3H5V5kni39k7Y+w7nz8vho/3P0qZfDX+x+le/D4WyD/lgPypw+F0n/PD9Kxaxf8ponQ7ngP8AwjX+waP+Ea/2DXv/APwq6T/ngPyo/wCFXSf88B+VTy4v+Ud8P3PAP+Ea/wBg0jeGv9j9K+gP+FXSf88B+VB+F0n/ADw/Sjlxf8oXw/c+em8NH+5+lQt4aP8Ac/SvohvhbIf+WA/Kmt8K5P8AngPyrRfW/wCUl+w7nzhN4ZPPyfpWbdeFzz+7r6cf4UyH/lgPyqnP8I5W/wCXcflXTTlik/hMJKh3PlS88Mnn93WHfeHSufkr61ufg3K2f9HH5VzGr/B+aIMfs4r16NbER3iefUp0nsz5QvtBK5+Sub1DRyucrX0nr/w5ktd2YcV5f4j8PfZtw2Yr3sPjJJ2keXWw6ex4pqWnbc8Vz8lp+8PFejazp+0txXJTWv7xuO9fYYbEc0T5+tSszu9Bs9wXivVvBWlebMg21wXhy2yE4r2f4d6f5lynHpXw+YVnex9Ng6elz6R+Cfw5i16+s7eQbFkdEL7c7cnGcV9WaX8EdK01AvmiQjv5IH9a8z/Z/wBLWG4tH28hkP619KV95w/l+Hq4b2lWN2fK5ti6tOtyQlZHHJ8MtNjGBt/79/8A16kX4c6cPT/vj/69dbRX1X9nYT/n2jw/rlf+dnKf8K70/wBR/wB8f/Xpf+Fe2HqP++P/AK9dVRU/2bg/+faH9cxH87OV/wCFe2Ht/wB8f/Xo/wCFe2Ht/wB8f/XrqqKP7Nwf/PtB9dxH87OV/wCFe2Ht/wB8f/Xo/wCFe2Ht/wB8f/XrqqKP7Nwf/PtB9dxH87OV/wCFe2Ht/wB8f/Xo/wCFe2Ht/wB8f/XrqqKP7Nwf/PtB9dxH87OV/wCFe2Ht/wB8f/Xo/wCFe2Ht/wB8f/XrqqKP7Nwf/PtB9dxH87OU/wCFd6f6j/vj/wCvSH4c6efT/vj/AOvXWUU/7Nwn/PtC+uYj+dnIN8NdObrj/vj/AOvVG9+D+lXilWZV/wC2Wf613tFDy3CNW9mg+uYhfbZ8n/Gz4O2vh+Em3Pnq0XmbvL245Ix1Pp+tfFHxC0T7PNMNvev08+NFmt1pL5GT5WP1Nfn18WNMEdzcYX+KvyjiCjDBYq1JWR95lNSWJoXm7s+X9fsdpfiuHntP3zfL3r1TxJa4Z+K8+uIis7jHeurA1rwMMVTtI7zwxb/KnFe5fDa1xdJx6V494ViBVOK90+HMIFwnHpXx2ZVPfPosHD3T7X+B0e1rb6r/ADr32vCfgovzW31X+de7V+y8Nu+BR+c5x/vLCiiivqzwgooooAKKKKACiiigAooooAKKKKACiiigAooooA4L4rLu0p/+uf8AjXwX8W7cNcXHH8Vfe/xS/wCQW/8A1z/xr4Y+K0Wbi4/3q/FeMZcuJR+kcOxvRZ8xeKLbDScV5tdQ/wCkPx3r1zxVDzJxXmF3GPtEn1rly2peB0YyPvHb+E2G1K90+HTDz1/Cvn/wvcYVOa9z+G9xm4Tn0r5/MoP2h62Dl7p90fBU/Nb/AFX+de6V4N8En3NbfVf517zX7Rw1/uKPzfOf96YUUUV9YeCFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHDfFD/kGP/1z/wAa+HPiow+0T/71fcPxUbbpb/8AXP8Axr4T+LFxtuLj/er8T4zjfEo/SuHHaizwHxWwzLXl123+kSfWvRPFVwMyc15ldTf6RJz3rjy2L5DpxkveN3wzcbVXmvb/AIb3m26TJ9K+e/Dt1tC817D4C1Ly7hDurDMaXvXNMHU0sfon8CbhZHtgD3X+dfQdfJv7O/iJZNUsIS/35I1H4sBX1lX6nw3JSwVl0Z8NnMWsRdhRRRX1h4IUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAef8AxakEekvk4/df418B/Fy+H2m4wf4q+3Pj9rKadp/lF9rNBux+Lf4V+fHxO1YTXE53fxV+N8VWqYvlR+iZFeFC5494mutzSc15zdXA+0Pz3rrvEV2Cz81wVxcDzn+tLAUrQKxU7yLWh320LzXpvhPVvJkQ7sV4npN9t2812ej6x5W3DV047Dc1zDC1rH158P8A4kf2R5bCTGPeve/Dn7QBjiRGlXp/er8/dK8VPGFxJXW6b44ljxiWvn/b4nCfwnY9b2VHEfGfoJb/AB4SRQfMX/vqrafHBG/5aL/31XwtZePpuB51bVr48mYD99XLUzzMI9WbwyzCS6H2svxqQ/8ALRf++qd/wuZP+ei/nXx1D44lx/rRVpfG0v8Az1rhlxFmC6s6VlGEfQ+vP+Fyr/z0X86X/hci/wDPRfzr5GHjWX/npT18aS/89Kz/ANZMx7sv+x8J2Prb/hci/wDPRfzo/wCFyL/z0X86+S/+Ezl/560f8JnL/wA9aX+smYd2P+xsJ2PrT/hci/8APRfzo/4XIv8Az0X86+S/+Ezl/wCetI3jSX/npR/rJmPdh/Y2E7H1p/wuRf8Anov50n/C5k/56L+dfJLeNZf+elRt42l/561X+seY92T/AGPhOx9cN8aE/wCei/8AfVRP8bUX/lov/fVfIknjiUf8tRWfc+O5Vz+9raPEGYS6szllOEXQ+w5vjqi/8tV/76rntY/aC2IQsi/99V8i3nj+YA/vq53UfHUzZ/e16EM4x9RWbZySy/CQ1se8+PvjC2sRyq0owfevnHxpr32qSQ7s5NZOqeLpJM5krjNY14y7stmuinTq4iXNU3MpThRjywM/XL7cz81xc10TK3Per+rahu3c1y811+8bmvscJQ5Ynz1ereRXsb4riuhsdVK4oor1K9OLOKlNm9Za0Vx1rcs/EB45NFFfP1qMOx6tOpLubVp4jIxya2bXxMRjk0UV4dbD0+x6dOrPuakHif3NXY/Ex9TRRXlTw9Psd0a0+5Mvib61Mvib60UVzPD0+x0KrPuO/wCElPvR/wAJKfeiio+r0+w/bT7h/wAJKfekbxMR1zRRR9Xp9g9tPuRN4m+tQv4mPqaKK1jh6fYh1p9yrN4o68msy68TE55NFFdtPD0+xyzrT7mPdeJCc8msa88Qk55NFFezRoU+x51SrLuYd5rhbPJrBvdWLZ60UV7lCjBdDzKtSRz99qBbNYz3R3GiivoKMIpHlTk7n//Z"),
                                                    New XElement("Shadowitem",
                                                        New XAttribute("Inset", "False"),
                                                        New XAttribute("PositionX", "0"),
                                                        New XAttribute("PositionY", "0"),
                                                        New XAttribute("Blur", "10"),
                                                        New XAttribute("Spread", "0"),
                                                        New XAttribute("ShadowColor", "-1")),
                                                    New XElement("Shadowitem",
                                                        New XAttribute("Inset", "False"),
                                                        New XAttribute("PositionX", "0"),
                                                        New XAttribute("PositionY", "0"),
                                                        New XAttribute("Blur", "20"),
                                                        New XAttribute("Spread", "0"),
                                                        New XAttribute("ShadowColor", "-1")),
                                                    New XElement("Shadowitem",
                                                        New XAttribute("Inset", "False"),
                                                        New XAttribute("PositionX", "0"),
                                                        New XAttribute("PositionY", "0"),
                                                        New XAttribute("Blur", "30"),
                                                        New XAttribute("Spread", "0"),
                                                        New XAttribute("ShadowColor", "-1")),
                                                    New XElement("Shadowitem",
                                                        New XAttribute("Inset", "False"),
                                                        New XAttribute("PositionX", "0"),
                                                        New XAttribute("PositionY", "0"),
                                                        New XAttribute("Blur", "40"),
                                                        New XAttribute("Spread", "0"),
                                                        New XAttribute("ShadowColor", "-26368")),
                                                    New XElement("Shadowitem",
                                                        New XAttribute("Inset", "False"),
                                                        New XAttribute("PositionX", "0"),
                                                        New XAttribute("PositionY", "0"),
                                                        New XAttribute("Blur", "70"),
                                                        New XAttribute("Spread", "0"),
                                                        New XAttribute("ShadowColor", "-26368")),
                                                    New XElement("Shadowitem",
                                                        New XAttribute("Inset", "False"),
                                                        New XAttribute("PositionX", "0"),
                                                        New XAttribute("PositionY", "0"),
                                                        New XAttribute("Blur", "80"),
                                                        New XAttribute("Spread", "0"),
                                                        New XAttribute("ShadowColor", "-26368")),
                                                    New XElement("Shadowitem",
                                                        New XAttribute("Inset", "False"),
                                                        New XAttribute("PositionX", "0"),
                                                        New XAttribute("PositionY", "0"),
                                                        New XAttribute("Blur", "100"),
                                                        New XAttribute("Spread", "0"),
                                                        New XAttribute("ShadowColor", "-26368")),
                                                    New XElement("Shadowitem",
                                                        New XAttribute("Inset", "False"),
                                                        New XAttribute("PositionX", "0"),
                                                        New XAttribute("PositionY", "0"),
                                                        New XAttribute("Blur", "150"),
                                                        New XAttribute("Spread", "0"),
                                                        New XAttribute("ShadowColor", "-26368"))))
            ' The layers are listed in rising Blur order, 10, 20, 30, 40, 70, 80, 100 and 150, and
            ' code that walks the Shadowitem elements meets them in that document order. The first
            ' three layers use ShadowColor -1 and the last five use -26368. Both are stored as
            ' signed integer text, unlike ForeColor and BackColor, which are hex strings with a
            ' leading hash. Any layer added here should follow whichever form its attribute
            ' already uses. Returning the local variable instead of keeping it in a field is what
            ' makes each read independent of the previous one.
            Return value
        End Get
    End Property
#End Region

End Class
