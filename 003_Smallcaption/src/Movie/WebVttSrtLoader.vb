' Reads SRT or WebVTT subtitle text into caption commands and raises CaptionLoaded with them. A
' first pass collects lines, switches to WebVTT mode once a WEBVTT header is seen and keeps blank
' lines only in that mode. A second pass runs a small state machine over those lines. Numeric or
' "cue-" lines, and blank lines in WebVTT mode, close the current cue. Timing lines set Start and
' End in milliseconds, and the other lines add caption text. Afterwards the list is sorted,
' missing ends are filled in, and blank captions are removed before the event fires.
Namespace Movie
Public Class WebVttSrtLoader
    Implements ICaptionPaser


    Public Event CaptionLoaded(ByVal _sami As List(Of ICaptionCommand)) Implements ICaptionPaser.CaptionLoaded

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Created once with the instance and never cleared by ParseCaptionData, so repeated calls add
    ''' to the same list.
    ''' </summary>
    Private _sami As New List(Of ICaptionCommand)
    Public Property Sami() As List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property
    Public Sub ParseCaptionData(ByVal data As System.IO.StringReader) Implements ICaptionPaser.ParseCaptionData
        Dim startParsing As Boolean
        Dim webVTTparsing As Boolean
        Dim postcue As Boolean
        startParsing = False
        webVTTparsing = False
        postcue = False
        Try
            Dim webvtts As New List(Of String)
            ' The Using block disposes the reader the caller passed in, so it cannot be read again
            ' after this call.
            Using readstream As IO.StringReader = data
                Dim line As String
                line = ""
                While data.Peek() <> -1
                    line = data.ReadLine
                    If line.Trim.ToLower = "webvtt" Or line.ToLower.Contains("webvtt file") Then
                        webVTTparsing = True
                    End If

                    ' In WebVTT mode empty lines are kept as cue separators. Otherwise only
                    ' non-empty lines are kept, except the header line itself.
                    If webVTTparsing = True And line = "" And Not line.Trim.ToLower.Contains("cue-") Then
                        webvtts.Add(line)
                    ElseIf line <> "" Then
                        If line.Trim.ToLower <> "webvtt" And line.Trim.ToLower <> "webvtt file" Then
                            webvtts.Add(line)
                        End If
                    End If
                End While
            End Using
            Dim obj As New CaptionCommand
            Dim count As Integer
            count = 0

            For Each s As String In webvtts
                count += 1
                ' VB gives And priority over Or, so a blank line counts as a boundary only in
                ' WebVTT mode, while a numeric line counts in either mode.
                If IsNumeric(s.Trim.ToLower.Replace("cue-", "")) Or webVTTparsing = True And s.Trim = "" Then
                    If obj.Caption <> "" Then
                        Sami.Add(obj)
                    End If
                    obj = New CaptionCommand
                    ' After a blank WebVTT line, startParsing makes the empty branch below skip
                    ' lines such as cue identifiers or NOTE text until the next timing line resets
                    ' it.
                    If webVTTparsing = True And s.Trim = "" Then
                        startParsing = True
                    End If
                Else
                    If Istime(s.Trim) Then
                        obj.Start = Intertime(Parsetime(s.Trim))
                        ' For "00:00:01,500 --> 00:00:04,000" the tokens are the start, the arrow
                        ' and the end, giving Start 1500 and End 4000.
                        obj.End = Intertime(ParsetimeEnd(s.Trim))
                        startParsing = False
                        postcue = False
                    ElseIf webVTTparsing = True And startParsing = False And postcue = True And s.Trim = "" Then
                        postcue = False
                        startParsing = True
                    ElseIf webVTTparsing = True And startParsing = False And postcue = True Then
                        obj.Caption = obj.Caption & " " & CleanCaption(s.Trim)
                        postcue = True
                    ElseIf webVTTparsing = True And startParsing = True Then
                    Else
                        ' Each text line is appended to the caption after a space.
                        obj.Caption = If(obj.Caption = "", "", obj.Caption & " ") & CleanCaption(s.Trim)
                        If webVTTparsing = True Then postcue = True
                    End If
                End If
                ' The last cue has no later boundary line to flush it, so it is added here when it
                ' has text.
                If count = webvtts.Count Then
                    If Not Sami.Contains(obj) And obj.Caption <> "" Then
                        Sami.Add(obj)
                    End If
                End If
            Next

            Sami.Sort(Function(elementA, elementB) elementA.Start.CompareTo(elementB.Start))

            ' A cue whose End is not after its Start is given the next cue's Start as its End; the
            ' last such cue gets Start plus 1500 ms, e.g. 61200 gives 62700.
            If Sami.Count > 0 Then
                For i As Integer = 0 To Sami.Count - 1
                    If i = Sami.Count - 1 Then
                        If Sami(i).End <= Sami(i).Start Then
                            Sami(i).End = Sami(i).Start + 1500
                        End If
                    Else
                        If Sami(i).End <= Sami(i).Start Then
                            Sami(i).End = Sami(i + 1).Start
                        End If
                    End If
                Next
                For i As Integer = Sami.Count - 1 To 0 Step -1
                    If Sami(i).Caption.Trim = "" Then
                        Sami.RemoveAt(i)
                    End If
                Next
            End If

            RaiseEvent CaptionLoaded(Sami)
        Catch ex As Exception

        End Try
    End Sub


    Private Function CleanCaption(ByVal value As String) As String
        Try
            Return System.Text.RegularExpressions.Regex.Replace(value, "<.+?>", " ")

        Catch ex As Exception
            Return value
        End Try

    End Function
    Private Function Intertime(ByVal tid As System.TimeSpan) As Integer
        Dim rounded As Double = Math.Round(tid.TotalSeconds, 1)
        Return CInt(rounded * 1000)
    End Function
    Private Function Istime(ByVal tid As String) As Boolean
        Try
            ' A line needs both ":" and "-->", and a first token that parses as a cue time, to
            ' count as a timing line.
            If tid.Contains(":") And tid.Contains("-->") Then
                Dim seper() As String = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                Dim post As TimeSpan = ParseCueTime(seper(0))
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
    End Function

    Private Function Parsetime(ByVal tid As String) As TimeSpan
        Try
            If tid.Contains(":") Then
                Dim seper() As String = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                Dim post As TimeSpan = ParseCueTime(seper(0))
                Return post
            Else
                Return New TimeSpan()
            End If
        Catch ex As Exception
            Err.Clear()
            Return New TimeSpan()
        End Try
    End Function
    Private Function ParsetimeEnd(ByVal tid As String) As TimeSpan
        Try
            If tid.Contains(":") Then
                Dim seper() As String = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                ' Index 2 assumes spaces around the arrow. Without them the index is out of range,
                ' the error is caught and the result is zero, and the end is then filled in after
                ' sorting.
                Dim post As TimeSpan = ParseCueTime(seper(2))
                Return post
            Else
                Return New TimeSpan()
            End If
        Catch ex As Exception
            Err.Clear()
            Return New TimeSpan()
        End Try
    End Function
    ''' <summary>
    ''' Reads a cue time with a comma or dot before the milliseconds; a WebVTT time without hours,
    ''' such as "00:01.000", gets "00:" put in front.
    ''' </summary>
    Private Function ParseCueTime(ByVal token As String) As TimeSpan
        Return TimeSpan.Parse(If(token.Split(":"c).Length = 2, "00:", "") & token.Replace(",", "."), Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
End Namespace
