Partial Public Class TextShadowEffects

    ''' <summary>
    ''' Builds a new document on every read, so each caller gets its own tree and can change it
    ''' without affecting later reads. The preset is a root element whose attributes hold the title,
    ''' colours and preview, followed by eight shadow elements.
    ''' </summary>
    Public ReadOnly Property BlurYellowTo As XDocument
        Get

            ' Assigned only once, just before the return, so it is Nothing for all of the building
            ' work. It exists only to carry the finished tree out of the getter.
            Dim doc As XDocument
            ' Every element is added to this document inside the With block. The getter never
            ' reads it back or changes it afterwards, so the caller receives exactly what the
            ' single Add call produced.
            Dim sidoc As XDocument

            ' The empty namespace leaves every element and attribute name unqualified, so they
            ' serialize as bare names like Shadowitem and Title.
            Dim XX As XNamespace = ""
            ' Despite its variable name, this holds the root element name assigned below. The only
            ' use of it is as the name of the one top-level element.
            Dim xn_Empty As XName
            ' Used for the Title attribute on the root. Its value is the preset's own name, the
            ' same text as this property's name.
            Dim xa_Name As XName
            ' The root's ForeColor value is "#FFFFFF": a leading hash sign, then six hex digits
            ' with two per channel.
            Dim xa_ForeColor As XName
            ' The root's BackColor value is "#000000", which uses the same hash-and-six-digits
            ' layout as ForeColor. A reader can therefore parse both root colours with one
            ' routine.
            Dim xa_BackColor As XName
            ' The Mimetype attribute holds the bare extension text "jpg", not a full media type
            ' string. Whoever loads the Image value must rely on this text to choose a decoder.
            Dim xa_Mimetype As XName
            ' The Image attribute carries the whole preview as one long text value on the root
            ' element. Nothing here checks that value against Mimetype, so the two must be kept in
            ' agreement by hand if either is changed.
            Dim xa_Image As XName
            ' Used for the name of each of the eight child elements. All eight children share this
            ' one XName, so a lookup by this name returns them in the order they were added.
            Dim xe_BoxShadow As XName
            ' All eight Inset values are the text "False", which Boolean.Parse accepts regardless
            ' of case. No shadow in this preset is inset.
            Dim xe_Inset As XName
            ' All eight PositionX values are "0", so no shadow is shifted sideways.
            Dim xe_PositionX As XName
            ' All eight PositionY values are "0". Together with PositionX, this leaves each layer
            ' centred on the text and varying only in blur and colour.
            Dim xe_PositionY As XName
            ' Blur rises across the eight children as 5, 10, 15, 20, 35, 40, 50, 75. Each layer
            ' spreads wider than the one before it, and a reader that keeps document order sees
            ' the narrowest first.
            Dim xe_BlurRadius As XName
            ' All eight Spread values are "0". Only Blur and ShadowColor differ between layers.
            Dim xe_SpreadRadius As XName
            ' Two ShadowColor texts appear: "-1" on the first three children and "-8933" on the
            ' last five. Both fit a signed 32-bit integer, so Integer.Parse reads them without
            ' overflow.
            Dim xe_ShadowColor As XName

            ' Root element name. Title, ForeColor, BackColor, Mimetype and Image are attributes on
            ' this root, not child elements.
            xn_Empty = XX.GetName("Shadowitems")
            ' XName objects are atomized, so this name compares equal to any other XName built
            ' from the plain string "Title" with no namespace. A reader can look up the attribute
            ' by that bare string.
            xa_Name = XX.GetName("Title")
            xa_ForeColor = XX.GetName("ForeColor")
            xa_BackColor = XX.GetName("BackColor")
            xa_Mimetype = XX.GetName("Mimetype")
            xa_Image = XX.GetName("Image")

            ' Each shadow is one Shadowitem element. The names from Inset through ShadowColor are
            ' used as attributes on it, even though their variables carry an xe_ prefix.
            xe_BoxShadow = XX.GetName("Shadowitem")
            ' Each Shadowitem carries six attributes with distinct names. Adding a second
            ' attribute with the same name to one element would throw, so a new shadow property
            ' needs a new name of its own.
            xe_Inset = XX.GetName("Inset")
            ' PositionX and PositionY are separate attributes, one per axis, rather than a single
            ' combined offset value.
            xe_PositionX = XX.GetName("PositionX")
            xe_PositionY = XX.GetName("PositionY")
            ' The XML attribute is named "Blur", shorter than the variable that holds the name. A
            ' reader must ask for "Blur", not "BlurRadius".
            xe_BlurRadius = XX.GetName("Blur")
            ' The XML attribute is named "Spread", shorter than its variable name. A reader must
            ' look it up by "Spread".
            xe_SpreadRadius = XX.GetName("Spread")
            ' ShadowColor is the only colour attribute placed on the child elements; ForeColor and
            ' BackColor sit on the root.
            xe_ShadowColor = XX.GetName("ShadowColor")

            ' The document starts with no root. An XDocument accepts only one root element, so
            ' adding a second element beside the one added below would throw.
            sidoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing), Nothing)

            ' A single Add call builds the whole tree as one nested constructor expression. The
            ' XElement constructor treats XAttribute arguments as attributes and XElement
            ' arguments as children, and children keep their argument order. The first three
            ' children are blur 5, 10 and 15 with colour "-1"; the last five are blur 20, 35, 40,
            ' 50 and 75 with colour "-8933". Adding, removing or reordering a child is done by
            ' editing this argument list.
            With sidoc
                ' Every value is written as a string, so any numeric or Boolean meaning depends on
                ' whoever reads the document. ForeColor and BackColor use "#RRGGBB" hex text,
                ' while ShadowColor holds signed integer text. These are two colour formats in one
                ' document, and a reader must handle both.
                .Add(New XElement(xn_Empty, New XAttribute(xa_Name, "BlurYellowTo"),
                                                       New XAttribute(xa_ForeColor, "#FFFFFF"),
                                                       New XAttribute(xa_BackColor, "#000000"),
                                                       New XAttribute(xa_Mimetype, "jpg"),
                                                       New XAttribute(xa_Image, "/9j/4AAQSkZJRgABAQEAYABgAAD/2wBDAAMCAgMCAgMDAwMEAwMEBQgFBQQEBQoHBwYIDAoMDAsKCwsNDhIQDQ4RDgsLEBYQERMUFRUVDA8XGBYUGBIUFRT/2wBDAQMEBAUEBQkFBQkUDQsNFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBQUFBT/wAARCABuALsDASIAAhEBAxEB/8QAHwAAAQUBAQEBAQEAAAAAAAAAAAECAwQFBgcICQoL/8QAtRAAAgEDAwIEAwUFBAQAAAF9AQIDAAQRBRIhMUEGE1FhByJxFDKBkaEII0KxwRVS0fAkM2JyggkKFhcYGRolJicoKSo0NTY3ODk6Q0RFRkdISUpTVFVWV1hZWmNkZWZnaGlqc3R1dnd4eXqDhIWGh4iJipKTlJWWl5iZmqKjpKWmp6ipqrKztLW2t7i5usLDxMXGx8jJytLT1NXW19jZ2uHi4+Tl5ufo6erx8vP09fb3+Pn6/8QAHwEAAwEBAQEBAQEBAQAAAAAAAAECAwQFBgcICQoL/8QAtREAAgECBAQDBAcFBAQAAQJ3AAECAxEEBSExBhJBUQdhcRMiMoEIFEKRobHBCSMzUvAVYnLRChYkNOEl8RcYGRomJygpKjU2Nzg5OkNERUZHSElKU1RVVldYWVpjZGVmZ2hpanN0dXZ3eHl6goOEhYaHiImKkpOUlZaXmJmaoqOkpaanqKmqsrO0tba3uLm6wsPExcbHyMnK0tPU1dbX2Nna4uPk5ebn6Onq8vP09fb3+Pn6/9oADAMBAAIRAxEAPwD8s9tOValValjhz2rnciyIRn0pwiNXFtz6VItsT2rJzQ7FEQtUi259K0Vsye1WI7E+lZOqkVymT9mPpTltW9K2fsDelSx6a+elZ+2HymILVvSnrZt6VvjTW9KcNNb0rP24+Uwls29KX7E3pXQLpb+lP/sx+OKj267j5Tm2sW9KjNm3pXVf2Wx/hqGTS3H8NCxC7hyHM/ZWprWzDtXR/wBmt6VHJprelae3QuU5s259KYbc+lb7aew/hqFrE+laqshcpim3PpUbRn0raazPpVaS1K9q0jURNjM8v2prR1oGA+lQyQ47VopisUStJtqUpSeXW1ySxCK1LO3EmOKzIe1b2mrkCuKs7I0iTR2I44qzDY/N0rVtbLzFGBWpa6NIxGFP5V5E69t2bqJhw6aWI+WtW10bco+XNbtvochx8h/Kuh0/w3IyD5D+VeZWxiitzaNM45ND/wBmrkOhDH3f0ruIvDMhx8h/KtG28Ky7fuH8q86eOVtzZUzzttD/ANn9KVND/wBn9K9K/wCEQmP8B/75NH/CIzL/AMs2H/Aaw/tCPcr2R54uiD+7Uv8AYIK/d/Su+/4ReVeqH8qsReGZGX7v6Vm8cu4/Znm7aIAcbf0praEGH3a9Ik8Ky7uEP5U3/hFph/yzP5U1jl3D2Z5k2gY/h/SmNoPH3f0r1P8A4ROUr/qz+VQzeFZFT7h/KrWYLuL2R5JcaJ1+Ws2bRevy/pXql14bkVj8h/Ks+bwzIwJ2H8q7qeOXczdM8vk0krn5ao3Gnleq16ReeH3jzlD+VYd7pLDPy/pXo08VzdTFwOCms9ueKz54OvFdfe6aV3cVhXVvtzXrUqvMYONjnJo8ZqGr91HtY1Sr1IyujEntx8wrodMXha5+3+8K6bS04SuOu9C4HW6LEGZRXsHg3waNYVNqFj7DNeUaDGDItfVv7PcMEOsWslxbQ3kSEFrecsEcehKsrfkRXy9Z80+W52x2uU7P4K3DqHWCQj/crds/hRJbR4eJh9VxX6TeBfAHg3XvDdteQ6BHblhteLz5XCt7Et0rmfiR8FrC333OnW4S2Yf6sZOw+mT2q8XlFSNL2kXcKeITdj4EPw4YMMROfoua39K+GLSIP3UgP+7/APWr6t8C+ENIh1qGx1bQ7e/jllVfOaaWORNxA42uFIHXpn3rpde8PaJZ621vp2h2sMFvMyN5k0rGXGRg/PwM88c8DntXgrLW4Ko5rV2trf8AI6fba2sfI8PwndmGIpMf7tW3+ELeXnypM/7n/wBavvPw14F8PX2kwXD6PFFIwwyrLIR+GWqpr2geH9JlKHQkmUY5+1Ov6V6b4fcIKpKas/X/ACMFiruyR+e+o/DJ4Wx5cn121Xh8AFRjy/0r9AG8G+DfEWh6hJBpIhu4oHcK8zkqQpww+bBGa8ch+HoutQ8qOLduIAAGa8fF5TOg4qMlLm2sdMKykrvQ+brX4ZtczACFm57CuiX4JyNb7/sz5xX214R+Dui+G7IXepQLc3IXeUb7ie2O5/Sm3Gv6ZDf+Uuh6X9nzgq0C7/zxj9K9aORqjBPETs30MHieZvkR8FXnwvktZMGBl57iiP4Yfakx5RJ9hX39r3wt0HxZpwurG3S0ncbl2j5CfQjt+FeaWPgWLQ9XH2izS4RW2tDKWUHt1Ug/rXFickqUKiu/dfXoaQxCkj47v/gvNywhkx/uVh3XwpeFWDxEEeor9P8ATfAPhnUNPilGkIquOVMjnB7jO6vL/id8G7W1aSeyhxbScqOu3/Zr0K2R1cPT9opXXkZRxKk7WPzh134ayLnbDIf91a4HXPBMlors0cigf3lxX6Z/DvwL4evNbg0rW/DttfJK5T7ULieOUE5IyFcKR24A/GvA/wBqLQtDhnmi0TQbbR7aF5F3x3E0skwBwC29yB0zgAdeSaIYZ0aSquV79Nelr/mLnUpONj4A17TxEzjFcPqFvtJ9K9V8XWvlTSD2rzfVFGGr0cLNszmjjL9drNWY33jWvqX3mrIb7xr6Wl8JxSJ7b74rqNK/hrl7b74rqNK/hrmxGxcDuPDv+uWvqT4M3AhuFO4cKtfLfh3/AFy19HfDG48uTqB8i18jiG1O53Q2P1E+EPiAWngWwlZvla7aI+/7tTXqpEOpWmDiSGRa+Y/A+sNb/CLTJg2D/a7L/wCQFNesfDnxxHdRpbTyDa3Qk9DX11HFx5lRn1UfxijhlTfxL+tR994T+weI7WVF+UTRkNjqN4rH1Sz/AOJ9ese9xIenua9auLVLkJuHKsGU/jXnOuRiPV7g+srH9a4MwwqpRTjtc2pT5r3O28MLt0aAfWqus6QdTvkXaGTcu7I7cZq54b/5A8P40+71VbO7WNz8jED6Zr3FGMqMFPbT8jl15nY8h1rUpfD+tXi2+xVkeaHy8fLtbIxgenb6V03w302O4uhdOoYxrkfXpXJeNcXGvTbcErO46e5rvfhvm3SSCRTHKFwVYYIIPIIr4/LW547ll8K2O+tpSujf8WzGHR3wcbjj+teJXFyz37Hd3r2nxopbRz/vf0NeISpi9b61pn05qrFIWFS5Xc9m+H9wZtFIJztbI/EVF4w01HdZwoDMOfwpPhzGV0lye5A/Sp/Gt4lvbICQDjNfQStLAxc+yOVfxHYTSdUWw0/Twx+R/MB/Bq37q1h1KzaJ8PFIOD/I15Xr2r/ZfD+jShsbjcfowrofAXjKLUI1tZZBkgbST0PpUYXGQlL6vPsvyQ502lzr+tTNh8KHS/GNnKF4WYHOPbrXyH+0Zp+2S7Jx9+Tt/tGv0CuLVLiSJyPnjbINfDn7T1uLeS6H+0/8zXBmlBUqa5fP8bf5GlGV5O/l+p+evxAhEdxJj0rybVPutXrnxEk/0qX6V5Hqn3WrzMEdFQ47U/vNWQ33jWvqf3mrIb7xr6yj8J58tye2++K6fS2HyVy9v94V0GnybVWsa6uionfaCwEg+lfQPwzuN0wUFRlQOa+bdEusMvNe1/DfxlceGdQtr+1uprS6hYPFPbyGORGHQhgQQfpXzNWmuf3tjsi9ND9LNJ8M6pY/AXTbhraRVGpNdn92crEYgocjHAyOvuK47w346Om3Q/ejj0PvXhFh+1l4q8gI3ibXXbGNzalKf/Z6zJPibNql3LezXMs9xKxeSWZy7uxOSSSckmuTMsRHmjOl0svuSX6GtGOlpH6S/DD4j2vii2SykmX7Wq5TJ++PT6isHxVrMa61cIGGVmZT+Zr4d8M/Ge70G8imt7popUIZGU4Kkc5r0nTPjlc319/aEl46XrO0pmibY245yRjGOvaipnKr0IU6nxLd+X+Yo4flk2j7f8Isz6DbMwI3ZIyMcetY3jS1vpZGNtBNJkAgxxlv5V822P7Rl9GoDajdyHH8c5P9avSftBXcsZb+0Lpf924Yf1r1ZZzhalFUrtWMFh5xlc9r8M+BL251JL7VVKRq/mbZPvu2c8/j1zWNH40j0vxBJMrghpmfGeoJPFeI6l+0XqMaskep3oz3+0t/jXFT/E9rmTzPN5+teLWzShRUFhrpp316vQ6Y0ZSvzn3c1zbeKtDdrOVZA68c8q3ofSvJbzQbpdXMHkN5pP8Aq9p3flXhfhn46XeiXKmG6eP12PjP1r0IftOXgt9x1HDY/wCeMf8A8TXo1MyweYRjKreLXb/hzJUalK6jqj6I0mOHwr4fQ3siw7RufJ7+g9TXknjbx4uqXjrG4ALABc9u1eI+LP2grrWJG8y7kl9N7dPoO34Vx8XxZudNuxe295NbXC5KywSFHGeDgg56VzY3OYVUqNPSKKp4dx957n0/440++tfh/ot08LokXntISp+TewK59MivJ9F+IB0u65lHGOhrznUP2nNfWMomvasrf3lvpB/7NXmWpfEZri4muDMzySEszO2WJJ5JPc15+JxUJVY1KF1t+CSNoQajyyP0q+GvxGtPGNn5BmX7dEuSpPLr6/X1r47/AGptdimuLtFcH53H6mvG9G/aC1LwffR3dhevb3MLB45FOcEex4I9jwa4b4g/F6TxUJZZ5t8zEsx6ZJ5Ne1Wx7xdCMWtVv+BzRpezk2eN+PJvMupOe1eXao3ytXceJ78XErnNcFqj9aeDi0FRnKan95qyG+8a1dSPzN9aym+8a+qpfCcMtx8LYIrWs5tuOaxEOGq/azYxTqRuCOq0+88tgc11On68y4Gf1rz6G42gVoW9305ryKtHmN4ysel2viJgw5/Wup0zxWyxgbv1rxu31AqRzW1Z6vtUfNXj18JzI6I1D16HxY6sDu/Wt/T/AB1JGgw+PxrxOPWuPvfrV+31rA+9Xk1MvTRuqp7pb/ECTcMsPzq//wALDcpgMo/GvBk1zB+9VuLXuxauGWXvoaKqexT+OHkb7w/OpIfGjhfvj868g/tjP8VSDWto+9WTwBXtD1iTxyyNnf8ArUE3xEmxjzG/76ryabWsn7361Ul1r/a/WtoYGxLqnrR8du3Jcn8aiuPGjtHy/wCteQtrWP4jQ2uHZ96tv7P1J9qd3e+LGZiQf1rPm8XMFI3frXA3GsdfmrMn1jr81ehTwKMnUOy1HxM7knd+tYF94gfn5/1rnJtULZwazrm+Jzk16lHCKJjKobN1q3nZy2TWLe3G8HmqLXvXmq8t5lSK9OFHl2MXK5Qvmyx+tZ561buJNzGqZNetTVkYMZuHrUsU22qm6nI1buJJqrc8Cpo7wqRzWUJDTxNWLpoq5uR6gfWrkWpEDrXNrMamWc1zyoplKR0y6sR/FViLXGX+KuU+0GnrdGsXh0VzM7Ea4f7wqSPX2B+8K5Bbw46U4XR9KxeGj2K5ztk8QnH3qcfEJOPnrilvGp/2xqy+qRH7RnXtrxP8X61Xk10/3hXMm8PpUT3Z9KqOFj2DnZ0ra4T/ABCmSa42PvCuYN2aY10TWqw0exPOzfk1Ytn5qqSalnvWMbg1GZzzW8cOkTzGs2oH1qpNfFu9UWmNQtKTW0aSRPMXGuc1DJPVbcaYzVuoE3JWmNR7h61EWNJurVRsI//Z"),
                                                       New XElement(xe_BoxShadow, New XAttribute(xe_Inset, "False"),
                                                              New XAttribute(xe_PositionX, "0"),
                                                              New XAttribute(xe_PositionY, "0"),
                                                              New XAttribute(xe_BlurRadius, "5"),
                                                              New XAttribute(xe_SpreadRadius, "0"),
                                                              New XAttribute(xe_ShadowColor, "-1")),
                                                       New XElement(xe_BoxShadow, New XAttribute(xe_Inset, "False"),
                                                              New XAttribute(xe_PositionX, "0"),
                                                              New XAttribute(xe_PositionY, "0"),
                                                              New XAttribute(xe_BlurRadius, "10"),
                                                              New XAttribute(xe_SpreadRadius, "0"),
                                                              New XAttribute(xe_ShadowColor, "-1")),
                                                       New XElement(xe_BoxShadow, New XAttribute(xe_Inset, "False"),
                                                              New XAttribute(xe_PositionX, "0"),
                                                              New XAttribute(xe_PositionY, "0"),
                                                              New XAttribute(xe_BlurRadius, "15"),
                                                              New XAttribute(xe_SpreadRadius, "0"),
                                                              New XAttribute(xe_ShadowColor, "-1")),
                                                       New XElement(xe_BoxShadow, New XAttribute(xe_Inset, "False"),
                                                              New XAttribute(xe_PositionX, "0"),
                                                              New XAttribute(xe_PositionY, "0"),
                                                              New XAttribute(xe_BlurRadius, "20"),
                                                              New XAttribute(xe_SpreadRadius, "0"),
                                                              New XAttribute(xe_ShadowColor, "-8933")),
                                                       New XElement(xe_BoxShadow, New XAttribute(xe_Inset, "False"),
                                                              New XAttribute(xe_PositionX, "0"),
                                                              New XAttribute(xe_PositionY, "0"),
                                                              New XAttribute(xe_BlurRadius, "35"),
                                                              New XAttribute(xe_SpreadRadius, "0"),
                                                              New XAttribute(xe_ShadowColor, "-8933")),
                                                       New XElement(xe_BoxShadow, New XAttribute(xe_Inset, "False"),
                                                              New XAttribute(xe_PositionX, "0"),
                                                              New XAttribute(xe_PositionY, "0"),
                                                              New XAttribute(xe_BlurRadius, "40"),
                                                              New XAttribute(xe_SpreadRadius, "0"),
                                                              New XAttribute(xe_ShadowColor, "-8933")),
                                                       New XElement(xe_BoxShadow, New XAttribute(xe_Inset, "False"),
                                                              New XAttribute(xe_PositionX, "0"),
                                                              New XAttribute(xe_PositionY, "0"),
                                                              New XAttribute(xe_BlurRadius, "50"),
                                                              New XAttribute(xe_SpreadRadius, "0"),
                                                              New XAttribute(xe_ShadowColor, "-8933")),
                                                       New XElement(xe_BoxShadow, New XAttribute(xe_Inset, "False"),
                                                              New XAttribute(xe_PositionX, "0"),
                                                              New XAttribute(xe_PositionY, "0"),
                                                              New XAttribute(xe_BlurRadius, "75"),
                                                              New XAttribute(xe_SpreadRadius, "0"),
                                                              New XAttribute(xe_ShadowColor, "-8933"))
                                                       ))
            End With

            ' XDocument is a reference type, so this copies the reference, not the tree. doc and
            ' sidoc are the same document.
            doc = sidoc


            ' The returned document includes the XML declaration built earlier. XDocument.ToString
            ' omits that declaration, while saving through XDocument.Save writes it, so serialized
            ' output differs by method.
            Return doc

        End Get
    End Property


End Class
