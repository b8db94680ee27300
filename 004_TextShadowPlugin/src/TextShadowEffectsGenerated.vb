' Two read-only properties each build, on every read, a fresh in-memory XML document for a named
' text-shadow preset. Each document has one Shadowitems root, which carries the preset's title,
' two colours, a mimetype and an encoded image string as attributes, and one Shadowitem child per
' shadow layer. Every attribute value is stored as text, so numbers and booleans must be parsed by
' whatever reads these documents. Both properties use the same element and attribute names and
' differ only in the title, the image string and the number and values of their layers. Nothing is
' cached between reads.
Imports System.Xml.Linq

Partial Public Class TextShadowEffects

        ''' <summary>
        ''' This preset has two shadow layers. The root's Title attribute repeats the property name,
        ''' "Inset", so the document carries its own label.
        ''' </summary>
        Public ReadOnly Property Inset As XDocument
            Get
                ' The empty namespace makes every name below unqualified, so elements and
                ' attributes serialize with plain local names and no xmlns declaration.
                Dim do_ As XNamespace = ""
                ' Despite its variable name, this is the root element name Shadowitems, not a
                ' namespace. The names n0 to n4 are root attributes, n5 is the per-layer element,
                ' and n6 to n11 are that element's attributes.
                Dim ns As XName = do_.GetName("Shadowitems")
                Dim n0 As XName = do_.GetName("Title")
                Dim n1 As XName = do_.GetName("ForeColor")
                Dim n2 As XName = do_.GetName("BackColor")
                Dim n3 As XName = do_.GetName("Mimetype")
                Dim n4 As XName = do_.GetName("Image")
                Dim n5 As XName = do_.GetName("Shadowitem")
                Dim n6 As XName = do_.GetName("Inset")
                Dim n7 As XName = do_.GetName("PositionX")
                Dim n8 As XName = do_.GetName("PositionY")
                Dim n9 As XName = do_.GetName("Blur")
                Dim n10 As XName = do_.GetName("Spread")
                Dim n11 As XName = do_.GetName("ShadowColor")
                ' The declaration fixes version 1.0 and utf-8 and leaves standalone unset, so no
                ' standalone attribute is written. XDocument.Save writes this declaration, while
                ' XDocument.ToString leaves it out.
                Dim d0 As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

                ' Inside the With block, a bare .Add goes to d0, the document. Everything else
                ' builds the root element first and attaches it to the document last.
                With d0
                    Dim e0 As XElement = New XElement(ns)
                    ' Attributes serialize in the order they are added, so Title, ForeColor,
                    ' BackColor, Mimetype and Image appear in that sequence on the root.
                    e0.Add(New XAttribute(n0, "Inset"))
                    ' The two root colours are hex strings with a leading #. The layer colours
                    ' below are written differently, as plain signed integers in text form.
                    e0.Add(New XAttribute(n1, "#FFFFFF"))
                    e0.Add(New XAttribute(n2, "#696969"))
                    ' The Mimetype value "jpg" is stored beside the Image string; nothing here
                    ' checks one against the other.
                    e0.Add(New XAttribute(n3, "jpg"))
                    ' The Image value is an opaque literal written into the attribute exactly as
                    ' it appears, so changing it means replacing the whole string.
                    e0.Add(New XAttribute(n4, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDgqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiin27Qx3UElxbJewxuHe2kkljSUD+FmidHAP8AssD70xPYZRX2j+z38Dvgp8dPAZ1weB73TL61uWsb21/4SDUWRJlVXyjfaOVKSIw9M47V5J+1V+z4nwZ8QWupaHbyDwhqJ8uHdI0htJwOYWZyWIYAsrEn+IHoMqp+6koz6/rt9/QqH7xNxPCaK634ZXHhb/hKtH03xR4STxHZ6lqVvZvOmqXtnPAssiRAr5MyxkKW3YKZOSNw4wfFzxF4M0j4ra14X8J/Dn7Pp+g6k9rcT3us6hKbspuQhibkFEJ+YbCG+VfmwSKcvdt5/pa/5oS1Tfb9b2/JnJUV9l/s3fAT4T/Gz4aR+INS8DS6bqEd3NZzxW/iDUjEzIR86ZuSQCGHBJwc8mvG/jVrvwe+EXxZ1vwRB8FNT8QSaWIWe8i8Z6hDuEkSSfcLNjG/HXtRJcklF7sVN+0i5R2X+dvzPGKK+k/A+m/s/wDxQ+HfjTUNF8F6x4d8WaDo11qX9maprN7I2I4iRLGTcMkqBsA5GQSMrgjPy9p2qDUtLt7yOGQm4A8uCNS8jsThUUDlmJwAB1Jpa83JbX/P/hi7e57Tpdr7rf5l6ivrf4c/sl+Fvhz8Pbn4g/Gl2uDZ2pv5dD8wra2KABgkgQ5nl7FclCW2hWwGPhMX7VPhzWvEZn0L9nX4fN4WjcgR32mQreSKOh84JtVjxxsbHTJ605WjP2d9fy+ZCvKPPbQ8+or7K1L9mvwH8evhra+Nvhjbv4Y1G5idxpcjH7OZVO14HQkiJgylQY8LznDAg18grbromvGLWNJ+2NYzvFdaVdTTW4LrlWR2hdHBU+jDkDORkGdpunLRorePPHVFOivuX4Kfs8fBL4yfDnS/FVt4Jv8ATjcmSKa0l8Qai3lTRuY5FDC4+ZdynDYGRjgdK+ef2mPgbL8FfGwWyilbwvqW6TTrhiW8sjloGYkncvBBPLKc8kNgm/Zy5Zf1/wAP0CPvxconkFFeh/A+HwZrnj7w74Z8V+Dl1qDWL37H/aUOr31rPC7hihKRziNlBAXARTg5ycYPH+OPF3hvVvGWqaX4P8Et4d0nTr6a1+0yalc3Us4VioZjPK4H3c7VAxuOSacvdaXe/wCFr/miYtSbXa343t99mZlFFFAwooooAKKKKACiiigD2b4e/GDWfgf8E7DxPo+JtnxAMF3ZuxCXVu+nQB4yex6EHsyqcHGD95K3hX9oT4WchdT8Oa5bYKnh0Of/AByRHH1Vl9q/NLxR/wAmqp/2UIf+m+CvSf2VPj6fhB4qOlatPt8JatKPtLOeLObACzj/AGcAK/thv4cHqqpVpypS7Rt/4BHT/Lz9TFN0rVI+d/vev9dDjvEfwy1b4Q/HDQfDerDzGh1zTpLW7UYS7tzdx7JR6E4II7MCORgnkPiN/wAl2+KX/YwXH/obV+mvxi+DelfGCy0G4lZINV0XUbfUtPv1GSNkqSPET3SQIAfcK38NfmR8Q5Fk+OnxTKnI/wCEhuR+TsDXnxck4wluub/207bJxlOOz5f/AG4+7v2CP+SH3X/Yauv/AEGOvmH4t/D/AFT4oft8eK9B0yxuLyOabTFvpo4maK1t/IhaR5GxhRsVsbsbjgDk19PfsEf8kPuv+w1df+gx1554s/a08YfD/wDbJ1jwbfXFrf8AgOOaxga1kt0Wa0WaGPMkcigE4d9xD7uAQMcV3y/3qn3srf8AgK/r9Uedh/8AdK19ryv5LnZ81614ofwn8XviDb6Lb29rbW93qeji3VNsXkTCWFk2qRgKrAqBwCq8cYrr/wBh34ew+IPjR4et79Fmt/D9lPqvlkBlaVGWOHP0aXePdBXk/iqT7N8WvinJMdir4m1Bizdh58hz+VfRn7DcjaD8fr/T9Qglsr240a4t/JuFMbrIksLlCjAENgOcHkbTxWeD15ZP+V/gm/zZtibqLituZfi0n+CPTf8Agpn4gn034AafpMD7RreuW1pKB3jVZJcf99RpXw7p1kmnWMNtGoVY1C4Ffaf/AAU4s5JvhT4MuFXMcPiWIP7boJsfyr41rjp/FP1/RHVO/LC/b9Wfa/8AwTz1iaXw3410l95ht7+C7jLHgebFsYD8Yc/jXk/7efha38J/HDSNVt1WKLxPp7PKo73MBVGb8UaIf8B969E/4J2WrGT4h3m1ghawtt38JKidyB74kH5iuC/4KT69b3Xxe+GWjRPm7srK6uplHZJnRV/WFq6MZb2tO3l/6Qc+Fb9nUtqtf/Sv89Cn4D+OmqfAf4d/BrVLVXu9IvtW1y01TT1b/XQm6B3KOnmIeVz7jIDE19teMPCvhr9oL4XmzeZbzR9Wt1ubO+g+9E2Mxyp6Mp7H3UjBIr81/iJ/yQj4Mf8AYa1z/wBKBXs/7Hf7QA+H2vJ4O124K+HNUm/0SaRvlsrlj09kkJGewbB/iYjTlVeLpy36f5fqvP5CcnRUai21v971/wA/I868G+CdW+HP7Tngvw5rcHk6hZeIbdSwHyTIclJUPdWHI9OQcEEDyOD/AJGbxZ/2GLr/ANGNX6rfE74K6X8QvFXg3xPkWmu+GtRiu4rhR/roQ2Xhf1HJZT2YejNn8p7Vg/iTxUynIOr3JH/fxq5OZ3hCW65v/bNTTk96pUitHyfeue6/FGhRRRWwgooooAKKKKACo7i4itYWlmkWKNeS7sAB+NSVNY31zpd7BeWdxLaXdu4lhuIHKSRuDkMrDkEeop+oHoPifwPr7fsb22rjR737DJ4z/tTf5DZW0FrHD9oYYyIy0Z+Y8YIPQg15urB1BBDKRkEcg1r6n8SfibqUoYfFTxfaqDkJb6vcJ+eH5rGWXULmee51PU7jVrydzJJdXR3SyMeSzMTliTzk0SblNz72/BJfoEVaKXXX8W2fa/7Ff7QP9oW8Hw68QXH+lW6H+xrqV+ZYwMm3OTyyjJX1UEfw8/GHjy5itfjT8V5J5UhjHia9y8jBR/rn7mlsb24029t7y0me2ureRZoZomKvG6kFWBHQggGotN1DWNP8Yat4nGqzprV/fPqBvrY+RKsz5LspTG0ksfu4606n7ycZvfW/4a/5hD93TlTXVpr8dPx0P0F/YNs7i3+A6XE0EkMV5qlzc27SIV82I7VDrnqpKnB79RxXzD+1L8KPHLftR+LtesPCHiDVNK1G2tJbS+0nTJ7uNtkKIw3RI21gyHg4PQ9CDXluqfEj4nak3/JVPF9soOQtvq9wn5kPzVOPxv8AE6Fty/F3xuT/ALWt3DD8jJRUftJqe1v8rfoTRj7GnKnve/4u57r8CP2P/GPjTx8niTxvpt1onh03aaleLqzD7ZqUitu2GMksqswy7SYJHAB3Er45o/xYv4fjdrfjjSJcy2mvzXdoGPyupd9yH/ZdGZT7NWdN44+J1wCH+LnjXHQhdZuF/k9YPh/Q4/D9ibZJWmy5cyOOSTRzSU4yjoo3/G3+Q+WLhJS1bt92v+Z+j/xJh0X9sj9nHVbXwtdxtqbLHdW9tMwWW1vYiHWGUfw7sFd3Qq+4ZGDX583mmanpWuLoN9pV9B4jzs/sf7K5u2b0WIDc2exAII5BxUmk61q/hzUF1DQtYv8AQtSUbVvNOuGhk25B2ttPzLkDKnIOORXaf8NT/H2HKQ/EdJYsYHn6RZlvzEOf1qOWKm5x2e6/4P8AXQrmlycsumz/AK/rc+vvgrYaX+yL+zzca58QbyLRr6+nfU7+BnDuJWULFbRgffkEcaAhcjduOcc1+efi/wCJl98Z/ipr/wAR9d22MF0/k2VvI/ywQgbY4xnqQoGcdWLHvTPF3/CUfFDXE1Xx14pvvEdxGT5aTSHy4wcZCL91AcDhQBxW1oN/deF7u1utHup9Lu7XPkXFnK0UkWQVJVlIIyCRx2JolepU9pP5Lt/WwRtThyR+b7noXxS8DeINM/Zu+D2q3mj3trZW+q6pPcyTQMv2aOefdA0oIygcDILY6gdSK80ZVkUggMrDB9CK1r74jfE69uBL/wALW8YQAHISHV7hV/EB+ax4vtbNJJe3kl/cyMXeeUfO7E5JY9yT3pu/O2tvyD7Ki91/m3+p98fsc/tBnxzog8F+ILpn8RabD/olzM+WvrZRjkk5MidGzyRhuTux+euk/wDIa8Tf9ha5/wDRjV0eh65f+GdastW0q7ksdSspRNb3MRwyMO/oRjIIOQQSCCCRWDpOmzWMt/LPP9olurl7hn2gEljk8Djqe1TUXtKsavk0/W61/DX+rFP3Kcqfmmvx/wA9DRoooqhBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB//Z"))
                    ' e1 is the parent each layer is added to. Here it is just a second reference
                    ' to the root e0, so adding to e1 adds to e0.
                    Dim e1 As XElement = e0
                    ' Each shadow layer is a separate Shadowitem child. The order in which layers
                    ' are added is their document order, which is the only ordering the XML keeps.
                    Dim e2 As XElement = New XElement(n5)
                    ' Inset is "False" on both layers of this preset. Boolean.Parse accepts this
                    ' text regardless of letter case.
                    e2.Add(New XAttribute(n6, "False"))
                    ' The first layer is offset by -1 on both axes, toward smaller X and Y values,
                    ' with Blur 1 and Spread 0.
                    e2.Add(New XAttribute(n7, "-1"))
                    e2.Add(New XAttribute(n8, "-1"))
                    e2.Add(New XAttribute(n9, "1"))
                    e2.Add(New XAttribute(n10, "0"))
                    ' ShadowColor is a signed integer written as text. The value is stored exactly
                    ' as given and is not converted here.
                    e2.Add(New XAttribute(n11, "-15658735"))
                    ' Add attaches e2 as the root's first Shadowitem child. Because the element
                    ' has no parent yet, the element itself is attached rather than a clone.
                    e1.Add(e2)
                    ' This points e1 at the root again. Since it already referred to the root, the
                    ' second layer goes under the same parent as the first.
                    e1 = e0
                    ' Reusing the e2 variable for a new element leaves the first layer in the
                    ' tree; only the local reference moves.
                    e2 = New XElement(n5)
                    e2.Add(New XAttribute(n6, "False"))
                    ' The second layer sits at +2 on both axes. With the first layer at -1, the
                    ' two layers are 3 units apart along each axis.
                    e2.Add(New XAttribute(n7, "2"))
                    e2.Add(New XAttribute(n8, "2"))
                    e2.Add(New XAttribute(n9, "1"))
                    e2.Add(New XAttribute(n10, "0"))
                    e2.Add(New XAttribute(n11, "-13224394"))
                    ' After this Add the root holds exactly two Shadowitem children: the -1/-1
                    ' layer first, then the 2/2 layer.
                    e1.Add(e2)
                    ' Attaching the finished root last makes it the document's single root
                    ' element. An XDocument accepts only one root element, so adding a second one
                    ' would throw.
                    .Add(e0)
                End With

                ' A new document is returned on every read, so two reads give two independent
                ' trees. Changes made to one never appear in the other.
                Return d0
            End Get
        End Property

        ''' <summary>
        ''' This is a single-layer preset. Its root uses the same attribute names and colour values
        ''' as Inset, with Title "InsetSimple" and its own Image string.
        ''' </summary>
        Public ReadOnly Property InsetSimple As XDocument
            Get
                ' The same unqualified names are rebuilt here rather than shared with Inset.
                ' Renaming an element or attribute therefore means changing it in both properties.
                Dim do_ As XNamespace = ""
                Dim ns As XName = do_.GetName("Shadowitems")
                Dim n0 As XName = do_.GetName("Title")
                Dim n1 As XName = do_.GetName("ForeColor")
                Dim n2 As XName = do_.GetName("BackColor")
                Dim n3 As XName = do_.GetName("Mimetype")
                Dim n4 As XName = do_.GetName("Image")
                Dim n5 As XName = do_.GetName("Shadowitem")
                Dim n6 As XName = do_.GetName("Inset")
                Dim n7 As XName = do_.GetName("PositionX")
                Dim n8 As XName = do_.GetName("PositionY")
                Dim n9 As XName = do_.GetName("Blur")
                Dim n10 As XName = do_.GetName("Spread")
                Dim n11 As XName = do_.GetName("ShadowColor")
                ' The declaration matches Inset's: version 1.0, utf-8, and no standalone
                ' attribute.
                Dim d0 As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

                With d0
                    Dim e0 As XElement = New XElement(ns)
                    e0.Add(New XAttribute(n0, "InsetSimple"))
                    e0.Add(New XAttribute(n1, "#FFFFFF"))
                    e0.Add(New XAttribute(n2, "#696969"))
                    e0.Add(New XAttribute(n3, "jpg"))
                    ' Like Inset's, this Image string is an opaque literal stored with Mimetype
                    ' "jpg"; the two properties do not share the literal.
                    e0.Add(New XAttribute(n4, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwDgqKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiirOm3kVhfQXE9lDqMMbbntbhpFjlH91jGysB9GBoEVqK+6PgT8Hfg18avAcWvReB2sLmOZrW7tv7TvGVJVCk7W83lSGU/jjtXi/7Vn7OyfCTWIdZ0C3ZfCd8RGse9nNnNj/VlmJYq2CQSfUdhkn+7aUv67feVH31dHz/RXofwX1DwxN4u0jQ/E/hG18QWmpX0dsbo3lzb3EPmMqDHlyhCoJzgrk5PzdManxl1Twb4d+Il/ovhzwJYWtjo99JbyNd317K14U3Iwb9+Nqbuflw3yj5sZBHpbz/4H+Ylqm+39foeUUV9y/s//BL4WfGH4bWfiG98CxWN600lvNHBqd6YyyHG5czEgEEcEnHqa8w+MF58IvhP8RNS8Ln4RHVBZeVm7HiW7i3741f7nzYxux17U5e6+Vij78XKPT/O35nzTRX1t4T0D4D/ABU+H/i260HwncaP4k0nSri8+x3eoXLMpWMkSIfNKuobA5HpkYIz8m29vLeXEUEETzzyuEjjjUszsTgAAdST2pa83KXb3Ofpqvut/mR0V9sfDT9lHwn8M/BMvjH4ngX11a2/2uawdj9ntFABCEKf3r9sElSTgA9T5JeftOeGv+Eg3Wfwb8F/8I+rYFvPp0f2t19fNC7VJ442HHqetDspcl9SVdrmtoeBUV9ueIP2bPAfx5+Htv4w+HUI8O6jdRNLHag4t3kHDQyR5IjIZSuUwO+G4r47t4z4P8TtDreiR372Mzw3Wl3zyxqWGVZWMbqwIPQhuoHUcFfa5JaMe8eaOqMeivvz4S/AX4M/FjwDpXie18EyWaXisHt5NTuyY5FYq6g+byNynB4yMcDpXzV+058BpPgz4uE2nxSP4X1Ji9lKxLeS3VoGYnOR1BPJHqQaJPklysI+8ro8Yor139nn/hD/ABL430bwr4p8G2urRajMYV1KO9u4LhGIJXcElCMvAHCqe+TXMfFjVPDd14ovbHwx4Xt/Dun2NzLArpd3FxLcBW2hnMrsB0zhQMbjkninL3Wl3/S3+Yo+9fy/W9vyZxNFFFABRRRQAUUUUAFFFFAH0Z8J/ipqXwf+Bmj+INOHmovjKWK7tScLcQGzTch9DwCD2IB56V9qI/hn45fDfI2ap4d1q25B4I/+JdGH1DL7V+e1x/yarZ/9jnL/AOkS10/7Jvx/Pwq8Tf2FrNxt8K6pKN7yHiznOAJf904Ab8D2Od5pVJypv+7b/wAAjp/XUzu6dprz/N6nP6j8KtT+D/7QnhvQdQBlhGs2ctndgYW4hM67XHoexHYg9sE8p8af+Sv+Nv8AsM3f/o1q/Sb4l/C7S/iZDolxcBY9R0e/h1CxvFGSpSRWZM/3XC4P4HsK/Nn40/8AJX/G3/YZu/8A0a1cavdRl0v+h1aOMpLrb/24+3f2Hf8AkhcH/YRuf5rXhvxa+G+pfE39sPUNMs7GW6s/tNk17MIyYoYRBGXLtjAyoIGepwK9y/Yd/wCSFwf9hG5/mtcv4s/aa1/wD+09ceFL+SG78JS3FrbeU0KrJa+bEnzq4AJAdskNnjOMV2S/jw72X5I4qP8Au9S+3vX/APAmfK/iDxJc/Dv4teNm0SK3t4WutT0z7N5eIhbyNJGUCqRgKCCo6AqvGBiu6/Yp8HW/ij40wXV1H5sOj2kl8qsMjzcqiZ+hcsPdRXl/xY/5Kt4zHf8Atu9/9HvXuX7C876D8Ztb0jUIJLO+l0ySPybhTHIsiSoWQqRkHG447bTWeG15W+z/AATf5mta9mltf82l+R7P+3drkul/Bm3somwNS1OGCQeqKryY/wC+kWvz8r7y/b+tnk+FuhTKMpHrCBvbMMuP5V8G1zw+KXr+iNpXtH0/Vn3L/wAE/NYkuPAvibTHLFLXUEmTJ4HmRgED8Y8/jXmf7eXg230P4laVrluix/21aHzgo+9LEQpb8VaMfhXd/wDBPWxaPR/Gl7htktxbQg/w5VZCce/zj9K53/goPq8Fx4o8H6YjZuLW0nuJF9FkdFX/ANFNW2It7SFvL/0kyofBO3n/AOlFLwD8aLz4K/DH4Rakoe40i6n1WDUbRT/rIvtCfMo6b1ySPxHGa+uPFnhjw78cfhzJYzSLe6Pqtus1tdw9UJGY5UPYg4P5g9xX5+eP/wDk3n4T/wDXfVv/AEeteifsbftA/wDCG6vH4I164xomoS/6BPI3y2s7H7h9Ecn8G/3iRXKqqcHv0/y/yBt0+Wa87/e9f8zjfhv4A1X4Y/tSeGfD2sRbLq11NNsgHyTRkHbIh7qR+XIPINeUeLf+Rr1r/r9n/wDRjV+onjn4V6Z4y8TeF/ETAQazoF4s8Nwo5kiz88Teo5yPQj0Jz+Xfi3/ka9a/6/Z//RjVz8zvGL3XN/7aXy6zmtny/wDtxlUUUVqSFFFFABRRRQAUUVPp+oXek3sN5Y3M1leQMHiuLeQxyRsOjKwOQfcUAe5ah8PfENv+yPYXbaTd+WfEsmpMPJbclsbbyxKwxkJuXr05B6GvBetdj/wub4hf9D54m/8ABxcf/F1y19f3WqXs95e3E15dzuZJbidy8kjE5LMx5JJ7mnJuU3Lvb8El+gLSKXX/AINz7X/Yw/aC/t2xi8AeILnOo2sZ/su5lbmeFRzCSerKOnqo/wBnn5U+NP8AyV/xt/2Gbv8A9GtXKadqN1o+oW1/Y3ElreW0iywzxHDRupyGB9QavS+Ltak8TT+Il1K4t9cmne6a/tX8iXzXJLMpTG0nJ6Y60T9+Sk9+v4ahH3YSgvK34n6B/sV6bd6b8C7H7XbyWxuLyeeISqVLxkgBgD2ODg96+ef2rPhT421T45axq+k+GNY1Kyukt5be702zknX5YkU/MgO1gyng4PevG/8Ahc3xC/6HzxN/4OLj/wCLo/4XN8Q/+h88Tf8Ag4uP/i6c3zSUu3+Qqa9nBw3vf8Xc9z+BX7Jvi3xF41tfEnju0l07TILgXssd/IHur6XduwykkgFuWL4J9DnI8ab4k3nhj43XvjXS23TxazcXiKx4kjaRtyE+jIxX8aon4yfEJuD488TEd/8AicXH/wAXXIcnJJyTyTS5mpRktEv1t/kO0eWSe7/4P+Z+kni6TRP2rPgNqMfhq8jluZo1lhikYCS2ukIYRSD+Enlc9MNkZGDX57XngjxDYeIjoE+iX8et7tg0/wCzuZmPsoGSPccGoPDXizW/BmpC/wBB1a80i8HBms5mjLDOdrY+8MjocivS1/a8+Lqx7B4ubHTJ0+0J/Pys1PLFScl16Bd8vK+h9cfBzRdN/Zf+BIu/F91Hp11M7X16hcM3nMoCwoB95wqqMDvk9Oa+Fvir8RL74sePtT8R3aGNrqQLBbg58mJeEQfQdfUknvWZ4u8c+IfH2oC98RazeavcLnY11KWWPPUIv3UHA4UAVn6TrGoeH9Qhv9LvrnTb6HPl3VnM0UqZBBwykEZBI47Gh3nPnl/ww17seWJ7f8TvAPiDS/2bfhlc3OkXcMVnLqD3RaIg26zShoi46qGA4J9R6ivBOtdj/wALm+IX/Q9+Jv8AwcXH/wAXXJXFxLd3Ek88rzTyMXkkkYszsTkkk9ST3o15m1sF/dSfT/hz78/ZB/aC/wCFieHx4V1253eJdMiHlTStlr2AcBsnkuvRvUYPPOPhXxb/AMjXrX/X7P8A+jGqHw/4g1LwnrlnrGj3klhqVnIJYLiLGUb8eCCMgg8EEg5BqrdXUt9dTXM7+ZPM7SSNgDLE5JwOOpomuaoqnk7/AIBD3YOHmrfiRUUUUxBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB/9k="))
                    Dim e1 As XElement = e0
                    ' As in Inset, e1 is only another reference to the root, so this layer becomes
                    ' a direct child of Shadowitems.
                    Dim e2 As XElement = New XElement(n5)
                    e2.Add(New XAttribute(n6, "False"))
                    ' This layer has no horizontal offset and sits 2 units along Y, with Blur 3
                    ' and Spread 0, making it softer than either layer in Inset.
                    e2.Add(New XAttribute(n7, "0"))
                    e2.Add(New XAttribute(n8, "2"))
                    e2.Add(New XAttribute(n9, "3"))
                    e2.Add(New XAttribute(n10, "0"))
                    ' The colour uses the same signed-integer text form as the layer colours in
                    ' Inset.
                    e2.Add(New XAttribute(n11, "-10066330"))
                    ' Only one layer is added here, so this document's root has exactly one
                    ' Shadowitem child.
                    e1.Add(e2)
                    ' As in Inset, the root is attached last, giving a document with a single root
                    ' element.
                    .Add(e0)
                End With

                ' The document is built anew on each read, like Inset's, so callers may modify it
                ' without affecting later reads.
                Return d0
            End Get
        End Property

End Class
