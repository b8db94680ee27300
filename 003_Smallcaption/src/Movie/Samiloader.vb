' Reads SAMI caption text and turns it into a list of caption commands, sorted by start time, each
' with its text and the styles it refers to. ParseCaptionData reads the whole text once. It hands
' the text to cssparse, which builds a table of style rules keyed by name, and then to Smichecker,
' which splits the text at sync tags and builds one command per timed caption. That order matters
' because ParseSami takes the finished style table as an argument. The resulting list becomes the
' Sami property, then end times are filled in and blank captions dropped before CaptionLoaded
' delivers the list.
Namespace Movie
#Region " SAMI Loader for subtitle (captions) "
'EXPEIRMENTAL
Public Class Samiloader
    Implements ICaptionPaser
    ''' <summary>
    ''' Backing list for Sami; each parse replaces it with the list object built by Smichecker
    ''' rather than adding to it.
    ''' </summary>
    Private _sami As New List(Of ICaptionCommand)


    ''' <summary>
    ''' Implements the parser contract: the caller passes a reader over the whole caption text, and
    ''' the result comes back through CaptionLoaded and the Sami property.
    ''' </summary>
    Public Sub ParseCaptionData(ByVal data As System.IO.StringReader) Implements ICaptionPaser.ParseCaptionData
        ' Any exception here goes on to the caller, and CaptionLoaded is then not raised at all,
        ' so listeners get nothing rather than a partial list.
        Try
            ' The full text is used twice, once for the style block and once for the sync entries,
            ' so it is read into one string up front.
            Dim source = data.ReadToEnd
            Dim cssp As New cssparse
            cssp.ParseStyle(source)
            Dim sc As New Smichecker
            sc.ParseSami(source, cssp.Styles)
            ' Sami now refers to the same list object that Smichecker filled, so the gap filling
            ' and removal below change that list in place.
            Sami = sc.sami
            '-- fill the gap's
            If Sami.Count > 0 Then
                For i = 0 To Sami.Count - 1
                    If i = Sami.Count - 1 Then
                        ' The last caption has no successor, so it stays up for 1500 past its
                        ' start; for example, a start of 9000 gives an end of 10500.
                        Sami(i).End = Sami(i).Start + 1500
                    Else
                        ' Each caption ends where the next begins; with starts 1000 and 3500, the
                        ' first gets End 3500. This depends on the sort at the end of ParseSami.
                        ' It runs before blanks are removed, so a blank entry still cuts off the
                        ' caption before it.
                        Sami(i).End = Sami(i + 1).Start
                    End If
                Next
                ' remove all empty captions
                For i = Sami.Count - 1 To 0 Step -1
                    If Sami(i).Caption.Trim = "" Then
                        ' The loop walks backwards so RemoveAt does not shift the indexes still to
                        ' be visited.
                        Sami.RemoveAt(i)
                    End If
                Next
            End If
            RaiseEvent CaptionLoaded(Sami)
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its stack trace intact.
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Raised once per successful parse with the final, cleaned list.
    ''' </summary>
    Public Event CaptionLoaded(ByVal captioncommands As System.Collections.Generic.List(Of ICaptionCommand)) Implements ICaptionPaser.CaptionLoaded

    ''' <summary>
    ''' Exposes the caption list for the parser contract; assigning it swaps the whole list
    ''' reference.
    ''' </summary>
    Public Property Sami() As System.Collections.Generic.List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return Me._sami
        End Get
        Set(ByVal value As System.Collections.Generic.List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property

#Region " CSS reader and others "

    ''' <summary>
    ''' Splits SAMI text at its sync tags and builds a caption command for each one that has both a
    ''' start value and some text. It also keeps the artist, song title and title found in the text
    ''' before the first sync tag.
    ''' </summary>
    Friend Class Smichecker
        Public Property sami As New List(Of ICaptionCommand)
        Public Property Artist As String = ""
        Public Property SongTitle As String = ""
        Public Property Title As String = ""

        ''' <summary>
        ''' Clears the list first so that repeated calls don't pile up entries.
        ''' </summary>
        Public Sub ParseSami(ByVal source As String, ByVal styles As SortedList(Of String, IStyleClass))
            sami.Clear()
            Dim value As String
            ' The split removes the tag prefix, so each later piece begins with the sync
            ' attributes, for example "Start=1000><P Class=ENCC>Hello". Piece 0 holds everything
            ' before the first sync tag.
            Dim parts As String() = Split(source, "<sync ", -1, CompareMethod.Text)
            ' If no piece was split off, the split is retried on the exact uppercase form.
            If parts.Length <= 1 Then parts = Split(source, "<SYNC ", -1, CompareMethod.Binary)
            value = String.Empty
            For i As Integer = 0 To parts.Length - 1
                ' Header fields come only from piece 0, the text before the first sync tag.
                If i = 0 Then
                    Artist = FindArtist(parts(i))
                    SongTitle = FindSongTitle(parts(i))
                    value = findtitle(parts(i))
                    Title = value
                End If
                value = findstart(parts(i))
                If value <> String.Empty Then
                    Dim cmd As New CaptionCommand
                    ' Val reads the leading number of the text, so "1000" gives 1000 and text with
                    ' no leading digits gives 0.
                    cmd.Start = CInt(Val(value))
                    value = findcaption(parts(i))
                    ' A sync with a start but no visible text, after tags are stripped, produces
                    ' no command.
                    If value <> String.Empty Then
                        cmd.Caption = value
                        cmd.cssstyle = findstyle(parts(i), styles)
                        sami.Add(cmd)
                    End If
                End If
            Next
            ' Sorting by Start puts the list in time order, which the end-time filling in
            ' ParseCaptionData relies on.
            sami.Sort(Function(elementA As ICaptionCommand, elementB As ICaptionCommand) elementA.Start.CompareTo(elementB.Start))
        End Sub

        Private Function FindArtist(ByVal value As String) As String
            Dim result As String = String.Empty
            Try
                ' Case-insensitive search for "artist {". The 8 added below is the length of that
                ' marker, so "Artist {Foo}" yields "Foo".
                Dim idx As Integer = value.ToLower.IndexOf("artist {")
                If idx > -1 Then
                    Dim idx2 As Integer = value.ToLower.IndexOf("}", idx)
                    If idx2 > 0 Then
                        result = value.Substring(idx + 8, idx2 - (idx + 8))
                    End If
                End If
            Catch ex As Exception

            End Try
            Return result
        End Function

        ''' <summary>
        ''' Works like FindArtist, with the 7-character marker "title {".
        ''' </summary>
        Private Function FindSongTitle(ByVal value As String) As String
            Dim result As String = String.Empty
            Try
                Dim idx As Integer = value.ToLower.IndexOf("title {")
                If idx > -1 Then
                    Dim idx2 As Integer = value.ToLower.IndexOf("}", idx)
                    If idx2 > 0 Then
                        result = value.Substring(idx + 7, idx2 - (idx + 7))
                    End If
                End If
            Catch ex As Exception

            End Try
            Return result
        End Function

        ''' <summary>
        ''' Returns the text between "&lt;title&gt;" and the next "&lt;/title&gt;", skipping the 7
        ''' characters of the opening tag. It returns an empty string when either tag is missing.
        ''' </summary>
        Private Function findtitle(ByVal value As String) As String
            Dim result As String = String.Empty
            Try
                Dim idx As Integer = value.ToLower.IndexOf("<title>")
                If idx > -1 Then
                    Dim idx2 As Integer = value.ToLower.IndexOf("</title>", idx)
                    If idx2 > 0 Then
                        result = value.Substring(idx + 7, idx2 - (idx + 7))
                    End If
                End If
            Catch ex As Exception

            End Try
            Return result
        End Function

        Private Function findstart(ByVal value As String) As String
            Dim result As String = String.Empty
            Try
                Dim idx As Integer = value.ToLower.IndexOf("start")
                If idx > -1 Then
                    ' The value is taken from the first "=" after "start" up to the next ">". For
                    ' example, `Start="1000">` yields `="1000"`, and removing "=" and quotes
                    ' leaves "1000".
                    idx = value.IndexOf("=", idx)
                    If idx > 0 Then
                        Dim idx2 As Integer = value.IndexOf(">", idx)
                        If idx2 > 0 Then
                            result = value.Substring(idx, idx2 - idx)
                            result = result.Replace("=", "").Replace("""", "")
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
            Return result
        End Function

        ''' <summary>
        ''' Returns the visible text of one sync piece: everything after the first "&gt;" that
        ''' follows "start", with tags and line breaks removed.
        ''' </summary>
        Private Function findcaption(ByVal value As String) As String
            Dim result As String = String.Empty
            Try
                Dim idx As Integer = value.ToLower.IndexOf("start")
                If idx > -1 Then
                    idx = value.IndexOf(">", idx)
                    If idx > -1 Then
                        result = value.Substring(idx + 1)
                        Dim rg As New System.Text.RegularExpressions.Regex("<[^>]+>")
                        ' The replace is repeated until the pattern no longer matches, trimming
                        ' each time.
                        While rg.IsMatch(result)
                            result = Trim(rg.Replace(result, ""))
                        End While
                        ' For example, "<P Class=ENCC>Hello world" plus a trailing CRLF becomes
                        ' "Hello world".
                        result = Trim(Replace(result, vbCrLf, ""))
                        result = Trim(Replace(result, "   ", ""))
                        result = result.Replace("\r\n", "")
                    End If
                End If
            Catch ex As Exception

            End Try
            Return Trim(result)
        End Function

        ''' <summary>
        ''' Collects the styles that one sync piece refers to, in a fixed order: its id, then its
        ''' class, then the first tag name after the sync tag. Each name is looked up in the table
        ''' built by cssparse, whose keys carry no "." or "#".
        ''' </summary>
        Private Function findstyle(ByVal value As String, ByVal styles As SortedList(Of String, IStyleClass)) As List(Of IStyleClass)
            Dim result As List(Of IStyleClass)
            Dim caption As String = String.Empty
            result = New List(Of IStyleClass)
            Try
                Dim idx As Integer = value.ToLower.IndexOf("start")
                If idx > -1 Then
                    idx = value.IndexOf(">", idx)
                    If idx > -1 Then
                        caption = value.Substring(idx + 1)
                        ' The id and class searches start after the sync tag's ">", so they see
                        ' only attributes inside the caption markup.
                        Dim idIdx As Integer = value.ToLower.IndexOf(" id=""", idx)
                        Dim classIdx As Integer = value.ToLower.IndexOf(" class=""", idx)
                        Dim tagIdx As Integer = value.ToLower.IndexOf("<", idx)
                        If idIdx > -1 Then
                            ' Skips the 5 characters of ` id="`, so ` id="big"` yields "big". The
                            ' single-quote form below works the same way.
                            idIdx += 5
                            Dim idEnd As Integer = value.ToLower.IndexOf("""", idIdx)
                            If idEnd > -1 Then
                                Dim idName As String = value.Substring(idIdx, idEnd - idIdx)
                                Dim style As New StyleClass
                                If styles.ContainsKey(idName) Then
                                    ' A name missing from styles is skipped, so the class and
                                    ' element styles are still looked up.
                                    style = CType(styles(idName), StyleClass)
                                    result.Add(style)
                                End If
                            End If
                        Else
                            idIdx = value.ToLower.IndexOf(" id='", idx)
                            If idIdx > -1 Then
                                idIdx += 5
                                Dim idEnd As Integer = value.ToLower.IndexOf("'", idIdx)
                                If idEnd > -1 Then
                                    Dim idName As String = value.Substring(idIdx, idEnd - idIdx)
                                    Dim style As New StyleClass
                                    If styles.ContainsKey(idName) Then
                                        style = CType(styles(idName), StyleClass)
                                        result.Add(style)
                                    End If
                                End If
                            Else
                                ' Unquoted form: the name runs to whichever comes first, the next
                                ' space or ">". For example, ` id=big>` yields "big".
                                idIdx = value.ToLower.IndexOf(" id=", idx)
                                If idIdx > -1 Then
                                    idIdx += 4
                                    Dim spacePos As Integer = value.ToLower.IndexOf(" ", idIdx)
                                    Dim closePos As Integer = value.ToLower.IndexOf(">", idIdx)
                                    If closePos > -1 Then
                                        ' A space after the ">", or no space at all, means the
                                        ' name ends at the ">".
                                        If spacePos > closePos Or spacePos = -1 Then spacePos = closePos
                                    End If
                                    If spacePos > -1 Then
                                        Dim idName As String = value.Substring(idIdx, spacePos - idIdx)
                                        Dim style As New StyleClass
                                        If styles.ContainsKey(idName) Then
                                            style = CType(styles(idName), StyleClass)
                                            result.Add(style)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        If classIdx > -1 Then
                            ' Skips the 8 characters of ` class="`. The unquoted form below skips
                            ' 7 for ` class=` and ends the name as in the id case.
                            classIdx += 8
                            Dim classEnd As Integer = value.ToLower.IndexOf("""", classIdx)
                            If classEnd > -1 Then
                                Dim className As String = value.Substring(classIdx, classEnd - classIdx)
                                Dim style As New StyleClass
                                If Not IsNothing(style) Then
                                    style = CType(styles(className), StyleClass)
                                    result.Add(style)
                                End If
                            End If
                        Else
                            classIdx = value.ToLower.IndexOf(" class='", idx)
                            If classIdx > -1 Then
                                classIdx += 8
                                Dim classEnd As Integer = value.ToLower.IndexOf("'", classIdx)
                                If classEnd > -1 Then
                                    Dim className As String = value.Substring(classIdx, classEnd - classIdx)
                                    Dim style As New StyleClass
                                    If Not IsNothing(style) Then
                                        style = CType(styles(className), StyleClass)
                                        result.Add(style)
                                    End If
                                End If
                            Else
                                classIdx = value.ToLower.IndexOf(" class=", idx)
                                If classIdx > -1 Then
                                    classIdx += 7
                                    Dim spacePos As Integer = value.ToLower.IndexOf(" ", classIdx)
                                    Dim closePos As Integer = value.ToLower.IndexOf(">", classIdx)
                                    If closePos > -1 Then
                                        If spacePos > closePos Or spacePos = -1 Then spacePos = closePos
                                    End If
                                    If spacePos > -1 Then
                                        Dim className As String = value.Substring(classIdx, spacePos - classIdx)
                                        Dim istyle As IStyleClass = New StyleClass
                                        If Not IsNothing(istyle) Then
                                            istyle = styles(className)
                                            result.Add(istyle)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        If tagIdx > -1 Then
                            ' The tag name starts just after "<" and runs to the next space. For
                            ' example, "<P Class=ENCC>" gives "P", which is looked up as an
                            ' element style.
                            tagIdx += 1
                            Dim tagEnd As Integer = value.ToLower.IndexOf(" ", tagIdx)
                            If tagEnd > -1 Then
                                Dim tagName As String = value.Substring(tagIdx, tagEnd - tagIdx)
                                Dim style As New StyleClass
                                If Not IsNothing(style) Then
                                    style = CType(styles(tagName), StyleClass)
                                    result.Add(style)
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
            Return result
        End Function
    End Class

    ''' <summary>
    ''' Builds a table of style rules from the style block of a SAMI text, keyed by rule name
    ''' without its leading "." or "#".
    ''' </summary>
    Friend Class cssparse
        Private parts As String()


        Public Sub New()
            _css = New SortedList(Of String, IStyleClass)
        End Sub


        Public Property Styles() As SortedList(Of String, IStyleClass)
            Get
                Return _css
            End Get
            Set(ByVal value As SortedList(Of String, IStyleClass))
                _css = value
            End Set
        End Property

        ''' <summary>
        ''' Initialised here and again in the constructor; Styles reads and writes this field.
        ''' </summary>
        Private _css As New SortedList(Of String, IStyleClass)

        ''' <summary>
        ''' Returns the text between the `&lt;style ...&gt;` opening tag and "&lt;/style", with HTML
        ''' comment markers removed. If any of these markers is missing, it returns the input
        ''' unchanged.
        ''' </summary>
        Private Function getstylefromdoc(ByVal source As String) As String
            Try
                Dim idx As Integer = source.ToLower.IndexOf("<style")
                If idx > -1 Then
                    Dim idx2 As Integer = source.ToLower.IndexOf(">", idx)
                    If idx2 > -1 Then

                        idx = idx2 + 1
                        idx2 = source.ToLower.IndexOf("</style", idx)
                        If idx2 > -1 Then
                            source = source.Substring(idx, idx2 - idx)
                            ' 'clean up control caracters:
                            source = source.Replace("<!--", "").Replace("-->", "")
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
            Return source
        End Function
        ''' <summary>
        ''' Searches every rule for an exact name match and builds a StyleClass from it. Typecss
        ''' comes from the first character: ".ENCC" gives a class element named "ENCC", "#big" gives
        ''' an id element named "big", and "P" gives an HTML element named "P". The loop stops at
        ''' Length - 2 because the piece after the final "}" has no rule body.
        ''' </summary>
        Private Function GetCssClass(ByVal classArray As String(), ByVal className As String) As StyleClass
            Dim style As New StyleClass
            For i As Integer = 0 To classArray.Length - 2
                Dim NameRulesArray As String() = classArray(i).Split(New [Char]() {"{"c})
                If className = NameRulesArray(0).ToString.Trim Then
                    If className.StartsWith(".") Then
                        style.Typecss = IStyleClass.CssType.classelement
                        style.Name = className.Replace(".", "")
                    ElseIf className.StartsWith("#") Then
                        style.Typecss = IStyleClass.CssType.IdElement
                        style.Name = className.Replace("#", "")
                    Else
                        style.Typecss = IStyleClass.CssType.Htmlelement
                        style.Name = className
                    End If
                    ' Css keeps the raw rule body, while Attributes receives the parsed name/value
                    ' pairs.
                    style.Css = NameRulesArray(1).ToString.Trim
                    Dim otherRulesArray As String() = NameRulesArray(1).Split(New [Char]() {";"c})
                    ' Every piece is read, so "color:red;size:12pt" keeps both; the empty piece
                    ' after a final ";" has no ":" and is skipped below.
                    For ii As Integer = 0 To otherRulesArray.Length - 1
                        Dim attribsArray As String = otherRulesArray(ii).ToString
                        Try
                            Dim val As String() = attribsArray.Split(New [Char]() {":"c})
                            ' Splits "font-size: 12pt" into the key "font-size" and the value
                            ' "12pt".
                            style.Attributes.Add(val(0).ToString.Trim, val(1).ToString.Trim)
                        Catch ex As Exception
                        End Try
                    Next
                End If
            Next
            Return style
        End Function

        ''' <summary>
        ''' Pulls the style block out of the document, strips comments and line breaks, and splits
        ''' the text into rules at "}". Each rule's name then goes to GetCssClass.
        ''' </summary>
        Public Sub ParseStyle(ByVal csssource As String)
            csssource = getstylefromdoc(csssource)
            ' strip comments.
            Dim tmp As String = CleanUp(csssource)

            ' For "P {a:b} .X {c:d}" this gives "P {a:b", " .X {c:d" and an empty trailing piece,
            ' which the loop bound leaves out.
            parts = tmp.Split(New [Char]() {"}"c})
            For i As Integer = 0 To parts.Length - 2
                Dim NameRulesArray As String() = parts(i).Split(New [Char]() {"{"c})

                ' get the name of the class...
                Dim name As String
                ' For example, " .ENCC " becomes ".ENCC".
                name = NameRulesArray(0).ToString.Trim
                ' GetCssClass searches the whole rule array again by name instead of using the
                ' current piece alone.
                Dim stylec As StyleClass = GetCssClass(parts, name)
                ' A rule with no name/value pairs, such as "P { }", is not stored.
                If stylec.Attributes.Count > 0 Then
                    ' Keys are names without "." or "#". A repeated name replaces the earlier
                    ' entry, so ".x" and "#x" leave only the later rule.
                    Styles(stylec.Name) = stylec
                End If
            Next
        End Sub

        Private Function CleanUp(ByVal s As String) As String

            Dim tmp As String = s
            Dim matchComments As String = "(/\*(.|[\r\n])*?\*/)|(//.*)"
            Dim rg As New System.Text.RegularExpressions.Regex(matchComments)
            ' Comments are removed before line breaks so that a // comment ends at its own line
            ' rather than swallowing every rule after it.
            tmp = rg.Replace(tmp, "")

            tmp = tmp.Replace(vbCr, "").Replace(vbLf, "")

            Return tmp
        End Function
    End Class

#End Region

End Class
#End Region
End Namespace
