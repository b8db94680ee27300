' A user control that edits a list of CSS box-shadow layers, previews them in an embedded web
' browser, and moves them to and from text, XML files and the clipboard. Shadowitem entries live
' in a BindingList bound to ListBox1, and the slider, color and inset handlers write into the
' selected entry. Build turns the list into one box-shadow value, stores it in CurrentShadow,
' renders a small HTML page into Wb and raises Cssbuildt. Parse, the Open overloads and the
' CurrentShadow setter fill the list in bulk under the loading flag, so Build runs once at the
' end. With CaptureImage on, each finished page load is drawn to a bitmap and raised through
' ImageCaptured.
Imports System.IO
Imports System.ComponentModel

Public Class BoxShadow

    ''' <summary>
    ''' Set while a bulk load adds items one by one, so the ListChanged-driven Build returns early
    ''' instead of rendering after each Add. Each path that sets it resets it to False and then
    ''' calls Build once.
    ''' </summary>
    Private loading As Boolean = False
    ''' <summary>
    ''' Backing field for CaptureImage. When it is False, Wb_DocumentCompleted returns before
    ''' drawing anything.
    ''' </summary>
    Private _capureimage As Boolean = False
    ''' <summary>
    ''' Raised from Wb_DocumentCompleted with a new bitmap of the rendered page. This control keeps
    ''' no reference and never disposes it, so the handler owns the bitmap.
    ''' </summary>
    Public Event ImageCaptured(ByVal img As Bitmap)
    ''' <summary>
    ''' Raised at the end of each Build that completes, carrying the same text stored in
    ''' CurrentShadow, for example " box-shadow: 2px 3px 5px 0px rgba(255,0,0,0.5);".
    ''' </summary>
    Public Event Cssbuildt(ByVal css As String)

    Public Property CaptureImage() As Boolean
        Get
            Return _capureimage
        End Get
        Set(ByVal value As Boolean)
            _capureimage = value
        End Set
    End Property
    ''' <summary>
    ''' Holds the last text produced by Build, with the " box-shadow: " prefix and the trailing
    ''' semicolon. The setter below parses its value instead of storing it here directly.
    ''' </summary>
    Private _currentShadow As String
    Public Property CurrentShadow() As String
        Get
            Return _currentShadow
        End Get
        Set(ByVal value As String)
            ' Setting replaces the whole list with the shadows parsed from value. An empty string
            ' leaves the list, the preview and the stored text untouched.
            Try
                If value = "" Then Exit Try
                If ShadowList Is Nothing Then
                    ShadowList = New BindingList(Of Shadowitem)
                    ListBox1.DataSource = ShadowList
                    ListBox1.DisplayMember = "ShadowColor"
                Else
                    ' Clearing raises a reset ListChanged while loading is still False, so Build
                    ' runs once here on an empty list before the parse starts.
                    If ShadowList.Count > 0 Then
                        ShadowList.Clear()
                    End If
                End If

                loading = True
                ' Parse assigns a fresh BindingList to ShadowList, so the list created or cleared
                ' above is replaced by a new one rather than filled.
                Parse(value)
                If ShadowList.Count > 0 Then
                    ' Selects the last parsed shadow, so the editing controls act on it.
                    ListBox1.SelectedIndex = ShadowList.Count - 1
                End If
                loading = False
                ' The single rebuild for the whole parse, after loading has been cleared.
                Build()
            Catch ex As Exception
            End Try
            ' Resets the flag even when Parse or the selection threw, because the empty Catch
            ' would otherwise leave every later Build blocked.
            loading = False
        End Set
    End Property
    ''' <summary>
    ''' WithEvents on the field makes _shadowlist_ListChanged follow whichever list is assigned.
    ''' Reassigning the field detaches the old list's handler and attaches the new one.
    ''' </summary>
    Private WithEvents _shadowlist As BindingList(Of Shadowitem)
    Public Property ShadowList() As BindingList(Of Shadowitem)
        Get
            Return _shadowlist
        End Get
        Set(ByVal value As BindingList(Of Shadowitem))
            Try
                ' A Nothing value is ignored, so once a list is set it cannot be cleared back to
                ' Nothing through this property.
                If value Is Nothing Then Exit Property
                _shadowlist = value
                ' Rebinding here keeps ListBox1 indexes equal to ShadowList indexes. Every handler
                ' relies on this when it uses ListBox1.SelectedIndex to pick an item.
                ListBox1.DataSource = _shadowlist
                ListBox1.DisplayMember = "ShadowColor"
            Catch ex As Exception
            End Try

        End Set
    End Property
    ''' <summary>
    ''' The element color is the text of ComboColor1. getHtml uses it as the preview box background,
    ''' and the save methods write it as ForeColor.
    ''' </summary>
    Public Property Elementcolor() As String
        Get
            Return ComboColor1.Text
        End Get
        Set(ByVal value As String)
            Try
                ComboColor1.Text = value
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' The text of ComboColor2. getHtml uses it as the page background, and the save methods write
    ''' it as BackColor.
    ''' </summary>
    Public Property Bodycolor() As String
        Get
            Return ComboColor2.Text
        End Get
        Set(ByVal value As String)
            Try
                ComboColor2.Text = value
            Catch ex As Exception

            End Try

        End Set
    End Property

    ''' <summary>
    ''' Wraps a box-shadow value in a small HTML page: a full-window body in the body color and a
    ''' 140 by 60 box in the element color carrying the given shadow. The markup skeleton comes from
    ''' an XML literal with placeholder elements, which are swapped for text after serializing.
    ''' </summary>
    Private Function getHtml(ByVal value As String) As String
        Dim metatag As String
        Dim Output As String
        Dim CSSCODE As String = "html,body  { width: 100%; height: 100%; background-color:" & ComboColor2.Text & ";" & vbNewLine & _
        " margin: 0;overflow: hidden;}" & vbNewLine & _
        "#neon {position: absolute; top:20px; left:23px;width: 140px; height: 60px; background:" & ComboColor1.Text & "; " & _
        "box-shadow: <shadow>;}"

        ' Example: value "2px 3px 5px 0px rgba(255,0,0,0.5)" ends the #neon rule with "box-shadow:
        ' 2px 3px 5px 0px rgba(255,0,0,0.5);}". The replacement ignores case.
        CSSCODE = Replace(CSSCODE, "<shadow>", value, , , CompareMethod.Text)

        Dim Xdoc1 As XElement = <html><head><met></met><style><css></css></style></head><body><div id="neon"></div></body></html>
        ' The meta tag is not self-closed, so it is not well-formed XML and could not live in the
        ' XML literal. It is spliced in as plain text after serializing instead.
        metatag = "<meta http-equiv=""x-ua-compatible"" content=""IE=10; IE=9;"">"
        Output = Xdoc1.ToString
        ' The serialized skeleton is lowercased before the substitutions, so the inserted meta tag
        ' and CSS keep their own case, including any color text typed in the combos.
        Output = Replace(Output.ToLower, "<met></met>", metatag, , , CompareMethod.Text)
        ' Because the CSS goes in after serialization, its quotes, braces and line breaks appear
        ' in the page exactly as written rather than as XML-escaped text.
        Output = Replace(Output, "<css></css>", CSSCODE, , , CompareMethod.Text)
        Return Output

    End Function
    ''' <summary>
    ''' Sets the starting state: an opaque white color in the picker, a white element and a black
    ''' page. No shadow list exists until one is created by a load, insert or new set.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        FlyoutColorAplha1.CurrentColor = Color.FromArgb(255, 255, 255, 255)
        ComboColor1.Text = "#FFFFFF"
        ComboColor2.Text = "#000000"
        ' Add any initialization after the InitializeComponent() call.
        If Not DesignMode Then
            ' Fixing the thread culture to en-US makes number formatting and Double.Parse use a
            ' period as the decimal separator, which Build's alpha text and Parse's alpha reading
            ' depend on. This affects the whole calling thread, not only this control.
            Threading.Thread.CurrentThread.CurrentCulture = Globalization.CultureInfo.GetCultureInfo("en-US")
        End If
    End Sub
    ''' <summary>
    ''' Starts an empty shadow set. An empty list raises no ListChanged, so Build is called here to
    ''' clear the preview and CurrentShadow.
    ''' </summary>
    Public Sub NewShadows()
        Try
            ShadowList = New BindingList(Of Shadowitem)
            ListBox1.DataSource = ShadowList
            ListBox1.DisplayMember = "ShadowColor"
            ' With no items, Build stores " box-shadow: ;" in CurrentShadow and renders a page
            ' whose box has an empty box-shadow declaration.
            Build()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub CmdNew_Click(sender As Object, e As EventArgs) Handles CmdNew.Click
        NewShadows()

    End Sub

    ''' <summary>
    ''' Appends one Shadowitem with that class's default values. The Add raises ListChanged, which
    ''' rebuilds the preview. A missing list is created and bound first, so the button also works
    ''' before any load.
    ''' </summary>
    Private Sub CmdInsert_Click(sender As Object, e As EventArgs) Handles CmdInsert.Click
        Try

            If ShadowList Is Nothing Then
                ShadowList = New BindingList(Of Shadowitem)
                ListBox1.DataSource = ShadowList
                ListBox1.DisplayMember = "ShadowColor"

            End If
            ShadowList.Add(New Shadowitem)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FlyoutColorAplha1_ColorChanged(ByVal R1 As Integer, ByVal G1 As Integer, ByVal B1 As Integer, ByVal A1 As Integer) Handles FlyoutColorAplha1.ColorChanged
        Try
            ' The guard requires a non-empty list. If nothing is selected, SelectedItem.GetType
            ' throws and the empty Catch drops the change. The color is read from CurrentColor
            ' rather than from the four channel arguments.
            If ListBox1.Items.Count > 0 AndAlso ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList(ListBox1.SelectedIndex)
                    .ShadowColor = FlyoutColorAplha1.CurrentColor
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Slider 1 sets the horizontal offset of the selected layer, using the same guard as the color
    ''' handler.
    ''' </summary>
    Private Sub GSizer1_ValueChanged(sender As Object, Value As Integer, ValueAdj As Single) Handles GSizer1.ValueChanged
        Try
            If ListBox1.Items.Count > 0 AndAlso ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                ' The index comes from ListBox1 but is applied to ShadowList. This holds only
                ' while ListBox1 is bound to this same list, which the ShadowList setter ensures.
                With ShadowList(ListBox1.SelectedIndex)
                    .PositionX = Value
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Slider 2 sets the vertical offset of the selected layer. A negative value moves the shadow
    ''' up once Build writes it as a negative px length.
    ''' </summary>
    Private Sub GSizer2_ValueChanged(sender As Object, Value As Integer, ValueAdj As Single) Handles GSizer2.ValueChanged
        Try
            If ListBox1.Items.Count > 0 AndAlso ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList(ListBox1.SelectedIndex)
                    .PositionY = Value
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Slider 3 sets the blur radius of the selected layer. In the text parser, blur defaults to 0
    ''' when only offsets and a color are given.
    ''' </summary>
    Private Sub GSizer3_ValueChanged(sender As Object, Value As Integer, ValueAdj As Single) Handles GSizer3.ValueChanged
        Try
            If ListBox1.Items.Count > 0 AndAlso ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList(ListBox1.SelectedIndex)
                    .Blur = Value
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Slider 4 sets the spread of the selected layer. In the text parser, spread defaults to 0 for
    ''' three- and four-word shadows.
    ''' </summary>
    Private Sub GSizer4_ValueChanged(sender As Object, Value As Integer, ValueAdj As Single) Handles GSizer4.ValueChanged
        Try
            If ListBox1.Items.Count > 0 AndAlso ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList(ListBox1.SelectedIndex)
                    .Spread = Value
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the clicked layer's values into the sliders, the inset box and the color picker, so
    ''' they show the item being edited. Their change handlers write to
    ''' ShadowList(ListBox1.SelectedIndex), which is this same item, so any change event raised here
    ''' only stores back the value just read.
    ''' </summary>
    Private Sub ListBox1_Click(sender As Object, e As EventArgs) Handles ListBox1.Click
        Try
            If ListBox1.Items.Count > 0 Then
                If ListBox1.SelectedItem Is Nothing Then Exit Sub
                If ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                    With ShadowList(ListBox1.SelectedIndex)
                        GSizer4.Value = .Spread
                        GSizer3.Value = .Blur
                        GSizer2.Value = .PositionY
                        GSizer1.Value = .PositionX
                        Inset1.Checked = .Inset
                        FlyoutColorAplha1.CurrentColor = .ShadowColor
                    End With
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Turns ShadowList into one CSS box-shadow value, stores it in CurrentShadow, shows it in Wb
    ''' and raises Cssbuildt. It returns early when there is no list or while loading is set, and
    ''' any error leaves the previous preview and text in place.
    ''' </summary>
    Private Sub Build()
        Try

            If _shadowlist Is Nothing Then Exit Sub
            If loading Then Exit Sub
            Dim shadowString As String = String.Empty
            For index As Integer = 0 To _shadowlist.Count - 1
                With _shadowlist(index)

                    ' Each layer becomes [inset ]X Y Blur Spread rgba(R,G,B,alpha) with px units
                    ' and alpha = A/255 rounded to two places, and layers are joined by commas.
                    ' For Inset False, X 2, Y 3, Blur 5, Spread 0 and color A128 R255 G0 B0,
                    ' 128/255 = 0.502 rounds to 0.5, giving "2px 3px 5px 0px rgba(255,0,0,0.5)".
                    ' The comma-to-period swap keeps alpha valid CSS under a decimal-comma
                    ' culture.
                    shadowString = shadowString & IIf(.Inset, " inset ", "") & "" & ((.PositionX).ToString & "px ") & ((.PositionY).ToString & "px ") & ((.Blur).ToString & "px ") & ((.Spread).ToString & "px rgba(") & ((.ShadowColor.R).ToString & ",") & ((.ShadowColor.G).ToString & ",") & ((.ShadowColor.B).ToString & ",") & (Math.Round(.ShadowColor.A / 255, 2)).ToString.Replace(",", ".") & ")" & IIf(index = _shadowlist.Count - 1, "", ",")
                End With
            Next
            ' The prefix and semicolon go only into CurrentShadow. getHtml receives the bare list
            ' because its template already supplies "box-shadow:" and the closing semicolon.
            _currentShadow = " box-shadow: " & shadowString & ";"
            shadowString = getHtml(shadowString)

            ' Assigning DocumentText loads the page asynchronously. Wb_DocumentCompleted fires
            ' afterwards and captures the page when CaptureImage is on.
            Wb.DocumentText = shadowString
            ' The event carries the prefixed text, which Parse accepts back unchanged because it
            ' strips the property name, colon and semicolon.
            RaiseEvent Cssbuildt(_currentShadow)
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Every add, remove, clear or reset on the current list rebuilds the preview unless loading is
    ''' set. Edits to an item's properties reach here only if Shadowitem raises change
    ''' notifications, which depends on that class.
    ''' </summary>
    Private Sub _shadowlist_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles _shadowlist.ListChanged
        Try
            Build()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Writes the list as XML: a Shadowitems root with one Shadowitem child per layer holding
    ''' Inset, PositionX, PositionY, Blur, Spread and the color as a signed ARGB integer, plus root
    ''' attributes Title, ForeColor and BackColor. Errors are rethrown to the caller. This is the
    ''' layout the Open overloads read back.
    ''' </summary>
    Public Sub Save(ByVal Filename As String)
        Try

            Dim xdoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim parent As New XElement("Shadowitems")

            ' ShadowList must already exist. A Nothing list throws here, and the exception goes to
            ' the caller.
            For Each item As Shadowitem In ShadowList
                Dim child As New XElement("Shadowitem")
                child.Add(New XAttribute("Inset", item.Inset.ToString))
                child.Add(New XAttribute("PositionX", item.PositionX.ToString))
                child.Add(New XAttribute("PositionY", item.PositionY.ToString))
                child.Add(New XAttribute("Blur", item.Blur.ToString))
                child.Add(New XAttribute("Spread", item.Spread.ToString))
                ' ToArgb packs A, R, G and B into one signed Int32. Opaque white is -1, and A128
                ' R255 G0 B0 (hex 80FF0000) is -2130771968. Open turns the number back into a
                ' color with Color.FromArgb.
                child.Add(New XAttribute("ShadowColor", (item.ShadowColor.ToArgb).ToString))
                parent.Add(child)
            Next
            ' Title is the file name with the extension text removed, matched case-insensitively:
            ' "C:\fx\Glow.xml" gives "Glow". Every occurrence of that text is removed, so
            ' "a.xml.xml" also gives "a".
            Dim filetitle As String = Replace(Path.GetFileName(Filename), Path.GetExtension(Filename), "", , , CompareMethod.Text)
            parent.Add(New XAttribute("Title", filetitle), New XAttribute("ForeColor", ComboColor1.Text), New XAttribute("BackColor", ComboColor2.Text))
            xdoc.Add(parent)
            ' XDocument.Save overwrites an existing file at that path.
            xdoc.Save(Filename)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Writes the same XML as Save, plus a rendering of the current preview stored inline as base64
    ''' text with Mimetype "jpg". An empty file name shows a message box and writes nothing; other
    ''' errors are rethrown.
    ''' </summary>
    Public Sub SaveWithImage(ByVal Filename As String)
        Try
            If Filename = "" Then MsgBox("You have not Set Filename") : Exit Sub
            Dim images As String = String.Empty
            ' CreateImage renders the page currently in Wb, so the image matches the last
            ' completed Build. The bitmap is disposed as soon as it has been encoded.
            Using img As Bitmap = CreateImage()
                ' SetImageToBase64 returns an empty string when encoding fails, and the Image
                ' attribute is then written empty.
                images = SetImageToBase64(img)
            End Using
            Dim xdoc As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim parent As New XElement("Shadowitems")

            For Each item As Shadowitem In ShadowList
                Dim child As New XElement("Shadowitem")
                child.Add(New XAttribute("Inset", item.Inset.ToString))
                child.Add(New XAttribute("PositionX", item.PositionX.ToString))
                child.Add(New XAttribute("PositionY", item.PositionY.ToString))
                child.Add(New XAttribute("Blur", item.Blur.ToString))
                child.Add(New XAttribute("Spread", item.Spread.ToString))
                child.Add(New XAttribute("ShadowColor", (item.ShadowColor.ToArgb).ToString))
                parent.Add(child)
            Next
            Dim filetitle As String = Replace(Path.GetFileName(Filename), Path.GetExtension(Filename), "", , , CompareMethod.Text)
            parent.Add(New XAttribute("Title", filetitle), New XAttribute("ForeColor", ComboColor1.Text), New XAttribute("BackColor", ComboColor2.Text), New XAttribute("Mimetype", "jpg"), New XAttribute("Image", images))
            xdoc.Add(parent)
            xdoc.Save(Filename)
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Replaces the list with the layers from an XML file in the Save layout and restores the
    ''' element and page colors. Errors are shown in a message box rather than thrown. Items added
    ''' before an error stay in the list, and Build still runs once at the end.
    ''' </summary>
    Public Sub Open(ByVal Filename As String)
        Dim subitem As XElement
        Dim [Shadows] As IEnumerable(Of Shadowitem)
        Dim ns As XNamespace = ""
        Dim itemname As XName = ns.GetName("Shadowitem")
        Try
            If ShadowList Is Nothing Then
                ShadowList = New BindingList(Of Shadowitem)
                ListBox1.DataSource = ShadowList
                ListBox1.DisplayMember = "ShadowColor"
            Else
                If ShadowList.Count > 0 Then
                    ShadowList.Clear()
                End If
            End If
            loading = True
            ' With DTD processing prohibited, a file containing a DOCTYPE fails to load. With no
            ' resolver, no external resource is fetched while reading.
            Dim settings As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing}
            Dim xdoc As XDocument
            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(Filename, settings)
                xdoc = XDocument.Load(reader)
            End Using
            ' Reads the Shadowitem children of the root, matched with no namespace. Inset is true
            ' for "true" in any case or any nonzero number, so both Save's "True" and "1" work.
            ' Numeric attributes and the ARGB integer convert implicitly from text. A missing
            ' attribute makes Attribute return Nothing and the read throw.
            [Shadows] = From item As XElement In xdoc.Elements.Elements(itemname)
                      Select New Shadowitem With {.Inset = (String.Equals(item.Attribute("Inset").Value.Trim, "true", StringComparison.OrdinalIgnoreCase) OrElse Val(item.Attribute("Inset").Value) <> 0),
                                                  .PositionX = item.Attribute("PositionX").Value.ToString,
                                                   .PositionY = item.Attribute("PositionY").Value.ToString,
                                                   .Blur = item.Attribute("Blur").Value.ToString,
                                                   .Spread = item.Attribute("Spread").Value.ToString,
                                                   .ShadowColor = Color.FromArgb(item.Attribute("ShadowColor").Value.ToString)
                                                  }

            If Not [Shadows] Is Nothing Then
                ' The query is deferred. Count enumerates it once, and each indexed access
                ' enumerates it again from the start, building a new Shadowitem each time. Each
                ' Add raises ListChanged, but Build returns early because loading is set.
                For index As Integer = 0 To [Shadows].Count - 1
                    ShadowList.Add([Shadows](index))
                Next
            End If
            If ShadowList.Count > 0 Then
                ' The last loaded layer is selected, matching the CurrentShadow setter.
                ListBox1.SelectedIndex = ShadowList.Count - 1
            End If
            ' First is the root element. If it has any attributes, both ForeColor and BackColor
            ' must be present, because a missing one throws and ends the load with a message.
            ' Empty values leave the combos as they are.
            subitem = xdoc.Elements.First
            If subitem.HasAttributes Then
                Dim getatribut As String = String.Empty
                getatribut = subitem.Attribute("ForeColor").Value
                If getatribut <> "" Then ComboColor1.Text = getatribut
                getatribut = subitem.Attribute("BackColor").Value
                If getatribut <> "" Then ComboColor2.Text = getatribut
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Runs after the Try whether or not it failed, so the flag never stays set and the preview
        ' reflects whatever was loaded.
        loading = False
        Build()


    End Sub
    ''' <summary>
    ''' Performs the same load as the file overload on an already parsed document. No reader
    ''' settings apply here, because the caller decided how the document was read.
    ''' </summary>
    Public Sub Open(ByVal xdoc As XDocument)
        Dim subitem As XElement
        Dim [Shadows] As IEnumerable(Of Shadowitem)
        Dim ns As XNamespace = ""
        Dim itemname As XName = ns.GetName("Shadowitem")
        Try
            If ShadowList Is Nothing Then
                ShadowList = New BindingList(Of Shadowitem)
                ListBox1.DataSource = ShadowList
                ListBox1.DisplayMember = "ShadowColor"
            Else
                If ShadowList.Count > 0 Then
                    ShadowList.Clear()
                End If
            End If
            loading = True
            [Shadows] = From item As XElement In xdoc.Elements.Elements(itemname)
                      Select New Shadowitem With {.Inset = (String.Equals(item.Attribute("Inset").Value.Trim, "true", StringComparison.OrdinalIgnoreCase) OrElse Val(item.Attribute("Inset").Value) <> 0),
                                                  .PositionX = item.Attribute("PositionX").Value.ToString,
                                                   .PositionY = item.Attribute("PositionY").Value.ToString,
                                                   .Blur = item.Attribute("Blur").Value.ToString,
                                                   .Spread = item.Attribute("Spread").Value.ToString,
                                                   .ShadowColor = Color.FromArgb(item.Attribute("ShadowColor").Value.ToString)
                                                  }

            If Not [Shadows] Is Nothing Then
                For index As Integer = 0 To [Shadows].Count - 1
                    ShadowList.Add([Shadows](index))
                Next
            End If
            ' As in the file overload, the last layer becomes the selection.
            If ShadowList.Count > 0 Then
                ListBox1.SelectedIndex = ShadowList.Count - 1

            End If
            subitem = xdoc.Elements.First
            If subitem.HasAttributes Then
                Dim getatribut As String = String.Empty
                getatribut = subitem.Attribute("ForeColor").Value
                If getatribut <> "" Then ComboColor1.Text = getatribut
                getatribut = subitem.Attribute("BackColor").Value
                If getatribut <> "" Then ComboColor2.Text = getatribut
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        loading = False
        Build()

    End Sub
    ''' <summary>
    ''' Loads the layers and colors from a file, with the same reader settings, attribute rules and
    ''' error handling as Open(Filename).
    ''' </summary>
    Public Sub OpenWithImage(ByVal Filename As String)
        Dim subitem As XElement
        Dim [Shadows] As IEnumerable(Of Shadowitem)
        Dim ns As XNamespace = ""
        Dim itemname As XName = ns.GetName("Shadowitem")
        Try
            If ShadowList Is Nothing Then
                ShadowList = New BindingList(Of Shadowitem)
                ListBox1.DataSource = ShadowList
                ListBox1.DisplayMember = "ShadowColor"
            Else
                If ShadowList.Count > 0 Then
                    ShadowList.Clear()
                End If
            End If
            loading = True
            Dim settings As New System.Xml.XmlReaderSettings With {.DtdProcessing = System.Xml.DtdProcessing.Prohibit, .XmlResolver = Nothing}
            Dim xdoc As XDocument
            ' The reader is closed as soon as the document is in memory, before any item is built.
            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(Filename, settings)
                xdoc = XDocument.Load(reader)
            End Using
            [Shadows] = From item As XElement In xdoc.Elements.Elements(itemname)
                      Select New Shadowitem With {.Inset = (String.Equals(item.Attribute("Inset").Value.Trim, "true", StringComparison.OrdinalIgnoreCase) OrElse Val(item.Attribute("Inset").Value) <> 0),
                                                  .PositionX = item.Attribute("PositionX").Value.ToString,
                                                   .PositionY = item.Attribute("PositionY").Value.ToString,
                                                   .Blur = item.Attribute("Blur").Value.ToString,
                                                   .Spread = item.Attribute("Spread").Value.ToString,
                                                   .ShadowColor = Color.FromArgb(item.Attribute("ShadowColor").Value.ToString)
                                                  }

            If Not [Shadows] Is Nothing Then
                For index As Integer = 0 To [Shadows].Count - 1
                    ShadowList.Add([Shadows](index))
                Next
            End If
            If ShadowList.Count > 0 Then
                ' Selects index 0, where the other loaders select the last layer.
                ListBox1.SelectedIndex = 0
            End If
            subitem = xdoc.Elements.First
            If subitem.HasAttributes Then
                Dim getatribut As String = String.Empty
                getatribut = subitem.Attribute("ForeColor").Value
                If getatribut <> "" Then ComboColor1.Text = getatribut
                getatribut = subitem.Attribute("BackColor").Value
                If getatribut <> "" Then ComboColor2.Text = getatribut
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        loading = False
        Build()

    End Sub

    ''' <summary>
    ''' Changing the element color rebuilds the page, so the preview box shows the new background at
    ''' once.
    ''' </summary>
    Private Sub ComboColor1_ColorChanged(ByVal htmlcolor As String) Handles ComboColor1.ColorChanged
        Try
            Build()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Changing the page color rebuilds the page, so the preview shows the new body background.
    ''' </summary>
    Private Sub ComboColor2_ColorChanged(ByVal htmlcolor As String) Handles ComboColor2.ColorChanged
        Try
            Build()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Parses clipboard text as a shadow value, such as the text copied by CmdCopy. Parse replaces
    ''' the list, so pasting discards the current layers. Text with no recognized layer leaves an
    ''' empty list and an empty preview.
    ''' </summary>
    Private Sub CmdPaste_Click(sender As Object, e As EventArgs) Handles CmdPaste.Click
        Try
            Dim apText As String = My.Computer.Clipboard.GetText
            If apText <> "" Then
                loading = True
                Parse(apText)
                loading = False
                Build()
            End If

        Catch ex As Exception

        End Try
        ' Also reset here, so a failure anywhere in the paste path cannot leave Build blocked.
        loading = False
    End Sub


    ''' <summary>
    ''' Rebuilds ShadowList from CSS shadow text. It strips the property names, colons, semicolons
    ''' and comments, splits on commas, and handles each piece by its color syntax: rgba, rgb, hex,
    ''' hsla, hsl or a named color. Color functions contain commas, so their later components fall
    ''' into the following pieces; these are read ahead and skipped by moving index.
    ''' </summary>
    Private Sub Parse(ByVal value As String)
        Try
            Dim b = value
            '' one of Multy Text Shadow Builder
            '' we need it for simple to Elements
            b = Replace(Replace(Replace(b, "text-shadow", "", , , CompareMethod.Text), ":", "", , , CompareMethod.Text), ";", "", , , CompareMethod.Text)

            ' The first pass already removed the colons, so "box-shadow" still matches here as a
            ' plain word. Both property names are removed case-insensitively, wherever they
            ' appear.
            b = Replace(Replace(Replace(b, "box-shadow", "", , , CompareMethod.Text), ":", "", , , CompareMethod.Text), ";", "", , , CompareMethod.Text)

            'css comment must be remove
            b = System.Text.RegularExpressions.Regex.Replace(b, "/\*.+?\*/", String.Empty, System.Text.RegularExpressions.RegexOptions.Singleline)

            Dim tsitems As String() = {}

            ' Example: "2px 3px 5px 1px rgba(255, 0, 0, 0.5)" splits into "2px 3px 5px 1px
            ' rgba(255", " 0", " 0" and " 0.5)". Only the first piece holds the lengths; the rest
            ' are color components.
            tsitems = b.Split(New String() {","}, StringSplitOptions.RemoveEmptyEntries)
            '' now if you'ld splitpart the code with comma into strings
            ShadowList = New BindingList(Of Shadowitem)
            ' ShadowList was just replaced by a new list, so results never mix with earlier
            ' layers. The caller's loading flag stops each Add from rebuilding.
            For index As Integer = 0 To tsitems.Count - 1
                ' Each piece has its own Try, so a piece that fails, such as a length in em that
                ' CInt cannot read, is dropped and the loop moves on. Leftover color pieces like "
                ' 0" match no color test and are skipped too.
                Try
                    Dim tsi As String = tsitems(index).Trim

                    If tsi <> "" Then
                        tsi = Replace(tsi, vbNewLine, "", , , CompareMethod.Text).Trim
                        ' rgba is tested before rgb because every rgba piece also contains "rgb".
                        ' The same order holds for hsla before hsl( further down.
                        If tsi.ToLower.Contains("rgba") Then  'rgba standart
                            Dim Term As Shadowitem = New Shadowitem

                            ' inset is found anywhere in the piece and removed case-insensitively,
                            ' so it may come before or after the lengths.
                            If tsi.ToLower.Contains("inset") Then
                                Term.Inset = True
                                tsi = Replace(tsi, "inset", "", , , CompareMethod.Text)
                            End If
                            ' ''tsi now contain ONE Text Shadow
                            Dim tvals As String()
                            '' then we have 4 Parameters splited with space
                            tvals = tsi.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
                            ''5 Values or 4 Values with Color  
                            If tvals.Count = 5 Then
                                ' Five words are X, Y, blur, spread and color. With four words
                                ' spread is 0, and with three words blur and spread are both 0. px
                                ' and pt suffixes are dropped without unit conversion, and CInt
                                ' rounds halves to even, so "2.5px" reads as 2.
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)

                                t = tvals(3)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Spread = CInt(t)

                                t = tvals(4)

                                If t.ToLower.Contains("rgba") Then
                                    ' The rgba( prefix is removed from the first component. The
                                    ' next three pieces give green, blue and alpha, with the
                                    ' closing parenthesis stripped from alpha.
                                    Dim rt As Integer = Replace(Replace(t, "rgba", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim

                                    Dim gt As Integer = tsitems(index + 1).Trim
                                    Dim bt As Integer = tsitems(index + 2).Trim
                                    Dim talp As Double = Double.Parse(Replace(tsitems(index + 3), ")", "", , , CompareMethod.Text).Trim)
                                    ' Alpha 0.5 gives 255 * 0.5 = 127.5, which the Integer
                                    ' conversion rounds to even, 128. checkmaxmin keeps all four
                                    ' channels within 0..255, so values such as 300 or -5 do not
                                    ' make Color.FromArgb throw.
                                    Dim alp As Integer = 255 * talp
                                    ' Skips the three pieces just consumed. With the loop's own
                                    ' step, the next piece handled is the one after the alpha.
                                    index = index + 3
                                    Term.ShadowColor = Color.FromArgb(checkmaxmin(alp), checkmaxmin(rt), checkmaxmin(gt), checkmaxmin(bt))
                                    ShadowList.Add(Term)

                                End If
                            ElseIf tvals.Count = 4 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)

                                ' Four words mean no spread was given, so it is set to 0 and the
                                ' fourth word is the color.
                                Term.Spread = 0

                                t = tvals(3)

                                If t.ToLower.Contains("rgba") Then

                                    Dim rt As Integer = Replace(Replace(t, "rgba", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim

                                    ' The green and blue pieces convert implicitly from text, so a
                                    ' stray character makes this throw and the piece is dropped.
                                    Dim gt As Integer = tsitems(index + 1).Trim
                                    Dim bt As Integer = tsitems(index + 2).Trim
                                    Dim talp As Double = Double.Parse(Replace(tsitems(index + 3), ")", "", , , CompareMethod.Text).Trim)
                                    Dim alp As Integer = 255 * talp
                                    index = index + 3
                                    Term.ShadowColor = Color.FromArgb(checkmaxmin(alp), checkmaxmin(rt), checkmaxmin(gt), checkmaxmin(bt))
                                    ShadowList.Add(Term)


                                End If
                            ElseIf tvals.Count = 3 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)
                                Term.Blur = 0
                                Term.Spread = 0
                                t = tvals(2)

                                If t.ToLower.Contains("rgba") Then
                                    Dim rt As Integer = Replace(Replace(t, "rgba", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim

                                    Dim gt As Integer = tsitems(index + 1).Trim
                                    Dim bt As Integer = tsitems(index + 2).Trim
                                    Dim talp As Double = Double.Parse(Replace(tsitems(index + 3), ")", "", , , CompareMethod.Text).Trim)
                                    Dim alp As Integer = 255 * talp
                                    index = index + 2
                                    Term.ShadowColor = Color.FromArgb(checkmaxmin(alp), checkmaxmin(rt), checkmaxmin(gt), checkmaxmin(bt))
                                    ShadowList.Add(Term)

                                End If


                            End If

                        ElseIf tsi.ToLower.Contains("rgb") Then ' rgb

                            Dim Term As Shadowitem = New Shadowitem

                            If tsi.ToLower.Contains("inset") Then
                                Term.Inset = True
                                tsi = Replace(tsi, "inset", "", , , CompareMethod.Text)
                            End If

                            ' ''tsi now contain ONE Text Shadow
                            Dim tvals As String()
                            '' then we have 5 Parameters splited with space
                            ''5 Values or 4 Values with Color  
                            tvals = tsi.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
                            If tvals.Count = 5 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)

                                t = tvals(3)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Spread = CInt(t)

                                t = tvals(4)

                                If t.ToLower.Contains("rgb") Then 'rgb(1,2,3)
                                    ' rgb has no alpha, so only two further pieces are read, the
                                    ' blue one with its closing parenthesis removed. The resulting
                                    ' color is fully opaque.
                                    Dim rt As Integer = Replace(Replace(t, "rgb", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim

                                    Dim gt As Integer = tsitems(index + 1).Trim
                                    Dim bt As Integer = Replace(tsitems(index + 2).Trim, ")", "", , , CompareMethod.Text)

                                    ' Skips the green and blue pieces just consumed, so the loop
                                    ' continues with the next shadow.
                                    index = index + 2
                                    Term.ShadowColor = Color.FromArgb(255, checkmaxmin(rt), checkmaxmin(gt), checkmaxmin(bt))
                                    ShadowList.Add(Term)


                                End If
                            ElseIf tvals.Count = 4 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)
                                Term.Spread = 0

                                t = tvals(3)

                                If t.ToLower.Contains("rgb") Then 'rgb(1,2,3)
                                    Dim rt As Integer = Replace(Replace(t, "rgb", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim

                                    Dim gt As Integer = tsitems(index + 1).Trim
                                    Dim bt As Integer = Replace(tsitems(index + 2).Trim, ")", "", , , CompareMethod.Text)

                                    index = index + 2
                                    Term.ShadowColor = Color.FromArgb(255, checkmaxmin(rt), checkmaxmin(gt), checkmaxmin(bt))

                                    ShadowList.Add(Term)
                                End If
                            ElseIf tvals.Count = 3 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)
                                Term.Blur = 0
                                Term.Spread = 0

                                t = tvals(2)

                                If t.ToLower.Contains("rgb") Then 'rgb(1,2,3)
                                    Dim rt As Integer = Replace(Replace(t, "rgb", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim

                                    Dim gt As Integer = tsitems(index + 1).Trim
                                    Dim bt As Integer = Replace(tsitems(index + 2).Trim, ")", "", , , CompareMethod.Text)
                                    index = index + 1
                                    Term.ShadowColor = Color.FromArgb(255, checkmaxmin(rt), checkmaxmin(gt), checkmaxmin(bt))
                                    ShadowList.Add(Term)

                                End If
                            End If


                        ElseIf tsi.ToLower.Contains("#") Then 'Hex .

                            Dim Term As Shadowitem = New Shadowitem

                            If tsi.ToLower.Contains("inset") Then
                                Term.Inset = True
                                tsi = Replace(tsi, "inset", "", , , CompareMethod.Text)
                            End If

                            ' ''tsi now contain ONE Text Shadow
                            Dim tvals As String()
                            '' then we have 5 Parameters splited with space
                            ''5 Values or 4 Values with Color  
                            tvals = tsi.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
                            If tvals.Count = 5 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)

                                t = tvals(3)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Spread = CInt(t)

                                t = tvals(4)

                                If t.ToLower.Contains("#") Then 'Hex

                                    ' A hex color has no comma, so it sits whole in this piece and
                                    ' no extra pieces are consumed. ColorTranslator.FromHtml reads
                                    ' forms such as #F00 and #FF0000 as opaque colors.
                                    Dim h1 As Color = ColorTranslator.FromHtml(t.Trim)

                                    Term.ShadowColor = Color.FromArgb(h1.A, h1.R, h1.G, h1.B)
                                    ShadowList.Add(Term)
                                End If
                            ElseIf tvals.Count = 4 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)
                                Term.Spread = 0

                                t = tvals(3)

                                If t.ToLower.Contains("#") Then 'Hex
                                    Dim h1 As Color = ColorTranslator.FromHtml(t.Trim)

                                    ' The channels are copied one by one into a new ARGB color,
                                    ' which leaves it without a known-color name.
                                    Term.ShadowColor = Color.FromArgb(h1.A, h1.R, h1.G, h1.B)
                                    ShadowList.Add(Term)

                                End If
                            ElseIf tvals.Count = 3 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)
                                Term.Blur = 0
                                Term.Spread = 0
                                t = tvals(2)

                                If t.ToLower.Contains("#") Then 'Hex
                                    Dim h1 As Color = ColorTranslator.FromHtml(t.Trim)

                                    Term.ShadowColor = Color.FromArgb(h1.A, h1.R, h1.G, h1.B)
                                    ShadowList.Add(Term)
                                End If
                            End If

                        ElseIf tsi.ToLower.Contains("hsla") Then ' hsla

                            Dim Term As Shadowitem = New Shadowitem
                            If tsi.ToLower.Contains("inset") Then
                                Term.Inset = True
                                tsi = Replace(tsi, "inset", "", , , CompareMethod.Text)
                            End If
                            ' ''tsi now contain ONE Text Shadow
                            Dim tvals As String()
                            '' then we have 5 Parameters splited with space
                            ''5 Values or 4 Values with Color  
                            tvals = tsi.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
                            If tvals.Count = 5 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)

                                t = tvals(3)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Spread = CInt(t)

                                t = tvals(4)

                                If t.ToLower.Contains("hsla") Then 'hsla(0,0%,87%,9.5%)

                                    ' Hue is the integer after "hsla(". Saturation and lightness
                                    ' lose their % sign and reach HSL as fractions, so 87% becomes
                                    ' 0.87. Alpha is read and clamped as in rgba, while the RGB
                                    ' channels from ColorHelper.HSLtoRGB are used as returned.
                                    Dim h As Integer = Replace(Replace(t, "hsla", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                                    Dim s As Integer = Replace(tsitems(index + 1).Trim, "%", "", , , CompareMethod.Text)
                                    Dim l As Integer = Replace(tsitems(index + 2).Trim, "%", "", , , CompareMethod.Text)
                                    Dim talp As Double = Double.Parse(Replace(tsitems(index + 3), ")", "", , , CompareMethod.Text).Trim)
                                    Dim alp As Integer = 255 * talp

                                    Dim hslValue As HSL = New HSL(h, s / 100, l / 100)
                                    Dim rgbValue As RGB = ColorHelper.HSLtoRGB(hslValue)
                                    ' Skips the saturation, lightness and alpha pieces consumed
                                    ' above.
                                    index = index + 3
                                    Term.ShadowColor = Color.FromArgb(checkmaxmin(alp), rgbValue.Red, rgbValue.Green, rgbValue.Blue)
                                    ShadowList.Add(Term)
                                End If
                            ElseIf tvals.Count = 4 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)
                                Term.Spread = 0

                                t = tvals(3)

                                If t.ToLower.Contains("hsla") Then 'hsla(0,0%,87%,9.5%)
                                    Dim h As Integer = Replace(Replace(t, "hsla", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                                    Dim s As Integer = Replace(tsitems(index + 1).Trim, "%", "", , , CompareMethod.Text)
                                    Dim l As Integer = Replace(tsitems(index + 2).Trim, "%", "", , , CompareMethod.Text)
                                    Dim talp As Double = Double.Parse(Replace(tsitems(index + 3), ")", "", , , CompareMethod.Text).Trim)
                                    Dim alp As Integer = 255 * talp

                                    Dim hslValue As HSL = New HSL(h, s / 100, l / 100)
                                    Dim rgbValue As RGB = ColorHelper.HSLtoRGB(hslValue)
                                    index = index + 3
                                    Term.ShadowColor = Color.FromArgb(checkmaxmin(alp), rgbValue.Red, rgbValue.Green, rgbValue.Blue)
                                    ShadowList.Add(Term)
                                End If
                            ElseIf tvals.Count = 3 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)
                                Term.Blur = 0
                                Term.Spread = 0
                                t = tvals(2)

                                If t.ToLower.Contains("hsla") Then
                                    Dim h As Integer = Replace(Replace(t, "hsla", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                                    Dim s As Integer = Replace(tsitems(index + 1).Trim, "%", "", , , CompareMethod.Text)
                                    Dim l As Integer = Replace(tsitems(index + 2).Trim, "%", "", , , CompareMethod.Text)
                                    Dim talp As Double = Double.Parse(Replace(tsitems(index + 3), ")", "", , , CompareMethod.Text).Trim)
                                    Dim alp As Integer = 255 * talp

                                    Dim hslValue As HSL = New HSL(h, s / 100, l / 100)
                                    Dim rgbValue As RGB = ColorHelper.HSLtoRGB(hslValue)
                                    index = index + 2
                                    Term.ShadowColor = Color.FromArgb(checkmaxmin(alp), rgbValue.Red, rgbValue.Green, rgbValue.Blue)
                                    ShadowList.Add(Term)


                                End If
                            End If


                        ElseIf tsi.ToLower.Contains("hsl(") Then ' hsl

                            Dim Term As Shadowitem = New Shadowitem

                            If tsi.ToLower.Contains("inset") Then
                                Term.Inset = True
                                tsi = Replace(tsi, "inset", "", , , CompareMethod.Text)
                            End If
                            ' ''tsi now contain ONE Text Shadow
                            Dim tvals As String()
                            '' then we have 5 Parameters splited with space
                            ''5 Values or 4 Values with Color  
                            tvals = tsi.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
                            If tvals.Count = 5 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)
                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)

                                t = tvals(3)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Spread = CInt(t)
                                t = tvals(4)

                                ' Matching "hsl(" with its parenthesis keeps hsla text out of this
                                ' branch. The lightness piece carries the closing parenthesis, and
                                ' alpha is fixed at 255.
                                If t.ToLower.Contains("hsl(") Then
                                    Dim h As Integer = Replace(Replace(t, "hsl(", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                                    Dim s As Integer = Replace(tsitems(index + 1).Trim, "%", "", , , CompareMethod.Text)
                                    Dim l As Integer = Replace(Replace(tsitems(index + 2).Trim, "%", "", , , CompareMethod.Text), ")", "", , , CompareMethod.Text)
                                    Dim hslValue As HSL = New HSL(h, s / 100, l / 100)
                                    Dim rgbValue As RGB = ColorHelper.HSLtoRGB(hslValue)
                                    index = index + 2
                                    Term.ShadowColor = Color.FromArgb(255, rgbValue.Red, rgbValue.Green, rgbValue.Blue)
                                    ShadowList.Add(Term)
                                End If
                            ElseIf tvals.Count = 4 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)
                                t = tvals(2)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.Blur = CInt(t)
                                Term.Spread = 0

                                t = tvals(3)

                                If t.ToLower.Contains("hsl(") Then
                                    Dim h As Integer = Replace(Replace(t, "hsl(", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                                    Dim s As Integer = Replace(tsitems(index + 1).Trim, "%", "", , , CompareMethod.Text)
                                    Dim l As Integer = Replace(Replace(tsitems(index + 2).Trim, "%", "", , , CompareMethod.Text), ")", "", , , CompareMethod.Text)

                                    Dim hslValue As HSL = New HSL(h, s / 100, l / 100)
                                    Dim rgbValue As RGB = ColorHelper.HSLtoRGB(hslValue)
                                    index = index + 2
                                    Term.ShadowColor = Color.FromArgb(255, rgbValue.Red, rgbValue.Green, rgbValue.Blue)
                                    ShadowList.Add(Term)
                                End If
                            ElseIf tvals.Count = 3 Then
                                Dim t As String = tvals(0)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionX = CInt(t)
                                t = tvals(1)
                                t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                ''test to integer
                                Term.PositionY = CInt(t)

                                Term.Blur = 0
                                Term.Spread = 0
                                t = tvals(2)

                                If t.ToLower.Contains("hsl(") Then
                                    Dim h As Integer = Replace(Replace(t, "hsl(", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                                    Dim s As Integer = Replace(tsitems(index + 1).Trim, "%", "", , , CompareMethod.Text)
                                    Dim l As Integer = Replace(Replace(tsitems(index + 2).Trim, "%", "", , , CompareMethod.Text), ")", "", , , CompareMethod.Text)

                                    Dim hslValue As HSL = New HSL(h, s / 100, l / 100)
                                    Dim rgbValue As RGB = ColorHelper.HSLtoRGB(hslValue)
                                    index = index + 1
                                    Term.ShadowColor = Color.FromArgb(255, rgbValue.Red, rgbValue.Green, rgbValue.Blue)
                                    ShadowList.Add(Term)
                                End If
                            End If


                        Else 'colors 
                            ' ContainKnownColor looks for any CSS color name inside the piece. The
                            ' color word is then checked again and converted with
                            ' ColorTranslator.FromHtml. A word that only contains a name, such as
                            ' "reddish", passes the check but fails in FromHtml, and that piece is
                            ' dropped.
                            If ContainKnownColor(tsi) = True Then
                                Dim Term As Shadowitem = New Shadowitem

                                If tsi.ToLower.Contains("inset") Then
                                    Term.Inset = True
                                    tsi = Replace(tsi, "inset", "", , , CompareMethod.Text)
                                End If
                                ' ''tsi now contain ONE Text Shadow
                                Dim tvals As String()
                                '' then we have 5 Parameters splited with space
                                ''5 Values or 4 Values with Color  
                                tvals = tsi.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
                                If tvals.Count = 5 Then
                                    Dim t As String = tvals(0)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.PositionX = CInt(t)
                                    t = tvals(1)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.PositionY = CInt(t)
                                    t = tvals(2)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.Blur = CInt(t)

                                    t = tvals(3)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.Spread = CInt(t)
                                    t = tvals(4)

                                    ' The fifth word is the color only when it holds a color name;
                                    ' otherwise no layer is added for this piece.
                                    If ContainKnownColor(t) = True Then
                                        Dim h1 As Color = ColorTranslator.FromHtml(t.Trim)
                                        Term.ShadowColor = Color.FromArgb(h1.A, h1.R, h1.G, h1.B)
                                        ShadowList.Add(Term)
                                    End If
                                ElseIf tvals.Count = 4 Then
                                    Dim t As String = tvals(0)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.PositionX = CInt(t)
                                    t = tvals(1)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.PositionY = CInt(t)
                                    t = tvals(2)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.Blur = CInt(t)
                                    Term.Spread = 0

                                    t = tvals(3)
                                    If ContainKnownColor(t) = True Then
                                        Dim h1 As Color = ColorTranslator.FromHtml(t.Trim)
                                        Term.ShadowColor = Color.FromArgb(h1.A, h1.R, h1.G, h1.B)
                                        ShadowList.Add(Term)
                                    End If
                                ElseIf tvals.Count = 3 Then
                                    Dim t As String = tvals(0)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.PositionX = CInt(t)
                                    t = tvals(1)
                                    t = Replace(Replace(t, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                                    ''test to integer
                                    Term.PositionY = CInt(t)

                                    Term.Blur = 0
                                    Term.Spread = 0
                                    t = tvals(2)

                                    If ContainKnownColor(t) = True Then
                                        Dim h1 As Color = ColorTranslator.FromHtml(t.Trim)
                                        Term.ShadowColor = Color.FromArgb(h1.A, h1.R, h1.G, h1.B)
                                        ShadowList.Add(Term)
                                    End If
                                End If


                            End If


                        End If

                    End If

                Catch ex As Exception

                End Try

            Next

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Clamps a channel to 0..255: -5 gives 0, 300 gives 255, and 128 is returned unchanged.
    ''' </summary>
    Private Function checkmaxmin(ByVal col As Integer) As Integer
        Dim wert As Integer = col
        Try
            If col < 0 Then wert = 0 : Exit Try
            If col > 255 Then wert = 255
        Catch ex As Exception
            wert = 255
        End Try

        Return wert
    End Function

    ''' <summary>
    ''' True when any space-separated word, lowercased and trimmed, contains one of the CSS color
    ''' names as a substring. "2px 2px darkred" is true, and so is any word that merely contains a
    ''' name, for example "tangent" through "tan". Text with no name, and any exception, gives
    ''' False.
    ''' </summary>
    Private Function ContainKnownColor(ByVal col As String) As Boolean
        Try
            Dim words As String() = col.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
            Dim colornames = {"transparent", "aliceblue", "antiquewhite", "aqua", "aquamarine", "azure", "beige", "bisque", "black", "blanchedalmond", "blue", "blueviolet", "brown", "burlywood", "cadetblue", "chartreuse", "chocolate", "coral", "cornflowerblue", "cornsilk", "crimson", "cyan", "darkblue", "darkcyan", "darkgoldenrod", "darkgray", "darkgreen", "darkkhaki", "darkmagenta", "darkolivegreen", "darkorange", "darkorchid", "darkred", "darksalmon", "darkseagreen", "darkslateblue", "darkslategray", "darkturquoise", "darkviolet", "deeppink", "deepskyblue", "dimgray", "dodgerblue", "firebrick", "floralwhite", "forestgreen", "fuchsia", "gainsboro", "ghostwhite", "gold", "goldenrod", "gray", "green", "greenyellow", "honeydew", "hotpink", "indianred", "indigo", "ivory", "khaki", "lavender", "lavenderblush", "lawngreen", "lemonchiffon", "lightblue", "lightcoral", "lightcyan", "lightgoldenrodyellow", "lightgray", "lightgreen", "lightpink", "lightsalmon", "lightseagreen", "lightskyblue", "lightslategray", "lightsteelblue", "lightyellow", "lime", "limegreen", "linen", "magenta", "maroon", "mediumaquamarine", "mediumblue", "mediumorchid", "mediumpurple", "mediumseagreen", "mediumslateblue", "mediumspringgreen", "mediumturquoise", "mediumvioletred", "midnightblue", "mintcream", "mistyrose", "moccasin", "navajowhite", "navy", "oldlace", "olive", "olivedrab", "orange", "orangered", "orchid", "palegoldenrod", "palegreen", "paleturquoise", "palevioletred", "papayawhip", "peachpuff", "peru", "pink", "plum", "powderblue", "purple", "red", "rosybrown", "royalblue", "saddlebrown", "salmon", "sandybrown", "seagreen", "seashell", "sienna", "silver", "skyblue", "slateblue", "slategray", "snow", "springgreen", "steelblue", "tan", "teal", "thistle", "tomato", "turquoise", "violet", "wheat", "white", "whitesmoke", "yellow", "yellowgreen"}

            ' Cross join of names and words. FirstOrDefault stops at the first match and gives
            ' Nothing when none exists, and VB treats Nothing as equal to "" in the test below.
            Dim foundCol As String = (From n As String In colornames, n1 As String In words
                                      Where n1.ToLower.Trim.Contains(n)
                                      Select n).FirstOrDefault
            If foundCol <> "" Then Return True
        Catch ex As Exception
        End Try

        Return False

    End Function

    ''' <summary>
    ''' An exact test: true only when the whole trimmed, lowercased text is one of the same color
    ''' names. "darkred" is true, but "darkred 2px" and "reddish" are false.
    ''' </summary>
    Private Function IsknowColor(ByVal col As String) As Boolean
        Dim helpcolor As String = col.ToLower.Trim
        Select Case helpcolor
            Case "transparent", "aliceblue", "antiquewhite", "aqua", "aquamarine", "azure", "beige", "bisque", "black", _
                 "blanchedalmond", "blue", "blueviolet", "brown", "burlywood", "cadetblue", "chartreuse", "chocolate", _
                 "coral", "cornflowerblue", "cornsilk", "crimson", "cyan", "darkblue", "darkcyan", "darkgoldenrod", _
                 "darkgray", "darkgreen", "darkkhaki", "darkmagenta", "darkolivegreen", "darkorange", "darkorchid", _
                 "darkred", "darksalmon", "darkseagreen", "darkslateblue", "darkslategray", "darkturquoise", "darkviolet", _
                 "deeppink", "deepskyblue", "dimgray", "dodgerblue", "firebrick", "floralwhite", "forestgreen", "fuchsia", _
                 "gainsboro", "ghostwhite", "gold", "goldenrod", "gray", "green", "greenyellow", "honeydew", "hotpink", _
                 "indianred", "indigo", "ivory", "khaki", "lavender", "lavenderblush", "lawngreen", "lemonchiffon", _
                 "lightblue", "lightcoral", "lightcyan", "lightgoldenrodyellow", "lightgray", "lightgreen", "lightpink", _
                 "lightsalmon", "lightseagreen", "lightskyblue", "lightslategray", "lightsteelblue", "lightyellow", "lime", _
                 "limegreen", "linen", "magenta", "maroon", "mediumaquamarine", "mediumblue", "mediumorchid", _
                 "mediumpurple", "mediumseagreen", "mediumslateblue", "mediumspringgreen", "mediumturquoise", _
                 "mediumvioletred", "midnightblue", "mintcream", "mistyrose", "moccasin", "navajowhite", "navy", _
                 "oldlace", "olive", "olivedrab", "orange", "orangered", "orchid", "palegoldenrod", "palegreen", _
                 "paleturquoise", "palevioletred", "papayawhip", "peachpuff", "peru", "pink", "plum", "powderblue", _
                 "purple", "red", "rosybrown", "royalblue", "saddlebrown", "salmon", "sandybrown", "seagreen", _
                 "seashell", "sienna", "silver", "skyblue", "slateblue", "slategray", "snow", "springgreen", _
                 "steelblue", "tan", "teal", "thistle", "tomato", "turquoise", "violet", "wheat", "white", _
                 "whitesmoke", "yellow", "yellowgreen"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Copies the CurrentShadow text with its prefix and semicolon. Parse strips both, so the
    ''' copied text can be pasted back through CmdPaste. Nothing is copied before the first Build.
    ''' </summary>
    Private Sub CmdCopy_Click(sender As Object, e As EventArgs) Handles CmdCopy.Click
        Try

            If _currentShadow <> "" Then My.Computer.Clipboard.SetText(_currentShadow)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs after each page load in Wb. With CaptureImage set, it draws the document through its
    ''' IViewObject into a bitmap the size of the body's scroll rectangle and raises ImageCaptured.
    ''' Any failure, such as a document without a body, ends silently without the event.
    ''' </summary>
    Private Sub Wb_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles Wb.DocumentCompleted


        Try
            ''--------------------------------------------
            ''bind refference to mshtml

            ''-------------------------------------------
            If CaptureImage = False Then Exit Sub
            Dim webRect As Rectangle = Me.Wb.Document.Body.ScrollRectangle


            Dim shadowimage As Bitmap

            ' The canvas starts at the origin and takes the full scroll size, so content beyond
            ' the visible browser area is included.
            Dim _Canvas_Width As New Rectangle With {.Location = New Point(0, 0), .Size = New Size(webRect.Width, webRect.Height)}


            Dim rcBounds As Rectangle = _Canvas_Width
            shadowimage = New Bitmap(rcBounds.Width, rcBounds.Height)

            ' TryCast gives Nothing when the document lacks IViewObject. Draw then throws, and the
            ' empty Catch drops the capture.
            Dim vo As IViewObject = TryCast(Wb.Document.DomDocument, IViewObject)
            Using gr As Graphics = Graphics.FromImage(shadowimage)
                ' The device context from GetHdc must be handed back with ReleaseHdc before the
                ' Graphics is disposed, and the Graphics cannot draw while it is held.
                Dim hdc As IntPtr = gr.GetHdc
                vo.Draw(1, -1, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero, hdc, rcBounds, _Canvas_Width, IntPtr.Zero, 0)
                gr.ReleaseHdc(hdc)
            End Using

            RaiseEvent ImageCaptured(shadowimage)

        Catch ex As Exception
        End Try


    End Sub
    ''' <summary>
    ''' Renders the page now in Wb to a new bitmap, as Wb_DocumentCompleted does but without the
    ''' CaptureImage check. The caller owns the result and must dispose it. If reading the page size
    ''' fails, the empty 200 by 200 bitmap comes back; if a later step fails, the page-sized bitmap
    ''' comes back undrawn or partly drawn.
    ''' </summary>
    Private Function CreateImage() As Bitmap

        Dim shadowimage As Bitmap = New Bitmap(200, 200)

        Try
            ''--------------------------------------------
            ''bind refference to mshtml

            ''-------------------------------------------

            Dim webRect As Rectangle = Me.Wb.Document.Body.ScrollRectangle




            Dim _Canvas_Width As New Rectangle With {.Location = New Point(0, 0), .Size = New Size(webRect.Width, webRect.Height)}


            Dim rcBounds As Rectangle = _Canvas_Width
            Dim newimage As Bitmap = New Bitmap(rcBounds.Width, rcBounds.Height)
            ' The placeholder is disposed only after the page-sized bitmap exists, so a bitmap is
            ' still returned on failure.
            shadowimage.Dispose()
            shadowimage = newimage

            Dim vo As IViewObject = TryCast(Wb.Document.DomDocument, IViewObject)
            Using gr As Graphics = Graphics.FromImage(shadowimage)
                Dim hdc As IntPtr = gr.GetHdc
                vo.Draw(1, -1, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero, hdc, rcBounds, _Canvas_Width, IntPtr.Zero, 0)
                gr.ReleaseHdc(hdc)
                ' Returning inside Using disposes the Graphics but not the bitmap.
                Return shadowimage
            End Using
        Catch ex As Exception

        End Try
        Return shadowimage
    End Function
    ''' <summary>
    ''' Turns base64 text back into an image through ImageTool. Blank text gives Nothing. Text that
    ''' is not valid base64 throws from FromBase64String, which sits outside the Try, while a
    ''' decoding failure inside ImageTool gives Nothing.
    ''' </summary>
    Private Function GetimageFromBase64(ByVal str As String) As Image
        Dim iStr As Image = Nothing
        If str.Trim = "" Then Return iStr
        Dim it As ImageTool = New ImageTool
        Dim base() As Byte
        base = System.Convert.FromBase64String(str.Trim)
        Try
            iStr = it.byteArrayToImage(base)
        Catch ex As Exception
            Return iStr
        End Try
        Return iStr

    End Function
    ''' <summary>
    ''' Encodes an image as base64 text through ImageTool.JpgCompressToBase64String with the value
    ''' 90. Nothing, or any encoding error, gives an empty string.
    ''' </summary>
    Private Function SetImageToBase64(ByVal img As Image) As String
        If img Is Nothing Then Return String.Empty
        Dim it As ImageTool = New ImageTool
        Try
            Return it.JpgCompressToBase64String(img, 90)
        Catch ex As Exception

        End Try
        Return String.Empty
    End Function

    ''' <summary>
    ''' Writes the inset checkbox into the selected layer, using the same guard as the sliders.
    ''' Build then writes the word inset before that layer's lengths.
    ''' </summary>
    Private Sub Inset1_CheckedChanged(sender As Object, e As EventArgs) Handles Inset1.CheckedChanged
        Try
            If ListBox1.Items.Count > 0 AndAlso ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList(ListBox1.SelectedIndex)
                    .Inset = Inset1.Checked
                End With

            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
