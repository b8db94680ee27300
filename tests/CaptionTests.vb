Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Windows.Forms
Imports Smallcaption.Movie

Public Class CaptionTests
    ''' <summary>
    ''' Resolved next to the test assembly, so loads from disk and through the local server read the
    ''' same files.
    ''' </summary>
    Private Shared ReadOnly Data As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "captions")
    ''' <summary>
    ''' Holds the base URL, which ends in "/", so tests append a file name, for example Server &amp;
    ''' "sample.srt".
    ''' </summary>
    Private Shared ReadOnly Server As String = ServeData()

    ' Serves the files of data/captions over http on the loopback interface.
    Private Shared Function ServeData() As String
        ' Port 0 lets the operating system pick a free port. The probe is then stopped so that
        ' HttpListener can bind the same port by URL prefix.
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim url As String = "http://localhost:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Dim listener As New HttpListener()
        listener.Prefixes.Add(url)
        listener.Start()
        ' Runs as a background thread so it does not keep the test process alive. Requests are
        ' handled one at a time, and each URL path maps to a file under Data once the leading "/"
        ' is trimmed: /sample.srt reads data/captions/sample.srt.
        Dim serve As New Thread(Sub()
                                    While True
                                        Dim ctx As HttpListenerContext = listener.GetContext()
                                        Dim bytes As Byte() = File.ReadAllBytes(Path.Combine(Data, ctx.Request.Url.AbsolutePath.TrimStart("/"c)))
                                        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                                        ' Closing the response ends the body, so the client sees
                                        ' the full file.
                                        ctx.Response.Close()
                                    End While
                                End Sub) With {.IsBackground = True}
        serve.Start()
        Return url
    End Function

    ' Cues as "start-end text{style values}", joined by "|".
    Private Shared Function Describe(ByVal cues As IEnumerable(Of ICaptionCommand)) As String
        ' Nothing means CaptionLoaded never fired, which is distinct from an empty list that
        ' yields "". As an example, a cue from 1000 to 2500 reading "Hello" with two style entries
        ' becomes "1000-2500 Hello{en-US,English}{white,Arial}".
        If cues Is Nothing Then Return "no CaptionLoaded"
        Return String.Join("|", cues.Select(Function(c) c.Start & "-" & c.End & " " & c.Caption &
                                               String.Concat(c.cssstyle.Select(Function(s) "{" & String.Join(",", s.Attributes.Values) & "}"))))
    End Function

    ' Loads a path or URL through Captionloader and waits for its events.
    Private Shared Function Load(ByVal source As String, Optional ByRef notsupported As Boolean = False) As String
        ' Both handlers are attached before LoadCaptions, so an event raised before that call
        ' returns is still caught.
        Dim loader As New Captionloader()
        Dim cues As List(Of ICaptionCommand) = Nothing
        Dim unsupported As Boolean = False
        ' Either event sets this, and Wait caps the wait at ten seconds. If neither event fires,
        ' cues stays Nothing and the result is "no CaptionLoaded".
        Dim done As New ManualResetEventSlim()
        AddHandler loader.CaptionLoaded, Sub(c)
                                             cues = c
                                             done.Set()
                                         End Sub
        AddHandler loader.Notsupported, Sub()
                                            unsupported = True
                                            done.Set()
                                        End Sub
        loader.LoadCaptions(source)
        done.Wait(10000)
        ' Copied out only after the wait, so callers see a flag set by either a synchronous or an
        ' asynchronous Notsupported.
        notsupported = unsupported
        Return Describe(cues)
    End Function

    ''' <summary>
    ''' GetTempFileName gives a ".tmp" name, so these tests load text whose file name carries no
    ''' format extension.
    ''' </summary>
    Private Shared Function Temp(ByVal text As String) As String
        Dim file As String = Path.GetTempFileName()
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    ''' <summary>
    ''' Every case runs twice, once from disk and once over HTTP, and both runs must give the
    ''' identical description.
    ''' </summary>
    <Theory>
    <InlineData("sample.smi", "1000-2500 Hello there{en-US,English}{white,Arial}|2500-4000 Goodbye{en-US,English}{white,Arial}")>
    <InlineData("sample.lrc", "1000-3500 Hello|3500-5000 World")>
    <InlineData("sample.ttml", "1000-2500 Hello{yellow,s1}|3000-4000 World")>
    <InlineData("sample.dfxp", "1000-2500 Hello|3000-4000 World")>
    <InlineData("sample.vtt", "1000-2500 Hello|3000-4000 World")>
    <InlineData("sample.srt", "1000-2500 Hello|3000-4000 World")>
    <InlineData("startmillis.json", "1000-2500 Hello|3000-4000 World")>
    <InlineData("start.json", "1000-2500 Hello|3000-4000 World")>
    <InlineData("proxy.json", "1000-3000 Hello|3000-4500 World")>
    Public Sub EachFormatLoadsFromAFileAndAUrl(ByVal file As String, ByVal expected As String)
        Assert.Equal(expected, Load(Path.Combine(Data, file)))
        Assert.Equal(expected, Load(Server & file))
    End Sub

    <Fact>
    Public Sub UnsupportedFileRaisesNotsupported()
        Dim notsupported As Boolean
        ' Expecting "" rather than "no CaptionLoaded" requires CaptionLoaded to have delivered an
        ' empty list alongside Notsupported.
        Assert.Equal("", Load(Path.Combine(Data, "notsupported.txt"), notsupported))
        Assert.True(notsupported)
        notsupported = False
        Load(Server & "notsupported.txt", notsupported)
        Assert.True(notsupported)
    End Sub

    <Fact>
    Public Sub DatagridCaptionShowsTheCuesInRows()
        ' The grid is hosted on a Form, and Using disposes both the grid and the form.
        Using form As New Form(), grid As New DatagridCaption()
            form.Controls.Add(grid)
            grid.LoadCaptions(Path.Combine(Data, "sample.srt"))
            ' Reads the grid's first child control as its DataGridView. Row 1 holds the second cue
            ' of sample.srt: 3000, 4000, "World".
            Dim rows As DataGridViewRowCollection = CType(grid.Controls(0), DataGridView).Rows
            Assert.Equal(2, grid.Count)
            Assert.Equal(2, rows.Count)
            Assert.Equal({3000, 4000, "World"}, {rows(1).Cells("Start").Value, rows(1).Cells("End").Value, rows(1).Cells("Caption").Value})
            ' Clear must empty the displayed rows as well as the collection counted by Count.
            grid.Clear()
            Assert.Equal(0, rows.Count)
            ' Paints the emptied grid. This step has no assertion, so it passes if drawing throws
            ' nothing.
            grid.Controls(0).DrawToBitmap(New Drawing.Bitmap(200, 100), New Drawing.Rectangle(0, 0, 200, 100))
        End Using
    End Sub

    ''' <summary>
    ''' Implements no interface, so any calls it receives can match only by method name and
    ''' parameters. The counters record how often each method ran.
    ''' </summary>
    Public Class Listener
        Public Loaded, Clicked As Integer
        Public Sub CaptionLoaded()
            Loaded += 1
        End Sub
        ''' <summary>
        ''' The index is ignored. Clicked is not asserted by the tests shown.
        ''' </summary>
        Public Sub CellClicked(ByVal index As Integer)
            Clicked += 1
        End Sub
    End Class

    <Fact>
    Public Sub CaptionLoaderVb6CallsALateBoundListenerUntilRemoved()
        Dim vb6 As New CaptionLoaderVb6()
        Dim listener As New Listener()
        ' The assertion that follows has no wait, so CaptionLoaded must reach the listener before
        ' LoadCaptions returns.
        vb6.SetEventHandler(listener)
        vb6.LoadCaptions(Path.Combine(Data, "sample.srt"))
        Assert.Equal(1, listener.Loaded)
        Assert.Equal(2, vb6.Count)
        Assert.Equal("World", vb6(1).Caption)
        ' After removal, the second load must leave Loaded at 1.
        vb6.RemoveEventHandler(listener)
        vb6.LoadCaptions(Path.Combine(Data, "sample.srt"))
        Assert.Equal(1, listener.Loaded)
    End Sub

    <Fact>
    Public Sub DatagridCaptionDetachesAListenerAndCloses()
        Using form As New Form(), grid As New DatagridCaption()
            form.Controls.Add(grid)
            Dim listener As New Listener()
            grid.SetEventHandler(listener)
            grid.LoadCaptions(Path.Combine(Data, "sample.srt"))
            grid.RemoveEventHandler(listener)
            grid.LoadCaptions(Path.Combine(Data, "sample.srt"))
            Assert.Equal(1, listener.Loaded)
            ' Closing must detach the grid from its parent form's Controls.
            grid.Close()
            Assert.False(form.Controls.Contains(grid))
        End Using
    End Sub

    <Fact>
    Public Sub SamiLoaderSortsSyncBlocksByStart()
        ' The SYNC blocks are given out of order and come back sorted. Each cue ends where the
        ' next starts, and the last cue ends 1500 after its start: 3000 + 1500 = 4500.
        Assert.Equal("1000-3000 A|3000-4500 B", Load(Temp("<SAMI><BODY>" & vbCrLf & "<SYNC Start=3000><P>B</P>" & vbCrLf & "<SYNC Start=1000><P>A</P>" & vbCrLf & "</BODY></SAMI>")))
    End Sub

    <Fact>
    Public Sub WebVttSrtLoaderReadsSrtTimesUnderEnUsJoinsTextLinesAndSortsByStart()
        Dim culture As Globalization.CultureInfo = Thread.CurrentThread.CurrentCulture
        ' Pins the culture so that "00:00:03,000" parses as expected. The Finally block restores
        ' the previous culture so it does not leak into other tests on this thread.
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            ' The text lines "B" and "b" are joined by a space, and cue 2 sorts ahead of cue 1 by
            ' start time.
            Assert.Equal("1000-2000 A|3000-4000 B b", Load(Temp("1" & vbCrLf & "00:00:03,000 --> 00:00:04,000" & vbCrLf & "B" & vbCrLf & "b" & vbCrLf & vbCrLf &
                                                              "2" & vbCrLf & "00:00:01,000 --> 00:00:02,000" & vbCrLf & "A" & vbCrLf)))
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub HeaderOnlyWebVttLoadsNoCues()
        ' A header with no cues must still raise CaptionLoaded with an empty list.
        Assert.Equal("", Load(Temp("WEBVTT")))
    End Sub

    ' Text that a loader used to drop or misread: LRC with LF line ends and minutes from 10, a SAMI
    ' ID missing from the sheet, a rule without a final ";" and a repeated rule, a TTML p without
    ' begin, WebVTT times without hours and a text line that starts with a time, parentheses in
    ' proxy JSON text.
    <Theory>
    <InlineData("[ar:A]" & vbLf & "[00:01.00]A" & vbLf & "[10:00.00]B" & vbLf, "1000-600000 A|600000-601500 B")>
    <InlineData("<SAMI>" & vbCrLf & "<STYLE><!--" & vbCrLf & "P { color: white }" & vbCrLf & ".EN { Name: Old; }" & vbCrLf & ".EN { Name: English; lang: en-US }" & vbCrLf & "--></STYLE>" & vbCrLf & "<BODY>" & vbCrLf & "<SYNC Start=1000><P Class=EN ID=none>Hi</P>" & vbCrLf & "</BODY></SAMI>", "1000-2500 Hi{en-US,Old}{white}")>
    <InlineData("<tt xmlns=""http://www.w3.org/ns/ttml""><body><div><p>No time</p><p begin=""00:00:03.000"" end=""00:00:04.000"">World</p></div></body></tt>", "3000-4000 World")>
    <InlineData("WEBVTT" & vbCrLf & vbCrLf & "00:01.000 --> 00:02.000" & vbCrLf & "12:30 we meet" & vbCrLf, "1000-2000 12:30 we meet")>
    <InlineData("processLyricProxyResponse({""status"":""ok"",""response"":[{""Start"":1000,""Caption"":""Hi (laughs)""}]})", "1000-2500 Hi (laughs)")>
    Public Sub LoadersKeepWhatTheyUsedToDrop(ByVal text As String, ByVal expected As String)
        ' Worked cases: "[10:00.00]" is 10 × 60000 = 600000 ms, and the last LRC cue ends at
        ' 600000 + 1500. In the SAMI case, Name comes from the first ".EN" rule ("Old") and lang
        ' from the repeated rule.
        Assert.Equal(expected, Load(Temp(text)))
    End Sub

    ' Text a parser cannot read reaches its caller as an error: a TTML end in offset time, a SAMI
    ' style sheet with a stray "}".
    <Theory>
    <InlineData("<tt xmlns=""http://www.w3.org/ns/ttml""><body><div><p begin=""00:00:01.000"" end=""5s"">Hi</p></div></body></tt>")>
    <InlineData("<SAMI><STYLE>P { color: white }}</STYLE><BODY><SYNC Start=1000><P>Hi</P></BODY></SAMI>")>
    Public Sub ParsersHandOnWhatTheyCannotRead(ByVal text As String)
        ' Chooses the parser by the text's opening tag and calls it directly with a StringReader,
        ' bypassing Captionloader and its events.
        Dim parser As ICaptionPaser = If(text.StartsWith("<tt"), CType(New TtmlDfxpLoader(), ICaptionPaser), New Samiloader())
        Assert.ThrowsAny(Of Exception)(Sub() parser.ParseCaptionData(New StringReader(text)))
    End Sub

    <Fact>
    Public Sub JsonStartLayoutKeepsAnItemWithoutEndAndSortsByStart()
        ' JSON seconds become milliseconds, so 3.0 becomes 3000. After sorting, "A" has no "end"
        ' and takes the next start, 3000.
        Assert.Equal("1000-3000 A|3000-4000 B", Load(Temp("[{""start"":3.0,""end"":4.0,""text"":""B""},{""start"":1.0,""text"":""A""}]")))
    End Sub
End Class
