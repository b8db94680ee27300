' Turns SAMI caption text into a list of timed caption commands. ParseCaptionData reads the whole
' text and gives it to cssparse first, which builds a table of named styles from the style block.
' It then gives the text and that table to Smichecker, which splits it at each sync tag and reads
' a start time, the plain caption text and the matching styles from each piece. The result is
' sorted by start time and stored in Sami, whitespace-only captions are dropped, and CaptionLoaded
' hands that same list to subscribers.
Imports System.Text.RegularExpressions
Public Class Samiloader
    Implements ICaptionPaser

   
    ''' <summary>
    ''' Starts as an empty list, but each successful parse replaces it through the Sami setter with
    ''' the checker's own list object.
    ''' </summary>
    Private _sami As List(Of ICaptionCommand) = New List(Of ICaptionCommand)

    Public Event CaptionLoaded(ByVal captions As List(Of ICaptionCommand)) Implements ICaptionPaser.CaptionLoaded

    Public Sub ParseCaptionData(ByVal data As System.IO.StringReader) Implements ICaptionPaser.ParseCaptionData
        Try
            Dim s As String = data.ReadToEnd
            ' The styles must be parsed before the caption pass, because ParseSami looks up each
            ' caption's id, class and element names in cc.Styles.
            Dim cc As New cssparse
            cc.ParseStyle(s)
            Dim sc As New Smichecker
            sc.ParseSami(s, cc.Styles)
            ' Only the sami list is taken from the checker; the Artist, SongTitle and Title values
            ' it also read are not kept here.
            Sami = sc.sami
            ' verwijder lege captions
            If Sami.Count > 0 Then
                ' The loop walks backwards so each RemoveAt leaves the indexes still to be visited
                ' unchanged.
                For x = Sami.Count - 1 To 0 Step -1
                    If Sami(x).Caption.Trim = "" Then
                        Sami.RemoveAt(x)
                    End If
                Next
            End If
            ' Reached only when every step succeeds; any exception goes on to the caller and the
            ' event does not fire for this data.
            RaiseEvent CaptionLoaded(Sami)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Property Sami() As List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property

    ''' <summary>
    ''' Reads caption entries out of the raw SAMI text; ParseSami must run first, and the header
    ''' fields and sami list hold that run's results.
    ''' </summary>
    Friend Class Smichecker
        Public Property sami As List(Of ICaptionCommand) = New List(Of ICaptionCommand)
        Property Artist As String = ""
        Property SongTitle As String = ""
        Property Title As String = ""

        Sub New()

        End Sub

        ''' <summary>
        ''' Each piece after a split starts just past "&lt;sync ", so for "&lt;SYNC
        ''' Start=1000&gt;&lt;P Class=ENUSCC&gt;Hello" the piece is "Start=1000&gt;&lt;P
        ''' Class=ENUSCC&gt;Hello". The start, text and styles of a caption are all read from that
        ''' one piece. A piece becomes an entry only when both a start value and non-empty text are
        ''' found.
        ''' </summary>
        Public Sub ParseSami(ByVal source As String, ByVal styles As SortedList(Of String, IStyleClass))
            sami.Clear()
            ' CompareMethod.Text matches the separator in any letter case, and the separator
            ' itself is removed from every piece.
            Dim tussendeel() = Split(source, "<sync ", , CompareMethod.Text)
            If tussendeel.Length <= 1 Then
                tussendeel = Split(source, "<SYNC ")
            End If
            Dim t As String = String.Empty
            For t0 = 0 To tussendeel.Length - 1
                ' Piece 0 is the text before the first sync tag, so the header fields are read
                ' only from there.
                If t0 = 0 Then
                    ' probeer titel te vinden
                    Artist = FindArtist(tussendeel(t0))
                    SongTitle = FindSongTitle(tussendeel(t0))
                    t = findtitle(tussendeel(t0))
                    Title = t
                End If

                t = findstart(tussendeel(t0))
                If t <> String.Empty Then
                    Dim cm As New CaptionCommand
                    ' Val reads the leading number of the text, so "1000" gives 1000 and text with
                    ' no leading digits gives 0.
                    cm.Start = Val(t)
                    t = findcaption(tussendeel(t0))

                    If Not t = String.Empty Then
                        cm.Caption = t
                        cm.cssstyle = findstyle(tussendeel(t0), styles)
                        sami.Add(cm)
                    End If
                End If
            Next
            ' Orders the entries by ascending Start, so the list is in playback order even if the
            ' sync tags in the source are not.
            sami.Sort(Function(elementA As ICaptionCommand, elementB As ICaptionCommand) If(elementA.Start < elementB.Start, -1, If(elementA.Start > elementB.Start, 1, 0)))

        End Sub
        ''' <summary>
        ''' Returns the text between "artist {" and the next "}", e.g. "artist {X}" gives "X"; 8 is
        ''' the length of "artist {". Any exception leaves the empty result.
        ''' </summary>
        Private Function FindArtist(ByVal value As String) As String
            Dim s As String = String.Empty
            Try
                Dim i As Integer = value.ToLower.IndexOf("artist {")
                If i > -1 Then
                    Dim j As Integer = value.ToLower.IndexOf("}", i)
                    If j > 0 Then
                        s = value.Substring(i + 8, j - (i + 8))
                    End If
                End If
            Catch ex As Exception
            End Try
            Return s
        End Function
        ''' <summary>
        ''' Same scheme as FindArtist with the marker "title {", whose length is 7.
        ''' </summary>
        Private Function FindSongTitle(ByVal value As String) As String
            Dim s As String = String.Empty
            Try
                Dim i As Integer = value.ToLower.IndexOf("title {")
                If i > -1 Then
                    Dim j As Integer = value.ToLower.IndexOf("}", i)
                    If j > 0 Then
                        s = value.Substring(i + 7, j - (i + 7))
                    End If
                End If
            Catch ex As Exception
            End Try
            Return s
        End Function

        ''' <summary>
        ''' Returns the text between "&lt;title&gt;" and "&lt;/title&gt;", e.g.
        ''' "&lt;title&gt;Demo&lt;/title&gt;" gives "Demo"; 7 is the length of "&lt;title&gt;".
        ''' </summary>
        Private Function findtitle(ByVal value As String) As String
            Dim s As String = String.Empty
            Try

                Dim i As Integer = value.ToLower.IndexOf("<title>")
                If i > -1 Then
                    Dim j As Integer = value.ToLower.IndexOf("</title>", i)
                    If j > 0 Then
                        s = value.Substring(i + 7, j - (i + 7))
                    End If
                End If

            Catch ex As Exception
            End Try
            Return s
        End Function

        ''' <summary>
        ''' Takes the text from the first "=" after "start" up to the next "&gt;". For
        ''' "Start=1000&gt;" that is "=1000", which becomes "1000" once "=" and quotes are removed;
        ''' Start="1000" gives the same result.
        ''' </summary>
        Private Function findstart(ByVal value As String) As String
            Dim s As String = String.Empty
            Try
                Dim i As Integer = value.ToLower.IndexOf("start")
                If i > -1 Then
                    i = value.IndexOf("=", i)
                    If i > 0 Then
                        Dim j As Integer = value.IndexOf(">", i)
                        If j > 0 Then
                            s = value.Substring(i, j - i)
                            s = s.Replace("=", "").Replace("""", "")
                        End If

                    End If
                End If
            Catch ex As Exception
            End Try
            Return s
        End Function


        ''' <summary>
        ''' The caption body is everything after the first "&gt;" that follows "start", i.e. after
        ''' the sync tag, with all tags removed. "Start=1000&gt;&lt;P Class=ENUSCC&gt;Hello" becomes
        ''' "Hello".
        ''' </summary>
        Private Function findcaption(ByVal value As String) As String
            Dim s As String = String.Empty
            Try
                ' find start
                Dim i As Integer = value.ToLower.IndexOf("start")
                If i > -1 Then
                    ' find end of sync element
                    i = value.IndexOf(">", i)
                    If i > -1 Then
                        s = value.Substring(i + 1)
                        Dim h As New Regex("<[^>]+>")
                        ' Runs until no "<...>" remains; entities such as &nbsp; are not tags and
                        ' stay in the text.
                        While h.IsMatch(s)
                            s = Trim(h.Replace(s, ""))
                        End While
                        ' Joins lines with nothing in between, so "a" CRLF "b" becomes "ab"; a
                        ' lone LF is not matched by this step.
                        s = Trim(Replace(s, ControlChars.CrLf, ""))
                        ' Each run of three spaces is removed, so seven spaces in a row leave one.
                        s = Trim(Replace(s, "   ", ""))
                        ' In VB "\r\n" is four literal characters, not a line break, so this
                        ' removes that written sequence from the text.
                        s = s.Replace("\r\n", "")

                    End If
                End If
            Catch ex As Exception
            End Try
            Return Trim(s)
        End Function

        ''' <summary>
        ''' Builds the caption's style list in a fixed order: first the id style, then the class
        ''' style, then the style of the first tag's element name. Each attribute is tried with
        ''' double quotes, then single quotes, then no quotes. The searches start after the sync
        ''' tag, so only the caption body is searched, and a match on a later tag in the same piece
        ''' also counts.
        ''' </summary>
        Private Function findstyle(ByVal value As String, ByVal styles As SortedList(Of String, IStyleClass)) As List(Of IStyleClass)
            Dim s As String = String.Empty
            Dim sc As New List(Of IStyleClass)
            Try
                ' find start
                Dim i As Integer = value.ToLower.IndexOf("start")
                If i > -1 Then
                    ' find end of sync element
                    i = value.IndexOf(">", i)
                    If i > -1 Then
                        s = value.Substring(i + 1)
                        ' Both positions are taken before any branch so the id and class lookups
                        ' below are independent of each other.
                        Dim h As Integer = value.ToLower.IndexOf(" id=""", i)
                        Dim ck As Integer = value.ToLower.IndexOf(" class=""", i)

                        ' Position of the first tag in the caption body; its element name is read
                        ' at the end.
                        Dim ij As Integer = value.ToLower.IndexOf("<", i)
                        If h > -1 Then
                            ' Skips the five characters of ' id="' so h points at the first
                            ' character of the name.
                            h = h + 5
                            Dim j As String = value.ToLower.IndexOf("""", h)
                            If j > -1 Then
                                ' The name is cut from the original text, so it keeps its letter
                                ' case for the key lookup.
                                Dim sstyle As String = value.Substring(h, j - h)
                                Dim cssclass As New StyleClass
                                If styles.ContainsKey(sstyle) Then
                                    ' A name that is not in the sheet is skipped, so the class
                                    ' and element styles are still looked up.
                                    cssclass = styles(sstyle)
                                    sc.Add(cssclass)
                                End If
                            End If
                        Else
                            ' zoek ook naar met enkele quotes ipv dubbele
                            h = value.ToLower.IndexOf(" id='", i)
                            If h > -1 Then
                                h = h + 5
                                Dim j As String = value.ToLower.IndexOf("'", h)
                                If j > -1 Then
                                    Dim sstyle As String = value.Substring(h, j - h)
                                    Dim cssclass As New StyleClass
                                    If styles.ContainsKey(sstyle) Then
                                        cssclass = styles(sstyle)
                                        sc.Add(cssclass)
                                    End If
                                End If
                            Else

                                ' " id=" zonder quotes of singlequotes
                                h = value.ToLower.IndexOf(" id=", i)
                                If h > -1 Then
                                    h = h + 4
                                    ' An unquoted name ends at the next space or at ">", whichever
                                    ' comes first. "id=big>" with a space later gives "big". When
                                    ' no space follows at all, no name is read.
                                    Dim volgend As Integer = value.ToLower.IndexOf(" ", h)
                                    Dim eind As Integer = value.ToLower.IndexOf(">", h)
                                    If eind > -1 Then
                                        If volgend > eind Then
                                            volgend = eind
                                        End If
                                    End If
                                    If volgend > -1 Then
                                        Dim k As String = value.Substring(h, volgend - h)

                                        Dim cssclass As New StyleClass
                                        If styles.ContainsKey(k) Then
                                            cssclass = styles(k)
                                            sc.Add(cssclass)
                                        End If
                                    End If
                                End If
                            End If
                        End If

                        ' ook in class klasse kijken
                        If ck > -1 Then
                            ' Skips the eight characters of ' class="'.
                            ck = ck + 8
                            Dim j As String = value.ToLower.IndexOf("""", ck)
                            If j > -1 Then
                                Dim sstyle As String = value.Substring(ck, j - ck)
                                Dim cssclass As New StyleClass
                                If Not IsNothing(cssclass) Then
                                    cssclass = styles(sstyle)
                                    sc.Add(cssclass)
                                End If
                            End If
                        Else
                            ck = value.ToLower.IndexOf(" class='", i)
                            If ck > -1 Then
                                ck = ck + 8
                                Dim j As String = value.ToLower.IndexOf("'", ck)
                                If j > -1 Then
                                    Dim sstyle As String = value.Substring(ck, j - ck)
                                    Dim cssclass As New StyleClass
                                    If Not IsNothing(cssclass) Then
                                        cssclass = styles(sstyle)
                                        sc.Add(cssclass)
                                    End If
                                End If
                            Else
                                ck = value.ToLower.IndexOf(" class=", i)
                                If ck > -1 Then
                                    ' Skips the seven characters of " class=".
                                    ck = ck + 7
                                    Dim volgend As Integer = value.ToLower.IndexOf(" ", ck)
                                    Dim eind As Integer = value.ToLower.IndexOf(">", ck)
                                    If eind > -1 Then
                                        If volgend > eind Then
                                            volgend = eind
                                        End If
                                    End If
                                    If volgend > -1 Then
                                        Dim k As String = value.Substring(ck, volgend - ck)
                                        Dim cssclass As IStyleClass = New StyleClass
                                        If Not IsNothing(cssclass) Then
                                            cssclass = styles(k)
                                            sc.Add(cssclass)
                                        End If
                                    End If
                                End If
                            End If
                        End If


                        If ij > -1 Then
                            ij = ij + 1
                            ' The element name runs from after "<" to the next space, so "<P
                            ' Class=ENUSCC>" gives "P", which matches a plain "P" selector in the
                            ' style sheet.
                            Dim t As Integer = value.ToLower.IndexOf(" ", ij)
                            If t > -1 Then
                                Dim element As String = value.Substring(ij, t - ij)

                                Dim cssclass As New StyleClass
                                If Not IsNothing(cssclass) Then
                                    cssclass = styles(element)
                                    sc.Add(cssclass)

                                End If

                            End If

                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
            Return sc
        End Function

    End Class

    ''' <summary>
    ''' Builds the style table: the style block is cut out and stripped of comments and line breaks.
    ''' The text is then split at "}" into rules, and each rule becomes a StyleClass keyed by its
    ''' selector name.
    ''' </summary>
    Friend Class cssparse
        ''' <summary>
        ''' Holds the rule pieces of the last ParseStyle call; GetCssClass gets the same array as a
        ''' parameter and scans it for the selector.
        ''' </summary>
        Private parts As String()
        Public Property Styles As SortedList(Of String, IStyleClass) = New SortedList(Of String, IStyleClass)
        Public Sub New()
            Me.Styles = New SortedList(Of String, IStyleClass)
        End Sub

        ''' <summary>
        ''' Returns the text between the "&lt;style ...&gt;" tag and "&lt;/style", without HTML
        ''' comment markers. If either tag is missing, the input comes back unchanged, so the whole
        ''' document is then treated as CSS.
        ''' </summary>
        Private Function getstylefromdoc(ByVal source As String) As String
            Try
                Dim i As Integer = source.ToLower.IndexOf("<style")
                If i > -1 Then
                    Dim j As Integer = source.ToLower.IndexOf(">", i)
                    If j > -1 Then
                        i = j + 1
                        j = source.ToLower.IndexOf("</style", i)
                        If j > -1 Then
                            source = source.Substring(i, j - i)
                            source = source.Replace("<!--", "").Replace("-->", "")
                        End If
                    End If

                End If
            Catch ex As Exception
            End Try
            Return source
        End Function

        ''' <summary>
        ''' Scans every rule piece for one whose selector text equals className exactly after
        ''' trimming. The prefix sets the type: ".ENUSCC" gives a class element named "ENUSCC",
        ''' "#big" an id element named "big", and "P" an HTML element. When nothing matches, an
        ''' empty StyleClass with no attributes is returned.
        ''' </summary>
        Private Function GetCssClass(ByVal classArray As String(), ByVal className As String) As StyleClass
            Dim csc As New StyleClass
            ' Length - 2 skips the last piece, which holds only the text after the final "}".
            For t As Integer = 0 To classArray.Length - 2
                Dim q() As String = classArray(t).Split("{"c)
                If className = q(0).ToString.Trim Then
                    If className.StartsWith(".") Then
                        csc.Typecss = IStyleClass.CssType.classelement
                        csc.Name = className.Replace(".", "")
                    ElseIf className.StartsWith("#") Then
                        csc.Typecss = IStyleClass.CssType.IdElement
                        csc.Name = className.Replace("#", "")
                    Else
                        csc.Typecss = IStyleClass.CssType.Htmlelement
                        csc.Name = className

                    End If
                    csc.Css = q(1).ToString.Trim
                    ' handle styleclass
                    Dim x() As String = q(1).Split(";"c)
                    ' Every piece is read, so in "color: red; font-size: 12pt" the last
                    ' declaration is kept too; an empty piece after a final ";" is skipped below.
                    For s As Integer = 0 To x.Length - 1
                        Dim i As String = x(s).ToString
                        Try
                            Dim p() As String = i.Split(":"c)
                            ' "Name: English" is split at ":" into the attribute "Name" with the
                            ' value "English".
                            csc.Attributes.Add(p(0).ToString.Trim, p(1).ToString.Trim)
                        Catch ex As Exception

                        End Try

                    Next
                End If
            Next

            Return csc
        End Function

        Public Sub ParseStyle(ByVal csssource As String)
            csssource = getstylefromdoc(csssource)
            Dim cc As String = CleanUp(csssource)
            ' ".ENUSCC { lang: en-US; }" splits into ".ENUSCC { lang: en-US; " and an empty last
            ' piece.
            parts = cc.Split("}"c)
            ' create styles list
            For t As Integer = 0 To parts.Length - 2
                Dim s() As String = parts(t).Split("{"c)
                Dim classname As String = s(0).ToString.Trim
                Dim sc As StyleClass = GetCssClass(parts, classname)
                ' Rules that yield no name-value pair are left out of the table.
                If sc.Attributes.Count > 0 Then
                    ' A duplicate name replaces the earlier entry; ".x" and "#x" both become
                    ' the name "x" and collide.
                    Me.Styles(sc.Name) = sc
                End If
            Next

        End Sub

        ' remove comment
        Private Function CleanUp(ByVal s As String) As String
            Dim ss As String = s
            Dim pattern As String = "(/\*(.|[\r\n])*?\*/)|(//.*)"
            Dim r As New Regex(pattern)
            ss = r.Replace(ss, "")
            ' Line breaks are removed only after the comment pass, since "//" comments rely on the
            ' line end to stop; removed earlier, a "//" would swallow all the CSS after it.
            ss = ss.Replace(ControlChars.Cr, "").Replace(ControlChars.Lf, "")
            Return ss
        End Function
    End Class
End Class
