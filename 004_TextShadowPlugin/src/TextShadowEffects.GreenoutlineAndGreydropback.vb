' Builds named text-shadow presets as standalone XML documents, one read-only property per preset,
' each assembled from scratch inside its getter with no shared fields. Every document has one
' Shadowitems root element. Its attributes carry the preset's title, fore and back colors, an
' image type and a base64 image string, and its Shadowitem children each describe one shadow
' layer. Both getters declare the same set of unqualified names, so code that reads one preset can
' read the other with the same lookups. Nothing in the class reads the documents back; how they
' are interpreted is up to their consumer.
Partial Public Class TextShadowEffects


    ''' <summary>
    ''' Returns a new XDocument on every read, because the getter builds it locally. Changes a
    ''' caller makes to the result are not seen by later reads, and each read repeats the full
    ''' build, including the long image attribute. This preset has three layers, all centered at
    ''' offset 0,0.
    ''' </summary>
    Public ReadOnly Property Greenoutline() As XDocument
        Get
            ' An empty namespace makes every XName below unqualified, so the serialized XML
            ' carries no xmlns declaration and lookups must use plain names such as "Shadowitem".
            Dim xsn As XNamespace = ""
            ' Adding a String to an XNamespace yields an XName. This one names the root element,
            ' which is distinct from the Shadowitem name used for each layer.
            Dim TableName As XName = xsn + "Shadowitems"
            Dim Title As XName = xsn + "Title"
            Dim ForeColor As XName = xsn + "ForeColor"
            Dim BackColor As XName = xsn + "BackColor"
            Dim Mimetype As XName = xsn + "Mimetype"
            ' The variable is ImageB64, but the attribute name written is "Image", so readers must
            ' look for "Image".
            Dim ImageB64 As XName = xsn + "Image"
            ' Shadowitem names each layer element. Inset through ShadowColor below name attributes
            ' of that element, not child elements.
            Dim Shadowitem As XName = xsn + "Shadowitem"
            Dim Inset As XName = xsn + "Inset"
            Dim PositionX As XName = xsn + "PositionX"
            Dim PositionY As XName = xsn + "PositionY"
            Dim Blur As XName = xsn + "Blur"
            Dim Spread As XName = xsn + "Spread"
            ' Layer colors are written as decimal integer strings, some of them negative, rather
            ' than in the hex notation used for ForeColor and BackColor.
            Dim ShadowColor As XName = xsn + "ShadowColor"

            ' Standalone is passed as Nothing, so the declaration omits it. The declaration
            ' appears when the document is saved to a writer or file; XDocument.ToString leaves it
            ' out.
            Dim m_Xml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            ' Inside this block only .Add refers to the document. xRoot is built completely first
            ' and attached at the end.
            With m_Xml
                ' XElement.Add throws InvalidOperationException if one element gets the same
                ' attribute name twice, so each attribute name is used once on the root.
                Dim xRoot As XElement = New XElement(TableName)

                ' Title repeats the property name, so a consumer holding only the document can
                ' still tell which preset it is.
                xRoot.Add(New XAttribute(Title, "Greenoutline"))
                ' ForeColor and BackColor use #RRGGBB strings, and both presets in this file share
                ' the same two values.
                xRoot.Add(New XAttribute(ForeColor, "#FFFFFF"))
                xRoot.Add(New XAttribute(BackColor, "#BC8F8F"))
                ' Mimetype holds a bare file-type token rather than a full media type.
                xRoot.Add(New XAttribute(Mimetype, "jpg"))
                ' The image travels inline as one base64 attribute value, and its length dominates
                ' the size of the returned document.
                xRoot.Add(New XAttribute(ImageB64, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD0uiiivKPvQooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigArF1rxbYaJdR2knnXF5Iu5ba1iaSTb64HQVtVP8AB/4iaF8I/ih4hvfFMLxWmsQW6WmpeS0iRFMho2K8rkkH8K5q9R043RyYqtKjT5oK7OS/4TmP/oDaz/4AP/hVzR/F2nax9pVHe3mthumhukMboPUg9vev0F0ez0zWLFLmO3G1vR2IPGcjnpg189ftffs9P428Pya/4cj8nxBZwsuIhg3UGPnhb1OOV/EVE/rFGCqu0o+R49PMql/eWh84x/EGyugXtLHUr6DOBPb2bujfQ45pf+E6iXg6RrCk9M2EnP6V9Qfs2/GDwf4+8N6V4f0u38nUdMs4obzT3jeNoCAEJBHykbvx5rpvid8afBfwr1a0sdduVsJbknyk8qWUuoO3JI6DNcv1ipyqfOrfMn+0a3ZHx1/wnMf/AEBtZ/8AAB/8KP8AhOY/+gNrP/gA/wDhX6IaLY2GrafFc/ZlAfkbXbBHY9ax9b1rQ9B1a30+6ihjnun8u3R7hlaZgASFHfANdM/b04RnKas9tH/kJZlWfY+Bm8dRKCW0fWFUdSbB8D9K2dH1qz16xW7sphNCxxnBBBHUEHoa+9IoNNube4KWxinjQttZie3Uc81+f2reH9X8T/tAeMvBXhWIWk17qRnmuVT93aQlV8yTHqSePc1DrTpNc7TT7HRRzGTf73YbrHjTStFuFtprgzXbcLbW6GSQ/gOn400eJNTZN48HeJjH18z+zWx9a+0vhV8A/CXwf0RWtrFJtQ2brjULhQ88zdyW68nsOKqX37QHgbTfGS+Gp9U0uHVi4j+xuDuDHopkxtDexq6k507e0kot9LX+8xlmVWTvFWR8b6X450nUrs2ZlezvgcG1vIzFJn0w3U/Snat400/SdQFhi4vL7buNvaQtK6j1IHSvt34jfBXwj8YNAaLU9MieVlPlXCqFmhb1VxyCD+HtXzb8J5NJ/Zf+IOu+GfGcrPca1PE2ma1PEzLcxjKCN2HKspIz2qatSrRtGdtevQr+0p8m2p5Z/wAJzH/0BtZ/8AH/AMKuab4w0vVLO6uEn8lbX/j4SdTG8XGfmB5FfoVYaXp19apOttt3dQXbg/nXyt+2d+z3LrGnTeL/AA5ARqNvGPt1vCP+Py3UhiCO7Lj8R9Kqo8RQgqsrSXkKGZVL+8keHxfEC0ukEltp2q3UDfdmhsnKsPUHFPXx/YRzRJd219pyyMEWS8tXjQseg3EYFfX3wJ+L3g/4uaTDFoUS5so4orm0MbxNasVOF9CPlI49K89/a4+JXh628Ial4GjsmvPEWqQr9ls442fYDJxKzHhcbSeOa53iKiip8yd/J/11FHMKzdrI8o68ilqvp8L29hbxSNukSNVZvUgVYr1D6RBRRRTAKKKKACuY+JAH/CG6hx2X/wBCFdPXM/Ej/kTdQ+i/+hCsa38OXozKt/Dl6M+9PCl5LY+EdGliPAVN6n+JfLXiuy/c6lZ/34pB/n8a8b8eXUtj+zvq9xBI0U8OkSyJIpwVYW+QRXOfsn/tAf8ACyPDaafrLC38RWcafao2481CBsnUehGM+hrKjiFCp7Gp8MkvyR8TZ2ujZ8NfBCz+H/xs1bxTpoSC31i3VLi3UYHneYp3r7MM5HqD6186/t4f8lA0r/sHyf8ApQtfet/p6XwhYna8Tq6t9CCR+NfBX7d3/JQNK/7B8n/pQtceLoPDpx6a2NYau59w+Bv+RZsv+ua/+gisPWPDK618QNO1FlVzp6yqoK52mQRjd7fKrD8a3PA3/Is2X/XNf/QRTZ9eez8RCzklQpJysRADBRtBYfQsPzr1qig6VFTemn5GEdmeV/ED4/eF/hV41/snxNe/2ZFc2jTQT+S8it87qykKCRwBisH9lW10rxhrvjT4g2URKa1qbrbySLhjBGAq/TJJOPYV5d+1NoOueKP2gfC+k+HrS3utRu9OljVrrPlRL5rEu2OwAr3/APZo+HWpfCjwXD4e1ee2uL1JZpDLalth3Pu7gHPP6V5WE9+vHm2TNZJKOj1O9+JOsHQfCGo3/UW0Ek5B6fIjN/Svzdt9HXVPhxeX1wPN1K8WTUHuW++ZSS4bP5V+h/xutpLv4Z+IYYl3SSafcoo9SYXAr4A0i5SP4VxyZ4j04g/UIQf5V1V0pYmpzdv0R6WAjGXNzdj73+AviKXxR8L/AA/qU7GSe4sYJZGPdygDH8wa8v8A20/A1vrng7TdZ8tftWk6jb3CSY52tIsbr9DuU/hXdfsv2bWXwX8LI4IJ06Bufdd39ay/2r9Wh0/4Z3SSEb5praJFPdmuE/opP4U69pYGLkeVHdnotrfSafbafIvMR3iRfUZHP1rfuIIdUsyhw8cgyD/WvEv2jNWu9A+A+r6jYTNb3trF5sMqHBVhMhBFSfsz/HSH4peFljvQLXXLPbDf2h4McmOHA/uP1+tPD4iPP9XqbNL8kFnbmQnwt+Clp8KPiZ4nv9NCwafrbwSi1XgRSKX37f8AZO4EemSO1eDfHr/k4pv+wFH/AOjWr7hvNPS6uLefO2SFsg+o9K+Hvjz/AMnEv/2Ao/8A0c1c9Si8PUhDpd29NDtwf8eL/rqYdFFFekfXBRRRQAUUUUAFc7qmja98SdQu/CXhfSW1K6SJJby4aVY4rZCwxknqTjpXRVH4J8d6/wDBrxlrOs6Roa+IrLWIoluLdboW8sckeQrBiDxgmuXEc3JZdd/Q4sY6nsn7NXZ9beMfCN/rHwV1LQoEzeXOnS2qbuBuMOwZPYZ718MQ2/iz4W+KtKSXSn0PxjolqksKeYskWoWo+Vl3LwQcdOxr3D/hsbxZnP8Awri+/wDB4v8A8RXnfibxdrvxY+IEPifWdIj0GCzszaW1l9oE8hy25nZwBXDy+1mrJ9Ft26niYejV5uSUdHvofZ3wX+KumfFLwfZapYSYEg2tC5+eGQfeib3H6ivmX9rj4ceJviR8UtJsvDelnUHSwkM7mRY0iXz85JY47dK43wf4w1f4LeMJdd0ayl1PRr7/AJCWlQNht4+7NH/tDv611U37VfieXxzc6/pXgW4l0eS1W2Nvd3S29yzhmbzAcHA+YjGKuvKdSMaVS911S6GMsNVpTcUrn2X4Pt5LXw/aRSLtdVAP4ACuI+IHhvxLdeOdB1fQ47eSCzaVbuK4Z182KRVHylVbkFQefSvA/wDhsbxZ/wBE4vv/AAeL/wDEUn/DY3iz/onF9/4PF/8AiK1qV1UpxpuL923R9PkZLD1V9l/cfR+lfD1Ljxp/wlOoQqt+toLSMZzsj3F2AJ5JZsZJx0HvXlPiP9oK08E/tEWXhjUp1g06/sY3SeQ4WK4Mj4DHsGXA/KuG/wCGxvFn/ROL0/8AccX/AOIryXWIL/4neJNe8ReKrGK0m1NY4orGN9/2aNBhfm/vZ5yKxfNNxVFONtdf+G8jalhKtSXK1Y/RS9jh8QaTIibZAw+6f5H6iviHUP2T/GkOs3PhmxubNPCVxdM4unZvtMUDNuaPZjk9R6VD4H+NXxC+FMKWRiXxlosICw+bN5N5Eg/h39GA9816CP24JBHtbwX4iE/9xYoin/fVaVpqpJSqJxls7K9/6+ZPsq9BtWZ9N+H9MtvCHh21s1Aiht41jSP0CqAqj8AK+S/2gL7xB8ffHlh4W8GwLfaZoN7HdaxeCVVijlzhY8k/MVXdkDPJ9qwPG3x++IXxMhey0+zXwZpcvyyXTzedeMncLjhM/mK5z4T+OvEH7Pdzq9vpGgN4n0rUnScH7aIJ4pQMMSxB3A1NeU68YxUWoL7wWFrcnNyn1f8AHXwXqnjT4L6romnQ7766t2WJXO0bt6sASemcd6+LNM1rxL8K/Hn9o/2RJpPibRo0XUtLMgdL+0PcMOG6ZB7EV7SP2xvFgOf+FcXp/wC44v8A8RXm2pa7rPxE8fah4v1vTo9Hkmt0s7ewSXzTHGpJJZsckk1ny+1n7qaTtuuyN8NQqOXs5R0e59y/DD4h6b8RvCtjq2m3Ant7iIOjfxe6t6Mp4NfInx5/5OJf/sBR/wDo5qwvh38Q9X+AviS6urDT7jWPC+oN5k+n2rDzbab/AJ6Rg8YPcVV1zxXefE/4k3/i+fSptFszaR2VpbXJHmsqksWYDpyelbylUqTpxmtY3/TUvD4epSxCi1sW6KKK9E+lCiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigD//2Q=="))

                ' Each With xRoot block is equivalent to calling xRoot.Add directly. Children keep
                ' the order in which they are added, so the layers appear in document order one,
                ' two, three.
                With xRoot
                    ' Every attribute value is stored as a string: "False" parses with
                    ' Boolean.Parse and the numbers parse as integers. Inset is "False" on every
                    ' layer in this file. Layer one has no offset, blur 3 and spread 2.
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "0"),
                                        New XAttribute(PositionY, "0"),
                                        New XAttribute(Blur, "3"),
                                        New XAttribute(Spread, "2"),
                                        New XAttribute(ShadowColor, "-2103655")))
                End With

                ' Layer two keeps the zero offset and widens spread to 5, with blur 1.
                With xRoot
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "0"),
                                        New XAttribute(PositionY, "0"),
                                        New XAttribute(Blur, "1"),
                                        New XAttribute(Spread, "5"),
                                        New XAttribute(ShadowColor, "-394517")))
                End With

                ' Layer three widens spread to 9 at blur 1, so across the three centered layers
                ' spread rises 2, 5, 9 while the offset stays 0,0.
                With xRoot
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "0"),
                                        New XAttribute(PositionY, "0"),
                                        New XAttribute(Blur, "1"),
                                        New XAttribute(Spread, "9"),
                                        New XAttribute(ShadowColor, "-11775468")))
                End With

                ' The root is attached only after its attributes and children exist. An XDocument
                ' accepts a single root element, so adding a second element here would throw
                ' InvalidOperationException.
                .Add(xRoot)

            End With

            ' The caller gets the only reference to this document, since nothing in the class
            ' keeps it.
            Return m_Xml
        End Get
    End Property


    ''' <summary>
    ''' Builds a document of the same shape as Greenoutline, with its own title and image string and
    ''' six Shadowitem layers instead of three. Like Greenoutline, it creates a fresh document on
    ''' every read.
    ''' </summary>
    Public ReadOnly Property Greydropback() As XDocument
        Get
            ' This name setup duplicates Greenoutline's. Renaming an element or attribute requires
            ' the same change in both getters, or the two presets stop sharing one layout.
            Dim xsn As XNamespace = ""
            Dim TableName As XName = xsn + "Shadowitems"
            Dim Title As XName = xsn + "Title"
            Dim ForeColor As XName = xsn + "ForeColor"
            Dim BackColor As XName = xsn + "BackColor"
            Dim Mimetype As XName = xsn + "Mimetype"
            Dim ImageB64 As XName = xsn + "Image"
            Dim Shadowitem As XName = xsn + "Shadowitem"
            Dim Inset As XName = xsn + "Inset"
            Dim PositionX As XName = xsn + "PositionX"
            Dim PositionY As XName = xsn + "PositionY"
            Dim Blur As XName = xsn + "Blur"
            Dim Spread As XName = xsn + "Spread"
            Dim ShadowColor As XName = xsn + "ShadowColor"

            ' Uses the same declaration as Greenoutline: version 1.0, utf-8, standalone omitted.
            Dim m_Xml = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            With m_Xml
                Dim xRoot As XElement = New XElement(TableName)

                ' Title "Greydropback" identifies this preset. The fore color, back color and
                ' mimetype values that follow match Greenoutline's exactly.
                xRoot.Add(New XAttribute(Title, "Greydropback"))
                xRoot.Add(New XAttribute(ForeColor, "#FFFFFF"))
                xRoot.Add(New XAttribute(BackColor, "#BC8F8F"))
                xRoot.Add(New XAttribute(Mimetype, "jpg"))
                ' A different base64 string from Greenoutline's, stored inline in the same way.
                xRoot.Add(New XAttribute(ImageB64, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD0uiiivKPvQooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAooooAKKKKACiiigAq3a6VdXkfmRR7kzjOQKqV03w/8AEi+HfEFvLcWsd/asdjW8wypz3+tNWvqRNtRbijHk0O9iRnaH5VGTgg1TjjaSRUUZZjgCvtvw/ofhvxDo9tfw6NZrHMudphXg9xXiHx4+EK+HZj4g0SER6e5HnwRj/Ut/eHsf0raVJxVzzqOOjUn7OSszyH/hH77/AJ4/+PD/ABo/sG+5/c/+PCvavgR4g0zWI7fRdR0i2up9zYupVDO3fBrb8YeIND0TxV9htvDtiRbybZHdcBsjpjp6flS5Fa9y5Yqcajp8ux89f8I/ff8APH/x4f40f8I/ff8APH/x4f419m6B4f0DWtHtb0aLZL5ybtoiUiud8Tap4Y8M6pLZTeHLeUxorl1RcYI9MVbopatnPHMHJ8qhqfJ11plzZIHmj2KTgHINVa+xrfSvB3jbw5dyW2k2h2xMSrQhWRsHB4r5v8N+BZ7/AFuK3RRNJI2I1xx16n6VnKm4tWOujilUUnJWaOWttFvLpQyQnb6nippPDeoRrnyCw9jX174Z+HOj+EdN+0XcSTzxpvkmkGQOOcVyzfGTSRqwt/7Jg+w7tnmFBk+/+RV+yS3ZzLHSm37OF0j5akjeFirqVYdQRVq30e7uohJHFuQ9DkCvq3xz8HdB+IWjfbNMjjsNQdPMguIRhHPXDAdj6j9a8E8FalL8P/GU2n61piXaoWhktbgAhTn7w/8AretQ6fK7M6KeKVaDcFquhx02i3lvG0jw4VeTyDVWGF7iRY0G524Ar7h0/wALeHNW0+C5TR7MxTxhwPJXoRXzv8cPhS3grUv7Y0lCuk3DZ2p/ywf0+npTnScVczoY6NafI1Znmf8Awj99/wA8f/Hh/jVO4t3tZWjkXa69RX0V8DdY0nxVYw6XfaLaSXMMZzcOgLSYPU/nXJfGI6PqV9LZ6dpVrpj2sxDXMYwZAMjBpOCtdM0jiZOq6Uo7Hj1FFFZHeFFFFABRRRQAVZ0z/kIW/wDviq1WdM/5CFv/AL4oW4nsfV3hHxMnhX4d6HdzcwPcNFJ7Aluf0r0WaK017S2jcJdWV1HgjqrKRXiOs/8AJE9K/wCvk/zeqnwC+K3k3J8NapN8hY/ZJXPTn7ma7oz15X/Wh8vUw7nGVWG6bLHhn4eTfD/4q2kCgvYTytJbyf7O08H3Fcd8XGP/AAnV3z/y+D+VfU11Yw3jwPIgaSF98bd1OMfyr5Z+Ly7fHd2P+nwfyqJx5VY6cLWdapzS3sfQ/wANf+RI0r/rl/WsbWvCc2s/ECO5aHdZxqjO7DgkDgVs/DX/AJEjSv8Arl/Wobjxsth42/sW42rHIiGNyQPmI6fnW+llc81OSqT5fP8AM8Q1jxjN8N/H+vTRKZLG5kkgNovyouehA/z1ruPgnpcV1qE+obVbyoEVGznliSf6V538VtBl1rxZqiQqzSm6Kxov8TEdK9A/Z3afT11XSb6Jra9gCboZBhhjIOR+X51hTvzWZ6ldL6vzLeyudp8Xr97HwPebDgyssX4E818ga1qDzakVDHZG2APevrb42Rl/A8zD+GZCf1FfHzxmbVGTqWlx+tTW+I1y1L2bZ9g/BW+N54HhRmLmCRo+e3fH61wv7QXhaL+3NL1iJAs0iskhH8W3p+h/Suz+Btr9n8Gl+f3s7Nz9AP6VnfHK4jKaRbkjzC0j49sYrWWsFc8+nJxxT5fM1NL8Vw+F/DnhX7SdttdRCJmP8PyjBrsdX0mz8SaPPZXSLPaXKbT34PQivFviVx8NfC+P+ef/ALIKn/Z++Kv9qW6+HNUm/wBKiH+jSOfvr/d+oojJX5WKeHbp+2hum7/eN+GXge58BfEafT5stDsd4JccOhIxXkvxYY/8JDeDPH2mT+dfY01jFNcQzsg86LO1+4B6ivjr4tKU8SXqnqLmT+dZVI8qSOzBVXWrOT3sv1OEooormPeCiiigAooooAK3/C2gyatdxGEmWYNkQxjLHHesCtHQNfvfDWpR31hL5NzHkK47Zpq19SJ8zi+Xc+mdb8I6h/wqKyslhd7mB/OeNVy2DnjH418vTNNYagzDfBPHJkdmUg16da/HTWo4136rOzkc7smuF8V6xF4g1CbUGkeW8nfdIzDrx1rWbUtUcOFp1Kd1PqfT3wT+KEfjjRFs7uQDV7VQrqTzIvZhXmPxO0WXVvHN+YMyyrdbhFGuWOFryPw/r974Z1aDUbCUw3MLZBHQ+x9q6jU/iXfXGrJrttMLfVWcs3ljGMrg1XtFKKTM44V0arnT2Z9XeAbObT/COmwToY5Vi+ZT2rg/id4F1jWfFMWp6bDJI0YjZGVgAGU968rtfjprUcal9VnZyOd2TzUzfHjV266lKPoCK0dSLVjihha9Obmrans/hL4f3f8AaSatrhRrtWLiNTn5vU15Nf8Ajs+CfideayA0kc12yTpnrH0/TAqgvx21df8AmJzH65Nef+KNbXWpxKHLuzM7sRjJNZymtOU6qOGnzP2uz0Psm+Ww+Ing+VbO4Wa2u4sxyL/C3UZ9DmvnSD4N61a+JJYvsUzvv+WQrhACeue9cZ4N+ImseCpj9hupEhY/NFnK/lXpUX7R2ryw48+CNv8Aah5puUJ6siOHr4a8aeqZ7xollaeCPC0EM8qxQ28eZHY4GeprxHxZq0/jzxBJdWgabAMcFuvJC9Mn061xfiX4o3evZN5fS3fORGvCj8K5jSfHGqaHqx1Cxn+zzbSgK9lPWiVRPToOjg5wvN/Ez6H+JHhXUJfhzo0UUDyy2cYEqRruI+UCvmG1u7nSdQS4gdoLmB9ysOCpBr1GH46axGuDqs7H/azXnXiK+g1S+lvEd5J53aSVm7knNZ1GnqjqwtOpTThUR9cfCT4kQfEDw+jOypqduAtxFnkn+8PY184fGH/kab/H/P1J/OuZ8J+LNQ8G6xFqWnS+XMnBX+Fx3BHcVZ8XeIF8RTi7JHnzO0kiqMAE05T54q+5NHC+wrOUfhZz1FFFYnpBRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQAUUUUAFFFFABRRRQB//Z"))

                ' Layer one sits at offset 3,3 with spread -8. Negative values are written as
                ' "-8", so any parser of these attributes must accept a leading minus sign.
                With xRoot
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "3"),
                                        New XAttribute(PositionY, "3"),
                                        New XAttribute(Blur, "1"),
                                        New XAttribute(Spread, "-8"),
                                        New XAttribute(ShadowColor, "-1073741825")))
                End With

                ' Layer two takes the mirrored offset -1,-1 with spread 0.
                With xRoot
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "-1"),
                                        New XAttribute(PositionY, "-1"),
                                        New XAttribute(Blur, "1"),
                                        New XAttribute(Spread, "0"),
                                        New XAttribute(ShadowColor, "-1493172225")))
                End With

                ' Layers two, three and four share the color value "-1493172225", so changing that
                ' color means editing all three.
                With xRoot
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "1"),
                                        New XAttribute(PositionY, "1"),
                                        New XAttribute(Blur, "1"),
                                        New XAttribute(Spread, "-4"),
                                        New XAttribute(ShadowColor, "-1493172225")))
                End With

                ' Layer four returns to offset 0,0 with spread 2, the only centered layer in this
                ' preset.
                With xRoot
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "0"),
                                        New XAttribute(PositionY, "0"),
                                        New XAttribute(Blur, "1"),
                                        New XAttribute(Spread, "2"),
                                        New XAttribute(ShadowColor, "-1493172225")))
                End With

                ' Layers five and six share "1090519039", the only positive color value in this
                ' preset. They sit at opposite offsets, -3,-3 and 3,3, both with spread 2.
                With xRoot
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "-3"),
                                        New XAttribute(PositionY, "-3"),
                                        New XAttribute(Blur, "1"),
                                        New XAttribute(Spread, "2"),
                                        New XAttribute(ShadowColor, "1090519039")))
                End With

                ' Layer six repeats layer one's 3,3 offset but uses spread 2 instead of -8 and a
                ' different color. Across all six layers the X and Y offsets are equal: 3, -1, 1,
                ' 0, -3, 3.
                With xRoot
                    .Add(New XElement(Shadowitem,
                                        New XAttribute(Inset, "False"),
                                        New XAttribute(PositionX, "3"),
                                        New XAttribute(PositionY, "3"),
                                        New XAttribute(Blur, "1"),
                                        New XAttribute(Spread, "2"),
                                        New XAttribute(ShadowColor, "1090519039")))
                End With

                ' Attaching the root last means the document is complete when it is returned, with
                ' the six layers in the order they were added.
                .Add(xRoot)

            End With

            ' Returned without being cached, as in Greenoutline.
            Return m_Xml
        End Get
    End Property


End Class
