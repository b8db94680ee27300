''' <summary>
''' Turns caption text in one of three JSON shapes into a list of caption commands, sorted by time,
''' and raises CaptionLoaded with that list. The lowercased, trimmed start of the input picks the
''' shape: a response wrapped in a processLyricProxyResponse call, an array whose items begin with
''' "start" in seconds, or an array whose items begin with "startMillis". Each call clears the Sami
''' list, fills it from the parsed items, sorts it by Start and drops blank captions before raising
''' the event. An exception outside the per-item handling of the startMillis shape ends the parse
''' silently, and no event is raised.
''' </summary>
Public Class JsonBrinenoloader
    Implements ICaptionPaser
    Public Event CaptionLoaded(ByVal _sami As System.Collections.Generic.List(Of ICaptionCommand)) Implements ICaptionPaser.CaptionLoaded

    Public Sub ParseCaptionData(ByVal data As System.IO.StringReader) Implements ICaptionPaser.ParseCaptionData
        Try
            ' The same list instance is reused, so a caller still holding the list from an earlier
            ' event sees it emptied here.
            Sami.Clear()
            Dim tekstwork As String = data.ReadToEnd
            If tekstwork.ToLower.Trim.StartsWith("processlyricproxyresponse({""status"":") Then
                ' Keeps the text between the first "(" and the last ")", so parentheses inside
                ' caption text stay.
                Dim startpos As Integer = tekstwork.IndexOf("(") + 1
                Dim endpos As Integer = tekstwork.LastIndexOf(")")
                ' If there is no ")" at all, LastIndexOf gives -1, which is below startpos, so
                ' everything after the "(" is kept.
                If endpos < startpos Then endpos = tekstwork.Length
                tekstwork = tekstwork.Substring(startpos, endpos - startpos)
                Dim ser As New System.Web.Script.Serialization.JavaScriptSerializer
                ' JavaScriptSerializer turns a JSON object into a dictionary and a JSON array into
                ' an Object array, which is why the late-bound Item lookup and the IsArray test
                ' below work.
                Dim obj As Object = ser.DeserializeObject(tekstwork)
                Dim obj2 As Object = obj.Item("response")
                If IsArray(obj2) Then
                    For i As Integer = 0 To CInt(obj2.Length - 1)
                        Dim obj22 As Object = obj2(i)
                        Dim ca As New CaptionCommand()
                        ca.Caption = CStr(obj22("Caption"))
                        ' Start is taken as a whole number exactly as given, with no scaling or
                        ' rounding, unlike the two array shapes below.
                        ca.Start = CInt(obj22("Start").ToString)
                        _sami.Add(ca)
                    Next
                End If
            ElseIf tekstwork.ToLower.Trim.StartsWith("[{""start"":") Then
                Dim ser As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim obj As Object = ser.DeserializeObject(tekstwork)
                Dim obj2 = obj
                If IsArray(obj2) Then
                    For i As Integer = 0 To CInt(obj2.Length - 1)
                        Dim obj22 = obj2(i)
                        Dim ca As New CaptionCommand()
                        Dim cp As String = CStr(obj22("text"))
                        ' When a "<br>" is present, only the text before the last one is kept and
                        ' the remaining tags become spaces, e.g. "Hello<br>world<br>" gives "Hello
                        ' world". Text with no break tag is not cleaned at all in this shape.
                        If cp.Contains("<br>") Then
                            Dim end1 As Integer = cp.LastIndexOf("<br>")
                            cp = cp.Substring(0, end1)
                            cp = CleanCaption(cp)
                        Else
                            If cp.Contains("<br />") Then
                                Dim end1 As Integer = cp.LastIndexOf("<br />")
                                cp = cp.Substring(0, end1)
                                cp = CleanCaption(cp)
                            End If
                        End If
                        ca.Caption = cp
                        ' "start" is in seconds: 12.34 rounds to 12.3 and is stored as 12300.
                        ca.Start = DoubletoIntertime(CDbl(obj22("start")))
                        _sami.Add(ca)
                    Next
                End If
            ElseIf tekstwork.ToLower.Trim.StartsWith("[{""startmillis"":") Then
                Dim ser As New System.Web.Script.Serialization.JavaScriptSerializer
                Dim obj As Object = ser.DeserializeObject(tekstwork)
                Dim obj2 = obj
                If IsArray(obj2) Then
                    For i As Integer = 0 To CInt(obj2.Length - 1)
                        ' Each item has its own Try, so one bad item is skipped and the rest of
                        ' the array is still read.
                        Try
                            Dim obj22 = obj2(i)
                            Dim ca As New CaptionCommand()
                            Dim cp As String = CStr(obj22("text"))
                            If cp.Contains("<br>") Then
                                Dim end1 As Integer = cp.LastIndexOf("<br>")
                                cp = cp.Substring(0, end1)
                                cp = CleanCaption(cp)
                            Else
                                If cp.Contains("<br />") Then
                                    Dim end1 As Integer = cp.LastIndexOf("<br />")
                                    cp = cp.Substring(0, end1)
                                    cp = CleanCaption(cp)
                                End If
                            End If
                            ' Strips trailing digits by reversing the text and cutting off the
                            ' longest numeric prefix. For "Hello12", the reversed text is
                            ' "21olleH"; "2" and "21" are numeric, "21o" is not, so cp becomes
                            ' "Hello". Text that is entirely numeric is left unchanged because the
                            ' loop never reaches the Else.
                            Dim cpnew As String = StrReverse(cp)
                            For y As Integer = 0 To cpnew.Length - 1
                                Try
                                    If IsNumeric(cpnew.Substring(0, y + 1)) Then
                                        Continue For
                                    Else
                                        cp = StrReverse(cpnew.Substring(y))
                                        Exit For
                                    End If
                                Catch ex As Exception
                                    Exit For
                                End Try
                            Next
                            ca.Caption = CleanCaption(cp)
                            ' startMillis 12345 becomes 12.345 seconds, which rounds to 12.3 and
                            ' is stored as 12300.
                            ca.Start = DoubletoIntertime(CInt(obj22("startMillis")) / 1000)
                            _sami.Add(ca)
                        Catch ex As Exception

                        End Try
                    Next
                End If
            End If
            Sami.Sort(Function(elementA, elementB) elementA.Start.CompareTo(elementB.Start))
            If Sami.Count > 0 Then
                ' Walks backwards so that removing an item does not shift the indexes still to be
                ' visited.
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

    Public Sub New()
        MyBase.New()
        _sami = New System.Collections.Generic.List(Of ICaptionCommand)
    End Sub
    Private _sami As System.Collections.Generic.List(Of ICaptionCommand)
    Public Property Sami() As System.Collections.Generic.List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return _sami
        End Get
        Set(ByVal value As System.Collections.Generic.List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property
    ''' <summary>
    ''' The lazy pattern replaces each tag on its own with a space, e.g. "&lt;i&gt;Hi&lt;/i&gt;"
    ''' becomes " Hi ". If the regex throws, the input is returned unchanged.
    ''' </summary>
    Private Function CleanCaption(ByVal value As String) As String
        Try
            Return System.Text.RegularExpressions.Regex.Replace(value, "<.+?>", " ")
        Catch ex As Exception
            Return value
        End Try

    End Function
    ''' <summary>
    ''' Rounds to a tenth of a second and then converts to milliseconds: 1.26 s becomes 1300.
    ''' </summary>
    Private Function Intertime(ByVal tid As System.TimeSpan) As Integer

        Dim rounded As Double = Math.Round(tid.TotalSeconds, 1)
        Return CInt(rounded * 1000)

    End Function
    Private Function DoubletoIntertime(ByVal tid As Double) As Integer
        Dim rounded As Double = Math.Round(tid, 1)
        Return CInt(rounded * 1000)
    End Function
    ''' <summary>
    ''' True only when the text contains ":" and its first space-separated token parses as a
    ''' TimeSpan; any parse failure is caught and gives False.
    ''' </summary>
    Private Function Istime(ByVal tid As String) As Boolean
        Try
            If tid.Contains(":") Then
                Dim seper() As String = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                Dim post As System.TimeSpan = System.TimeSpan.Parse(seper(0))
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the TimeSpan of the first space-separated token, or a zero TimeSpan when there is no
    ''' ":" or parsing fails.
    ''' </summary>
    Private Function Parsetime(ByVal tid As String) As System.TimeSpan
        Try
            If tid.Contains(":") Then
                Dim seper() As String = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                Dim post As System.TimeSpan = System.TimeSpan.Parse(seper(0))
                Return post
            Else
                Return New System.TimeSpan()
            End If
        Catch ex As Exception
            Err.Clear()
            Return New System.TimeSpan()
        End Try
    End Function

End Class
