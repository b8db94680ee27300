' Builds shadow-effect presets as XML documents, with one read-only property per preset. Each
' property assembles a fresh XDocument every time it is read. Each document has a single
' Shadowitems root that carries the preset's title, fore and back colours, an image mime type and
' an embedded image string, followed by Shadowitem children kept in the order they are added. Each
' Shadowitem stores Inset, PositionX, PositionY, Blur, Spread and ShadowColor as plain strings, so
' whatever reads the XML gets text, not numbers. The two properties share no state and each
' repeats its own name setup, so the order in which they are read does not matter.
Partial Public Class BoxShadowEffects
	''' <summary>
	''' Builds eight shadow layers, all at offset 0,0 with zero spread; only blur and colour vary
	''' between them. A new tree is constructed on every read, so a caller can edit the returned
	''' document without changing what the next read returns.
	''' </summary>
	Public ReadOnly Property GlowRedDark() As XDocument
		Get
			' Every element and attribute name below is derived from this one namespace object, so
			' the whole tree shares a single namespace and changing it here changes every name at
			' once.
			Dim ns As XNamespace = XNamespace.Get("")
			Dim name As XName = ns.GetName("Shadowitems")
			Dim nameTitle As XName = ns.GetName("Title")
			Dim nameForeColor As XName = ns.GetName("ForeColor")
			Dim nameBackColor As XName = ns.GetName("BackColor")
			Dim nameMimetype As XName = ns.GetName("Mimetype")
			Dim nameImage As XName = ns.GetName("Image")
			Dim nameShadowitem As XName = ns.GetName("Shadowitem")
			Dim nameInset As XName = ns.GetName("Inset")
			Dim namePositionX As XName = ns.GetName("PositionX")
			Dim namePositionY As XName = ns.GetName("PositionY")
			Dim nameBlur As XName = ns.GetName("Blur")
			Dim nameSpread As XName = ns.GetName("Spread")
			Dim nameShadowColor As XName = ns.GetName("ShadowColor")
			' The declaration requests XML 1.0 and utf-8; passing Nothing for standalone leaves
			' that attribute out of the declaration when the document is written.
			Dim xd As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
			' The root is built detached and attached to the document only at the end, after all
			' of its attributes and children are in place.
			Dim xp As XElement = New XElement(name)
			' Title repeats the property name, so a reader of the XML can tell which preset it
			' received.
			xp.Add(New XAttribute(nameTitle, "GlowRedDark"))
			' ForeColor and BackColor are hash-prefixed six-digit hex strings, unlike ShadowColor
			' on each layer, which is a signed decimal integer string; the two forms are not
			' interchangeable as written.
			xp.Add(New XAttribute(nameForeColor, "#FFFFFF"))
			xp.Add(New XAttribute(nameBackColor, "#000000"))
			xp.Add(New XAttribute(nameMimetype, "jpg"))
			' The image value is one long text string stored verbatim as an attribute, so it is
			' copied into every new document this getter builds and is written out whenever that
			' document is saved.
			xp.Add(New XAttribute(nameImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8sY1zVqG2Ldqjt0ywrf0yy84jiqSPawuHdZpIoRaezdBVyPR2b+E12el+G2nxtjLfQV1en+BbiTGLVz/wA1sqdz7rB8N1K9mkeWR6C7fwGrKeHH/uGvaLX4fz45tZP++DV5PAM2B/osn/AHwf8K0VI+qo8Gzauzw8eG3/ALhpf+Ebf+6a90HgOb/n0f8A74NL/wAIJL/z6P8A98Gq9md3+pjPCv8AhG3/ALpo/wCEbf8Aumvdf+EEl/59H/74NH/CCS/8+j/98Gj2Yf6mM8K/4Rt/7po/4Rt/7pr3X/hBJf8An0f/AL4NH/CCS/8APo//AHwaPZh/qYzwr/hG3/umj/hG3/umvdf+EEl/59H/AO+DR/wgkv8Az6P/AN8Gj2Yf6mM8K/4Rt/7po/4Rt/7pr3X/AIQSX/n0f/vg0f8ACCS/8+j/APfBo9mH+pjPCv8AhG3/ALpqN/Db/wBw17z/AMIJL/z6P/3wajbwFN/z6v8A98Gl7MmXBjseBSeH3X+A1Uk0Vl/hNe/zeAJ+f9Fk/wC+D/hWPfeArhVJ+yyY/wBw1PszycRwfOCujw2XTGX+GqclmV7V6vqfhV4c7oWX6iuP1TS/J3cVk42Pjcbkk8Pe6OMkj21DtrSvI9pNUCvNZHxdanyysXbNcsK7bw3Z+YV4rkLBcyLXpHhC137eO9awWp9lkGH9rWSPpn9lf4Qw/EnxZp2lznyori4jiaXZu2BmALYyM464zX6O6R+xB4R0u3WNrrz2H8X2UL/7NXyb+wHarH43sTj/AJbx/wDoVfqDV1JOLsj2+LcwxmV4uGHw1RxXKnpY8CX9jnwivST/AMlx/jTv+GPfCX/PT/yXH+Ne90Vl7SXc+J/1kzdbYiX4f5Hgv/DH/hP/AJ6f+S4/xo/4Y/8ACf8Az0/8lx/jXvVFHtJdx/6y5x/0ES/D/I8F/wCGP/Cf/PT/AMlx/jR/wx/4T/56f+S4/wAa96oo9pLuH+sucf8AQRL8P8jwX/hj/wAJ/wDPT/yXH+NH/DH/AIT/AOen/kuP8a96oo9pLuH+sucf9BEvw/yPBf8Ahj/wn/z0/wDJcf40f8Mf+E/+en/kuP8AGveqKPaS7h/rLnH/AEES/D/I8F/4Y/8ACf8Az0/8lx/jR/wx/wCE/wDnp/5Lj/GveqKPaS7h/rLnH/QRL8P8jwX/AIY/8J/89P8AyXH+NH/DHvhP/np/5Lj/ABr3qij2ku4f6y5v/wBBEvw/yPBD+x34SP8Ay0/8lx/jVe4/Yv8ACFxGyGXGe/2cf/FV9B0Ue0l3JfEebPfEP8P8j8x/2v8A9lvTfhdp63OnS/aoZYTJv8kR7TlhtwCc9Bz71+fHiTT/AC/M4r9mv28IhL4DwRn9y39a/IjxdYhfM44rojeULs/V8u9rmeSLE13eV3qeK6nFtkasdl+Y10etR7ZG+tYLL8xrmZ+SY2ny1WjS0xcyLXq/gmH7nFeXaSv7xa9b8EpwlbU9z73hSnevE+9P2EY9vjWx/wCu8f8A6FX6ZV+aP7Co/wCK1sv+u8f/AKFX6XUq3xHL4iK2axX91BRRRXOflgUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfMP7cg3eB/wDti39a/JrxhB8snFfrP+3F/wAiR/2xb+tflF4wX5JK7qfwH9I8KwUuG/mzwjxBHtlf61zTL8xrrfEifvH+tcq6/Ma5Zbn47mkLV2amjn94leueCW4WvHtKb94tet+CX+5zWtPc+z4Tn+/R99/sK/8AI6WP/XeP/wBCr9La/ND9hM/8VtZf9d4//Qq/S+lW+I4vEbXNY/4UFFFFc5+VBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB8x/txf8iR/2xb+tflJ4uPyS1+rX7cX/Ij/APbFv61+UHjB/kk5rup/Af0pwnK3DfzZ4t4kP7x/rXJyffNdN4jf96/1rl2b5jXNLc/Hc1leuy1prYkWvUvBdwF2c15NYvtda9C8KXWzHNVT3PZ4br+zrxZ+jH7Bs3meNrH/AK7x/wDoVfptX5TfsEeIYofiHpVu7ANNdRIv1LYr9WaK3xD49qe0zGE+8UFFFFYH5mFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHy/8Atzvt8C5/6Yt/WvyU8YXQxIK/VP8A4KAa5Dp/g+O2ZwJZLdmC98ZYf0r8j/Fd9u8zmuyD9w/fuH8R7Hh1RfVs8z16TdI/1rnWb5jWvrEm6RvrWGzfMa53ufk2YT5qzZLathhXW6DeeWV5ri4X2kVrWd55eOaUWPLsT7GakfQPw8+JFz4RuUuLV8OORg4r6P8AD/7bniiztUg85mCjAJk/+tXwbZ68Y8fNW3a+K9mOf1roUl1P1LDZvg6ySxMFK3c++If23PE0g/1jf9/P/rVYH7aniY/xt/38/wDrV8LW/jTaB89X08bdPnrS8Ox9NRxmRyWtCP3H25/w2j4m/wCeh/7+f/Wo/wCG0fE3/PQ/9/P/AK1fFK+Nhj7360v/AAmw/vfrTvDsdn1jIf8AnxH7j7V/4bR8Tf8APQ/9/P8A61H/AA2j4m/56H/v5/8AWr4q/wCE2H979aP+E2H979aLw7B9YyH/AJ8R+4+1f+G0fE3/AD0P/fz/AOtR/wANo+Jv+eh/7+f/AFq+Kv8AhNh/e/Wj/hNh/e/Wi8OwfWMh/wCfEfuPtX/htHxN/wA9D/38/wDrUf8ADaPib/nof+/n/wBavir/AITYf3v1o/4TYf3v1ovDsH1jIf8AnxH7j7V/4bR8Tf8APQ/9/P8A61H/AA2j4m/56H/v5/8AWr4q/wCE2H979aP+E2H979aLw7B9YyH/AJ8R+4+1f+G0fE3/AD0P/fz/AOtSH9tLxMP+Wjf9/P8A61fFf/CbD+9+tRP42H9+i8OwnichS/gR+4+1JP22PEy/8tG/7+f/AFqzb79uPxQsZAlb/v5/9avjOfxt1+esq68X78/MTUtw7HlYnHZLFe5Qj9x7t8T/ANoLV/HySLfzM4bPV814Br2pCTfzWfeeJDJn5qwb3UzNnmspS7Hx2Y5xSlT9nSVl2RQ1CXcxNZbN8xqxczbiaqE1gz8vxFTmncRWxU0cxXvRRUnLCTROl0fWp0vWHeiiqO2NSa2ZMuoOO9Trqkn96iimdccRUXUlGrSf3qP7Wk/vUUU7s6PrNXuH9rSf3qP7Wk/vUUUXYfWavcP7Wk/vUf2tJ/eooouw+s1e4f2tJ/eo/taT+9RRRdh9Zq9w/taT+9R/a0n96iii7D6zV7h/a0n96mNqsn96iii7FLEVbbkLak7d6ga+c96KKVzklWqPqQPdN61C9wT3oopM5Jzk+pAz5qOiipOOTZ//2Q=="))
			' current is just another reference to the root, so each Add on it below places a
			' Shadowitem directly under Shadowitems, in the same order as these calls.
			Dim current As XElement = xp
			' The first layer is built step by step through xe, while the rest use the constructor
			' form; both give the same element with the same six attributes in the same order.
			Dim xe As XElement = New XElement(nameShadowitem)
			xe.Add(New XAttribute(nameInset, "False"))
			xe.Add(New XAttribute(namePositionX, "0"))
			xe.Add(New XAttribute(namePositionY, "0"))
			xe.Add(New XAttribute(nameBlur, "5"))
			xe.Add(New XAttribute(nameSpread, "0"))
			' ShadowColor is written unchanged as a signed decimal string; the first three layers
			' share one value and the last five share another.
			xe.Add(New XAttribute(nameShadowColor, "-1"))
			current.Add(xe)
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "0"), 
				New XAttribute(nameBlur, "10"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-1")))
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "0"), 
				New XAttribute(nameBlur, "15"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-1")))
			' From this layer on the colour value changes while blur keeps climbing, 20 then 35,
			' 40, 50 and 75, so each layer added has a wider blur than the one before it.
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "0"), 
				New XAttribute(nameBlur, "20"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-61065")))
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "0"), 
				New XAttribute(nameBlur, "35"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-61065")))
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "0"), 
				New XAttribute(nameBlur, "40"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-61065")))
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "0"), 
				New XAttribute(nameBlur, "50"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-61065")))
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "0"), 
				New XAttribute(nameBlur, "75"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-61065")))
			' Attaching the finished root last gives the document exactly one root element;
			' XDocument allows only one, so adding a second element here would throw.
			xd.Add(xp)
			Return xd
		End Get
	End Property

	''' <summary>
	''' Has the same shape as GlowRedDark but with four layers instead of eight: PositionX stays 0
	''' while PositionY takes increasingly negative values, and each layer has a different colour
	''' value.
	''' </summary>
	Public ReadOnly Property GlowRedlight() As XDocument
		Get
			Dim ns As XNamespace = XNamespace.Get("")
			Dim name As XName = ns.GetName("Shadowitems")
			Dim nameTitle As XName = ns.GetName("Title")
			Dim nameForeColor As XName = ns.GetName("ForeColor")
			Dim nameBackColor As XName = ns.GetName("BackColor")
			Dim nameMimetype As XName = ns.GetName("Mimetype")
			Dim nameImage As XName = ns.GetName("Image")
			Dim nameShadowitem As XName = ns.GetName("Shadowitem")
			Dim nameInset As XName = ns.GetName("Inset")
			Dim namePositionX As XName = ns.GetName("PositionX")
			Dim namePositionY As XName = ns.GetName("PositionY")
			Dim nameBlur As XName = ns.GetName("Blur")
			Dim nameSpread As XName = ns.GetName("Spread")
			Dim nameShadowColor As XName = ns.GetName("ShadowColor")
			' Uses the same declaration as GlowRedDark, so both presets serialise with identical
			' headers.
			Dim xd As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
			Dim xp As XElement = New XElement(name)
			xp.Add(New XAttribute(nameTitle, "GlowRedlight"))
			xp.Add(New XAttribute(nameForeColor, "#FFFFFF"))
			xp.Add(New XAttribute(nameBackColor, "#000000"))
			xp.Add(New XAttribute(nameMimetype, "jpg"))
			' Follows the same embedded-image pattern as GlowRedDark, with this preset's own image
			' string stored verbatim.
			xp.Add(New XAttribute(nameImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABnALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qquWabsVTrT0xd2KyqO0TuwceeqkdJpOiPd7cZrstL8BT3GMbvyrV+Hvh83oiwm76Cvojwf8OZJo1P2Zzx/dNfm+bZ4sG2rn7jk+VQnFSkeBWvw3n/2vyqz/AMK3m9G/KvqWH4buv/Ls3/fJqb/hXLf8+zf9818ZLirXc/R6WX4dQSZ8qf8ACt5vRvyo/wCFbzejflX1X/wrlv8An2b/AL5o/wCFct/z7N/3zU/60+Zr9Qw/kfKn/Ct5vRvyo/4VvN6N+VfVf/CuW/59m/75o/4Vy3/Ps3/fNH+tPmH1DD+R8qf8K3m9G/Kj/hW83o35V9V/8K5b/n2b/vmj/hXLf8+zf980f60+YfUMP5Hyp/wreb0b8qP+FbzejflX1X/wrlv+fZv++aP+Fct/z7N/3zR/rT5h9Qw/kfKn/Ct5vRvyo/4VvN6N+VfVf/CuW/59m/75o/4Vy3/Ps3/fNH+tPmH1DD+R8qf8K3m9G/Kj/hW83o35V9V/8K5b/n2b/vmj/hXLf8+zf980f60+YfUMP5HyjJ8N5tvRvyrG1D4ezwqT835V9iv8OHK/8ezf98msPxB8NZFtSRbP/wB8GuihxTeSVzzcZltCcdD4n1bw3Ja7sg8VyF/D5bMK+kPH3hN7JZCYmX6jFeAa9B5dxKMdDX6fleO+tx5rn45nuXqhdo5dvvGkp0n3zTa+qPyqW7CtfR+1ZFa+j9qxrfAenlv+8I+1v2MfBdt48+IOi6LdnZb3UyRO4GSAe9fq/pP7M/hTSIVjiWQheMn/APXX5h/8E8/+SzeGf+vqL+Zr9mK+BwWT4DNquIeNpKfLJJXv2Ps+IMxxeEnSp4eo4pxvp6nmX/DP/hv+6/8An8aP+FAeG/7r/wCfxr02ivT/ANTcg/6BI/j/AJnyf9t5l/z/AJfeeZf8KA8N/wB1/wDP40f8KA8N/wB1/wDP416bRR/qbkH/AECR/H/MP7bzL/n/AC+88y/4UB4b/uv/AJ/Gj/hQHhv+6/8An8a9Noo/1NyD/oEj+P8AmH9t5l/z/l955l/woDw3/df/AD+NH/CgPDf91/8AP416bRR/qbkH/QJH8f8AMP7bzL/n/L7zzL/hQHhv+6/+fxo/4UB4b/uv/n8a9Noo/wBTcg/6BI/j/mH9t5l/z/l955l/woDw3/df/P40f8KA8N/3X/z+Nem0Uf6m5B/0CR/H/MP7bzL/AJ/y+88y/wCFAeG/7r/5/Gj/AIUB4b/uv/n8a9Noo/1NyD/oEj+P+Yf23mX/AD/l955l/wAKA8N/3X/z+NRXH7O/hi6j2Ojkf5969SooXB2QLVYSP4/5h/beZf8AP+X3n5n/ALeXwX0n4bW9vJpeWjubZpmDjlSCRjr7frX5deKP+Py4/wB6v2K/4KZf8gvTf+vF/wD0I1+O3ij/AI/Lj/erz8no08NjcTQoq0Iysl2VkfdVK9TE5RSq1pXk76nGyf6xvrTadJ/rG+tNr9BWx+WS+JhWvo/asitfR+1Y1vgPSy3/AHhH3z/wTz/5LN4Z/wCvqL+Zr9mK/Gf/AIJ5/wDJZvDP/X1F/M1+zFfM5F/ExX+Jf+ko+i4p/jUf8P6hRRRX1p8SFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAHwp/wAFMv8AkF6b/wBeL/8AoRr8dvFH/H5cf71fsT/wUy/5Bem/9eL/APoRr8dvFH/H5cf71fB5b/yM8Z/j/RH6bT/5EtL5/mzjZP8AWN9abTpP9Y31ptfdrY/NJfEwrT0ttuKzKu2LbcVnUV4nZg5clZM+/f8AgnfJu+NHhgf9PUX9a/Z6vxW/4J0zBvjZ4YGf+XqL+tftTXzWSx5auJ/xL/0lHvcQ1PaVKL/u/qFFFFfVHyYUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAfCH/AAU4fbpem/8AXi//AKGa/HPxJJuvp/8Aer9hP+CoUgTS9M5x/oL/APoZr8cNfl3X0/P8VfEZbG+Y4x/3/wBEfe+25cqpQ9fzOfk++abSt940lfbI+EluwqeB9tQUobFDV0VTlyyufbX/AATl1XP7QXhKHP3r2Efqa/c2v59P+CevidNL/am8AwzMFW51a2gBY/xM+0D8SRX9BdeVg6Do1qz7tP8AA7MXiPrHI+ysFFFFeseeFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFAH53/wDBV/UPsdjo65xu09z/AOPmvx61O48y6lOepr9S/wDgsd4ui0/XPDejhgbiTSGmK55CmZ1B/NT+VflJJKZGJrwMBh3TxGIqNfFL9EerLFfuIUuwxutFFFe+eUFFFFAEkFxJbPvico3qK1Y/GWtwoETUplUdgRWNRWcqcJ/FFMd2bf8Awm2u/wDQTn/MUf8ACba7/wBBOf8AMViUVn9Xo/yL7kHM+5t/8Jtrv/QTn/MUf8Jtrv8A0E5/zFYlFH1ej/IvuQcz7m3/AMJtrv8A0E5/zFH/AAm2u/8AQTn/ADFYlFH1ej/IvuQcz7m3/wAJtrv/AEE5/wAxR/wm2u/9BOf8xWJRR9Xo/wAi+5BzPubf/Cba7/0E5/zFH/Cba7/0E5/zFYlFH1ej/IvuQcz7m3/wm2u/9BOf8xR/wm2u/wDQTn/MViUUfV6P8i+5BzPubf8Awm2u/wDQTn/MUf8ACba7/wBBOf8AMViUUfV6P8i+5BzPubf/AAm2u/8AQTn/ADFH/Cba7/0E5/zFYlFH1ej/ACL7kHM+5cvNYvdQz9ouHmz/AHjVOiitoxUVaKsIKKKKoAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigD//2Q=="))
			Dim current As XElement = xp
			' This layer differs from the others only in being built through xe. Its PositionY of
			' -1 is the smallest offset magnitude in this preset.
			Dim xe As XElement = New XElement(nameShadowitem)
			xe.Add(New XAttribute(nameInset, "False"))
			xe.Add(New XAttribute(namePositionX, "0"))
			xe.Add(New XAttribute(namePositionY, "-1"))
			xe.Add(New XAttribute(nameBlur, "4"))
			xe.Add(New XAttribute(nameSpread, "0"))
			xe.Add(New XAttribute(nameShadowColor, "-1"))
			current.Add(xe)
			' Across the layers that follow, blur rises from 4 to 10, 20 and 40 while PositionY
			' goes from -1 to -2, -10 and -18, so a wider blur is paired with a larger offset each
			' time.
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "-2"), 
				New XAttribute(nameBlur, "10"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-256")))
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "-10"), 
				New XAttribute(nameBlur, "20"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-32768")))
			' The last layer has both the largest blur and the most negative PositionY in this
			' preset. Adding further layers here appends them after it in document order.
			current.Add(New XElement(nameShadowitem, 
				New XAttribute(nameInset, "False"), 
				New XAttribute(namePositionX, "0"), 
				New XAttribute(namePositionY, "-18"), 
				New XAttribute(nameBlur, "40"), 
				New XAttribute(nameSpread, "0"), 
				New XAttribute(nameShadowColor, "-65536")))
			' As in GlowRedDark, the root is attached only after all four children are added, and
			' a new document is returned on every read.
			xd.Add(xp)
			Return xd
		End Get
	End Property
End Class
