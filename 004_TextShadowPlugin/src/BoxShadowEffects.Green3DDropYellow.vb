' Builds a new XML document describing one named shadow preset each time the Green3DDropYellow
' property is read. The root Shadowitems element carries the preset's title, foreground and
' background colors, and a preview image with its type. It then holds twenty-six Shadowitem
' children, each giving an inset flag, X and Y offsets, blur, spread and a color. All values are
' written as attribute strings, so whatever reads the document must parse them back into numbers
' and booleans. Nothing is cached or shared between reads: the names, elements and document all
' live only inside the getter.
Partial Public Class BoxShadowEffects

	Public ReadOnly Property Green3DDropYellow As XDocument
		Get
			' ShadowItem is reused as a cursor: each block assigns a fresh XElement before adding
			' attributes, so the previous element, already attached to the root, is left
			' untouched.
			Dim BoxShadowItems As XElement, ShadowItem As XElement
			Dim BoxShadowItemsName As XName

			Dim Document As XDocument
			' Every element and attribute name below comes from this one namespace object, so they
			' all share a namespace and a reader must look them up with XName values in that same
			' namespace.
			Dim ns As XNamespace = XNamespace.Get("")
			' XML names are case-sensitive: the root is spelled Shadowitems and each child
			' Shadowitem, with a lower-case i, and a reader that uses any other casing will find
			' nothing.
			BoxShadowItemsName = ns.GetName("Shadowitems")
			' One XName per attribute keeps each spelling in a single place, and every layer block
			' below reuses these locals instead of repeating string literals.
			Dim TitleName As XName = ns.GetName("Title")
			Dim ForeColorName As XName = ns.GetName("ForeColor")
			Dim BackColorName As XName = ns.GetName("BackColor")
			Dim MimetypeName As XName = ns.GetName("Mimetype")
			Dim ImageName As XName = ns.GetName("Image")
			Dim ShadowItemName As XName = ns.GetName("Shadowitem")
			Dim InsetName As XName = ns.GetName("Inset")
			Dim PositionXName As XName = ns.GetName("PositionX")
			Dim PositionYName As XName = ns.GetName("PositionY")
			Dim BlurName As XName = ns.GetName("Blur")
			Dim SpreadName As XName = ns.GetName("Spread")
			Dim ShadowColorName As XName = ns.GetName("ShadowColor")

			' The document starts with only a declaration (version 1.0, utf-8, no standalone
			' value) and an empty content array. The root element is appended at the end, after
			' all of its children are built. XDocument.ToString leaves the declaration out, so it
			' appears in the text only when the document is saved through a writer.
			Document = New XDocument(
				New XDeclaration("1.0", "utf-8", Nothing),
				New Object() {}
			)
			' The root element's attributes hold the preset-wide settings, and its child elements,
			' added in order below, hold the individual shadow layers.
			BoxShadowItems = New XElement(BoxShadowItemsName)
			' The Title attribute repeats the property name, so the preset's name also travels
			' inside the document itself.
			BoxShadowItems.Add(New XAttribute(TitleName, "Green3DDropYellow"))
			' Fore and back colors are stored as hash-prefixed hexadecimal strings, unlike the
			' shadow colors below, which are signed integer strings. The two formats need
			' different parsing.
			BoxShadowItems.Add(New XAttribute(ForeColorName, "#FFFFFF"))
			BoxShadowItems.Add(New XAttribute(BackColorName, "#000000"))
			' Mimetype and Image belong together: if the image text is replaced with a picture in
			' another format, this value has to change with it.
			BoxShadowItems.Add(New XAttribute(MimetypeName, "jpg"))
			' The preview picture is embedded as one long text attribute, so the whole image is
			' held in memory and serialized with the document on every read of the property.
			BoxShadowItems.Add(New XAttribute(ImageName, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAO5+Bfw5g+L3xi8HeCbm9k06HxBqcGmteRIHaDzWChwpI3YJzjIzjGR1r9L/wDhxzon/RXL/wD8ESf/AB+vgD9iv/k7f4Q/9jPY/wDo5a/o/rS9onQpctNNJbvovI/L/wD4cc6J/wBFcv8A/wAESf8Ax+j/AIcc6J/0Vy//APBEn/x+v1AopczJ9rLsvuX+R+X/APw450T/AKK5f/8AgiT/AOP0f8OOdE/6K5f/APgiT/4/X6gUUczD2suy+5f5H5f/APDjnRP+iuX/AP4Ik/8Aj9H/AA450T/orl//AOCJP/j9fqBRRzMPay7L7l/kfl//AMOOdE/6K5f/APgiT/4/R/w450T/AKK5f/8AgiT/AOP1+oFFHMw9rLsvuX+R+X//AA450T/orl//AOCJP/j9H/DjnRP+iuX/AP4Ik/8Aj9fqBRRzMPay7L7l/kfl/wD8OOdE/wCiuX//AIIk/wDj9H/DjnRP+iuX/wD4Ik/+P1+oFFHMw9rLsvuX+R+X/wDw450T/orl/wD+CJP/AI/R/wAOOdE/6K5f/wDgiT/4/X6gUUczD2suy+5f5H5f/wDDjnRP+iuX/wD4Ik/+P0f8OOdE/wCiuX//AIIk/wDj9fqBRRzMPay7L7l/kfhd+1F/wTdv/gbd6jbeGNfuPGDabpltqt28tstuyxzS3MeAgZshfsxJbdxuGQFDMvxVNE9vK8UqNHIjFWRxgqRwQR2Nf0FfGD/kv2rf9ixpX/pXqVfiV8XPhV4j02z/AOE3nstnh3UXEdvc5PzMgEbdv7ykVxfWo+1qU52VnFLz5ot29dH/AEjho4mWKxGKo8tvY+z1XVThza+jT9U1ppr5RRRRXUdAUUUUAe0/sV/8nb/CH/sZ7H/0ctf0f1/OB+xX/wAnb/CH/sZ7H/0ctf0f1f2V/XY2f8KPq/0CiiioMQooooAKKKKACiiigAooooAKKKKACiiigAooooA+Y/jB/wAl+1b/ALFjSv8A0r1KvzW/aI/5Mo8D/wDX7c/+lb1+lPxg/wCS/at/2LGlf+lepV+a37RH/JlHgf8A6/bn/wBK3r5HH/75H/r7S/8ATdQ48q/37NfSh/6bZ8OUUUV9cdgUUUUAe0/sV/8AJ2/wh/7Gex/9HLX9H9fzgfsV/wDJ2/wh/wCxnsf/AEctf0f1f2V/XY2f8KPq/wBAoooqDEKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPmP4wf8l+1b/sWNK/9K9Sr81v2iP+TKPA/wD1+3P/AKVvX6U/GD/kv2rf9ixpX/pXqVfmt+0R/wAmUeB/+v25/wDSt6+Rx/8Avkf+vtL/ANN1Djyr/fs19KH/AKbZ8OUUUV9cdgUUUUAe0/sV/wDJ2/wh/wCxnsf/AEctf0f1/OB+xX/ydv8ACH/sZ7H/ANHLX9H9X9lf12Nn/Cj6v9AoooqDEKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPmP4wf8l+1b/sWNK/9K9Sr81v2iP8AkyjwP/1+3P8A6VvX6U/GD/kv2rf9ixpX/pXqVfmt+0R/yZR4H/6/bn/0revkcf8A75H/AK+0v/TdQ48q/wB+zX0of+m2fDlFFFfXHYFFFFAE9hfS6beRXMDMkkbZBV2Qn1GVIIBGRwR1r7K8N/t1eAbPQbGDWvg5pOparHEFuLuC2tYUlb+9s8o4PrjAJyQFB2j4uorOpTjVXLNfi1+TRjWo08RBU6quk76OUfxi0/le33H7D+EdAtfGnhrT9bsvhT4GitL6ISxpcXAEgGccgWJGeOxNa/8Awrn/AKpb4A/8Cv8A7gr8ztA/bH+KPhnR7TS7DXfKs7VPLiTa3C/99Vf/AOG5Pi7/ANDD/wCOt/8AFV8LUy/O+d8k4W6az2+80WW5RbWnP/wZV/8Akz9Iv+Fc/wDVLfAH/gV/9wUf8K5/6pb4A/8AAr/7gr83f+G5Pi7/ANDD/wCOt/8AFUf8NyfF3/oYf/HW/wDiqj+z89/nh98/8yv7Oyf/AJ9z/wDBlX/5M/SL/hXP/VLfAH/gV/8AcFH/AArn/qlvgD/wK/8AuCvzd/4bk+Lv/Qw/+Ot/8VR/w3J8Xf8AoYf/AB1v/iqP7Pz3+eH3z/zD+zsn/wCfc/8AwZV/+TP0i/4Vz/1S3wB/4Ff/AHBR/wAK5/6pb4A/8Cv/ALgr83f+G5Pi7/0MP/jrf/FUf8NyfF3/AKGH/wAdb/4qj+z89/nh98/8w/s7J/8An3P/AMGVf/kz9Iv+Fc/9Ut8Af+BX/wBwUf8ACuf+qW+AP/Ar/wC4K/N3/huT4u/9DD/463/xVH/Dcnxd/wChh/8AHW/+Ko/s/Pf54ffP/MP7Oyf/AJ9z/wDBlX/5M/SL/hXP/VLfAH/gV/8AcFH/AArn/qlvgD/wK/8AuCvzd/4bk+Lv/Qw/+Ot/8VR/w3J8Xf8AoYf/AB1v/iqP7Pz3+eH3z/zD+zsn/wCfc/8AwZV/+TP0i/4Vz/1S3wB/4Ff/AHBR/wAK5/6pb4A/8Cv/ALgr83f+G5Pi7/0MP/jrf/FUf8NyfF3/AKGH/wAdb/4qj+z89/nh98/8w/s7J/8An3P/AMGVf/kz9Iv+Fc/9Ut8Af+BX/wBwUf8ACuf+qW+AP/Ar/wC4K/N3/huT4u/9DD/463/xVH/Dcnxd/wChh/8AHW/+Ko/s/Pf54ffP/MP7Oyf/AJ9z/wDBlX/5M/TfQ9F1vwv5/wDY3gXwhpPn7fN+w6o8Pmbc7d22xGcZOM9MmvlT9s7wRP8ADn9ljwp4eurmO7ubO5YyywqQm95RIQueSAXIBOM4zgZwPnP/AIbk+Lv/AEMP/jrf/FVyPxK/aO8dfFrR4tL8S6r9ts438xUwR83HqT6CtMPleavEU54iUOSMlJ2vdtJpb32TZ0Yejl+BhVWDpuLqW5m5SlflvbWUntdnmNFFFfenOFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAf/Z"))
			' Layers 1 to 4 sit at the four diagonal one-pixel offsets (-1,-1), (1,-1), (-1,1) and
			' (1,1), with no blur and no spread, all in the same color.
			ShadowItem = New XElement(ShadowItemName)
			' Inset is the text False in every one of the 26 layers, and Spread is 0 in every
			' layer; only the final layer uses a non-zero Blur.
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "-1"))
			ShadowItem.Add(New XAttribute(PositionYName, "-1"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			' Shadow colors are stored as signed integer text. This preset uses only four distinct
			' values, with -9560232 and -10095997 repeated across most layers, so changing one
			' tint means editing every layer that repeats it.
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			' The order of Add calls is the order of children in the XML, so moving a block
			' changes the sequence in which a reader meets the layers.
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "1"))
			ShadowItem.Add(New XAttribute(PositionYName, "-1"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "-1"))
			ShadowItem.Add(New XAttribute(PositionYName, "1"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "1"))
			ShadowItem.Add(New XAttribute(PositionYName, "1"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			' Layers 5 to 13 alternate between pairs of offsets that each step one pixel further
			' right and down: (1,0), (0,1), then (2,1), (1,2), then (3,2), (2,3), then (4,3),
			' (3,4), and finally (5,4). Together they form a diagonal staircase in the second
			' color, reaching from one to five pixels out.
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "1"))
			ShadowItem.Add(New XAttribute(PositionYName, "0"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			' Every layer in the staircase uses -10095997, and no layer outside layers 5 to 13
			' does, so that value marks exactly this run.
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "0"))
			ShadowItem.Add(New XAttribute(PositionYName, "1"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "2"))
			ShadowItem.Add(New XAttribute(PositionYName, "1"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "1"))
			ShadowItem.Add(New XAttribute(PositionYName, "2"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "3"))
			ShadowItem.Add(New XAttribute(PositionYName, "2"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "2"))
			ShadowItem.Add(New XAttribute(PositionYName, "3"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "4"))
			ShadowItem.Add(New XAttribute(PositionYName, "3"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "3"))
			ShadowItem.Add(New XAttribute(PositionYName, "4"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "5"))
			ShadowItem.Add(New XAttribute(PositionYName, "4"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-10095997"))
			BoxShadowItems.Add(ShadowItem)
			' Layers 14 and 15, at (3,5) and (6,5), switch back to the first color and sit just
			' beyond the staircase's last step at (5,4).
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "3"))
			ShadowItem.Add(New XAttribute(PositionYName, "5"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "6"))
			ShadowItem.Add(New XAttribute(PositionYName, "5"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			' Layer 16 at (-1,2) is the only layer that uses -16777216; no other layer repeats
			' this color value.
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "-1"))
			ShadowItem.Add(New XAttribute(PositionYName, "2"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-16777216"))
			BoxShadowItems.Add(ShadowItem)
			' Layers 17 to 19 run down a diagonal at (0,3), (1,4) and (2,5), each one pixel right
			' and one pixel down from the one before, in the first color.
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "0"))
			ShadowItem.Add(New XAttribute(PositionYName, "3"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "1"))
			ShadowItem.Add(New XAttribute(PositionYName, "4"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "2"))
			ShadowItem.Add(New XAttribute(PositionYName, "5"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			' Layers 20 to 25 form a second diagonal in the first color, running from (2,-1)
			' through (3,0), (4,1), (5,2) and (6,3) to (7,4), again adding one to both X and Y at
			' each step.
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "2"))
			ShadowItem.Add(New XAttribute(PositionYName, "-1"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "3"))
			ShadowItem.Add(New XAttribute(PositionYName, "0"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "4"))
			ShadowItem.Add(New XAttribute(PositionYName, "1"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "5"))
			ShadowItem.Add(New XAttribute(PositionYName, "2"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "6"))
			ShadowItem.Add(New XAttribute(PositionYName, "3"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "7"))
			ShadowItem.Add(New XAttribute(PositionYName, "4"))
			ShadowItem.Add(New XAttribute(BlurName, "0"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-9560232"))
			BoxShadowItems.Add(ShadowItem)
			' The last layer is the only distant and soft one. It sits ten pixels right and ten
			' down, with a blur of 4 and a color of its own, set apart from the tight zero-blur
			' layers before it.
			ShadowItem = New XElement(ShadowItemName)
			ShadowItem.Add(New XAttribute(InsetName, "False"))
			ShadowItem.Add(New XAttribute(PositionXName, "10"))
			ShadowItem.Add(New XAttribute(PositionYName, "10"))
			ShadowItem.Add(New XAttribute(BlurName, "4"))
			ShadowItem.Add(New XAttribute(SpreadName, "0"))
			ShadowItem.Add(New XAttribute(ShadowColorName, "-2440631"))
			BoxShadowItems.Add(ShadowItem)
			' The root is attached last, so the document is complete when it is returned. An
			' XDocument accepts only one root element and throws on a second, so any extra layers
			' belong inside BoxShadowItems, not on Document.
			Document.Add(BoxShadowItems)
			' Assigning to the property name sets the Get result. Because Document is built afresh
			' on each call, a caller may modify the returned tree without affecting later reads.
			Green3DDropYellow = Document

		End Get
	End Property
End Class
