' Builds, on every read of the blur property, an XML description of a text-shadow preset titled
' "blur": one Shadowitems root that carries display colors and an embedded preview image, followed
' by eight Shadowitem children. Each child stores inset, X and Y offset, blur, spread and shadow
' color as string attributes, and only the blur and color values differ between children. All
' names come from the empty namespace, so the elements and attributes serialize without a prefix
' or an xmlns declaration. The property reads no fields and shares no state with other members of
' the partial class, so every call builds its whole tree from constants.
Imports System.ComponentModel.Composition
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Xml.Linq

Partial Public Class TextShadowEffects
#Region "GlobalValues"
#End Region

    ''' <summary>
    ''' Returns a newly built document on each read, so a caller that edits the returned tree does
    ''' not change what the next read returns; each read also rebuilds the whole tree, including the
    ''' long image string.
    ''' </summary>
    Public ReadOnly Property blur As XDocument
        Get
            ' XNamespace.Get("") gives the "no namespace" value, so every XName below is a plain
            ' local name; putting any other text here would change the full name of every element
            ' and attribute in the result.
            Dim xnsTextShadowsPlus As XNamespace = XNamespace.Get("")
            ' The root name is the plural Shadowitems while each child uses the singular
            ' Shadowitem, so the two names differ by only one letter.
            Dim xnTextShadows As XName = xnsTextShadowsPlus.GetName("Shadowitems")
            Dim xnTitle As XName = xnsTextShadowsPlus.GetName("Title")
            Dim xnForeColor As XName = xnsTextShadowsPlus.GetName("ForeColor")
            Dim xnBackColor As XName = xnsTextShadowsPlus.GetName("BackColor")
            Dim xnMimetype As XName = xnsTextShadowsPlus.GetName("Mimetype")
            Dim xnImage As XName = xnsTextShadowsPlus.GetName("Image")
            Dim xnTextShadow As XName = xnsTextShadowsPlus.GetName("Shadowitem")
            Dim xnInset As XName = xnsTextShadowsPlus.GetName("Inset")
            Dim xnPositionX As XName = xnsTextShadowsPlus.GetName("PositionX")
            Dim xnPositionY As XName = xnsTextShadowsPlus.GetName("PositionY")
            Dim xnBlur As XName = xnsTextShadowsPlus.GetName("Blur")
            Dim xnSpread As XName = xnsTextShadowsPlus.GetName("Spread")
            Dim xnShadowColor As XName = xnsTextShadowsPlus.GetName("ShadowColor")
            ' The declaration gives version 1.0 and encoding utf-8; because standalone is Nothing,
            ' that part is left out of the written declaration.
            Dim docTextShadowSingleX As New XDocument(
                   New XDeclaration("1.0", "utf-8", Nothing), Nothing)
            ' This is the single root element, and every Add that follows, through any of the
            ' variables that refer to it, attaches to this element.
            Dim elTextShadowTypeX As XElement = New XElement(xnTextShadows)
            ' Title "blur" names the preset, and ForeColor and BackColor use #RRGGBB hex text,
            ' here white on black.
            elTextShadowTypeX.Add(New XAttribute(xnTitle, "blur"))
            elTextShadowTypeX.Add(New XAttribute(xnForeColor, "#FFFFFF"))
            elTextShadowTypeX.Add(New XAttribute(xnBackColor, "#000000"))
            ' Mimetype labels the format of the Image attribute, so the two values must be changed
            ' together.
            elTextShadowTypeX.Add(New XAttribute(xnMimetype, "jpg"))
            ' The image is kept as one encoded text attribute and is stored as given without any
            ' check, so a replacement must use the same encoding and match the Mimetype above.
            elTextShadowTypeX.Add(New XAttribute(xnImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8vMVIq0gFSKtUe9GIKtSKlKqGpVjqzqjC5GEqVY6csdWI4aDqhTIBHUkcWRU/k+1SpCcUHRGm+xXENPWGrIhNPWE0WN40WV1hpfJ9qtiA07yT6VVjdUX2KPk01oav+SfSmtCaViXQM8w0xoavtCfSo2hNKxi6TM946jKVfkh5qJoKDndPyKTR1Gy1ckhIqJo6DmlTKhSmstWGWo2WkzllErstM21Mwpm0UjllHUetTxpuqBat2wy1COmmiaO3NTx2pxWhZWnm9K1YNFdlz/StD04RMGOzJq3Hp7MK6CDQXOOM/hWra+G5H7fpQdtOKOSXSZD/APqqZNJf1/Su9h8LPtHH6VL/AMIrJ/kUHbGKOBGlP6/pT10t/X9K7z/hFJfX9KkXwnL7flVHTGKOFXSX9f0p40d/X9K7xfC8q9v0p3/CNyd/5UG0Ujz9tJcUxtLb1/SvQW8MsR/9aov+EXckcfpQDSOAbSX7VG2kstemx+EXZc4/Sq9z4SkXoP0pGEoo8xk0x88fyqu2nuK9Hm8MSDqv6VSuPC8g5x+lSccoo8/ksWqnJbFWNd3caA6ZyKxbzSSrGmcU4q5yzwmq8iba2bizaNjms64j2g0mcFSJQeo6mk6VDUnnS3HLV6zGXqilaFiMyChG1Lc6nQ490gHtXqHh3wuNSjUDrXnPh2PdKtfRXwZSGHVraa4sYdShjYFrW4aRY5R6MY2VgPowNUejfljdFKz+E8skasu4/hWnb/DWW2xuQ/lX6b/B34Q/Cz4jeCbbV4fBosZdxhnt/t9ywSQAE7SZOQQQfxrhfjj+zrZeFr5b/RbbZo1x8ojyWMD4+6SSSQeoJ9xUyfK7M5KGYRlPk2fmfDNv8P8AcoBBH4Vox/DMOoI3flX1Z8PPCegW/iDTtM17wvb6xbXlykRuDcTwzRbyFGNkgUgdcFc8nmug8X+H/DNl4uutP0TwjaW1pp9y8TGe5uZGuNuVIP70YXPPGDwOeopt2sdv1z3nFJ/h/mfHC/ClpDn5gPpVmP4S4zlm/Kv0e+Hfwd8C+KvC1tqF14WitrliySJFd3GzIPUZkzg1zPjbwz4D8J69Pp//AAgQvUh2/vhqs6ZyoP3efX1p81nYyhmvPJwjF3Xp/mfn9cfDLyehJ/CsqfwO8cmAmefSv0Ss/Avws8ZeE/EE2m+HJNP1iysZp1hmu5yVIQkOv7whgGx1H1HNfPlr4AN9IiRQNJIzBVVVySScAAUKWtj0MPjvaJtq1u58/Wfw5MygsprYi+EcbR7iGzX3/wCAf2cfDfgrQDrfi6Fb66ij857Vj+5hxztIH327c8c4wetYMnj7R/7VIg+HnhsaaDjypLJPOYeu8DAP/ATRza2RxvM3Ub9lG6XU+FZvhuYeFQ1Cvw6M/wApU/lX6MeI/gJ4T+JHh2PWvDNsuj3syF1hXiJmHBRl6KQRjK8exrwvTvA6aFrWNQ0uO7EDlJbO4LopIyCCUYMCD6Ht3HFCld2e5VPMI1Ytx3XQ+Wrv4QybAwVsfSsHUPhrJbjDI35V+q3hX4P/AA+8UeHrTUE8NeQsy/NE13OdrA4Izv5GR1rw345fAaLwvqhmsISdKuTugPXyz3jJ9u2eo+hqXKzszkp5lGpPl2Z+eupeAPlbIYH6VwmueEDas5y2K/Rb4W+CfCWp+M9M8N+J/BlrqsF9IYhfpeXUM6MQSMhJQhHAGAoPfJrwH9orT/DVxreo2vhjwnbeG7CxmmiWSO6uLiW4AbAZzLIwHTICgY3HJPFNuzS7m0cT7So4W2/W9vyPirVtP8vfgdK5S+j2q1en+ILHyxLx2rznVY9qvTKnqYM3Q1BVibpVep6nlVNxyVp6aP3tZiVqaZ/rKEa0dzufC8Ya4XjtX0F8J5mguScDAA7e9fP/AIUbbcj6V7v8NbxRJJwPuj+dUd/2T9IfgX45m8MfCfTL+LBU67JDLH2dDAhI+vf6gV9LMun+MNBwQt1YXkff/PBB/IivhnwdrRs/2dtOmzj/AIqmRP8AyVQ17f8ABn4sR6fcW+n3koFjcD7zH/VP0DfTsfzoqLmm4+n/AKSj5ytRetSO6b/Msan4Gk8O+ONJjKhkW7hZJMfeXzBg1h65YsvjXXG2jDXkx6f7Zr6N1nRYNaW2ZwBLbyrNFJ6YIJH0OK8K8SMI/FOrHA5uZP8A0I1j2NaFV1LnrPwtTy/B9uMY/eP/ADrmvFnh2XX/AB0kMdv5sZkjMrbchUAGcn6A11Hwzbf4TgP+2386qax43m0TxbHZS7XspHSMjABTcByD9T3q/to4YuSnNx8/zPDtUvZfD/izW/sUUcaPJdWpj24Xy2LKRgY6Dp7gV0vwP8OwXniJbmWIMLWMyrxxuyAP55/Cua8WT/8AFUasNoz9smH/AI+1eg/BGQ2utXlpPG0M/lEFHBVgysMgg9+v5U47J+R61eTVB2Op+NFy8Pg/ylOBNOqt9AC38wK+cEkk+27e1fRfxqB/4ReBuwuAD/3y1fO0cg+3Hipj1Fg/4R9CfBG4ZvD93C2SEmDD8VH+FYvxe0GKHV479EUG4T5+OrLxn8sflWt8ElzpmoS4OGdF9uAT/Wq3xo1SKBrOAkeYsbOR7E4H/oJon8S/rocMG1iHykfh3xO3hvw/4bc8wSm4SVB3AkHI9xXoWs6TY+LtDe1nxNa3CBkdex6hh7ivAPEesC38D+E5Qcb3vP0kFdZ8K/idFHfJpF7KBBNjyXY/cc9vof5/Wi3NoFWlJL2sfP8ANnI2fgmbw58XtCSVADHdqQwHDDBwR7V8bfGSzaPVteyBzcTdv9s1+o+teG7fVr7Tr0jZdWMwkR/Ve6n/AD1r80/j7H9n1TWSOhml/wDQjUp3kl6/odmDqc85P/D/AO3f5nxt4st/LWbjtXketfdevYvGM2Y5vpXjutfdatj2Wc7N92q9WJvu1Xqep5dT4hyVo6e22QVnLV6zbD0I0pbnaeHbkpMOa9o+HeqiCRzxyBXgWk3HlzZ7V6j4D8WXfhvULa/0++n0++t3EkNzaytHLEw6MrKQQR6ir9T01rHQ/Q618L+IbD9k3S9RfSLpY28QyX7DyDuS3NuIxKwxkKWX73TBB6GuM0Hx99nubfMmML/WvEtP/ac+Ivy7viJ4ob/e1u5P/s9Z9x8QLrU9Se/uryW7u5nMk1xPIXkkcnJZmJyST3NS7yk5d7fgkv0MsPh3Zqfn+Op+pHwE+NFr4nji8O306i/SPNo7N/rVA5T/AHgOR6ge1cD4u8TJH4v1yPIzHezL+TkV8S6D8V7rS760u7S7e3ubdlkjljbDIwOQRXfWHxs1CbVpdXbUZItUmladrqBvKfexJYjbjGcnpjrQ1dpmMcv9nKUo7M/RP4QySzeBrOWWNo/MZ2XcMZXPB+lcH8WrDXm8TTvZaTfXcLKjRy2tu0g+6B1UHByDXynF+0Z4jMS58Vatn/r/AJf/AIqnn9oXxFIo/wCKs1Uf9xCX/wCKpWd7nPTy+rCbno7n1B4B+F+u6trkOqeIIGs7ON/PZLggzTtnOCOoGepbn88jz21+KJ0nxld6tbuGxeSTBSfvKXPH4g4/GvFbz9oPxLghfF2sY9tRl/8Aiq4C4+Inlu22XOT1zTSd0z0KOBnJy9rrc/Su61HTvi58P7iTRrhJnkUMiMQGilHOxx2Pb6HI4r5ze1vrfWm0+TTrhNQzj7N5TeYfoMZNfP3hX4xaj4cuVutM1OewuMYLwSlSRnODjqPY8V6ZH+1142+zHPiME4/59bfP57KXLZ3RzRwNbD3jCzXn/wAMfXvh17P4V+ARda7Olm5zNMpYE7yOI19WwAMDvmvmnxx8WX8UaxeXjHb5r4jiBzsUcKv5frmvC/Gnxu1XxPdm41XVZ7+UZ2+dISEz1Cr0UewFchZfFa90vUUvNP1C4sLyMny7i1maORMgg4ZSCOCR+NPlvLmZth8udNOctZM+vviDZaxpvwe8G38+n3EUcTXTTloyPJDyAxlx/CCB39vWvHk+IH2fUFPmY4Fed3H7SHjVAP8AitteHH/QVn/+LrzjWvH0txePcyXDSyyMWeR2LMzE5JJPUk0rO77F08LJR5Z+f4u5+oPwF+N1n4/tW0O8nUa3aR7k3NzcRD+IerDv+B9cfAnx48RJd6prKBskXEo6/wC0a8y0341ap4U1y01fSNQksdRtHEkNxGRlSPY8EEcEEYIJB4NcX4n+IkuuTXU1xNvmmdpHbAGWY5JwOOtEo3mpLt/kc1LB+wnJrZ2/W5w/iy4JSTmvKtYbKtzXe+INQE6vzXnuqNu3VR0yMWb7tV6nm6GoKnqeXU3HLVq3PzVVWp42xSKga9nNtbOcVtWeoBAPmrmY5B61ZjmGOtWelTkdpb6sF2/NW5Y+ICuPn/WvN47rGOavQX23+Kmd9No9Vt/ExUA7/wBa07fxht48z9a8lj1UAfeqaPVV67qDtjY9nj8XBlwZf1qdfFSbf9aPzrxldYX+9Uy6wufvVSOmKR6+fFQ/56frTD4mDfxj868qXWV/v1IutL/foNoxVz1H/hKfLXiTH41G3jBlz++b868ufWB/f/WoJNW/2/1oJlFHqMnirzF5kP51nXHiQA/frzptW/2/1qKXUww+9SMdEd1deJSzffqldeJSRjf+tcPNqn+1mqcmobj1pHJJo6q714sSd/61jXGtN5h+asaS896ozXGWPNBxVJK5s3WqGVSCawr6TcDUbTnNQSSFqRwzkVpahqWU1FU9TzZ7ig1ItVwakVqkiMiyjVOrcVTVqlVqs7IVLFpX96sxy+tZwaplc0HXCoaAk96ljm96zRIaljkJpnVGszRWb3qVZh61mrJT1koubxrtGkLgetOW496z95oWSnc6FiGaBm96Y0w9ap+ZTWkouKWIZZaamNN71VMlMaQmlc55VmTPLz1qNparvIc1Gzmkc8qrJpJagZqYz1EzUzjnUHM1Rs1IWNMY0mckp3EZqjyKGambqk5ZS1P/2Q=="))
            ' elShadowX is not a copy but a second reference to the same root, so adding to it
            ' adds to the root.
            Dim elShadowX As XElement = elTextShadowTypeX
            ' elShadowItemX1 is a working variable that is reused for every child, and each new
            ' element is created only after the previous one has been attached.
            Dim elShadowItemX1 As XElement = New XElement(xnTextShadow)
            ' All eight items keep Inset "False", both offsets at 0 and spread at 0, so the layers
            ' sit at the same position and differ only in blur and color.
            elShadowItemX1.Add(New XAttribute(xnInset, "False"))
            elShadowItemX1.Add(New XAttribute(xnPositionX, "0"))
            elShadowItemX1.Add(New XAttribute(xnPositionY, "0"))
            elShadowItemX1.Add(New XAttribute(xnBlur, "10"))
            elShadowItemX1.Add(New XAttribute(xnSpread, "0"))
            ' ShadowColor holds numeric text, and the first three items share the value "-1".
            elShadowItemX1.Add(New XAttribute(xnShadowColor, "-1"))
            ' Add appends to the end of the child list, so document order follows the order of
            ' these calls, with blur 10, 20, 30, 40, 70, 80, 100 and then 150.
            elShadowX.Add(elShadowItemX1)
            ' Despite its name, elShadowItemX2 is another reference to the root and not a separate
            ' item; the same holds for elShadowItemX3 through elShadowItemX8.
            Dim elShadowItemX2 As XElement = elTextShadowTypeX
            ' Reassigning the variable does not detach the first child, because the root still
            ' holds that element; only the local reference moves to the new one.
            elShadowItemX1 = New XElement(xnTextShadow)
            elShadowItemX1.Add(New XAttribute(xnInset, "False"))
            elShadowItemX1.Add(New XAttribute(xnPositionX, "0"))
            elShadowItemX1.Add(New XAttribute(xnPositionY, "0"))
            elShadowItemX1.Add(New XAttribute(xnBlur, "20"))
            elShadowItemX1.Add(New XAttribute(xnSpread, "0"))
            elShadowItemX1.Add(New XAttribute(xnShadowColor, "-1"))
            ' The second layer doubles the first blur, going from 10 to 20, and keeps the same
            ' color.
            elShadowItemX2.Add(elShadowItemX1)
            Dim elShadowItemX3 As XElement = elTextShadowTypeX
            elShadowItemX1 = New XElement(xnTextShadow)
            elShadowItemX1.Add(New XAttribute(xnInset, "False"))
            elShadowItemX1.Add(New XAttribute(xnPositionX, "0"))
            elShadowItemX1.Add(New XAttribute(xnPositionY, "0"))
            elShadowItemX1.Add(New XAttribute(xnBlur, "30"))
            elShadowItemX1.Add(New XAttribute(xnSpread, "0"))
            elShadowItemX1.Add(New XAttribute(xnShadowColor, "-1"))
            ' The third layer, with blur 30, is the last one that uses the "-1" color.
            elShadowItemX3.Add(elShadowItemX1)
            Dim elShadowItemX4 As XElement = elTextShadowTypeX
            elShadowItemX1 = New XElement(xnTextShadow)
            elShadowItemX1.Add(New XAttribute(xnInset, "False"))
            elShadowItemX1.Add(New XAttribute(xnPositionX, "0"))
            elShadowItemX1.Add(New XAttribute(xnPositionY, "0"))
            elShadowItemX1.Add(New XAttribute(xnBlur, "40"))
            elShadowItemX1.Add(New XAttribute(xnSpread, "0"))
            ' From this fourth item on, ShadowColor switches to "-61065", so the layers split into
            ' three of one color and five of the other.
            elShadowItemX1.Add(New XAttribute(xnShadowColor, "-61065"))
            elShadowItemX4.Add(elShadowItemX1)
            Dim elShadowItemX5 As XElement = elTextShadowTypeX
            elShadowItemX1 = New XElement(xnTextShadow)
            elShadowItemX1.Add(New XAttribute(xnInset, "False"))
            elShadowItemX1.Add(New XAttribute(xnPositionX, "0"))
            elShadowItemX1.Add(New XAttribute(xnPositionY, "0"))
            ' The step in blur widens here, from 40 to 70, and the later layers rise to 80, 100
            ' and 150.
            elShadowItemX1.Add(New XAttribute(xnBlur, "70"))
            elShadowItemX1.Add(New XAttribute(xnSpread, "0"))
            elShadowItemX1.Add(New XAttribute(xnShadowColor, "-61065"))
            elShadowItemX5.Add(elShadowItemX1)
            Dim elShadowItemX6 As XElement = elTextShadowTypeX
            elShadowItemX1 = New XElement(xnTextShadow)
            elShadowItemX1.Add(New XAttribute(xnInset, "False"))
            elShadowItemX1.Add(New XAttribute(xnPositionX, "0"))
            elShadowItemX1.Add(New XAttribute(xnPositionY, "0"))
            elShadowItemX1.Add(New XAttribute(xnBlur, "80"))
            elShadowItemX1.Add(New XAttribute(xnSpread, "0"))
            elShadowItemX1.Add(New XAttribute(xnShadowColor, "-61065"))
            elShadowItemX6.Add(elShadowItemX1)
            Dim elShadowItemX7 As XElement = elTextShadowTypeX
            elShadowItemX1 = New XElement(xnTextShadow)
            elShadowItemX1.Add(New XAttribute(xnInset, "False"))
            elShadowItemX1.Add(New XAttribute(xnPositionX, "0"))
            elShadowItemX1.Add(New XAttribute(xnPositionY, "0"))
            elShadowItemX1.Add(New XAttribute(xnBlur, "100"))
            elShadowItemX1.Add(New XAttribute(xnSpread, "0"))
            elShadowItemX1.Add(New XAttribute(xnShadowColor, "-61065"))
            ' The seventh layer, with blur 100, is added in the same way as the others, through
            ' another alias of the root.
            elShadowItemX7.Add(elShadowItemX1)
            Dim elShadowItemX8 As XElement = elTextShadowTypeX
            elShadowItemX1 = New XElement(xnTextShadow)
            elShadowItemX1.Add(New XAttribute(xnInset, "False"))
            elShadowItemX1.Add(New XAttribute(xnPositionX, "0"))
            elShadowItemX1.Add(New XAttribute(xnPositionY, "0"))
            ' The last and widest layer uses blur 150, which is fifteen times the first layer's
            ' 10.
            elShadowItemX1.Add(New XAttribute(xnBlur, "150"))
            elShadowItemX1.Add(New XAttribute(xnSpread, "0"))
            elShadowItemX1.Add(New XAttribute(xnShadowColor, "-61065"))
            elShadowItemX8.Add(elShadowItemX1)
            ' The root is placed in the document only after all its children are built, and an
            ' XDocument accepts only one root element, so adding a second root element here would
            ' throw.
            docTextShadowSingleX.Add(elTextShadowTypeX)
            ' The caller receives the declaration and one root with eight Shadowitem children,
            ' each with six attributes.
            Return docTextShadowSingleX
        End Get
    End Property
End Class
