' Parses LRC-style lyric text into a list of caption commands sorted by time, then announces that
' list through the CaptionLoaded event. ParseCaptionData reads all of the text and passes it to
' the nested LrcSmall. LrcSmall keeps bracketed lines, splits each timed line into its timestamps
' and its caption, and builds one command per timestamp. The outer class then adopts LrcSmall's
' list as Sami, sorts it by Start, drops blank captions and raises the event. Any exception during
' parsing ends the call without raising the event.
Imports System.IO

Public Class LrcLoader
    Implements ICaptionPaser

    Public Event CaptionLoaded As ICaptionPaser.CaptionLoadedEventHandler Implements ICaptionPaser.CaptionLoaded


    Public Sub ParseCaptionData(ByVal data As System.IO.StringReader) Implements ICaptionPaser.ParseCaptionData
        Try

            ' Empties the list held before, because the steps below replace Sami with a new list
            ' rather than refilling this one.
            _sami.Clear()
            Dim strdata As String = data.ReadToEnd

            Dim songinfo As New LrcSmall

            songinfo.SplitSorce(strdata)
            Dim Artist As String = songinfo.Artist
            Dim Title As String = songinfo.Title

            ' Sami now refers to LrcSmall's list, so the sort and the removals below act on that
            ' list, and the event passes that list on.
            Sami = songinfo.sami

            ' Orders commands by Start, earliest first; List.Sort is not stable, so captions
            ' sharing a start time may come out in any order.
            Sami.Sort(Function(elementA As ICaptionCommand, elementB As ICaptionCommand)
                          Return If(elementA.Start < elementB.Start, -1, If(elementA.Start > elementB.Start, 1, 0))
                      End Function)


            If Sami.Count > 0 Then
                ' Walking from the end keeps the indices of items not yet visited valid after
                ' RemoveAt. This also removes the whitespace captions made for lines that end in a
                ' tag.
                For index As Integer = Sami.Count - 1 To 0 Step -1
                    If Sami(index).Caption.Trim = "" Then
                        Sami.RemoveAt(index)
                    End If
                Next
            End If

            RaiseEvent CaptionLoaded(_sami)
        Catch ex As Exception

        End Try
    End Sub

    Private _sami As New List(Of ICaptionCommand)
    Public Property Sami As List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the state of one parse: rawLines keeps every trimmed line that began with "[",
    ''' Timedlines keeps those whose tag starts with a digit, and sami holds the resulting commands.
    ''' SplitSorce clears all three first, so an instance can be reused.
    ''' </summary>
    Friend Class LrcSmall
        Public Property sami As List(Of ICaptionCommand) = New List(Of ICaptionCommand)
        Private Property Timedlines As List(Of String) = New List(Of String)
        Private rawLines As New List(Of String)

        ''' <summary>
        ''' Returns the first kept line containing "[ar:" with every "[", "]" and "ar:" removed, or
        ''' an empty string if there is none; it is meaningful only after SplitSorce has filled
        ''' rawLines.
        ''' </summary>
        Public ReadOnly Property Artist
            Get
                Dim searchstring As String = ""
                For index As Integer = 0 To rawLines.Count - 1
                    If rawLines(index).Contains("[ar:") Then
                        searchstring = Replace(Replace(Replace(rawLines(index), "[", ""), "ar:", ""), "]", "")
                        Exit For
                    End If
                Next
                Return searchstring
            End Get
        End Property
        ''' <summary>
        ''' Same search as Artist, keyed on "[ti:".
        ''' </summary>
        Public ReadOnly Property Title
            Get
                Dim searchstring As String = ""
                For index As Integer = 0 To rawLines.Count - 1
                    If rawLines(index).Contains("[ti:") Then
                        searchstring = Replace(Replace(Replace(rawLines(index), "[", ""), "ti:", ""), "]", "")
                        Exit For
                    End If
                Next
                Return searchstring
            End Get
        End Property

        Public Sub SplitSorce(ByVal value As String)
            rawLines.Clear()
            Timedlines.Clear()
            sami.Clear()
            Dim content As String = value

            ' CR LF or LF ends a line, and empty lines are dropped.
            Dim lines() As String = content.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            For Each line As String In lines

                ' The test runs before trimming, so a line with whitespace before its "[" is
                ' dropped.
                If line.StartsWith("[") = False Then Continue For
                rawLines.Add(Trim(line))

            Next

            For Each str As String In rawLines
                ' Only lines whose first tag begins with a digit count as timed, so "[ar:" and "[ti:"
                ' lines never become captions.
                If str.Length < 2 OrElse Char.IsDigit(str(1)) = False Then Continue For
                Timedlines.Add(str)
            Next


            For Each str As String In Timedlines
                Try
                    ' A line with no text after its last tag gets padding, giving a whitespace
                    ' caption that ParseCaptionData later removes.
                    If str.LastIndexOf("]") + 1 = str.Length Then
                        str &= "        "
                    End If
                    Dim thistimes() As String
                    Try
                        Dim index As New List(Of String)


                        ' The caption is everything after the last "]"; for example,
                        ' "[00:12.50][01:05.00]Hello" yields the times "00:12.50" and "01:05.00"
                        ' with the caption "Hello".
                        Dim thiscaption As String = str.Substring(str.LastIndexOf("]") + 1)
                        ' Getthistime moves the loop variable by reference onto the "]" it found,
                        ' so the next pass searches after it; once no tag remains, it sets the
                        ' variable to the length and the loop ends.
                        For thisstartindex As Integer = 0 To str.Length
                            Dim thistime As String = Getthistime(str, thisstartindex)
                            If thistime = String.Empty Then Continue For
                            index.Add(thistime)
                        Next
                        index.Add(thiscaption)
                        thistimes = index.ToArray
                    Catch ex As Exception
                        Dim index As New List(Of String)

                        Dim thiscaption As String = str.Substring(str.LastIndexOf("]") + 1)
                        For thisstartindex As Integer = 0 To str.Length
                            Dim thistime As String = Getthistime(str, thisstartindex)
                            If thistime = String.Empty Then Continue For
                            index.Add(thistime)
                        Next
                        index.Add(thiscaption)
                        thistimes = index.ToArray
                    End Try


                    ' The last element is the caption, so each earlier element, one per timestamp,
                    ' becomes its own command sharing that caption text.
                    For index As Integer = 0 To thistimes.Count - 2
                        Try
                            Dim thisvalue = Replace(thistimes(index), "[", "")
                            Dim command As ICaptionCommand = New CaptionCommand
                            command.Start = Parsetime(thisvalue)
                            command.Caption = thistimes(thistimes.Count - 1)
                            sami.Add(command)
                        Catch ex As Exception

                        End Try
                    Next


                Catch ex As Exception

                End Try
            Next

        End Sub

        ''' <summary>
        ''' Returns the text between the first "[" at or after start and the next "]", and leaves
        ''' start on that "]". Without a complete pair, it returns an empty string and moves start
        ''' to the string length.
        ''' </summary>
        Public Function Getthistime(ByVal tvalue As String, ByRef start As Integer) As String
            Dim firstindex As Integer = tvalue.IndexOf("[", start)
            If firstindex > -1 Then
                Dim secondindex = tvalue.IndexOf("]", firstindex)

                If secondindex > -1 Then
                    start = secondindex
                    Return tvalue.Substring(firstindex + 1, secondindex - (firstindex + 1))
                Else
                    start = tvalue.Length
                    Return String.Empty

                End If

            Else
                start = tvalue.Length
                Return String.Empty
            End If
        End Function


        Private Function Parsetime(ByVal tid As String) As Integer
            Try


                ' Expects minutes:seconds with an optional fraction; text without a colon, and any
                ' parse failure caught below, gives 0.
                If tid.Contains(":") = False Then Return 0
                Dim result As Integer
                Dim m As Integer = (Integer.Parse(tid.Split(":"c).GetValue(0).ToString) * 60000)

                Dim s As Integer = 0
                Dim mm As Integer = 0

                ' Digits after the dot are a fraction of a second: "00:12.75" gives
                ' 12000 + 750 = 12750.
                If tid.IndexOf(".") > -1 Then
                    Dim frac As String = tid.Substring(tid.IndexOf(".") + 1)
                    mm = CInt(Integer.Parse(frac) * 1000 / 10 ^ frac.Length)
                    ' When a fraction is present, seconds are read as exactly the two characters
                    ' after the last colon.
                    s = Integer.Parse(tid.Substring(tid.LastIndexOf(":") + 1, 2).ToString) * 1000
                Else
                    s = (Integer.Parse(tid.Split(":"c).GetValue(1).ToString) * 1000)
                End If
                result = m + s
                result += mm
                Dim value As TimeSpan = TimeSpan.FromMilliseconds(result)
                ' Rounds to the nearest 100 ms using Math.Round's default to-even midpoint rule:
                ' 65370 gives 65400, 12650 gives 12600, and 12750 gives 12800.
                Return CInt(Math.Round(value.TotalMilliseconds / 100) * 100)
            Catch ex As Exception
                Err.Clear()
                Return 0
            End Try
        End Function

    End Class

End Class
