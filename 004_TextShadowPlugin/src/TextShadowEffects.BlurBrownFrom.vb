' Builds a shadow preset named "BlurBrownFrom" as a new XML document. The result has one root
' "Shadowitems" element that carries the preset's title, foreground and background colours, and an
' embedded JPEG preview stored as Base64 text. Under it sit eight "Shadowitem" children, one per
' shadow layer. Every layer is outset, has zero X/Y offset and zero spread, and they differ only
' in blur radius and shadow colour. The property has no backing field, so each read rebuilds the
' whole tree from literals, and a caller can edit or re-parent the returned document without
' changing what the next caller receives.
Partial Public Class TextShadowEffects

#Region "Particle"

    ''' <summary>
    ''' Each Get creates and returns a new XDocument, so repeated reads never share nodes. Element
    ''' and attribute names must match exactly, including case, because LINQ to XML compares XName
    ''' values by their namespace and local name.
    ''' </summary>
    Public ReadOnly Property BlurBrownFrom As XDocument
        Get
            ' An empty namespace string gives XNamespace.None. Every name built from it is
            ' therefore unqualified, and the saved XML carries no xmlns declaration.
            Dim [nameSpace] = XNamespace.Get("")
            ' The root element name is "Shadowitems", in plural. Each child layer, created from
            ' subEleName, uses the singular "Shadowitem".
            Dim eleName As XName = [nameSpace].GetName("Shadowitems")
            ' The names from here on are attribute names on the root element: title, colours,
            ' mimetype and image data.
            Dim attTitle As XName = [nameSpace].GetName("Title")
            Dim attForeColor As XName = [nameSpace].GetName("ForeColor")
            Dim attBackColor As XName = [nameSpace].GetName("BackColor")
            Dim attMimetype As XName = [nameSpace].GetName("Mimetype")
            Dim attImage As XName = [nameSpace].GetName("Image")
            Dim subEleName As XName = [nameSpace].GetName("Shadowitem")
            ' These six attribute names describe a single shadow layer. Each Shadowitem element
            ' below sets all six, so a reader finds the same attribute set on every layer.
            Dim attInset As XName = [nameSpace].GetName("Inset")
            Dim attPositionX As XName = [nameSpace].GetName("PositionX")
            Dim attPositionY As XName = [nameSpace].GetName("PositionY")
            Dim attBlur As XName = [nameSpace].GetName("Blur")
            Dim attSpread As XName = [nameSpace].GetName("Spread")
            Dim attShadowColor As XName = [nameSpace].GetName("ShadowColor")

            ' Standalone is passed as Nothing, so the declaration is written as version and
            ' encoding only. XDocument.Save emits this declaration, while XDocument.ToString
            ' leaves it out.
            Dim xml As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            ' The root is built separately and attached with xml.Add after it is filled. An
            ' XDocument allows only one root element, so a second root Add would throw.
            Dim root As New XElement(eleName)
            With root
                ' All values are stored as strings, colours included, and a reader has to parse
                ' them itself. The Title matches the property name. Mimetype "jpg" labels the
                ' Image attribute, which holds the picture's bytes as Base64 text rather than a
                ' file path; replacing the picture means replacing both together.
                .Add(New XAttribute(attTitle, "BlurBrownFrom"),
                     New XAttribute(attForeColor, "#FFFFFF"),
                     New XAttribute(attBackColor, "#000000"),
                     New XAttribute(attMimetype, "jpg"),
                     New XAttribute(attImage, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8y1Spo0oVanjSvIkz0EhUj9qmWOnRxmrKw1zykbKNyBY6mSGplhPpVmG3JxWEpmqgVRDUscHtVwWpqaO1PpWDqGqgVFt6lW3q6tqanSzPpWEqpqoFBbf2p32b2rTWzNSCzPpWLql+zMY2w9DTGtxW0bM+lRtZn0qlWF7MxWtqia39q2Hsz6VC9q3pWsahDgYkkFRmGtaS1PpULWxFdCqGTgZTxVE0daUkJHaoGhPpW8ZmTiZpjqN46utHjtUMi8VupGNihJH7VC0fPWrki1XZfmrojIxkidKvW8e6qSVp2K5IFYVNjaJZhtSTVuO0OBxV/T7PzsYrYh0VmUcfpXBKR1RRgR2LNj/CtC20xjj/AArdt9Dc44/Stqx8NyPjj9K5akmdEUcomkO1WY9Hbuf0ru4fCz7Rn+VWF8Kv6fpXHKTN0kcEukN/kVMmkt613i+FZP8AIqWPwrL/AJFc7kzZJHDR6O+KlGjtXdL4ZkXt+lSr4bk9P0rJtlo8+bSWWoW0kmvRX8Mvjp+lQ/8ACMvu6fpQmw0PO5NHftUEmjsP/wBVepDwmzDp+lVbrwnIo4H6VspMzaR5VNpLj/8AVVSTTWGa9MuPDMn939Kz7jwvIvOP0rrjJmDSPOLjT2XFUntCK9AvPD7oOn6VhXWklc+tdcJOxhKJx81ueapzR7Qa6G6sTHmsi7j2qa7acjlkjKmXaKrN1q1cfdqq3Wu2JzMkj6itbTxlqyovvD61saauZBWVQ0idf4fj3MoNeoeHvDI1GNcZzXnPhuPdMv0r6H+D6Qw6nbzXFlDqEMbBmtbguI5B6EoysPwYGuG3NKx1XsrlSz+FskkasNx/Ctiz+HUtvjcp/Kv0b+Evwo+GXxA8G22qw+ERZS7jFNB9uuWCOACdpMnIwQfxrjvjJ8AbPwzere6PbbNIn+VY8ljC+Pu5JJIPUE+4rorYKUI8xjTxKk7Hxhb+A9yjII/CtKP4ch+m78q+mfAfhnQ4NcsNO1vw3Bqtvd3CRmc3E8Use4hRjY4UgHnBXPPWt/xToPh2z8UXNjpHha1t7WxuGjYzXFxI0+3KkH94MLnnjB4HPUVyPCqyd9/U39u72sfJ8fwvLNn5vyq1H8LdoOS35V99+A/hT4M8S+G7e+uPDcVvcMWR0jup9uQeoy+cVgeLvD3gvwxrM1iPBQu0j2/vRqcyZyAenPr61pLLuVKUpKz9f8iI4zmbST09D4bn+HPk9CT+FZ8ngxkfATP4V942ngz4beLPDOty2GgSWWq2lnLMIprqYlSEOHX5yGAOOv4jmvD7XwP9sdVjhLyMwCqoySScYFcVbBuDSWt+x008RzJt6HhVv4AMyjKmtKP4WxtHuw2a+4/BfwD8P+EdFOr+KIVvLiOPzWt2P7qLvjA++3bnjnGO9YknjbSf7SxD4E8PjTwceW9mnmkeu4DA/I10/wBnqnZVHZsw+tOV3BXR8XTfD8wtgKah/wCFfmbgqfyr761/4J+GfH2gpq/h63GlXcql1iXiJm7oy9FORjK8exrxqx8GpourYvtNS6ELlJbW4LqCehBKMCCPY9u9KeCdOajIqOJU43R8x3nwncqGAb8qwNQ+HL24OUP5V+nPhv4U+BfEmhWt8vh7yllXmNrqY7WBwRnfzyK8Y+M/wRi8N6k0tjCTplwcwnrsPdCfbtnqPxrpqYF04p7mEMUpux8C6r4D+U5BH4VwmteEfs28jJ/Cv0H+G/g3wrqXjDTfD3iXwjbanDeyGIXy3dzDMjEEjIWQIRwBwoPfJrwf4/af4cuNYv7bw14Wt/D1jZTSxK8d1cTy3ADYDOZXYDpkBQMZOSeKydHkinff9Lf5ouNXmk49v6/Q+MtY07y9+B0rkNQj2q1ep+ILHy/N4rzbWI9qvRActjmLofLVJutXrv7tUW616MNjjluSw/eH1rb0kfvKxIfvD61uaR/rKioVE7/wuga4XjtX0B8LZDDMT2GK8B8KNtuF+le7fDm6AZ+B0FcPU6uh+hvwT8azeG/hbpl9Hyp1qSGSPs6eShI/r9RX0WRYeLNDwQtzY3Uf+foQfyIr4q8I6wbX4A6dN0/4qWRP/JZTXtPwh+J8djNBYXcoFlcD7xP+rb+99PWvoI1Vz+zl2j/6TE8udN254+f5lnUPBj6D4x0yNlDIt1EySY+8u8c1kaxZsvi/WW2jDXUp6f7Rr3vVtHh1dbdmwJYJFljk9MEHH0OK8Y8QMI/EmpnH/LxJ/wChGuarT5LL+uhpTnzJnp/w3XZ4VgGMfO386wfE2gy614yWJIPMjLxmVtuQq4Gcn6V0Pw7bd4YhP+2386rap4wl0fxOlpJte0d0QjHK7gOQfqa7WouMObyOaN7yt5/meO6leSaH4l1j7HHHGjPcWxj24Xy2LLjAx07fQV0Pwe0GG61xbiSMH7OhkHH8WcD+efwrnvE02PEWpjbn/Spe3+2a7n4QyG31a6tpYzDN5RBRxhgQwyCD3/wrzMOr1Y36HbVb9m7HR/Fq4aLwt5anAmmVW+gBP8wK8CWR/thXtXvXxcU/8I7C3YTgf+OtXhCyf6aeKMV/FYUfgPcvhBMzaHdQnok24fiB/hWR8UtFih1SO9RADcJ8/HVl4z+WK0/hCudPvpMcF0X8gf8AGq/xc1GOFrWEn51RnP0JwP5Guypb2Mb+RzQv7R2I9B8Rt4f0Pw+55gkadZE9RvHI9xXdatpdl4q0V7abEttOoZHHY9Qw9xXh3iHVhb+DfDEoONz3X6OK6b4afEaKO9TSryQCGbHlOT9xz2+h/n9aqnUUv3cvL8gnFxSmvP8AM5S38HTeH/itoiSoAY7pSGA4YYOCK+Q/i5ZtHqmuZA5nl7f7Rr9L9Y8PQare6feEbbmzlEiP6r3U1+dPx0j8jUtXI7zSf+hGuHEw5OVev/tp0UJczk/T9T4/8WW+1ZePWvItc+41exeMpcxzV47rn+ravPidj2OUvPu1RbrV68+7VFutehT2OSW5LD94fWtnS22yVjR/eH1rV099rVFQuJ3fhu5KzDntXtHw/wBTELMTjoK8C0e5Mco54r1LwP4su/Dt9b31hezWF7A4eG5tpTHJGw6MrAgg+4rz3pLU6umh9/2vhvXrH9lvS9QfSrpY21575h5J3JbmDYJSMZCkr16cg9DXLaD44MNxb/PjA/rXiOn/ALSXj8qu/wAf+JW/3tZuD/7PUMnj651G/e9uryW7upmMks80hd5GJyWZjyST3NaV6ylLmj5fgkv0Jp03a0vP8z9LPgj8XLfxHHHoN7MovkTNs7H/AFqgcp9QP0+lcV4o8QpH4q1iPcMpdyr+TGvjjQ/ihc6beWt1a3TwXEDK8ciNgqw5BFd3Y/GK/m1STVGv5ItSlkaZriFvLbexJJG3GOp6VrLGqpGKe6IWG5G2up96/Cx5JfBtrJIjJvZmXcMZXPB+lcX8TrLWm8QTNZ6ZeXUTBWSS2gaQdAOqg4ORXzND8fNfaMZ8S6nn3vpP/iql/wCF669IvHibUhx2vpP/AIqtamOpzio66GUMLOLb7n0b4J+HOs6nrEWo63C1raRv5zLOQZZmznBHUDPXPNcPbfEVtN8VXWpQMGxdSShSfvKWPH4g4rx+6+OniDB2+KNUx7X8n/xVcXN492MwEuffNcVXGRjy+y0t/wAA6YYdu/P1P0Eur6x+J/gid9JnSV3XcqsQGjkHOxh2Pb8c14I1teQau1jJYTrfZx9n8tt5+g714f4b+LF/oNwtzp+ozWU2MF4ZCuR1wfUexr0GP9qTxd9nP/E+Gcd7aDP/AKBW7xdKs1OV0+tjJYedK8Vqj6m0F7X4beCRc61MloxzLKpOTvI4QepwAOPevnzxj8Tn8Rapd3TfL5j4jjBztUcKP8968X8W/GLUvEV0Z9T1Oa9kGdvmyZC56hR0UewrlbX4nXmm3yXVjfz2V3HnZPbymN1yCDhgcjgn86zrY5VGktIo0p4XlTb1bPqbx5Z6tp/wp8J301hPHHG1y05aM5iDuChYdsgd68lXx19nvlO/HArg7r9oTxfH08Y62PpqU3/xVeeaz48kmu3uHnaWWQ7mkdiWYnkknuampiE5c0NhxpNK0v66n6R/BH4yWnjm3bRrucDWLWPcu5uZ4x3Hqw7/AIH1r4V+N3iBLrUtXQN0uJR/48a86s/jJqXhfWrTVdKv5LLULVxJDPGRlT9DwRjggjBBINcV4k+IUutSXM082+aZ2d24GWJyTge9b1MT7ZRb3V7/AIGcKPs3Jd7fqcR4umLLLzXlGtNlGFd94h1ATo/Ned6u+Q1Yx3NGc7efdqi3Wr1392qLda9CnscctySOtC0bDVnrVyBgMUplI3rCbaw5rftb8Ko5rkbeXnrV+OfCjmuCa1OqJ29vq23aQ1dDp/iDaq/P+teYw3mMc1p2l/tx8361x1EdMWes23iYqoPmfrWrb+LiuB5n615FHqwUfe/WrUOrDP3/ANa5JXRuj2mDxcGUAyfrVpfFSbf9YPzrxePWl4+arUetj+9XNK5rG1j14+KB/wA9P1pf+EmU/wAf615QutLj71SrrQ/vVk2y7HqLeKNi8SY/GqzeLmGR5zfnXmkmsj+/VWTV/wDax+NOMmJpHpsvinfnMmfxrOufEmP4/wBa87k1jn7/AOtQTaqGH3q21ZB2t54kLMPn/Ws+68Skr96uKuNV/wBr9aoS6gWz81dUVoYNnUahr5b+P9aw5tZbcct+tY1zfZ71nSXWSea64R0MZM2LvVDIrAmuf1CXeDTJLg881Vmm3A12RicrehRuulU261auGyKqt1ruhsc0txUbirMbVQVqsRsaqUSYs0I5OetWkm+WsyOQ1YWQ1yyibxkaKTYxzVuC4xjmsdZDU8cxrCVO5tGRti4HrU0d571iCY1NHMc1zOkbKbN2O8HrViO8Hc1gLMamWY1zyoo1VQ31vR/ep63o9awFmNSLcGsXRRaqM22vB61DJeD1rKNwelRtKaaooHUZpyXY9arvee9Z7zGoWmNbxpIzcy3Jc+9QSXHvVKSU1E0xrpjTMXMsTTdOartNUMkhqJmNdEYGLkOeTNQSPxTGkqJ3rojExchsjVWZuafI1QNJz0rpjExkz//Z"))
                ' Eight layers are added in one call, in this document order. Blur rises through
                ' 10, 20, 30, 40, 70, 80, 100 and 150. The first three layers share ShadowColor
                ' "-1", and the last five share "-26368". Inset is the text "False", not a
                ' Boolean, so a reader must parse it. If a layer is added or removed, keep the
                ' same six attributes so every Shadowitem stays uniform.
                .Add(New XElement(subEleName,
                                  New XAttribute(attInset, "False"),
                                  New XAttribute(attPositionX, "0"),
                                  New XAttribute(attPositionY, "0"),
                                  New XAttribute(attBlur, "10"),
                                  New XAttribute(attSpread, "0"),
                                  New XAttribute(attShadowColor, "-1")
                                 ),
                     New XElement(subEleName,
                                  New XAttribute(attInset, "False"),
                                  New XAttribute(attPositionX, "0"),
                                  New XAttribute(attPositionY, "0"),
                                  New XAttribute(attBlur, "20"),
                                  New XAttribute(attSpread, "0"),
                                  New XAttribute(attShadowColor, "-1")
                                 ),
                     New XElement(subEleName,
                                  New XAttribute(attInset, "False"),
                                  New XAttribute(attPositionX, "0"),
                                  New XAttribute(attPositionY, "0"),
                                  New XAttribute(attBlur, "30"),
                                  New XAttribute(attSpread, "0"),
                                  New XAttribute(attShadowColor, "-1")
                                 ),
                     New XElement(subEleName,
                                  New XAttribute(attInset, "False"),
                                  New XAttribute(attPositionX, "0"),
                                  New XAttribute(attPositionY, "0"),
                                  New XAttribute(attBlur, "40"),
                                  New XAttribute(attSpread, "0"),
                                  New XAttribute(attShadowColor, "-26368")
                                 ),
                     New XElement(subEleName,
                                  New XAttribute(attInset, "False"),
                                  New XAttribute(attPositionX, "0"),
                                  New XAttribute(attPositionY, "0"),
                                  New XAttribute(attBlur, "70"),
                                  New XAttribute(attSpread, "0"),
                                  New XAttribute(attShadowColor, "-26368")
                                 ),
                     New XElement(subEleName,
                                  New XAttribute(attInset, "False"),
                                  New XAttribute(attPositionX, "0"),
                                  New XAttribute(attPositionY, "0"),
                                  New XAttribute(attBlur, "80"),
                                  New XAttribute(attSpread, "0"),
                                  New XAttribute(attShadowColor, "-26368")
                                 ),
                     New XElement(subEleName,
                                  New XAttribute(attInset, "False"),
                                  New XAttribute(attPositionX, "0"),
                                  New XAttribute(attPositionY, "0"),
                                  New XAttribute(attBlur, "100"),
                                  New XAttribute(attSpread, "0"),
                                  New XAttribute(attShadowColor, "-26368")
                                 ),
                     New XElement(subEleName,
                                  New XAttribute(attInset, "False"),
                                  New XAttribute(attPositionX, "0"),
                                  New XAttribute(attPositionY, "0"),
                                  New XAttribute(attBlur, "150"),
                                  New XAttribute(attSpread, "0"),
                                  New XAttribute(attShadowColor, "-26368")
                                 )
                    )
            End With
            ' Adding the finished root makes it the document's single root element. The
            ' declaration set in the constructor stays in place.
            xml.Add(root)

            ' The caller gets the only reference to this new document. Nothing is cached, so
            ' changes the caller makes are never seen by later reads.
            Return xml
        End Get
    End Property


#End Region

End Class
