' Turns LRC lyric text into a time-sorted list of caption commands and hands it out through the
' CaptionLoaded event. ParseCaptionData reads the whole reader and has the nested LrcSmall class
' split it into timed entries. It then takes over that class's list as its own Sami list, sorts it
' by start time, fills in end times and drops blank captions. LrcSmall makes three passes: it
' keeps bracketed lines, keeps those whose first tag starts with a digit, then turns each time tag
' into one command using Getthistime and Parsetime.
Imports System.IO
Namespace Movie
Public Class LrcLoader
    Implements ICaptionPaser

    Public Event CaptionLoaded(ByVal Sami As List(Of ICaptionCommand)) Implements ICaptionPaser.CaptionLoaded

    Private _sami As New List(Of ICaptionCommand)
    Public Sub ParseCaptionData(ByVal data As System.IO.StringReader) Implements ICaptionPaser.ParseCaptionData
        ' If any step throws, the exception is swallowed and CaptionLoaded is not raised for this
        ' call.
        Try

            _sami.Clear()
            Dim alldata As String = data.ReadToEnd
            Dim lrcContext As New LrcSmall
            lrcContext.SplitSorce(alldata)

            Dim sArtist As String = lrcContext.Artist
            Dim sTitle As String = lrcContext.Title

            ' This goes through the property setter, so _sami now refers to the parser's list and
            ' the event below raises that same list.
            Sami = lrcContext.sami
            Sami.Sort(New Comparison(Of ICaptionCommand)(AddressOf MySorter))

            If Sami.Count > 0 Then
                For i As Integer = 0 To Sami.Count - 1 Step 1
                    ' Each caption ends where the next one starts, and the last gets 1500 ms. For
                    ' example, starts 12000 and 90500 give ends 90500 and 92000.
                    If i = Sami.Count - 1 Then
                        Sami(i).End = Sami(i).Start + 1500
                    Else
                        Sami(i).End = Sami(i + 1).Start
                    End If
                Next
                ' Blank captions are removed only after end times are set, so an empty lyric line
                ' still cuts the caption before it short. Walking backwards keeps RemoveAt from
                ' skipping entries.
                For i As Integer = Sami.Count - 1 To 0 Step -1
                    If Sami(i).Caption.Trim = "" Then
                        Sami.RemoveAt(i)
                    End If
                Next
            End If


            RaiseEvent CaptionLoaded(_sami)
        Catch ex As Exception

        End Try
    End Sub


    Public Property Sami As List(Of Smallcaption.Movie.ICaptionCommand) _
            Implements Smallcaption.Movie.ICaptionPaser.Sami
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of Smallcaption.Movie.ICaptionCommand))
            _sami = value
        End Set
    End Property

    ''' <summary>
    ''' Orders commands by ascending Start, for use with List.Sort.
    ''' </summary>
    Private Shared Function MySorter(ByVal elementA As ICaptionCommand, ByVal elementB As ICaptionCommand) As Integer
        Return elementA.Start.CompareTo(elementB.Start)
    End Function

    ''' <summary>
    ''' Holds the parsing state for one call to SplitSorce. Each call clears all three lists, so a
    ''' new instance or a fresh call starts from empty.
    ''' </summary>
    Friend Class LrcSmall
        Public Property sami As New List(Of ICaptionCommand)
        Private Property Timedlines As New List(Of String)
        Private rawLines As New List(Of String)
        ''' <summary>
        ''' Returns the first raw line containing "[ar:" with every bracket and the "ar:" text
        ''' removed, or an empty string if there is none.
        ''' </summary>
        Public ReadOnly Property Artist


            Get
                Dim values As String = ""

                For i As Integer = 0 To rawLines.Count - 1
                    If rawLines.Item(i).Contains("[ar:") Then
                        values = Replace(Replace(Replace(rawLines.Item(i), "[", ""), "ar:", ""), "]", "")
                        Exit For
                    End If
                Next

                Return values
            End Get
        End Property
        ''' <summary>
        ''' Works like Artist, but for the "[ti:" tag.
        ''' </summary>
        Public ReadOnly Property Title
            Get
                Dim values As String = ""
                For i As Integer = 0 To rawLines.Count - 1
                    If rawLines.Item(i).Contains("[ti:") Then
                        values = Replace(Replace(Replace(rawLines.Item(i), "[", ""), "ti:", ""), "]", "")
                        Exit For
                    End If
                Next
                Return values
            End Get
            
        End Property
        Public Sub SplitSorce(ByVal value As String)
            rawLines.Clear()
            Timedlines.Clear()
            sami.Clear()

            ' Lines are split on CRLF or LF.
            Dim lines = value.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)

            For Each eachline As String In lines
                ' The check runs before trimming, so a line with leading spaces before its bracket
                ' is dropped.
                If Not eachline.StartsWith("[") Then Continue For
                rawLines.Add(Trim(eachline))
            Next


            For Each eachline As String In rawLines
                ' Only lines whose first tag begins with a digit count as timed. Tag lines such as
                ' [ar: and [ti: stay only in rawLines.
                If eachline.Length < 2 OrElse Not Char.IsDigit(eachline(1)) Then Continue For
                Timedlines.Add(eachline)
            Next


            For Each eachline In Timedlines
                Try
                    ' A line that is only time tags gets spaces appended, so its caption text
                    ' becomes blank and is later removed in ParseCaptionData.
                    If eachline.LastIndexOf("]") + 1 = eachline.Length Then eachline = eachline + "        "
                    Dim captions() As String
                    Try
                        Dim mlist As New List(Of String)

                        ' The caption text is everything after the last "]".
                        Dim lastcossods As String = eachline.Substring(eachline.LastIndexOf("]") + 1)

                        ' Getthistime moves ritem ByRef to the closing bracket it found. When no
                        ' tag is left, it sets ritem to the line length, which ends the loop.
                        For ritem As Integer = 0 To eachline.Length
                            Dim times As String = Getthistime(eachline, ritem)


                            If Not times = String.Empty Then mlist.Add(times)
                        Next
                        ' The caption text is always the last element, after all time tags.
                        mlist.Add(lastcossods)
                        captions = mlist.ToArray
                    Catch ex As Exception
                        Dim alist As New List(Of String)

                        Dim astcossods As String = eachline.Substring(eachline.LastIndexOf("]") + 1)

                        For ritem As Integer = 0 To eachline.Length
                            Dim times As String = Getthistime(eachline, ritem)
                            If Not times = String.Empty Then alist.Add(times)
                        Next

                        alist.Add(astcossods)
                        captions = alist.ToArray
                    End Try


            ' Every time tag creates its own command with the same text. For example,
            ' "[00:12.00][01:30.50]Hello" yields two commands, at 12000 and 90500 ms.
            For i As Integer = 0 To captions.Count - 2

                Try
                    Dim capstring As String = Replace(captions(i), "[", "")
                    Dim sami As ICaptionCommand = New CaptionCommand
                    sami.Start = Parsetime(capstring)
                    sami.Caption = captions(captions.Count - 1)
                    Me.sami.Add(sami)


                Catch ex As Exception

                End Try
            Next
                Catch ex2 As Exception

                End Try

            Next


        End Sub
        ''' <summary>
        ''' Returns the text between the first "[" at or after start and the next "]", without the
        ''' brackets, and moves start onto that "]". If no complete tag follows, it returns an empty
        ''' string and moves start to the end.
        ''' </summary>
        Public Function Getthistime(ByVal tvalue As String, ByRef start As Integer) As String
            Dim int1, int2 As Integer
            int1 = tvalue.IndexOf("[", start)
            If int1 > -1 Then
                int2 = tvalue.IndexOf("]", int1)
                If int2 > -1 Then

                    start = int2
                    Return tvalue.Substring(int1 + 1, int2 - (int1 + 1))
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
                Dim starttime As Integer

                ' A tag without a colon, or any tag that fails to parse (see the catch), gives a
                ' start time of 0.
                If tid.Contains(":") = False Then
                    Parsetime = 0
                    Exit Function
                End If

                ' This parses minutes. For example, "01:05.47" gives 60000 + 5000 + 470 = 65470.
                starttime = Integer.Parse(tid.Split(":").GetValue(0).ToString) * 60000
                Dim second As Integer = 0
                Dim msecond As Integer = 0
                If tid.IndexOf(".") > -1 Then
                    ' Val reads the fraction, so ".47" becomes 0.47 and then 470 ms.
                    msecond = CInt(Val("0" & tid.Substring(tid.IndexOf("."))) * 1000)

                    ' This reads exactly two characters after the last colon as the seconds.
                    second = Integer.Parse(tid.Substring(tid.LastIndexOf(":") + 1, 2).ToString) * 1000

                Else
                    second = Integer.Parse(tid.Split(":").GetValue(1).ToString) * 1000

                End If
                starttime = starttime + second
                starttime = starttime + msecond

                Dim TheTime As TimeSpan = TimeSpan.FromMilliseconds(starttime)

                ' The time is rounded to the nearest 100 ms, so 65470 becomes 65500.
                Parsetime = Math.Round(TheTime.TotalMilliseconds / 100) * 100

            Catch ex As Exception
                Err.Clear()
                Parsetime = 0

            End Try


        End Function

    End Class

End Class
End Namespace
