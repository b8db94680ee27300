' Builds three read-only shadow presets for the BoxShadowEffects class, each returned as an XML
' document. Every getter creates the same set of element and attribute names and fills one
' Shadowitems root with these attributes: Title, ForeColor, BackColor, and a Mimetype and Image
' pair. The root also gets one or more Shadowitem children, whose Inset, PositionX, PositionY,
' Blur, Spread and ShadowColor attributes are all written as text. No field is read or written, so
' the properties share no state and can be read in any order. A new XDocument is built on every
' read, so a caller that edits the result does not change what later reads return.
Imports System.ComponentModel.Composition
Imports System.Drawing.Text
Imports System.Xml.Linq
Partial Public Class BoxShadowEffects
	''' <summary>
	''' Preset with two layers that have no blur and no spread. They are offset by (-1,-1) and (1,1)
	''' and differ only in ShadowColor.
	''' </summary>
	Public ReadOnly Property SimpleStrong As XDocument
		Get				
			' Each name is created once per read and reused for every attribute with that local
			' name. LINQ to XML atomizes XName values, so a name rebuilt from the same namespace
			' and local name compares equal.
			Dim ns As XNamespace = XNamespace.Get("")
			Dim ShadowitemsName As XName = ns.GetName("Shadowitems")
			Dim titleName As XName = ns.GetName("Title")
			Dim foreColorName As XName = ns.GetName("ForeColor")
			Dim backColorName As XName = ns.GetName("BackColor")
			' The variable is called TypeName, but the attribute it writes is named Mimetype.
			' Search for the attribute text when tracing readers of this document.
			Dim TypeName As XName = ns.GetName("Mimetype")
			Dim imageName As XName = ns.GetName("Image")
			Dim shadowitemName As XName = ns.GetName("Shadowitem")
			' The variable is isInnerName, but the attribute written is Inset, and it carries the
			' text "False" or "True".
			Dim isInnerName As XName = ns.GetName("Inset")				
			Dim positionXName As XName = ns.GetName("PositionX")
			Dim positionYName As XName = ns.GetName("PositionY")
			Dim blurName As XName = ns.GetName("Blur")
			Dim spreadName As XName = ns.GetName("Spread")
			Dim shadowColorName As XName = ns.GetName("ShadowColor")				
			' Passing Nothing for standalone leaves the standalone attribute out of the
			' declaration. The declaration appears when the document is written through Save or an
			' XmlWriter, not through ToString.
			Dim doc As New XDocument(
				New XDeclaration("1.0", "utf-8", Nothing),
				Nothing								
			)			
				' Preset-level attributes go on the root before its children. XElement.Add throws
				' InvalidOperationException if an attribute name is already present on the
				' element, so each of these can be added only once.
				Dim Shadowitems As New XElement(ShadowitemsName)					
					' The Title text matches the property name, so the preset stays identifiable
					' after the document leaves this property.
					Shadowitems.Add(New XAttribute(titleName, "SimpleStrong"))					
					Shadowitems.Add(New XAttribute(foreColorName, "#FFFFFF"))
					Shadowitems.Add(New XAttribute(backColorName, "#DCDCDC"))
					Shadowitems.Add(New XAttribute(TypeName, "jpg"))
					' The image text is stored verbatim. Its format is given only by the Mimetype
					' value "jpg" added just before it, so replacing the image means checking that
					' value too.
					Shadowitems.Add(New XAttribute(imageName, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD71ooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAs6fai9voLcsVEjhdw7Zrqf+EBj/wCfxv8Av2P8a5zQf+Q1Zf8AXVf516fQByf/AAgMf/P43/fsf40f8IDH/wA/jf8Afsf411lFAHJ/8IDH/wA/jf8Afsf40f8ACAx/8/jf9+x/jXWUUAcn/wAIDH/z+N/37H+NH/CAx/8AP43/AH7H+NdZRQByf/CAx/8AP43/AH7H+NH/AAgMf/P43/fsf411lFAHJ/8ACAx/8/jf9+x/jR/wgMf/AD+N/wB+x/jXWUUAcn/wgMf/AD+N/wB+x/jR/wAIDH/z+N/37H+NdZRQByf/AAgMf/P43/fsf40f8IDH/wA/jf8Afsf411lFAHJ/8IDH/wA/jf8Afsf40f8ACAx/8/jf9+x/jXWUUAePatfWmn+OL/wxGZpLyz0611KSVkCxmO4kuY0UHcSWBtZCcgDDLgnnD6yPEX/JxXij/sVdE/8ASvVq16ACiiigAooooAv6D/yGrL/rqv8AOvT68w0H/kNWX/XVf516fQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHhXiL/k4rxR/wBiron/AKV6tWvWR4i/5OK8Uf8AYq6J/wClerVr0AFFFFABRRRQBf0H/kNWX/XVf516fXmGg/8AIasv+uq/zr0+gAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAPCvEX/JxXij/ALFXRP8A0r1atesjxF/ycV4o/wCxV0T/ANK9WrXoAKKKKACiiigC/oP/ACGrL/rqv869PrzDQTjWbLPH71f516fQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHhXiL/k4rxR/2Kuif+lerVr1keIv+TivFH/Yq6J/6V6tWvQAUUUUAFFFFABXC/wDChfhl/wBE68J/+CO1/wDjdd1RQBwv/Chfhl/0Trwn/wCCO1/+N0f8KF+GX/ROvCf/AII7X/43XdUUAcL/AMKF+GX/AETrwn/4I7X/AON0f8KF+GX/AETrwn/4I7X/AON13VFAHC/8KF+GX/ROvCf/AII7X/43R/woX4Zf9E68J/8Agjtf/jdd1RQBwv8AwoX4Zf8AROvCf/gjtf8A43R/woX4Zf8AROvCf/gjtf8A43XdUUAcL/woX4Zf9E68J/8Agjtf/jdH/Chfhl/0Trwn/wCCO1/+N13VFAHC/wDChfhl/wBE68J/+CO1/wDjdH/Chfhl/wBE68J/+CO1/wDjdd1RQBwv/Chfhl/0Trwn/wCCO1/+N0f8KF+GX/ROvCf/AII7X/43XdUUAcL/AMKF+GX/AETrwn/4I7X/AON0f8KF+GX/AETrwn/4I7X/AON13VFAGF4X8BeGfA/2n/hHPDmk6B9q2+f/AGXYxW3m7c7d+xRuxubGem4+tbtFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB/9k="))
					' One variable is reused for every layer. Each New XElement assignment starts
					' a fresh child, and earlier children stay in Shadowitems because Add has
					' already attached them.
					Dim Shadowitem As XElement
					Shadowitem = New XElement(shadowitemName)
					Shadowitem.Add(New XAttribute(isInnerName, "False"))
					Shadowitem.Add(New XAttribute(positionXName, "-1"))
					Shadowitem.Add(New XAttribute(positionYName, "-1"))
					Shadowitem.Add(New XAttribute(blurName, "0"))
					Shadowitem.Add(New XAttribute(spreadName, "0"))
					' ShadowColor is written as signed decimal integer text, and some presets use
					' negative values. A reader must parse it as a signed 32-bit integer; every
					' value in this file is inside that range.
					Shadowitem.Add(New XAttribute(shadowColorName, "1291845631"))
					Shadowitems.Add(Shadowitem)
					' The second layer mirrors the first: both offsets flip sign to (1,1), Blur
					' and Spread stay 0, and only ShadowColor changes. The children keep the order
					' in which they were added, so this layer always comes after the (-1,-1)
					' layer.
					Shadowitem = New XElement(shadowitemName)
					Shadowitem.Add(New XAttribute(isInnerName, "False"))
					Shadowitem.Add(New XAttribute(positionXName, "1"))
					Shadowitem.Add(New XAttribute(positionYName, "1"))
					Shadowitem.Add(New XAttribute(blurName, "0"))
					Shadowitem.Add(New XAttribute(spreadName, "0"))
					Shadowitem.Add(New XAttribute(shadowColorName, "-872415232"))
					Shadowitems.Add(Shadowitem)
				' The root is attached only after all its children are added. An XDocument holds a
				' single root element, so adding a second element here would throw.
				doc.Add(Shadowitems)
			' Nothing is cached; the next read of SimpleStrong rebuilds the whole tree, names
			' included.
			Return doc
		End Get
	End Property
	''' <summary>
	''' Preset with a single layer. It is the only one of the three with BackColor #000000 instead
	''' of #DCDCDC.
	''' </summary>
	Public ReadOnly Property SimpleLayer As XDocument
		Get
			Dim ns As XNamespace = XNamespace.Get("")
			Dim ShadowitemsName As XName = ns.GetName("Shadowitems")
			Dim titleName As XName = ns.GetName("Title")
			Dim foreColorName As XName = ns.GetName("ForeColor")
			Dim backColorName As XName = ns.GetName("BackColor")
			Dim TypeName As XName = ns.GetName("Mimetype")
			Dim imageName As XName = ns.GetName("Image")
			Dim shadowitemName As XName = ns.GetName("Shadowitem")
			Dim isInnerName As XName = ns.GetName("Inset")				
			Dim positionXName As XName = ns.GetName("PositionX")
			Dim positionYName As XName = ns.GetName("PositionY")
			Dim blurName As XName = ns.GetName("Blur")
			Dim spreadName As XName = ns.GetName("Spread")
			Dim shadowColorName As XName = ns.GetName("ShadowColor")				
			Dim doc As New XDocument(
				New XDeclaration("1.0", "utf-8", Nothing),
				Nothing								
			)			
				Dim Shadowitems As New XElement(ShadowitemsName)					
					Shadowitems.Add(New XAttribute(titleName, "SimpleLayer"))					
					Shadowitems.Add(New XAttribute(foreColorName, "#FFFFFF"))
					' This black BackColor is the only root attribute value, apart from Title and
					' Image, that differs from the other two presets.
					Shadowitems.Add(New XAttribute(backColorName, "#000000"))
					Shadowitems.Add(New XAttribute(TypeName, "jpg"))
					Shadowitems.Add(New XAttribute(imageName, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACirVnpd3qBxbQPMf8AZrVHgLxCwBGk3GPoP8aAMCit/wD4QHxD/wBAm4/If40f8ID4h/6BNx+Q/wAaAMCit/8A4QHxD/0Cbj8h/jR/wgPiH/oE3H5D/GgDAorf/wCEB8Q/9Am4/If40f8ACA+If+gTcfkP8aAMCit//hAfEP8A0Cbj8h/jR/wgPiH/AKBNx+Q/xoAwKK3/APhAfEP/AECbj8h/jR/wgPiH/oE3H5D/ABoAwKK3/wDhAfEP/QJuPyH+NH/CA+If+gTcfkP8aAMCit//AIQHxD/0Cbj8h/jR/wAID4h/6BNx+Q/xoAwKK3/+EB8Q/wDQJuPyH+NH/CA+If8AoE3H5D/GgDAorYuvCGs2K7rjTpol9WArIZTGxVhgjqKAEooooAKKKKAPrj9hn4R2XxQ8TaZYXcqwrdXaQGQpu2hnC5xxnGemRX6sQ/sJ+EI4UQ3m4qoGfso5/wDH6/Of/gmL/wAj74f/AOwlF/6NFfthQB80/wDDC3g//n6/8lR/8VR/wwt4P/5+v/JUf/FV9LUUAfNP/DC3g/8A5+v/ACVH/wAVR/wwt4P/AOfr/wAlR/8AFV9LUUAfNP8Awwt4P/5+v/JUf/FUf8MLeD/+fr/yVH/xVfS1FAHzT/wwt4P/AOfr/wAlR/8AFUf8MLeD/wDn6/8AJUf/ABVfS1FAHzT/AMMLeD/+fr/yVH/xVH/DC3g//n6/8lR/8VX0tRQB80/8MLeD/wDn6/8AJUf/ABVH/DC3g/8A5+v/ACVH/wAVX0tRQB80/wDDC3g//n6/8lR/8VR/wwt4P/5+v/JUf/FV9LUUAfNP/DC3g/8A5+v/ACVH/wAVR/wwt4P/AOfr/wAlR/8AFV9LUUAfnX+1n+yboHgvwys9lKkg8oklothzk9smvyE8Y2a2HibUbdfuxykDH0r98/24f+RKH/XFv5mvwU+IP/I56t/12P8AIUAc9RRRQAUUUUAffH/BMX/kffD/AP2Eov8A0aK/bCvxP/4Ji/8AI++H/wDsJRf+jRX7YUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB8x/tw/8iUP+uLfzNfgp8Qf+Rz1b/rsf5Cv3r/bh/5Eof8AXFv5mvwU+IP/ACOerf8AXY/yFAHPUUUUAFFFFAH3x/wTF/5H3w//ANhKL/0aK/bCvxP/AOCYv/I++H/+wlF/6NFfthQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHzH+3D/wAiUP8Ari38zX4KfEH/AJHPVv8Arsf5Cv3r/bh/5Eof9cW/ma/BT4g/8jnq3/XY/wAhQBz1FFFABRRRQB98f8Exf+R98P8A/YSi/wDRor9sK/E//gmL/wAj74f/AOwlF/6NFfthQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHzH+3D/yJQ/64t/M1+CnxB/5HPVv+ux/kK/ev9uH/kSh/wBcW/ma/BT4g/8AI56t/wBdj/IUAc9RRRQAUUUUAexfAn4xH4Y3SSed5W193XHevsK2/wCCj5ht4o/7U+6gX7/oK/NuigD9KP8Ah5H/ANRT/wAfo/4eR/8AUU/8fr816KAP0o/4eR/9RT/x+j/h5H/1FP8Ax+vzXooA/Sj/AIeR/wDUU/8AH6P+Hkf/AFFP/H6/NeigD9KP+Hkf/UU/8fo/4eR/9RT/AMfr816KAP0o/wCHkf8A1FP/AB+j/h5H/wBRT/x+vzXooA/Sj/h5H/1FP/H6P+Hkf/UU/wDH6/NeigD9KP8Ah5H/ANRT/wAfo/4eR/8AUU/8fr816KAP0o/4eR/9RT/x+j/h5H/1FP8Ax+vzXooA+4/jH+3AfiBpAtft/m/IVxvzXxVrl9/aWrXN1nPmvuzVGigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA//Z"))
					Dim Shadowitem As XElement
					' This layer has zero offsets on both axes, unlike every layer in the other
					' presets. It has nonzero Blur (10) and Spread (3), while the other presets
					' use Spread 0 and Blur of at most 1.
					Shadowitem = New XElement(shadowitemName)
					Shadowitem.Add(New XAttribute(isInnerName, "False"))
					Shadowitem.Add(New XAttribute(positionXName, "0"))
					Shadowitem.Add(New XAttribute(positionYName, "0"))
					Shadowitem.Add(New XAttribute(blurName, "10"))
					Shadowitem.Add(New XAttribute(spreadName, "3"))
					' "-1" is the only ShadowColor in this preset. As elsewhere it is written as
					' signed integer text, not as a hex string like ForeColor and BackColor.
					Shadowitem.Add(New XAttribute(shadowColorName, "-1"))
					Shadowitems.Add(Shadowitem)
				' With only one Shadowitem child, readers that iterate the children see a single
				' layer for this preset.
				doc.Add(Shadowitems)
			Return doc

		End Get
	End Property
	
	''' <summary>
	''' Preset with the same layout and root colors as SimpleStrong: two layers at offsets (-1,-1)
	''' and (1,1). It differs in using Blur 1 on both layers and in its ShadowColor values and
	''' image.
	''' </summary>
	Public ReadOnly Property SimpleShadow As XDocument
		Get
			Dim ns As XNamespace = XNamespace.Get("")
			Dim ShadowitemsName As XName = ns.GetName("Shadowitems")
			Dim titleName As XName = ns.GetName("Title")
			Dim foreColorName As XName = ns.GetName("ForeColor")
			Dim backColorName As XName = ns.GetName("BackColor")
			Dim TypeName As XName = ns.GetName("Mimetype")
			Dim imageName As XName = ns.GetName("Image")
			Dim shadowitemName As XName = ns.GetName("Shadowitem")
			Dim isInnerName As XName = ns.GetName("Inset")				
			Dim positionXName As XName = ns.GetName("PositionX")
			Dim positionYName As XName = ns.GetName("PositionY")
			Dim blurName As XName = ns.GetName("Blur")
			Dim spreadName As XName = ns.GetName("Spread")
			Dim shadowColorName As XName = ns.GetName("ShadowColor")				
			Dim doc As New XDocument(
				New XDeclaration("1.0", "utf-8", Nothing),
				Nothing								
			)			
				Dim Shadowitems As New XElement(ShadowitemsName)					
					Shadowitems.Add(New XAttribute(titleName, "SimpleShadow"))					
					Shadowitems.Add(New XAttribute(foreColorName, "#FFFFFF"))
					Shadowitems.Add(New XAttribute(backColorName, "#DCDCDC"))
					Shadowitems.Add(New XAttribute(TypeName, "jpg"))
					' As in the other presets, this text is kept as is and tied to the "jpg"
					' Mimetype value. No code here reads or checks it.
					Shadowitems.Add(New XAttribute(imageName, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD71ooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAnsbf7ZeQQbtnmOE3YzjJxmup/4QBf+f4/9+v8A69c5ov8AyGLL/rsn8xXqNAHI/wDCAL/z/H/v1/8AXo/4QBf+f4/9+v8A69ddRQByP/CAL/z/AB/79f8A16P+EAX/AJ/j/wB+v/r111FAHI/8IAv/AD/H/v1/9ej/AIQBf+f4/wDfr/69ddRQByP/AAgC/wDP8f8Av1/9ej/hAF/5/j/36/8Ar111FAHI/wDCAL/z/H/v1/8AXo/4QBf+f4/9+v8A69ddRQByP/CAL/z/AB/79f8A16P+EAX/AJ/j/wB+v/r111FAHI/8IAv/AD/H/v1/9ej/AIQBf+f4/wDfr/69ddRQByP/AAgC/wDP8f8Av1/9ej/hAF/5/j/36/8Ar111FAHlmt2kWka0+mrMZpUt47hjs2gK7Oo7+sbVUq74y/5KFef9gu0/9HXVUqACiiigAooooAu6L/yGLL/rsn8xXqNeXaL/AMhiy/67J/MV6jQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHl3jL/AJKFef8AYLtP/R11VKrvjL/koV5/2C7T/wBHXVUqACiiigAooooAu6L/AMhiy/67J/MV6jXl2i/8hiy/67J/MV6jQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHl3jL/koV5/2C7T/ANHXVUqu+Mv+ShXn/YLtP/R11VKgAooooAKKKKALui/8hiy/67J/MV6jXl2i/wDIYsv+uyf+hCvUaACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooA8u8Zf8AJQrz/sF2n/o66qlV3xl/yUK8/wCwXaf+jrqqVABRRRQAUUUUAFZL+EdCkdnfRdPZmOSzWsZJPr0rWooAyP8AhD9B/wCgJpv/AICR/wCFH/CH6D/0BNN/8BI/8K16KAMj/hD9B/6Amm/+Akf+FH/CH6D/ANATTf8AwEj/AMK16KAMj/hD9B/6Amm/+Akf+FH/AAh+g/8AQE03/wABI/8ACteigDI/4Q/Qf+gJpv8A4CR/4Uf8IfoP/QE03/wEj/wrXooAyP8AhD9B/wCgJpv/AICR/wCFH/CH6D/0BNN/8BI/8K16KAMj/hD9B/6Amm/+Akf+FH/CH6D/ANATTf8AwEj/AMK16KAMj/hD9B/6Amm/+Akf+FH/AAh+g/8AQE03/wABI/8ACteigDI/4Q/Qf+gJpv8A4CR/4Uf8IfoP/QE03/wEj/wrXooAq6fpVlpSOllZ29mrnLLbxKgJ9TgVaoooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKAP/2Q=="))
					Dim Shadowitem As XElement
					' First layer: offset (-1,-1) with Blur 1 and Spread 0. It differs from
					' SimpleStrong's first layer only in Blur and ShadowColor.
					Shadowitem = New XElement(shadowitemName)
					Shadowitem.Add(New XAttribute(isInnerName, "False"))
					Shadowitem.Add(New XAttribute(positionXName, "-1"))
					Shadowitem.Add(New XAttribute(positionYName, "-1"))
					Shadowitem.Add(New XAttribute(blurName, "1"))
					Shadowitem.Add(New XAttribute(spreadName, "0"))
					' A positive ShadowColor like this one and the negative one below are both
					' valid signed 32-bit texts.
					Shadowitem.Add(New XAttribute(shadowColorName, "872415231"))
					Shadowitems.Add(Shadowitem)
					' Second layer, added after the first so document order is (-1,-1) then (1,1),
					' the same order SimpleStrong uses.
					Shadowitem = New XElement(shadowitemName)
					Shadowitem.Add(New XAttribute(isInnerName, "False"))
					Shadowitem.Add(New XAttribute(positionXName, "1"))
					Shadowitem.Add(New XAttribute(positionYName, "1"))
					Shadowitem.Add(New XAttribute(blurName, "1"))
					Shadowitem.Add(New XAttribute(spreadName, "0"))
					' This negative value is parsed the same way as the positive value on the
					' first layer.
					Shadowitem.Add(New XAttribute(shadowColorName, "-1728053248"))
					Shadowitems.Add(Shadowitem)
				' The root is attached last, as in the other presets, so the returned document
				' already holds both layers.
				doc.Add(Shadowitems)
			Return doc
						
		End Get
	End Property
End Class
