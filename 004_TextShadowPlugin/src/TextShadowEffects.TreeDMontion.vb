' Builds, on demand, an XML description of one text-shadow preset. A root Shadowitems element
' holds the preset's title, two hex colors, an image format and encoded image data, followed by 24
' Shadowitem children that each describe one shadow layer. The read-only TreeDMontion property
' creates every XName in the empty namespace, assembles the elements in a fixed sequence and
' returns the finished XDocument. No state is kept between reads, so each read rebuilds the whole
' tree from the literals below. The layers form a stepped stack of 21 unblurred layers followed by
' three blurred ones, and their document order matches the order of the Add calls.
Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Xml 'For XMl Doc
Imports SHNC
Imports System.Xml.Linq 'For XElement
Imports Microsoft.VisualBasic.ControlChars

Partial Public Class TextShadowEffects
#Region "Effect XML"
    ''' <summary>
    ''' Nothing is cached, so every Get returns a newly built document. A caller can add, remove or
    ''' edit nodes in the result without changing what later reads return, at the cost of creating
    ''' every element and attribute again on each access.
    ''' </summary>
    Public ReadOnly Property TreeDMontion As XDocument
        Get
            ' The document that is returned; its root is attached only at the end of the With
            ' block, after the root is complete.
            Dim TreeDMontionDoc As XDocument
            Dim TreeDMontionShadow As XElement
            ' This root element receives the five preset attributes and then all layer elements as
            ' children, so it must exist before the first layer is added.
            Dim TreeDMontionShadows As XElement
            ' XNamespace.Get with an empty string yields the empty namespace, so every name built
            ' from it is unqualified and the output has no xmlns declaration. Anything matching
            ' these elements uses plain local names such as Shadowitem, with no namespace.
            Dim NameSpaces As XNamespace = XNamespace.Get("")

            ' These names are used as attributes of the root, covering the title, the two colors,
            ' the image format and the image data.
            Dim Shadowitems As XName = NameSpaces.GetName("Shadowitems")
            Dim Title As XName = NameSpaces.GetName("Title")
            Dim ForeColor As XName = NameSpaces.GetName("ForeColor")
            Dim BackColor As XName = NameSpaces.GetName("BackColor")
            Dim Mimetype As XName = NameSpaces.GetName("Mimetype")
            Dim Image As XName = NameSpaces.GetName("Image")

            ' These are the names for each layer element and its six attributes. Every layer below
            ' sets all six in the same order, so all layers share one shape.
            Dim Shadowitem As XName = NameSpaces.GetName("Shadowitem")
            Dim Inset As XName = NameSpaces.GetName("Inset")
            Dim PositionX As XName = NameSpaces.GetName("PositionX")
            Dim PositionY As XName = NameSpaces.GetName("PositionY")
            Dim Blur As XName = NameSpaces.GetName("Blur")
            Dim Spread As XName = NameSpaces.GetName("Spread")
            Dim ShadowColor As XName = NameSpaces.GetName("ShadowColor")

            ' The third argument is Nothing, so the declaration records version 1.0 and utf-8 and
            ' leaves out standalone. XDocument writes the declaration when saved to a file or
            ' writer, but ToString does not include it.
            TreeDMontionDoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' Inside this With block, only the final .Add call uses the block's object. Every
            ' other statement works on TreeDMontionShadows directly.
            With TreeDMontionDoc
                ' The root stays detached from the document until the final Add, so all attributes
                ' and layers are assembled on a free-standing element first.
                TreeDMontionShadows = New XElement(Shadowitems)
                ' The title is an independent literal. Renaming the property does not change this
                ' text, and changing this text does not rename the property.
                TreeDMontionShadows.Add(New XAttribute(Title, "3DMontion"))
                ' The preset colors on the root use a #RRGGBB hex string, unlike the decimal
                ' integer strings used for ShadowColor on each layer, so the two kinds of color
                ' attribute are read in different formats.
                TreeDMontionShadows.Add(New XAttribute(ForeColor, "#FFFFFF"))
                TreeDMontionShadows.Add(New XAttribute(BackColor, "#000000"))
                ' Mimetype names the format of the data held in Image. The two attributes must be
                ' changed together so that the label keeps matching the data.
                TreeDMontionShadows.Add(New XAttribute(Mimetype, "jpg"))
                ' Image holds the picture as one long Base64 text in a single attribute value,
                ' with no line breaks. Any replacement must stay valid Base64 of a file in the
                ' format named by Mimetype.
                TreeDMontionShadows.Add(New XAttribute(Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8qqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiitTwvqtjofiGwv8AU9FtfEWnwSh59KvJZoorlO6M8LpIv1VgQcdelNK7SbsTJuKbSuZdFftN+zD+x5+yb+058I9N8b6V8J5NOE7tb3NlL4i1F2gmTG5dy3RBGGU+vPIB4r5K/wCCkv7ANp+zleW/jr4e2M6fDu9dbe5sTI850m4wAv7x2Z2jkPQsThuM/Mop1Yyoz5JrX+vzHSkq0eaB8HUV9KfsS3Hwl8SfEjSPAvxP+Gdv4tXXtRitbPWI9Yu7K4tnkZUCMEuY42T+IYXeSSBuyoX6h/aY/Zr+DfgrWZ7PwH8HY7m60e+O62l1y+dNRCBkaGYyXqGOMk7g0Z3hkQ/Mu6N+2GCq1EpQ1TV/u389L/5XMnVjG9+n67fkfmVRX7UfsyfsT/sx/tDfCPTvGT/ByXQ555pbaaym8QaiWjkjbawIW8bacjBVjuBBBAIrE+J37Kv7Lnw18ZXegy/BJr3yAh+0L4r1RN25A33fOOMZ9azhha1So6UFeSCNaEoe0T0/4NvzPxyor9odB/Yv/ZL+J3gvxKdC+Htxo2u2emzzKj65qDSwkRnbLHuuGRwrY+8pGcZXB5/JLx98Kdb8EfEWbwkLK6vryS5EGniOAl75XfbEY1UtkscDaCTnjqMVFTD1qUuWcWmbRcZU/aRen9f5nF0V+x/7LP8AwS38AfCPwPB42+NlpH4n8SpALybR7ht2n6aMA+WyKcXEg5B3EoScBTjcdfUvEHwbtdaxb/s/fDZtJVseXL4cs/PYeu/y9oPttP1NdFLA1a7caerW/b7+vy08znlWjFc0tE9j8WaK/aP43f8ABNX4R/tLfDv/AITD4S2cHw/8UXELS28VqCmnTyrgeTNAMrFgqV3wgYLFisnAr8lLXS2+DHxYfTPiF4Jj1l9FvGttW8M6ncT2wkxlWXzYJEdTzuV1YqflOHU4PFGD9r7KfuvzOjRw546o4eiv3C+Bf7C/7Jvx6+FPh7x3o3wtktrDV4PNWCbxDqLPEwYq6EpdlSQykcHtzg5FfAX/AAUU/Ycf9lfxtFr3heKeb4ba5KwsjIzSNps/JNq7kksMAlGbkgEHJUsyqxlRm6dRWadvmFP95HmifHVFfYP/AAT/ANL+C/xX8f6P8NPiT8K7fXtU1KZ1tPEFvrV7aSnhn2yxrdIjYwFHlpnHJHylj2v7Y37Mvw+s7W6h+E/w+udAvdLuJQfsmozXn2yNTgiQXVwSCAu5REpOSVIbIK9McLVnHngrq19P66GUakJTcG7Pz+dvvtp+Nj4JooZSrEEYI4INFchqFFFFABRRRQAUUUUAfq9/wTZ+IN78M/2Pn1uzXzVj8fXKXFuTgTRGxt9y+x4BB7ECv0cnt/C3xx+G81vcwwa54X160aKaCVQVkjYEMrDswOQe4I9q/Lj9if8A5MOv/wDsfbn/ANILevYP2Z/2lU+D3jo+HPEN0sXhHWJgDPKcLY3B4WUnsjYCt2HDcYOfssXgPrdCMoL31GHzXs46f5fceX7d0Kt3tr+b1PkTx5+yDq/7Kv7bvwxskWW88J3ni/SptMvmGf3ZvYsIx9R0/D6E/UX7SFw9v8Q/FDocEahP/wChmvvj4m/CvRPipZ6L/aUKPdaPqVtqthdYBaKWKVZAAfRtuD+B6gV8BftL/wDI/wDin/sIT/8AoZrjyW3PJLe3+R04pXi5d7fqfVX7B1wLr4CRTbQrNqd1uIGMkFRk/kK4T4wfD7UfiN+0mNNs7OWe18+1a8mVCY4oRGhcucYGVBAz1OBXZf8ABP8A/wCTe4P+wpd/+hCtDxd8ftT8C/HceHb5op/DtxLbwbWQK8BkRfmDDqNzZOc8ZxVqVSOYVXRV5W/y/rp6nBQ5XgmpuyvK/wD4Ez5H+Jnjy/8AgX8X/EmoaNbRDSJLi9sZLXBESRyM6FAq42gAgr2BUcYwD1v7KfgXQPit8dNE8S3VpDqEXh+1l1axmdQ3lztiJfxHmE47MgPVRjjf2koFuPGviqN1Dq2o3KlSMg/vW4qT/gmvNf8AgX9pTxf4Q1JJ7RLrR5XjtbzMcsE8U0W6Iowzu2sx9cJyOM17dRJ4Rv7XLv6K/wCHTzM5NqdltzWfzaX4rp12PtT9rLWJNL+FZhjOBeXkcL/7oDP/ADQV+dXi7xA1qzgNjFfoJ+2NC7/DOykUZWPUF3e2Y5K/Mn4jXRhaXmuLJ0lhrruzpxd3NX7H3r/wTl8Yy+IfAHivTpHZ1sdTWRCxyAJIhkD8Yyfxr5//AOCsf7Llr401rS/HOgxJB4mkszHOgwq3qxEDDHs4DKFb2wexX0L/AIJQ2jy+H/iTqh8wpNfWlqCfuZjjkY49/wB6M/hXpH7b9/DNLoFhuBmigmldfRXZQP8A0A152Kw8K2aOk9U0v/SE/wAysLVlHCOSd9X/AOlHj/7EvxMvPg9+x/8ABm8mhlNk13rVvqNmwIbYNQkycH+NTkjPuOM19r+P/AnhP9oT4V33h/WYIda8Ma9aAhhzlSAySIeoZThgeoIr4r1C3S2/Zj+HqIoVftWqHA97kmtL9kH9paPwT4tj+HviS52aLqc2NLupGwtrcsf9Uf8AZkJ49G/3iRVbLfaYa9P4o3Xqk/z7fd2KjiPZSUtk/wANXr/mfHvwm/Zi8Qfsvf8ABRr4b+HNUSS50w61v0/UduFnhMchUntux/I+hA9w+NF09r4k1h0OCLqX/wBDNfot48+FOjeO/EHhXXbuBV1jw5fpe2d1j5gOjofYg/mB71+cfxy/5GDWf+vqb/0M1eUTjZxjur/jb/IyxNN+2nV6NRXzTnf80fEXxy8A2utX1xrmkxLFqTEtdWyDAnPd1H9/1/vdevXwavpD4kXT2ssjocc14HrzLdXj3CoqMxy+09T64xWeZYCKTr0l6r9TfD1pS9yX3mXRRRXzB3hRRRQAUUVo+G/Emq+D9esda0PUbrSdXsZVntb6zlMUsLjoysOQaqNrrm2FK9nbc/VL9kv4S+KvCX7AsUuqaJfWcl/4ouNZW3nt2SVLU26QrKyEZCkxEgkchgehzXhfxQ/5bfjXefAP9tLxv8RvD7Pqvj+8k1e3ULPaQvPBInbeSZ2Dg+qhcHjArC+NDzeKPtesi4+2XUhL3LNkyOe7kkncfU/j61+i4bn5E201ZWt2SSX4LU8KTUn1v/wbn1L/AME4/wBsVPHFsvwk8XXy/wDCSabETol1O+GvrVBkwkk/NLGASMclB0+RieB/aY/5H/xT/wBf8/8A6Ga/NvVvE+q+C/F2n69od9NpmsabcrdWl5bth4pFOVYfj2PB719ieBP2mbr4vaaviqDU203xxbv5t/8AY3MMkcxzmWPbjCNk9OmSprONGnDEyqwdnJaru+6/X7+ulRlKNHke19PLfT/L7u1/0N/YR0e+0f8AZ7sBfWk1o1xfXNxEsyFS8bMNrgHscHB7jnpXl/7WHw58Xat8RL3UdG8P6tqUM0cTw3Gm2sk2CqKOqA7SCO/NeH+Gv2mfGeprJ9p8b6kZY+GgS4nR0PqSZTuB9QBW5/w0J4r/AOhw1j/wPl/+Krnjg69PEyxKktemv9dAp1IQoujZ9fxdz034G/s0+NfGHiKx134kWUunWdnci6db11e41Bgdy7lBJA3feL4J9DkkfP8A8a/EGreB/j1F8WPCiifWNJ1SS6az4AvIC7CSPdgnLRsyd+DxyBns/wDhoLxUeD4v1j/wPl/+KrzTxprUeqWsjiQOzct/jXZTp1vaOpVaatZJLTz+/qTemoOKT13P0MsfGHhj9r34Ayap4Qv1uINQh3xxzYWW0ukOTDMvOxgwKntg5BIIJ/NT4sfDnxRD4ok8OroGpS647FY9PitXeaTryqgZYe44rznwZ8bNf/Z18cXGs6BeXVvpl9IG1GztJChY8fvkGcF+BuU8OB6gGvs/w/8AtqeLfEmj29/p3iqG7tJ0DJKtrByP+/eQfY8iuajhZ4WUvq7Tg9bNtNP1s7/11ua1KqqRSnuup79+yn8Mbf8AZQ/Z3gh8VTR2OrXk0mq6ovmB9txIqhYVwcMyoiKduQWDEcc182fGj4iXHxA8UX+qygr5zbIYQc7EHCqPw6+pJNZfjD4r6t4umNzrGrTX8gzt8yQlUz1Cjoo46AV5zefES/8AD2pRajpOoT6df25LRXNrKY5EJBBwwOeQSD6gmtKGEcKssRVd5y+5eSIlVXIqUNl+J9G+JvBWu6X+zD4FkvNKurc20t9LcLJEQ0KyzFoy46qCOefUetfEPxQyGlI4NfRPhr9pzxbrFozy+NdUadTh4ku5kKH3zIcj3rxT41W8msfatYjlW5aVmkuNoO7ceS5yTnJ6muilCpRvz23b083f+mS5qSSXQ+5f+Cev7YUfxx8My+BfE13nx34fgG2WZ8tqdoMKJhk5MicK/rlWz8xA+dfjl/yMGs/9fU3/AKGa/P2x+Iev/Cj4iaV4t8L6jJpevaVcfaLW5j7HBBVh0ZWUlWU8EMQeDX1xY/GTT/jd4UOvW8ipqT86hZ5+eCY8nj+6Tkgjgj0IIHPHD06eInUpu3MtV+q8n17N9rGnNJUlB7X0/wAn+nl6a/PnxS/5a14DfsRMwBxya9++KX/LWvn/AFD/AFx+prlzNuOGbXl+ZthfiK1FFFfDnqBRRRQAUUUUAX9B16+8M6pBqOm3DW13Ccq69/UEdwfSvofwv8cV1+xVpG8i7QYlhzxn1HtXzTUlvcSWsokidkcd1NetgcwnhJcr1g+n6o5a1BVdVuepfE21t9SZtQsMAE5lhX+H/aHt7dvp0888O+JNQ8J6xDqWmXDW11EeGHRh3Vh3B7ip116XbzK5Puwz/KsmYL5hZTkHntXp5nUU1CtQlt57EUYNJwqI93t/iodetU1Wwk+xanCP30Gc4Pf6qa6TRfjMurW+WfybhOJIieh9R6ivma0u5bKdZYmKsPTuPSrEmoOs4uIXZGJ52nB9xXXh82jKi5VF7y3/AM1/kYSwnve6z6h/4Wh/02/Wg/E4Hgy5H1r5qTXpdozM5/3mGf5U7+3pf+ejf99V6yxdGSvzL7zn+r1D13xtrUOp27yRsDnqPSuH8B/FHUvh1qkiwyvLpk77pbYnof76+h/n+VcydekIwZCR/vVl3UgkfIPvXn43Fxp0/a0pLmX9fcdNKg3dTWh9a6f8X4dUtVlinDKwz1qjq3jpZkJ83j618wabrE+nnCOwX2Na/wDwk87r/rSRXVhsdRxMbp2fY554acXpqem3/wAQLnR75byzn2Sr+TDuCO4rrdI+MkWs2e/fskA2ywsc7T/UV873WqNNyW/M1Qjv5beYSROydiVPJqcRmFHD2UncuOFlJX6noHxL0+CeZr+wwYGOZIh/yzPqPb+Vch4R8X6n4J1iPUdMnMUoG2SM/clTujDuD+nUc0f25I0e0ysQRg5I/wAKx5FCsdpyvavEzKp70K9CW34HZRg+Vwmj2nXvGFn400c3tt+7kxiW3Y5aNvT3Hoe9ePah/rj9TTbG+lsJvMjYjIww7EelJeSCVw69DU18bHF4OSekla6+e6CnS9lPTYgooor5o7AooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigD/2Q=="))
                ' One variable is reused for every layer, and each block assigns a new XElement
                ' before adding attributes. Without that New, the next Inset attribute would go
                ' onto an element that already has one, and XElement throws because an element
                ' cannot hold two attributes with the same name.
                Dim InsetItems As XElement
                ' The first layer has every numeric attribute at 0 and starts the color ramp.
                InsetItems = New XElement(Shadowitem)
                ' Inset is written as the text False, the casing that Boolean.ToString produces,
                ' so Boolean.Parse reads it back. All attribute values here are strings, not typed
                ' numbers.
                InsetItems.Add(New XAttribute(Inset, "False"))
                ' PositionX and PositionY are equal in every layer of this preset, including the
                ' three blurred ones at the end.
                InsetItems.Add(New XAttribute(PositionX, "0"))
                InsetItems.Add(New XAttribute(PositionY, "0"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                ' Spread is 0 in all 24 layers. Only position, blur and color vary from layer to
                ' layer.
                InsetItems.Add(New XAttribute(Spread, "0"))
                ' ShadowColor is a signed decimal integer in text form. Across the 21 unblurred
                ' layers it decreases at every step, from -7758635 here to -16777177 at position
                ' 20,20.
                InsetItems.Add(New XAttribute(ShadowColor, "-7758635"))
                ' Add appends, so layers appear in the order of these blocks. Moving a block
                ' changes the Shadowitem sequence that a reader of the document sees.
                TreeDMontionShadows.Add(InsetItems)
                ' At the second step both positions rise to 1 while blur and spread stay 0. Each
                ' following block repeats this with positions one higher, giving pairs 0,0, 1,1,
                ' 2,2 and so on up to 20,20.
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "1"))
                InsetItems.Add(New XAttribute(PositionY, "1"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-8284979"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "2"))
                InsetItems.Add(New XAttribute(PositionY, "2"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-8877116"))
                TreeDMontionShadows.Add(InsetItems)
                ' For example, the step from position 2,2 to 3,3 lowers the color value by 592137,
                ' from -8877116 to -9469253. The next step, to 4,4, lowers it by 526344.
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "3"))
                InsetItems.Add(New XAttribute(PositionY, "3"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-9469253"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "4"))
                InsetItems.Add(New XAttribute(PositionY, "4"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-9995597"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "5"))
                InsetItems.Add(New XAttribute(PositionY, "5"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-10587734"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "6"))
                InsetItems.Add(New XAttribute(PositionY, "6"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-11179871"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "7"))
                InsetItems.Add(New XAttribute(PositionY, "7"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-11772008"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "8"))
                InsetItems.Add(New XAttribute(PositionY, "8"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-12298352"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "9"))
                InsetItems.Add(New XAttribute(PositionY, "9"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-12890489"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "10"))
                InsetItems.Add(New XAttribute(PositionY, "10"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-13482626"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "11"))
                InsetItems.Add(New XAttribute(PositionY, "11"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-14008970"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "12"))
                InsetItems.Add(New XAttribute(PositionY, "12"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-14601107"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "13"))
                InsetItems.Add(New XAttribute(PositionY, "13"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-15193244"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "14"))
                InsetItems.Add(New XAttribute(PositionY, "14"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-15785381"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "15"))
                InsetItems.Add(New XAttribute(PositionY, "15"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-16311725"))
                TreeDMontionShadows.Add(InsetItems)
                ' From 16,16 onward the color steps shrink sharply. Earlier steps differed by
                ' roughly half a million, while -16772790, -16775103, -16777159, -16777168 and
                ' -16777177 differ by a few thousand and finally by nine.
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "16"))
                InsetItems.Add(New XAttribute(PositionY, "16"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-16772790"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "17"))
                InsetItems.Add(New XAttribute(PositionY, "17"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-16775103"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "18"))
                InsetItems.Add(New XAttribute(PositionY, "18"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-16777159"))
                TreeDMontionShadows.Add(InsetItems)
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "19"))
                InsetItems.Add(New XAttribute(PositionY, "19"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-16777168"))
                TreeDMontionShadows.Add(InsetItems)
                ' This is the last stepped layer, at 20,20. If the stack is lengthened, the
                ' blurred layers below stay at their own fixed 21,21 and 0,0 positions and do not
                ' move with it.
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "20"))
                InsetItems.Add(New XAttribute(PositionY, "20"))
                InsetItems.Add(New XAttribute(Blur, "0"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-16777177"))
                TreeDMontionShadows.Add(InsetItems)

                ' The three blurred layers follow the 21 sharp steps. This one sits one step past
                ' the ramp at 21,21, and Blur jumps from 0 to 20.
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "21"))
                InsetItems.Add(New XAttribute(PositionY, "21"))
                InsetItems.Add(New XAttribute(Blur, "20"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                InsetItems.Add(New XAttribute(ShadowColor, "-16777216"))
                TreeDMontionShadows.Add(InsetItems)

                ' This layer has the same 21,21 position as the one before it but Blur 1 and a
                ' different color. Both entries are kept, so one position carries two layers.
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "21"))
                InsetItems.Add(New XAttribute(PositionY, "21"))
                InsetItems.Add(New XAttribute(Blur, "1"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                ' -2147483648 is Int32.MinValue, the lowest value a 32-bit signed integer can
                ' hold. Parsing this string into Int32 succeeds, but any smaller number would
                ' overflow.
                InsetItems.Add(New XAttribute(ShadowColor, "-2147483648"))
                TreeDMontionShadows.Add(InsetItems)

                ' The final layer returns to 0,0 with Blur 20 and a positive color value,
                ' 855638016, which also fits in a 32-bit signed integer. As the last child, it
                ' comes after every stepped and blurred layer in document order.
                InsetItems = New XElement(Shadowitem)
                InsetItems.Add(New XAttribute(Inset, "False"))
                InsetItems.Add(New XAttribute(PositionX, "0"))
                InsetItems.Add(New XAttribute(PositionY, "0"))
                InsetItems.Add(New XAttribute(Blur, "20"))
                InsetItems.Add(New XAttribute(Spread, "0"))
                ' This is the only positive ShadowColor in the preset. Every other layer's value
                ' is negative.
                InsetItems.Add(New XAttribute(ShadowColor, "855638016"))
                TreeDMontionShadows.Add(InsetItems)
                ' The root is attached only after all 24 children are added. An XDocument accepts
                ' a single root element, so adding a second XElement here would throw.
                .Add(TreeDMontionShadows)
            End With
            ' Assigning to the property's own name inside Get sets the value returned when the
            ' accessor ends. In Visual Basic this is equivalent to Return TreeDMontionDoc.
            TreeDMontion = TreeDMontionDoc
        End Get
    End Property
#End Region
End Class
