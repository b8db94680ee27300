' Lets a user compose a CSS text-shadow value as a list of layers, preview it on a sample heading
' in an embedded browser, and move it in and out as CSS text or XML. The layers live in a
' BindingList of Shadowitem bound to ListBox1; the sizers and the color flyout write into the
' selected layer, and every list change, color combo change, load or paste ends in Build. Build
' turns the list into the shadow value, stores it in _currentShadow, feeds a generated HTML page
' to Wb and raises CssBuildt; when CaptureImage is on, the finished page is drawn to a bitmap and
' raised through ImageCaptured. Parse goes the other way, splitting pasted or assigned CSS into
' layers, while Save, SaveWithImage and the Open overloads write and read a Shadowitems XML
' document. Bulk changes set the loading flag first so the per-item list events do not each
' rebuild, then clear it and call Build once.
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.Linq

''' <summary>
''' Many members wrap their work in a Try with an empty Catch, so an exception ends that step
''' silently and leaves whatever was already changed in place; Save and SaveWithImage rethrow
''' instead, and the file-based Open overloads show the message in a box.
''' </summary>
Public Class Shadow
    ''' <summary>
    ''' Raised from Wb_DocumentCompleted with a newly created bitmap of the rendered preview, and
    ''' only while CaptureImage is True; this class keeps no reference to the bitmap, so the handler
    ''' owns it.
    ''' </summary>
    Public Event ImageCaptured(ByVal img As Bitmap)

    ''' <summary>
    ''' Raised at the end of each completed Build with the full declaration, e.g. " text-shadow: 2px
    ''' 3px 4px 0px rgba(255,0,0,0.5);", the same string CurrentShadow returns and CmdCopy puts on
    ''' the clipboard.
    ''' </summary>
    Public Event CssBuildt(ByVal Css As String)

    ''' <summary>
    ''' While True, Build returns at once. Callers that clear or fill the list set it first, because
    ''' each BindingList change raises ListChanged and would otherwise rebuild and reload the
    ''' browser once per item; they clear it again before their single final Build, which would also
    ''' be skipped if the flag were still set.
    ''' </summary>
    Private loading As Boolean = False

    ''' <summary>
    ''' Backing store for CaptureImage; False by default, so page loads produce no bitmaps until a
    ''' host turns it on.
    ''' </summary>
    Private _capureimage As Boolean = False

    Public Property CaptureImage() As Boolean
        Get
            Return _capureimage
        End Get
        Set(ByVal value As Boolean)
            _capureimage = value
        End Set
    End Property

    Private _currentShadow As String

    ''' <summary>
    ''' Reading returns the declaration produced by the last Build, with the leading " text-shadow:
    ''' " and the trailing semicolon; writing parses CSS text into layers, selects the last one and
    ''' rebuilds. An empty string is ignored, leaving list and preview unchanged.
    ''' </summary>
    Public Property CurrentShadow() As String
        Get
            Return _currentShadow
        End Get
        Set(ByVal value As String)
            Try
                If value <> "" Then
                    ' First use creates and binds the list; otherwise the existing list is
                    ' emptied, and that Clear raises a ListChanged which rebuilds once with no
                    ' layers, because loading is not set yet.
                    If ShadowList Is Nothing Then
                        ShadowList = New BindingList(Of Shadowitem)
                        Me.ListBox1.DataSource = ShadowList
                        Me.ListBox1.DisplayMember = "ShadowColor"
                    Else
                        If ShadowList.Count > 0 Then
                            ShadowList.Clear()
                        End If
                    End If
                    ' Set after the clear and before Parse, so the Adds inside Parse do not each
                    ' trigger a rebuild.
                    loading = True
                    Parse(value)

                    ' Selects the newest layer in ListBox1; the sizers are only filled from a
                    ' layer when the user clicks, in ListBox1_Click.
                    If ShadowList.Count > 0 Then
                        ListBox1.SelectedIndex = ShadowList.Count - 1


                    End If
                    ' Must be cleared before Build, or Build would return at its loading guard and
                    ' the preview would keep the old shadow.
                    loading = False
                    Build()
                End If

            Catch ex As Exception

            End Try
            ' Reset again outside the Try so an exception while parsing or selecting cannot leave
            ' the control in loading mode, where every later Build would be skipped.
            loading = False
        End Set
    End Property

    ''' <summary>
    ''' Declared WithEvents so _shadowlist_ListChanged follows whichever list is assigned: replacing
    ''' the reference detaches the old list's handler and attaches it to the new one.
    ''' </summary>
    Private WithEvents _shadowlist As BindingList(Of Shadowitem)


    ''' <summary>
    ''' Assigning a list rebinds ListBox1 with ShadowColor as display text; Nothing is ignored and
    ''' the current list stays. Assignment alone does not call Build, so callers rebuild themselves
    ''' when the preview must change.
    ''' </summary>
    Public Property ShadowList() As BindingList(Of Shadowitem)
        Get
            Return _shadowlist

        End Get
        Set(ByVal value As BindingList(Of Shadowitem))
            Try
                If value IsNot Nothing Then
                    _shadowlist = value
                    Me.ListBox1.DataSource = _shadowlist
                    Me.ListBox1.DisplayMember = "ShadowColor"
                End If

            Catch ex As Exception

            End Try
        End Set
    End Property


    ''' <summary>
    ''' Heading text color as the ComboColor1 text, e.g. "#FFFFFF"; the text is placed verbatim into
    ''' the preview CSS and saved as the ForeColor attribute.
    ''' </summary>
    Public Property textcolor() As String
        Get
            Return Me.ComboColor1.Text
        End Get
        Set(ByVal value As String)
            Try
                ComboColor1.Text = value
            Catch ex As Exception

            End Try
        End Set
    End Property
    ''' <summary>
    ''' Page and #neon background color as the ComboColor2 text; used verbatim in the preview CSS
    ''' and saved as the BackColor attribute.
    ''' </summary>
    Public Property Bodycolor() As String
        Get
            Return Me.ComboColor2.Text
        End Get
        Set(ByVal value As String)
            Try
                ComboColor2.Text = value
            Catch ex As Exception

            End Try
        End Set
    End Property

    ''' <summary>
    ''' Builds the preview page for a text-shadow value given without property name or semicolon.
    ''' The skeleton is made with LINQ to XML using the placeholder elements met and css, then
    ''' turned into text so that the unclosed meta tag and the CSS rules can be spliced in as raw
    ''' text.
    ''' </summary>
    Private Function getHtml(ByVal value As String) As String

        ' The empty namespace keeps every name unqualified, so ToString writes plain tags without
        ' an xmlns attribute.
        Dim ns As XNamespace = ""
        Dim H = ns.GetName("html")
        Dim HEAD = ns.GetName("head")
        Dim MET = ns.GetName("met")
        Dim STYLE = ns.GetName("style")
        Dim CSS = ns.GetName("css")
        Dim BODY = ns.GetName("body")
        Dim DIV = ns.GetName("div")
        Dim IDA = ns.GetName("id")
        Dim H1 = ns.GetName("h1")
        Dim cssstr As String = ""

        ' Both colors come straight from the combos; the shadow goes in through the <shadow>
        ' marker, and the #neon h1 rule styles the sample heading that carries it.
        cssstr = "html,body  { width: 100%; height: 100%; background-color:" + Me.ComboColor2.Text + ";" + vbNewLine + _
             " margin: 0;overflow: hidden;}" + vbNewLine + _
            "#neon {padding: 0px; background:" + Me.ComboColor2.Text + ";}" + vbNewLine + _
              "#neon h1 {text-align: center; font-family: ""Museo"";font-size: 44px; text-transform: uppercase;color: " + Me.ComboColor1.Text + ";text-shadow:<shadow>;}"
        ' Case-insensitive replace of the marker, e.g. value "2px 3px 4px 0px rgba(255,0,0,0.5)"
        ' gives "text-shadow:2px 3px 4px 0px rgba(255,0,0,0.5);".
        cssstr = Replace(cssstr, "<shadow>", value, , , CompareMethod.Text)

        Dim DOC As XElement
        ' Produces html > head (met, style > css) and body > div#neon > h1 "Neon"; met and css get
        ' empty text content so they serialize as open/close pairs "<met></met>" and "<css></css>"
        ' that the replacements below search for.
        DOC = New XElement(H,
                           New XElement(HEAD,
                                        New XElement(MET, ""),
                                        New XElement(STYLE,
                                                     New XElement(CSS, ""))),
                           New XElement(BODY,
                                        New XElement(DIV,
                                                     New XAttribute(IDA, "neon"),
                                                     New XElement(H1, "Neon"))))


        ' Asks the browser control's IE engine for IE10 or IE9 document mode; the legacy modes it
        ' otherwise uses do not render text-shadow.
        Dim metTag As String = "<meta http-equiv=""x-ua-compatible"" content=""IE=10; IE=9;"">"

        Dim _html As String = DOC.ToString

        ' The whole skeleton is lowercased before the CSS goes in, so the heading text becomes
        ' "neon" (shown in capitals through text-transform) while the colors and shadow inserted
        ' afterwards keep their case.
        _html = Replace(_html.ToLower, "<met></met>", metTag, , , CompareMethod.Text)
        ' The css placeholder becomes the raw rules, giving <style>…rules…</style> inside head.
        _html = Replace(_html, "<css></css>", cssstr, , , CompareMethod.Text)
        Return _html
    End Function


    ''' <summary>
    ''' Sets the starting state after designer setup: an opaque white color in the flyout for shadow
    ''' editing, white heading text and a black background.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.FlyoutColorAplha1.CurrentColor = Color.FromArgb(255, 255, 255, 255)
        Me.ComboColor1.Text = "#FFFFFF"
        Me.ComboColor2.Text = "#000000"
        ' Outside the designer the current thread, normally the host's UI thread, switches to
        ' en-US so numbers format and parse with a dot: Build's ToString calls and Parse's
        ' Double.Parse of an alpha such as "0.5" rely on it, whereas a culture using a comma
        ' decimal would not read "0.5" as one half.
        If Not Me.DesignMode Then
            System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo("en-US")
        End If


    End Sub


    ''' <summary>
    ''' Replaces the list with an empty one and rebuilds, so the heading shows no shadow and
    ''' CurrentShadow becomes " text-shadow: ;".
    ''' </summary>
    Public Sub NewShadows()
        Try


            ' Assigning through ShadowList already rebinds the box; Build is called explicitly
            ' because a freshly assigned list raises no ListChanged of its own.
            ShadowList = New BindingList(Of Shadowitem)
            Me.ListBox1.DataSource = ShadowList
            Me.ListBox1.DisplayMember = "ShadowColor"
            Build()

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' The New button discards all current layers and shows the empty shadow.
    ''' </summary>
    Private Sub CmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdNew.Click
        NewShadows()
    End Sub

    ''' <summary>
    ''' Appends a layer with Shadowitem's default values; the Add raises ItemAdded, which rebuilds
    ''' the preview through _shadowlist_ListChanged.
    ''' </summary>
    Private Sub CmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdInsert.Click

        Try
            ' Creates and binds the list on first insert so the button also works before anything
            ' was loaded or parsed.
            If ShadowList Is Nothing Then
                ShadowList = New BindingList(Of Shadowitem)
                Me.ListBox1.DataSource = ShadowList
                Me.ListBox1.DisplayMember = "ShadowColor"
            End If
            ShadowList.Add(New Shadowitem)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the flyout's CurrentColor, alpha included, to the selected layer.
    ''' </summary>
    Private Sub FlyoutColorAplha1_ColorChanged(ByVal R1 As Integer, ByVal G1 As Integer, ByVal B1 As Integer, ByVal A1 As Integer) Handles FlyoutColorAplha1.ColorChanged
        Try
            ' The condition needs a selection: with items present but nothing selected,
            ' SelectedItem.GetType throws and the empty Catch makes the event a no-op. The layer
            ' is fetched by SelectedIndex from ShadowList, which matches the box order because the
            ' box is bound to that same list.
            If Me.ListBox1.Items.Count > 0 AndAlso Me.ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                ' No Build call here; the preview refreshes only if the property change reaches
                ' the list's ListChanged event.
                With ShadowList.Item(Me.ListBox1.SelectedIndex)
                    .ShadowColor = Me.FlyoutColorAplha1.CurrentColor
                End With


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The integer Value becomes the selected layer's PositionX, which Build writes in pixels; same
    ''' selection guard as the color handler.
    ''' </summary>
    Private Sub GSizer1_ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single) Handles GSizer1.ValueChanged

        Try
            If Me.ListBox1.Items.Count > 0 AndAlso Me.ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList.Item(Me.ListBox1.SelectedIndex)
                    .PositionX = Value
                End With


            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The integer Value becomes the selected layer's PositionY, the vertical offset Build writes
    ''' second.
    ''' </summary>
    Private Sub GSizer2_ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single) Handles GSizer2.ValueChanged

        Try
            If Me.ListBox1.Items.Count > 0 AndAlso Me.ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList.Item(Me.ListBox1.SelectedIndex)
                    .PositionY = Value
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The integer Value becomes the selected layer's Blur radius, written third by Build.
    ''' </summary>
    Private Sub GSizer3_ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single) Handles GSizer3.ValueChanged
        Try
            If Me.ListBox1.Items.Count > 0 AndAlso Me.ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList.Item(Me.ListBox1.SelectedIndex)
                    .Blur = Value
                End With


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The integer Value becomes the selected layer's Spread, written fourth by Build.
    ''' </summary>
    Private Sub GSizer4_ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single) Handles GSizer4.ValueChanged
        Try
            If Me.ListBox1.Items.Count > 0 AndAlso Me.ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                With ShadowList.Item(Me.ListBox1.SelectedIndex)
                    .Spread = Value
                End With


            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Loads the clicked layer into the sizers and the color flyout. Because this runs on Click,
    ''' selections made in code after Open, Parse or CurrentShadow do not fill the editors until the
    ''' user clicks.
    ''' </summary>
    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        Try
            If Me.ListBox1.Items.Count > 0 Then
                ' Without a selection there is nothing to load, and the GetType call below would
                ' fail.
                If Me.ListBox1.SelectedItem Is Nothing Then
                    Exit Sub
                End If
                If Me.ListBox1.SelectedItem.GetType Is GetType(Shadowitem) Then
                    With ShadowList.Item(Me.ListBox1.SelectedIndex)
                        ' If setting a sizer's Value raises its ValueChanged, the matching handler
                        ' writes the value back into this same layer, so the layer only changes if
                        ' the sizer limits the value it accepts.
                        GSizer4.Value = .Spread
                        GSizer3.Value = .Blur
                        GSizer2.Value = .PositionY
                        GSizer1.Value = .PositionX
                        FlyoutColorAplha1.CurrentColor = .ShadowColor
                    End With


                End If
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Any list change, whether add, remove, reset or an item-changed notification, triggers one
    ''' Build; Build itself returns early while loading is set.
    ''' </summary>
    Private Sub _shadowlist_ListChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles _shadowlist.ListChanged
        Try
            Me.Build()
            Select Case e.ListChangedType
                Case ComponentModel.ListChangedType.ItemChanged

                Case ComponentModel.ListChangedType.ItemAdded

                Case ComponentModel.ListChangedType.ItemDeleted
            End Select
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Turns the layers into a comma-separated text-shadow value in list order, stores the full
    ''' declaration in _currentShadow, reloads Wb with a page built from it and raises CssBuildt.
    ''' Nothing happens when there is no list or loading is set; an empty list still builds, giving
    ''' " text-shadow: ;".
    ''' </summary>
    Private Sub Build()

        Dim ret As String
        Dim item As Shadowitem
        Try
            If _shadowlist Is Nothing Then
                Exit Sub
            End If
            If loading Then
                Exit Sub
            End If

            ret = String.Empty

            ' Each layer becomes "Xpx Ypx Blurpx Spreadpx rgba(R,G,B,a)"; the Inset flag is not
            ' written into this text, it only travels through Save and the Open overloads.
            For i As Integer = 0 To Me._shadowlist.Count - 1
                item = Me._shadowlist.Item(i)
                With item
                    ret &= ""
                    ret &= .PositionX.ToString & "px "
                    ret &= .PositionY.ToString & "px "
                    ret &= .Blur.ToString & "px "
                    ret &= .Spread.ToString & "px rgba("
                    ret &= .ShadowColor.R.ToString & ","
                    ret &= .ShadowColor.G.ToString & ","
                    ret &= .ShadowColor.B.ToString & ","
                    ' Alpha goes from 0–255 to a fraction rounded to two places, e.g. A = 128
                    ' gives 128/255 = 0.50196 → "0.5", and A = 255 gives "1"; replacing a comma
                    ' keeps a decimal point under comma cultures. IIf adds the separating comma
                    ' after every layer but the last, e.g. "…rgba(0,0,0,1),1px 1px…".
                    ret &= Math.Round(.ShadowColor.A / 255, 2).ToString.Replace(",", ".") & ")" & IIf(i = Me._shadowlist.Count - 1, "", ",")

                End With
            Next
            ' _currentShadow keeps the property name and semicolon so it can go into a style sheet
            ' as is; getHtml receives only the bare value.
            _currentShadow = " text-shadow: " + ret + ";"
            Dim cssstr As String = getHtml(ret)

            ' Setting DocumentText loads the page asynchronously; Wb_DocumentCompleted runs when
            ' loading finishes and takes the snapshot if CaptureImage is on.
            Wb.DocumentText = cssstr
            RaiseEvent CssBuildt(_currentShadow)
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Writes the layers and colors to Filename as XML: a Shadowitems root with Title, ForeColor
    ''' and BackColor attributes and one Shadowitem element per layer. Any failure, including a list
    ''' that was never created, is rethrown; the file is written only by the final xdoc.Save, so a
    ''' failure while building the document writes nothing.
    ''' </summary>
    Public Sub Save(ByVal Filename As String)

        Dim xdoc As XDocument
        Dim xel As XElement
        Dim Nshadow As XElement
        Dim ttl As String

        Try
            xdoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            xel = New XElement("Shadowitems")
            For Each s As Shadowitem In ShadowList
                ' Values are stored with ToString; ShadowColor is the signed ToArgb integer, e.g.
                ' opaque white is -1, which the Open overloads pass back to Color.FromArgb.
                Nshadow = New XElement("Shadowitem", New XAttribute("Inset", s.Inset.ToString),
                                       New XAttribute("PositionX", s.PositionX.ToString),
                                       New XAttribute("PositionY", s.PositionY.ToString),
                                       New XAttribute("Blur", s.Blur.ToString),
                                       New XAttribute("Spread", s.Spread.ToString),
                                       New XAttribute("ShadowColor", s.ShadowColor.ToArgb.ToString)
                                       )
                xel.Add(Nshadow)

            Next

            ' Title is the file name with its extension removed by a case-insensitive text
            ' replace, e.g. "C:\Shadows\Neon.xml" gives "Neon".
            ttl = Replace(Path.GetFileName(Filename), Path.GetExtension(Filename), "", , , CompareMethod.Text)

            ' Root attributes are added after the children; on loading only ForeColor and
            ' BackColor are read back.
            xel.Add(New XAttribute("Title", ttl), _
                    New XAttribute("ForeColor", Me.ComboColor1.Text), _
                    New XAttribute("BackColor", Me.ComboColor2.Text))
            xdoc.Add(xel)
            xdoc.Save(Filename)
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Writes the same document as Save plus a snapshot of the current preview: a Mimetype
    ''' attribute "jpg" and an Image attribute holding the picture as Base64 text. An empty Filename
    ''' shows a message and returns without writing.
    ''' </summary>
    Public Sub SaveWithImage(ByVal Filename As String)

        Dim xdoc As XDocument
        Dim xel As XElement
        Dim Nshadow As XElement
        Dim ttl As String
        Dim imgstr As String

        Try
            If Filename = "" Then
                MsgBox("You have not Set Filename")
                Exit Sub
            End If
            ' The snapshot is taken from whatever page Wb shows now, whatever CaptureImage says;
            ' Using disposes the bitmap once it is encoded. If encoding fails, SetImageToBase64
            ' returns an empty string and Image is written empty.
            Using img As Bitmap = CreateImage()
                imgstr = SetImageToBase64(img)
            End Using
            xdoc = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            xel = New XElement("Shadowitems")
            ' Layer elements use exactly the same layout as Save, so the Open overloads read files
            ' from either method.
            For Each s As Shadowitem In ShadowList
                Nshadow = New XElement("Shadowitem", New XAttribute("Inset", s.Inset.ToString),
                                       New XAttribute("PositionX", s.PositionX.ToString),
                                       New XAttribute("PositionY", s.PositionY.ToString),
                                       New XAttribute("Blur", s.Blur.ToString),
                                       New XAttribute("Spread", s.Spread.ToString),
                                       New XAttribute("ShadowColor", s.ShadowColor.ToArgb.ToString)
                                       )
                xel.Add(Nshadow)

            Next

            ttl = Replace(Path.GetFileName(Filename), Path.GetExtension(Filename), "", , , CompareMethod.Text)

            xel.Add(New XAttribute("Title", ttl), _
                    New XAttribute("ForeColor", Me.ComboColor1.Text), _
                    New XAttribute("BackColor", Me.ComboColor2.Text), _
                    New XAttribute("Mimetype", "jpg"), _
                    New XAttribute("Image", imgstr))
            xdoc.Add(xel)
            xdoc.Save(Filename)
        Catch ex As Exception
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Replaces the layers and colors with those in an XML file written by Save or SaveWithImage.
    ''' Errors are shown in a message box; layers added before the error stay, and the preview is
    ''' rebuilt either way.
    ''' </summary>
    Public Sub Open(ByVal Filename As String)
        Dim ns As XNamespace = ""
        Dim shadowxname = ns.GetName("Shadowitem")


        Try
            ' Reusing an existing list keeps ListBox1's binding; its Clear raises one rebuild with
            ' no layers, because loading is not set yet.
            If ShadowList Is Nothing Then
                ShadowList = New BindingList(Of Shadowitem)
                Me.ListBox1.DataSource = ShadowList
                Me.ListBox1.DisplayMember = "ShadowColor"

            Else
                If ShadowList.Count > 0 Then
                    ShadowList.Clear()

                End If
            End If
            ' From here every Add is silent until the single Build at the end.
            loading = True

            Dim xdoc As XDocument
            ' DTDs are skipped, no external resource is resolved and whitespace nodes are dropped;
            ' Using closes the file before any layer is created.
            Dim settings As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing, .IgnoreWhitespace = True}
            Using reader As XmlReader = XmlReader.Create(Filename, settings)
                xdoc = XDocument.Load(reader)
            End Using

            ' Lazy query over the Shadowitem children of the root element; nothing is read until
            ' the loop enumerates it, so a missing attribute surfaces there as a
            ' NullReferenceException. The attribute strings are converted implicitly to the
            ' Shadowitem property types, and the ShadowColor integer goes back through
            ' Color.FromArgb.
            Dim items = From i In xdoc.Elements().Elements(shadowxname)
                             Select New Shadowitem With
                                    {
                                     .Inset = Val(i.Attribute("Inset").Value) <> 0,
                                     .PositionX = i.Attribute("PositionX").Value.ToString,
                                     .PositionY = i.Attribute("PositionY").Value.ToString,
                                     .Blur = i.Attribute("Blur").Value.ToString,
                                     .Spread = i.Attribute("Spread").Value.ToString,
                                     .ShadowColor = Color.FromArgb(i.Attribute("ShadowColor").Value.ToString)
                                    }
            If items IsNot Nothing Then
                ' items.Count runs the whole query once and each items(i) runs it again up to
                ' index i, so every added Shadowitem is a newly built object.
                For i As Integer = 0 To items.Count - 1
                    Me.ShadowList.Add(items(i))
                Next
            End If
            ' The last loaded layer is selected; the sizers are filled only on the next click.
            If ShadowList.Count > 0 Then
                ListBox1.SelectedIndex = ShadowList.Count - 1
            End If

            Dim xroot As XElement
            xroot = xdoc.Elements.First

            ' Colors are read only when the root has attributes; if it has some but lacks
            ' ForeColor or BackColor, .Value on Nothing throws and the message box reports it. An
            ' empty attribute keeps the current combo text.
            If xroot.HasAttributes Then
                Dim s As String
                s = String.Empty
                s = xroot.Attribute("ForeColor").Value
                If s <> "" Then
                    ComboColor1.Text = s
                End If

                s = xroot.Attribute("BackColor").Value
                If s <> "" Then
                    ComboColor2.Text = s
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Outside the Try, so even after an error loading is cleared and the preview shows
        ' whatever was loaded.
        loading = False
        Build()

    End Sub

    ''' <summary>
    ''' Same steps as Open(Filename) for a document already in memory, except that errors are
    ''' swallowed without a message.
    ''' </summary>
    Public Sub Open(ByVal xdoc As XDocument)
        Dim ns As XNamespace = ""
        Dim shadowxname = ns.GetName("Shadowitem")

        Try
            If ShadowList Is Nothing Then
                ShadowList = New BindingList(Of Shadowitem)
                Me.ListBox1.DataSource = ShadowList
                Me.ListBox1.DisplayMember = "ShadowColor"

            Else
                If ShadowList.Count > 0 Then
                    ShadowList.Clear()

                End If
            End If
            loading = True

            ' Same projection as in Open(Filename): Shadowitem children of the root, read lazily
            ' by the loop below.
            Dim items = From i In xdoc.Elements().Elements(shadowxname)
                             Select New Shadowitem With
                                    {
                                     .Inset = Val(i.Attribute("Inset").Value) <> 0,
                                     .PositionX = i.Attribute("PositionX").Value.ToString,
                                     .PositionY = i.Attribute("PositionY").Value.ToString,
                                     .Blur = i.Attribute("Blur").Value.ToString,
                                     .Spread = i.Attribute("Spread").Value.ToString,
                                     .ShadowColor = Color.FromArgb(i.Attribute("ShadowColor").Value.ToString)
                                    }
            If items IsNot Nothing Then
                For i As Integer = 0 To items.Count - 1
                    Me.ShadowList.Add(items(i))
                Next
            End If
            If ShadowList.Count > 0 Then
                ListBox1.SelectedIndex = ShadowList.Count - 1
            End If

            Dim xroot As XElement
            xroot = xdoc.Elements.First

            If xroot.HasAttributes Then
                Dim s As String
                s = String.Empty
                s = xroot.Attribute("ForeColor").Value
                If s <> "" Then
                    ComboColor1.Text = s
                End If

                s = xroot.Attribute("BackColor").Value
                If s <> "" Then
                    ComboColor2.Text = s
                End If
            End If

        Catch ex As Exception

        End Try
        loading = False
        Build()

    End Sub
    ''' <summary>
    ''' Reads the same file layout as Open(Filename), layers and colors only, but selects the first
    ''' layer instead of the last.
    ''' </summary>
    Public Sub OpenWithImage(ByVal Filename As String)
        Dim ns As XNamespace = ""
        Dim shadowxname = ns.GetName("Shadowitem")
        Try
            If ShadowList Is Nothing Then
                ShadowList = New BindingList(Of Shadowitem)
                Me.ListBox1.DataSource = ShadowList
                Me.ListBox1.DisplayMember = "ShadowColor"
            Else
                If ShadowList.Count > 0 Then
                    ShadowList.Clear()
                End If


            End If
            loading = True

            Dim xdoc As XDocument
            Dim settings As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing, .IgnoreWhitespace = True}
            Using reader As XmlReader = XmlReader.Create(Filename, settings)
                xdoc = XDocument.Load(reader)
            End Using

            Dim items = From i In xdoc.Elements().Elements(shadowxname)
                             Select New Shadowitem With
                                    {
                                     .Inset = Val(i.Attribute("Inset").Value) <> 0,
                                     .PositionX = i.Attribute("PositionX").Value.ToString,
                                     .PositionY = i.Attribute("PositionY").Value.ToString,
                                     .Blur = i.Attribute("Blur").Value.ToString,
                                     .Spread = i.Attribute("Spread").Value.ToString,
                                     .ShadowColor = Color.FromArgb(i.Attribute("ShadowColor").Value.ToString)
                                    }
            If items IsNot Nothing Then
                For i As Integer = 0 To items.Count - 1
                    Me.ShadowList.Add(items(i))
                Next
            End If
            If ShadowList.Count > 0 Then
                ' The first layer, not the last, is selected after this load.
                ListBox1.SelectedIndex = 0
            End If

            Dim xroot As XElement
            xroot = xdoc.Elements.First

            If xroot.HasAttributes Then
                Dim s As String
                s = String.Empty
                s = xroot.Attribute("ForeColor").Value
                If s <> "" Then
                    ComboColor1.Text = s
                End If

                s = xroot.Attribute("BackColor").Value
                If s <> "" Then
                    ComboColor2.Text = s
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        loading = False
        Build()

    End Sub
    ''' <summary>
    ''' Rebuild so the page CSS picks up the new ComboColor1 text.
    ''' </summary>
    Private Sub ComboColor1_ColorChanged(ByVal htmlcolor As String) Handles ComboColor1.ColorChanged
        Try
            Build()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuild so the page and #neon background pick up the new ComboColor2 text.
    ''' </summary>
    Private Sub ComboColor2_ColorChanged(ByVal htmlcolor As String) Handles ComboColor2.ColorChanged
        Try
            Build()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Parses clipboard text as CSS text-shadow, e.g. a declaration copied with CmdCopy. Parse
    ''' replaces the whole list rather than appending to it, so pasting discards the current layers.
    ''' </summary>
    Private Sub CmdPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdPaste.Click
        Try
            ' With no text on the clipboard GetText returns an empty string, and the check below
            ' makes the paste a no-op.
            Dim sh As String = My.Computer.Clipboard.GetText


            If sh <> "" Then
                loading = True
                Parse(sh)
                loading = False
                Build()
            End If


        Catch ex As Exception

        End Try
        ' Cleared again after the Try so a failure between setting and clearing cannot leave Build
        ' disabled.
        loading = False
    End Sub

    Private Sub Parse(ByVal value As String)
        Dim singelshadow As String()
        Dim shadowadvanced As String()
        Dim s As String
        Dim str As String
        Try
            s = value
            ' All three removals ignore case, e.g. "text-shadow: 1px 2px 3px rgba(10,20,30,0.5);"
            ' becomes " 1px 2px 3px rgba(10,20,30,0.5)".
            s = Replace(Replace(Replace(s, "text-shadow", "", , , CompareMethod.Text), ":", "", , , CompareMethod.Text), ";", "", , , CompareMethod.Text)
            s = Regex.Replace(s, "/\*.+?\*/", String.Empty, RegexOptions.Singleline)


            singelshadow = New String() {}
            ' Splitting on every comma breaks the example into " 1px 2px 3px rgba(10", "20", "30"
            ' and "0.5)"; RemoveEmptyEntries drops only zero-length pieces, while whitespace-only
            ' ones are caught by the trim below.
            singelshadow = s.Split(New String() {","}, System.StringSplitOptions.RemoveEmptyEntries)

            ' Assigning a new list through ShadowList rebinds ListBox1 and moves the ListChanged
            ' subscription; each Add below raises ListChanged, which Build ignores only if the
            ' caller has set loading.
            ShadowList = New ComponentModel.BindingList(Of Shadowitem)

            Dim shadow As Shadowitem
            Dim parts As Integer
            Dim asvalue As Integer
            Dim g As Integer
            Dim b As Integer
            Dim a As Double
            Dim r As Integer
            Dim hue As Integer
            Dim sat As Integer
            Dim lum As Integer
            Dim hs As HSL

            ' The index is also advanced inside the body to step over pieces already consumed as
            ' color components.
            For i As Integer = 0 To singelshadow.Count - 1
                Try
                    str = singelshadow(i).Trim

                    If str = "" Then
                        Continue For
                    End If

                    ' Removes CR+LF pairs left inside the piece by multi-line input.
                    str = Replace(str, ControlChars.NewLine, "", , , CompareMethod.Text).Trim
                    ' Color syntaxes are tested in the order rgba, rgb, #, hsla, hsl(, then named
                    ' colors; rgba has to come before rgb because every rgba piece also contains
                    ' "rgb".
                    If str.ToLower.Contains("rgba") Then
                        shadow = New Shadowitem
                        ' inset may stand anywhere in the layer; removing it leaves only offsets
                        ' and color, so the token positions below hold.
                        If str.ToLower.Contains("inset") Then
                            shadow.Inset = True
                            str = Replace(str, "inset", "", , , CompareMethod.Text)
                        End If


                        ' The token count picks the form: 5 = x y blur spread color, 4 = x y blur
                        ' color with spread 0, 3 = x y color with blur and spread 0; the color is
                        ' always read from the last token and any other count adds nothing.
                        shadowadvanced = str.Split(New String() {" "}, System.StringSplitOptions.RemoveEmptyEntries)
                        If shadowadvanced.Count = 5 Then
                            s = shadowadvanced(0)
                            ' px and pt are stripped case-insensitively and the rest converts
                            ' implicitly to the property type, so "-2px" gives -2; a value with
                            ' another unit such as "2em" fails conversion and the whole piece is
                            ' skipped.
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            s = shadowadvanced(3)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Spread = s
                            s = shadowadvanced(4)
                            If s.ToLower.Contains("rgba") Then
                                'Replace 'rgba' Case insensitive
                                parts = CInt(Replace(Replace(s, "rgba", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                ' Green, blue and alpha are the next three pieces, the alpha
                                ' without its ")". If the text ends early, indexing past the array
                                ' throws and the inner Catch drops this layer.
                                g = CInt(singelshadow(i + 1).Trim)
                                b = CInt(singelshadow(i + 2).Trim)
                                a = Double.Parse(Replace(singelshadow(i + 3), ")", "", , , CompareMethod.Text).Trim)

                                ' Alpha fraction to 0–255: 0.5 × 255 = 127.5, and CInt rounds
                                ' halves to even, giving 128, the value Build turns back into 0.5.
                                asvalue = CInt(255 * a)
                                ' Steps over the green, blue and alpha pieces so they are not
                                ' parsed as layers.
                                i += 3
                                ' checkmaxmin keeps each channel within 0–255 before FromArgb,
                                ' which throws for values such as 300 or -1.
                                shadow.ShadowColor = Color.FromArgb(checkmaxmin(asvalue), checkmaxmin(parts), checkmaxmin(g), checkmaxmin(b))
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 4 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            shadow.Spread = 0
                            s = shadowadvanced(3)
                            If s.ToLower.Contains("rgba") Then
                                'Replace 'rgba' Case insensitive
                                parts = CInt(Replace(Replace(s, "rgba", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                ' Same reading as the five-token case; spread was set to 0 above
                                ' because this form has no spread token.
                                g = CInt(singelshadow(i + 1).Trim)
                                b = CInt(singelshadow(i + 2).Trim)
                                a = Double.Parse(Replace(singelshadow(i + 3), ")", "", , , CompareMethod.Text).Trim)

                                asvalue = CInt(255 * a)
                                i += 3
                                shadow.ShadowColor = Color.FromArgb(checkmaxmin(asvalue), checkmaxmin(parts), checkmaxmin(g), checkmaxmin(b))
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 3 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            ' The three-token form carries no blur or spread, so both are zero.
                            shadow.Blur = 0
                            shadow.Spread = 0
                            s = shadowadvanced(2)
                            If s.ToLower.Contains("rgba") Then
                                'Replace 'rgba' Case insensitive
                                parts = CInt(Replace(Replace(s, "rgba", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                g = CInt(singelshadow(i + 1).Trim)
                                b = CInt(singelshadow(i + 2).Trim)
                                a = Double.Parse(Replace(singelshadow(i + 3), ")", "", , , CompareMethod.Text).Trim)

                                asvalue = CInt(255 * a)
                                i += 2
                                shadow.ShadowColor = Color.FromArgb(checkmaxmin(asvalue), checkmaxmin(parts), checkmaxmin(g), checkmaxmin(b))
                                ShadowList.Add(shadow)
                            End If
                        End If
                    ElseIf str.ToLower.Contains("rgb") Then
                        shadow = New Shadowitem
                        If str.ToLower.Contains("inset") Then
                            shadow.Inset = True
                            str = Replace(str, "inset", "", , , CompareMethod.Text)
                        End If


                        shadowadvanced = str.Split(New String() {" "}, System.StringSplitOptions.RemoveEmptyEntries)
                        If shadowadvanced.Count = 5 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            s = shadowadvanced(3)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Spread = s
                            s = shadowadvanced(4)
                            If s.ToLower.Contains("rgb") Then


                                ' In the rgb branch asvalue holds red, r holds green and b holds
                                ' blue; only two pieces follow the first, the second carrying the
                                ' ")". Alpha is fixed at 255, so the layer is opaque.
                                asvalue = CInt(Replace(Replace(s, "rgb", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                r = CInt(singelshadow(i + 1).Trim)
                                b = CInt(Replace(singelshadow(i + 2).Trim, ")", "", , , CompareMethod.Text))


                                ' Steps over the green and blue pieces.
                                i += 2
                                shadow.ShadowColor = Color.FromArgb(255, checkmaxmin(asvalue), checkmaxmin(r), checkmaxmin(b))
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 4 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            shadow.Spread = 0
                            s = shadowadvanced(3)
                            If s.ToLower.Contains("rgb") Then

                                ' Same rgb reading as the five-token case, with spread set to 0
                                ' above.
                                asvalue = CInt(Replace(Replace(s, "rgb", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                r = CInt(singelshadow(i + 1).Trim)
                                b = CInt(Replace(singelshadow(i + 2).Trim, ")", "", , , CompareMethod.Text))

                                i += 2
                                shadow.ShadowColor = Color.FromArgb(255, checkmaxmin(asvalue), checkmaxmin(r), checkmaxmin(b))
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 3 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            shadow.Blur = 0
                            shadow.Spread = 0
                            s = shadowadvanced(2)
                            If s.ToLower.Contains("rgb") Then
                                asvalue = CInt(Replace(Replace(s, "rgb", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                r = CInt(singelshadow(i + 1).Trim)
                                b = CInt(Replace(singelshadow(i + 2).Trim, ")", "", , , CompareMethod.Text))

                                i += 1
                                shadow.ShadowColor = Color.FromArgb(255, checkmaxmin(asvalue), checkmaxmin(r), checkmaxmin(b))
                                ShadowList.Add(shadow)
                            End If
                        End If
                    ElseIf str.ToLower.Contains("#") Then

                        shadow = New Shadowitem
                        If str.ToLower.Contains("inset") Then
                            shadow.Inset = True
                            str = Replace(str, "inset", "", , , CompareMethod.Text)
                        End If


                        shadowadvanced = str.Split(New String() {" "}, System.StringSplitOptions.RemoveEmptyEntries)
                        If shadowadvanced.Count = 5 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            s = shadowadvanced(3)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Spread = s
                            s = shadowadvanced(4)
                            If s.ToLower.Contains("#") Then
                                ' ColorTranslator.FromHtml reads forms such as "#fff" or
                                ' "#1e90ff"; copying the channels through FromArgb keeps only the
                                ' ARGB value of the parsed color.
                                Dim parsedColor As System.Drawing.Color = ColorTranslator.FromHtml(s.Trim)
                                shadow.ShadowColor = Color.FromArgb(parsedColor.A, parsedColor.R, parsedColor.G, parsedColor.B)
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 4 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            shadow.Spread = 0
                            s = shadowadvanced(3)
                            If s.ToLower.Contains("#") Then
                                ' Same hex reading as the five-token case, with spread set to 0
                                ' above.
                                Dim parsedColor As System.Drawing.Color = ColorTranslator.FromHtml(s.Trim)
                                shadow.ShadowColor = Color.FromArgb(parsedColor.A, parsedColor.R, parsedColor.G, parsedColor.B)
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 3 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            shadow.Blur = 0
                            shadow.Spread = 0
                            s = shadowadvanced(2)

                            If s.ToLower.Contains("#") Then
                                Dim parsedColor As System.Drawing.Color = ColorTranslator.FromHtml(s.Trim)
                                shadow.ShadowColor = Color.FromArgb(parsedColor.A, parsedColor.R, parsedColor.G, parsedColor.B)
                                ShadowList.Add(shadow)
                            End If
                        End If

                    ElseIf str.ToLower.Contains("hsla") Then

                        shadow = New Shadowitem
                        If str.ToLower.Contains("inset") Then
                            shadow.Inset = True
                            str = Replace(str, "inset", "", , , CompareMethod.Text)
                        End If


                        shadowadvanced = str.Split(New String() {" "}, System.StringSplitOptions.RemoveEmptyEntries)
                        If shadowadvanced.Count = 5 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            s = shadowadvanced(3)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Spread = s
                            s = shadowadvanced(4)
                            If s.ToLower.Contains("hsla") Then
                                ' hue comes from "hsla(120"; saturation and lightness are whole
                                ' percentages with "%" removed, divided by 100 for the HSL value,
                                ' so "50%" becomes 0.5. Alpha is the fourth piece, scaled to 0–255
                                ' and clamped as in rgba, while the channels from
                                ' ColorHelper.HSLtoRGB are passed on unclamped.
                                hue = CInt(Replace(Replace(s, "hsla", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                sat = CInt(Replace(singelshadow(i + 1).Trim, "%", "", , , CompareMethod.Text))
                                lum = CInt(Replace(singelshadow(i + 2).Trim, "%", "", , , CompareMethod.Text))
                                a = CDbl(Double.Parse(Replace(singelshadow(i + 3), ")", "", , , CompareMethod.Text).Trim))
                                parts = CInt(255 * a)
                                hs = New HSL(hue, sat / 100, lum / 100)
                                Dim rgbColor As RGB = ColorHelper.HSLtoRGB(hs)
                                ' Steps over the saturation, lightness and alpha pieces.
                                i += 3

                                shadow.ShadowColor = Color.FromArgb(checkmaxmin(parts), rgbColor.Red, rgbColor.Green, rgbColor.Blue)
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 4 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            shadow.Spread = 0
                            s = shadowadvanced(3)
                            If s.ToLower.Contains("hsla") Then
                                ' Same hsla reading as the five-token case, with spread set to 0
                                ' above.
                                hue = CInt(Replace(Replace(s, "hsla", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                sat = CInt(Replace(singelshadow(i + 1).Trim, "%", "", , , CompareMethod.Text))
                                lum = CInt(Replace(singelshadow(i + 2).Trim, "%", "", , , CompareMethod.Text))
                                a = CDbl(Double.Parse(Replace(singelshadow(i + 3), ")", "", , , CompareMethod.Text).Trim))
                                parts = CInt(255 * a)
                                hs = New HSL(hue, sat / 100, lum / 100)
                                Dim rgbColor As RGB = ColorHelper.HSLtoRGB(hs)
                                i += 3
                                shadow.ShadowColor = Color.FromArgb(checkmaxmin(parts), rgbColor.Red, rgbColor.Green, rgbColor.Blue)
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 3 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            shadow.Blur = 0
                            shadow.Spread = 0
                            s = shadowadvanced(2)
                            If s.ToLower.Contains("hsla") Then
                                hue = CInt(Replace(Replace(s, "hsla", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                sat = CInt(Replace(singelshadow(i + 1).Trim, "%", "", , , CompareMethod.Text))
                                lum = CInt(Replace(singelshadow(i + 2).Trim, "%", "", , , CompareMethod.Text))
                                a = CDbl(Double.Parse(Replace(singelshadow(i + 3), ")", "", , , CompareMethod.Text).Trim))
                                parts = CInt(255 * a)
                                hs = New HSL(hue, sat / 100, lum / 100)
                                Dim rgbColor As RGB = ColorHelper.HSLtoRGB(hs)
                                i += 2
                                shadow.ShadowColor = Color.FromArgb(checkmaxmin(parts), rgbColor.Red, rgbColor.Green, rgbColor.Blue)

                                ShadowList.Add(shadow)
                            End If
                        End If


                    ElseIf str.ToLower.Contains("hsl(") Then
                        shadow = New Shadowitem
                        If str.ToLower.Contains("inset") Then
                            shadow.Inset = True
                            str = Replace(str, "inset", "", , , CompareMethod.Text)
                        End If


                        shadowadvanced = str.Split(New String() {" "}, System.StringSplitOptions.RemoveEmptyEntries)
                        If shadowadvanced.Count = 5 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            s = shadowadvanced(3)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Spread = s
                            s = shadowadvanced(4)
                            If s.ToLower.Contains("hsl(") Then

                                ' Like hsla but with three parts: the lightness piece carries the
                                ' ")" and alpha is fixed at 255.
                                hue = CInt(Replace(Replace(s, "hsl(", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                sat = CInt(Replace(singelshadow(i + 1).Trim, "%", "", , , CompareMethod.Text))
                                lum = CInt(Replace(Replace(singelshadow(i + 2).Trim, "%", "", , , CompareMethod.Text), ")", "", , , CompareMethod.Text))

                                hs = New HSL(hue, sat / 100, lum / 100)
                                Dim rgbColor As RGB = ColorHelper.HSLtoRGB(hs)
                                ' Steps over the saturation and lightness pieces.
                                i += 2
                                shadow.ShadowColor = Color.FromArgb(255, rgbColor.Red, rgbColor.Green, rgbColor.Blue)
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 4 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            shadow.Spread = 0
                            s = shadowadvanced(3)
                            If s.ToLower.Contains("hsl(") Then

                                hue = CInt(Replace(Replace(s, "hsl(", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                sat = CInt(Replace(singelshadow(i + 1).Trim, "%", "", , , CompareMethod.Text))
                                lum = CInt(Replace(Replace(singelshadow(i + 2).Trim, "%", "", , , CompareMethod.Text), ")", "", , , CompareMethod.Text))

                                hs = New HSL(hue, sat / 100, lum / 100)
                                Dim rgbColor As RGB = ColorHelper.HSLtoRGB(hs)
                                i += 2
                                shadow.ShadowColor = Color.FromArgb(255, rgbColor.Red, rgbColor.Green, rgbColor.Blue)
                                ShadowList.Add(shadow)
                            End If
                        ElseIf shadowadvanced.Count = 3 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            shadow.Blur = 0
                            shadow.Spread = 0
                            s = shadowadvanced(2)
                            If s.ToLower.Contains("hsl(") Then

                                hue = CInt(Replace(Replace(s, "hsl(", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim)
                                sat = CInt(Replace(singelshadow(i + 1).Trim, "%", "", , , CompareMethod.Text))
                                lum = CInt(Replace(Replace(singelshadow(i + 2).Trim, "%", "", , , CompareMethod.Text), ")", "", , , CompareMethod.Text))

                                hs = New HSL(hue, sat / 100, lum / 100)
                                Dim rgbColor As RGB = ColorHelper.HSLtoRGB(hs)
                                i += 1
                                shadow.ShadowColor = Color.FromArgb(255, rgbColor.Red, rgbColor.Green, rgbColor.Blue)
                                ShadowList.Add(shadow)
                            End If
                        End If
                    ElseIf Me.ContainKnownColor(str) Then


                        ' Named colors such as "red" or "darkred" go through
                        ' ColorTranslator.FromHtml, which accepts color names as well as hex
                        ' forms.
                        shadow = New Shadowitem
                        If str.ToLower.Contains("inset") Then
                            shadow.Inset = True
                            str = Replace(str, "inset", "", , , CompareMethod.Text)
                        End If


                        shadowadvanced = str.Split(New String() {" "}, System.StringSplitOptions.RemoveEmptyEntries)
                        If shadowadvanced.Count = 5 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            s = shadowadvanced(3)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Spread = s
                            s = shadowadvanced(4)
                            ' The last token is checked on its own here, so a piece whose name
                            ' sits elsewhere adds no layer.
                            If Me.ContainKnownColor(s) Then

                                Dim parsedColor As System.Drawing.Color = ColorTranslator.FromHtml(s.Trim)
                                shadow.ShadowColor = Color.FromArgb(parsedColor.A, parsedColor.R, parsedColor.G, parsedColor.B)
                                ShadowList.Add(shadow)

                            End If
                        ElseIf shadowadvanced.Count = 4 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            s = shadowadvanced(2)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.Blur = s
                            shadow.Spread = 0
                            s = shadowadvanced(3)
                            If Me.ContainKnownColor(s) Then

                                Dim parsedColor As System.Drawing.Color = ColorTranslator.FromHtml(s.Trim)
                                shadow.ShadowColor = Color.FromArgb(parsedColor.A, parsedColor.R, parsedColor.G, parsedColor.B)
                                ShadowList.Add(shadow)

                            End If
                        ElseIf shadowadvanced.Count = 3 Then
                            s = shadowadvanced(0)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionX = s
                            s = shadowadvanced(1)
                            s = Replace(Replace(s, "px", "", , , CompareMethod.Text), "pt", "", , , CompareMethod.Text).Trim
                            shadow.PositionY = s
                            shadow.Blur = 0
                            shadow.Spread = 0
                            s = shadowadvanced(2)

                            If Me.ContainKnownColor(s) Then

                                Dim parsedColor As System.Drawing.Color = ColorTranslator.FromHtml(s.Trim)
                                shadow.ShadowColor = Color.FromArgb(parsedColor.A, parsedColor.R, parsedColor.G, parsedColor.B)
                                ShadowList.Add(shadow)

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
    ''' Clamps a channel into 0–255: -5 gives 0, 300 gives 255, 128 stays 128.
    ''' </summary>
    Private Function checkmaxmin(ByVal col As Integer) As Integer
        checkmaxmin = col
        Try
            If col < 0 Then
                checkmaxmin = 0
                Exit Function
            End If
            If col > 255 Then
                checkmaxmin = 255
            End If
        Catch ex As Exception
            checkmaxmin = 255
        End Try

    End Function
    ''' <summary>
    ''' True when any space-separated token of col contains one of the listed CSS color names as a
    ''' substring; the token is lowercased and trimmed, the names are all lowercase. Substring
    ''' matching means "darkred" and "red" both pass, as would any longer token that merely contains
    ''' a listed name.
    ''' </summary>
    Private Function ContainKnownColor(ByVal col As String) As Boolean
        Try
            Dim s As String()
            ' Splitting on spaces lets a whole layer such as "1px 2px red" be tested as well as a
            ' single color token.
            s = col.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)

            Dim knownColors As String() = New String() _
                           {
                           "transparent",
                           "aliceblue",
                           "antiquewhite",
                           "aqua",
                           "aquamarine",
                           "azure",
                           "beige",
                           "bisque",
                           "black",
                           "blanchedalmond",
                           "blue",
                           "blueviolet",
                           "brown",
                           "burlywood",
                           "cadetblue",
                           "chartreuse",
                           "chocolate",
                           "coral",
                           "cornflowerblue",
                           "cornsilk",
                           "crimson",
                           "cyan",
                           "darkblue",
                           "darkcyan",
                           "darkgoldenrod",
                           "darkgray",
                           "darkgreen",
                           "darkkhaki",
                           "darkmagenta",
                           "darkolivegreen",
                           "darkorange",
                           "darkorchid",
                           "darkred",
                           "darksalmon",
                           "darkseagreen",
                           "darkslateblue",
                           "darkslategray",
                           "darkturquoise",
                           "darkviolet",
                           "deeppink",
                           "deepskyblue",
                           "dimgray",
                           "dodgerblue",
                           "firebrick",
                           "floralwhite",
                           "forestgreen",
                           "fuchsia",
                           "gainsboro",
                           "ghostwhite",
                           "gold",
                           "goldenrod",
                           "gray",
                           "green",
                           "greenyellow",
                           "honeydew",
                           "hotpink",
                           "indianred",
                           "indigo",
                           "ivory",
                           "khaki",
                           "lavender",
                           "lavenderblush",
                           "lawngreen",
                           "lemonchiffon",
                           "lightblue",
                           "lightcoral",
                           "lightcyan",
                           "lightgoldenrodyellow",
                           "lightgray",
                           "lightgreen",
                           "lightpink",
                           "lightsalmon",
                           "lightseagreen",
                           "lightskyblue",
                           "lightslategray",
                           "lightsteelblue",
                           "lightyellow",
                           "lime",
                           "limegreen",
                           "linen",
                           "magenta",
                           "maroon",
                           "mediumaquamarine",
                           "mediumblue",
                           "mediumorchid",
                           "mediumpurple",
                           "mediumseagreen",
                           "mediumslateblue",
                           "mediumspringgreen",
                           "mediumturquoise",
                           "mediumvioletred",
                           "midnightblue",
                           "mintcream",
                           "mistyrose",
                           "moccasin",
                           "navajowhite",
                           "navy",
                           "oldlace",
                           "olive",
                           "olivedrab",
                           "orange",
                           "orangered",
                           "orchid",
                           "palegoldenrod",
                           "palegreen",
                           "paleturquoise",
                           "palevioletred",
                           "papayawhip",
                           "peachpuff",
                           "peru",
                           "pink",
                           "plum",
                           "powderblue",
                           "purple",
                           "red",
                           "rosybrown",
                           "royalblue",
                           "saddlebrown",
                           "salmon",
                           "sandybrown",
                           "seagreen",
                           "seashell",
                           "sienna",
                           "silver",
                           "skyblue",
                           "slateblue",
                           "slategray",
                           "snow",
                           "springgreen",
                           "steelblue",
                           "tan",
                           "teal",
                           "thistle",
                           "tomato",
                           "turquoise",
                           "violet",
                           "wheat",
                           "white",
                           "whitesmoke",
                           "yellow",
                           "yellowgreen"
                           }

            ' Cross join of names and tokens; FirstOrDefault gives Nothing when no pair matches,
            ' and VB's <> treats Nothing like an empty string, so the check below falls through to
            ' False.
            Dim ret As String = (From n In knownColors, n1 In s _
                   Where n1.ToLower.Trim().Contains(n) _
                   Select n).FirstOrDefault

            If ret <> "" Then
                ContainKnownColor = True
                Exit Function
            End If


        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Exact, case-insensitive, trimmed match of a single value against the same names, unlike
    ''' ContainKnownColor's substring test: "DarkRed " gives True, "darkred2" gives False.
    ''' </summary>
    Private Function IsknowColor(ByVal col As String) As Boolean
        Dim n As String = col.ToLower.Trim
        Select Case n
            Case "transparent",
                "aliceblue",
                "antiquewhite",
                "aqua",
                "aquamarine",
                "azure",
                "beige",
                "bisque",
                "black",
                "blanchedalmond",
                "blue",
                "blueviolet",
                "brown",
                "burlywood",
                "cadetblue",
                "chartreuse",
                "chocolate",
                "coral",
                "cornflowerblue",
                "cornsilk",
                "crimson",
                "cyan",
                "darkblue",
                "darkcyan",
                "darkgoldenrod",
                "darkgray",
                "darkgreen",
                "darkkhaki",
                "darkmagenta",
                "darkolivegreen",
                "darkorange",
                "darkorchid",
                "darkred",
                "darksalmon",
                "darkseagreen",
                "darkslateblue",
                "darkslategray",
                "darkturquoise",
                "darkviolet",
                "deeppink",
                "deepskyblue",
                "dimgray",
                "dodgerblue",
                "firebrick",
                "floralwhite",
                "forestgreen",
                "fuchsia",
                "gainsboro",
                "ghostwhite",
                "gold",
                "goldenrod",
                "gray",
                "green",
                "greenyellow",
                "honeydew",
                "hotpink",
                "indianred",
                "indigo",
                "ivory",
                "khaki",
                "lavender",
                "lavenderblush",
                "lawngreen",
                "lemonchiffon",
                "lightblue",
                "lightcoral",
                "lightcyan",
                "lightgoldenrodyellow",
                "lightgray",
                "lightgreen",
                "lightpink",
                "lightsalmon",
                "lightseagreen",
                "lightskyblue",
                "lightslategray",
                "lightsteelblue",
                "lightyellow",
                "lime",
                "limegreen",
                "linen",
                "magenta",
                "maroon",
                "mediumaquamarine",
                "mediumblue",
                "mediumorchid",
                "mediumpurple",
                "mediumseagreen",
                "mediumslateblue",
                "mediumspringgreen",
                "mediumturquoise",
                "mediumvioletred",
                "midnightblue",
                "mintcream",
                "mistyrose",
                "moccasin",
                "navajowhite",
                "navy",
                "oldlace",
                "olive",
                "olivedrab",
                "orange",
                "orangered",
                "orchid",
                "palegoldenrod",
                "palegreen",
                "paleturquoise",
                "palevioletred",
                "papayawhip",
                "peachpuff",
                "peru",
                "pink",
                "plum",
                "powderblue",
                "purple",
                "red",
                "rosybrown",
                "royalblue",
                "saddlebrown",
                "salmon",
                "sandybrown",
                "seagreen",
                "seashell",
                "sienna",
                "silver",
                "skyblue",
                "slateblue",
                "slategray",
                "snow",
                "springgreen",
                "steelblue",
                "tan",
                "teal",
                "thistle",
                "tomato",
                "turquoise",
                "violet",
                "wheat",
                "white",
                "whitesmoke",
                "yellow",
                "yellowgreen"
                Return True
        End Select

        Return False
    End Function

    ''' <summary>
    ''' Copies the last built declaration, property name and semicolon included; Parse strips those
    ''' again, so a copy then paste rebuilds the layers, with alpha limited to the two decimals
    ''' Build writes, e.g. A = 100 becomes 0.39 and returns as 99.
    ''' </summary>
    Private Sub CmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCopy.Click
        Try
            If Me._currentShadow <> "" Then
                My.Computer.Clipboard.SetText(Me._currentShadow)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs after each page load started by Build; when CaptureImage is on, draws the rendered page
    ''' into a bitmap of the body's full scroll size and raises ImageCaptured with it.
    ''' </summary>
    Private Sub Wb_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles Wb.DocumentCompleted
        Try
            If Not Me.CaptureImage Then
                Exit Sub
            End If

            ' The body's scroll rectangle gives the page size; source and destination rectangles
            ' are the same, so the page is drawn at 1:1 from the top-left corner.
            Dim bSize As Rectangle = Wb.Document.Body.ScrollRectangle
            Dim destRect As New Rectangle With {.Location = New Point(0, 0), .Size = New Size(bSize.Width, bSize.Height)}
            Dim docRect As Rectangle = destRect

            Dim bmp As New System.Drawing.Bitmap(docRect.Width, docRect.Height)
            ' IViewObject is the COM drawing interface of the loaded document; Draw with aspect 1
            ' (content) and lindex -1 renders the whole view into the bitmap's device context.
            Dim ieDocument = TryCast(Wb.Document.DomDocument, IViewObject)
            Using bitmapGraphics = System.Drawing.Graphics.FromImage(bmp)
                ' GetHdc locks the Graphics, so ReleaseHdc has to follow before the Graphics is
                ' used again or disposed.
                Dim hdc = bitmapGraphics.GetHdc()
                ieDocument.Draw(1, -1, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero, hdc, docRect, destRect, IntPtr.Zero, 0)
                bitmapGraphics.ReleaseHdc(hdc)
            End Using

            ' The bitmap is not disposed here; whoever handles the event owns it.
            RaiseEvent ImageCaptured(bmp)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns a snapshot of the current preview for SaveWithImage. A blank 200×200 bitmap is the
    ''' fallback: if the document or body is not available, or the body has zero width or height so
    ''' the Bitmap constructor throws, that blank bitmap is returned.
    ''' </summary>
    Private Function CreateImage() As System.Drawing.Bitmap

        Dim bmp As New Bitmap(200, 200)

        Try
            Dim bSize As Rectangle = Wb.Document.Body.ScrollRectangle
            Dim destRect As New Rectangle With {.Location = New Point(0, 0), .Size = New Size(bSize.Width, bSize.Height)}
            Dim docRect As Rectangle = destRect

            Dim captured As New Bitmap(docRect.Width, docRect.Height)
            ' The fallback is disposed only after the captured bitmap exists, so exactly one
            ' bitmap is returned and the caller owns it.
            bmp.Dispose()
            bmp = captured
            Dim ieDocument = TryCast(Wb.Document.DomDocument, IViewObject)
            Using bitmapGraphics = System.Drawing.Graphics.FromImage(bmp)
                Dim hdc = bitmapGraphics.GetHdc()
                ieDocument.Draw(1, -1, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero, hdc, docRect, destRect, IntPtr.Zero, 0)
                bitmapGraphics.ReleaseHdc(hdc)
                ' Returning inside Using still disposes the Graphics but leaves the returned
                ' bitmap alive.
                Return bmp
            End Using
        Catch ex As Exception

        End Try

        Return bmp


    End Function

    ''' <summary>
    ''' Turns Base64 text back into an image through ImageTool. Blank input and a failed conversion
    ''' both give Nothing, while text that is not valid Base64 makes Convert.FromBase64String throw
    ''' a FormatException to the caller, since that call sits outside the Try.
    ''' </summary>
    Private Function GetimageFromBase64(ByVal str As String) As System.Drawing.Image
        Dim img As System.Drawing.Image = Nothing
        If str.Trim = "" Then
            Return img
        End If

        Dim IT As New ImageTool
        Dim bytearray As Byte() = Convert.FromBase64String(str.Trim)

        Try
            img = IT.byteArrayToImage(bytearray)
        Catch ex As Exception
            Return img
        End Try
        Return img
    End Function
    ''' <summary>
    ''' Encodes an image as Base64 text through ImageTool's JPEG method; Nothing or any failure
    ''' gives an empty string, which SaveWithImage then writes as the Image attribute.
    ''' </summary>
    Private Function SetImageToBase64(ByVal img As System.Drawing.Image) As String


        If img Is Nothing Then
            Return String.Empty
        End If
        Dim it As New ImageTool()

        Try
            Return it.JpgCompressToBase64String(img, 90)
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function


    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub


End Class
