' Parses caption text in one of three JSON layouts into a list of caption commands, fills in
' missing end times, drops blank entries and publishes the result through the CaptionLoaded event.
' ParseCaptionData picks the layout from the lowercased, trimmed opening of the text and converts
' each entry to a CaptionCommand with millisecond times. It then sorts the entries by start and
' derives end times from their neighbours. The list behind the Sami property is shared state: each
' parse clears and refills whichever list is currently assigned. Any exception outside the
' per-entry guard of the millisecond layout is swallowed, and then no event is raised.
Imports System.Text.RegularExpressions
Imports System.Web.script.serialization
Imports System.IO
Namespace Movie
Public Class JsonBrinenoloader
    Implements ICaptionPaser
#Region "members"
    ''' <summary>
    ''' Raised at the end of a successful parse with the Sami list itself, so handlers see the same
    ''' instance the property returns.
    ''' </summary>
    Public Event CaptionLoaded(ByVal Sami As List(Of ICaptionCommand)) Implements ICaptionPaser.CaptionLoaded
    Private _sami As New List(Of ICaptionCommand)
#End Region
#Region "sami interface implementation"
    Sub ParseCaptionData(ByVal data As StringReader) Implements ICaptionPaser.ParseCaptionData
        Try
            Me.Sami.Clear()
            Dim st As String = data.ReadToEnd
            ' Wrapped layout: the JSON sits inside a callback call, so the text between the first
            ' "(" and the last ")" is deserialized.
            If st.ToLower.Trim.StartsWith("processlyricproxyresponse({""status"":") Then
                ' Only the wrapper's first "(" and last ")" are removed, so caption text in this
                ' layout keeps its parentheses.
                st = st.Substring(st.IndexOf("(") + 1)
                st = st.Substring(0, st.LastIndexOf(")"))
                Dim jss As New JavaScriptSerializer()
                Dim Myobject As Object = jss.DeserializeObject(st)
                ' Entries sit under "response". Start is assigned from its string form, and
                ' captions are stored without tag cleaning.
                Dim jsoncaptions As Object = Myobject.Item("response")
                If IsArray(jsoncaptions) Then
                    For i As Integer = 0 To jsoncaptions.Length - 1
                        Dim json As Object = jsoncaptions(i)
                        Dim nCaption As New CaptionCommand
                        nCaption.Caption = json("Caption")
                        nCaption.Start = json("Start").ToString
                        _sami.Add(nCaption)
                    Next
                End If
            ElseIf st.ToLower.Trim.StartsWith("[{""start"":") Then
                Dim jss As New JavaScriptSerializer()
                Dim Myobject As Object = jss.DeserializeObject(st)
                Dim jsoncaptions As Object = Myobject
                If IsArray(jsoncaptions) Then
                    For i As Integer = 0 To jsoncaptions.Length - 1
                        Dim json As Object = jsoncaptions(i)
                        Dim nCaption As New CaptionCommand
                        Dim txt As String = json("text")
                        ' Only the text before the last break tag is kept, and other tags are then
                        ' replaced by spaces. For example, "One<br>Two<br>" becomes "One<br>Two"
                        ' and then "One Two". Text without either tag is stored unchanged.
                        If txt.Contains("<br>") Then
                            Dim lidx As Integer = txt.LastIndexOf("<br>")
                            txt = txt.Substring(0, lidx)
                            txt = CleanCaption(txt)
                        ElseIf txt.Contains("<br />") Then
                            Dim lidx As Integer = txt.LastIndexOf("<br />")
                            txt = txt.Substring(0, lidx)
                            txt = CleanCaption(txt)
                        End If

                        nCaption.Caption = txt
                        ' Times in this layout are seconds. "end" is optional, and a missing end
                        ' is filled in after sorting.
                        nCaption.Start = DoubletoIntertime(json("start"))
                        If json.ContainsKey("end") Then nCaption.End = DoubletoIntertime(json("end"))
                        _sami.Add(nCaption)
                    Next
                End If
            ElseIf st.ToLower.Trim.StartsWith("[{""startmillis"":") Then
                Dim jss As New JavaScriptSerializer()
                Dim Myobject As Object = jss.DeserializeObject(st)
                Dim jsoncaptions As Object = Myobject
                If IsArray(jsoncaptions) Then
                    For i As Integer = 0 To jsoncaptions.Length - 1
                        ' Each entry has its own guard, so a malformed entry is skipped rather
                        ' than ending the whole parse.
                        Try
                            Dim json As Object = jsoncaptions(i)
                            Dim nCaption As New CaptionCommand
                            Dim txt As String = json("text")
                            If txt.Contains("<br>") Then
                                Dim lidx As Integer = txt.LastIndexOf("<br>")
                                txt = txt.Substring(0, lidx)
                                txt = CleanCaption(txt)
                            ElseIf txt.Contains("<br />") Then
                                Dim lidx As Integer = txt.LastIndexOf("<br />")
                                txt = txt.Substring(0, lidx)
                                txt = CleanCaption(txt)
                            End If
                            ' Trailing digits are stripped by reversing the text and growing a
                            ' numeric prefix. For example, "Hi42" reverses to "24iH". "2" and "24"
                            ' are numeric, "24i" is not, so the result is "Hi". Text that is
                            ' entirely numeric stays unchanged.
                            Dim h As String = StrReverse(txt)
                            For j As Integer = 0 To h.Length - 1
                                Try
                                    If IsNumeric(h.Substring(0, j + 1)) Then
                                        Continue For
                                    Else
                                        txt = StrReverse(h.Substring(j))
                                        Exit For
                                    End If
                                Catch ex As Exception
                                    Exit For
                                End Try
                            Next
                            nCaption.Caption = CleanCaption(txt)
                            ' Milliseconds become seconds and are then rounded to tenths. For
                            ' example, 12340 gives 12.34, then 12.3, then 12300.
                            nCaption.Start = DoubletoIntertime(CInt(json("startMillis")) / 1000)
                            nCaption.End = DoubletoIntertime(CInt(json("endMillis")) / 1000)

                            _sami.Add(nCaption)
                        Catch ex As Exception

                        End Try
                    Next
                End If
            End If

            ' Sorting must come first because missing end times are taken from the next entry's
            ' start.
            Sami.Sort(Function(elementA As ICaptionCommand, elementB As ICaptionCommand) elementA.Start.CompareTo(elementB.Start))
            If Sami.Count > 0 Then
                For l As Integer = 0 To Me.Sami.Count - 1
                    If l = Me.Sami.Count - 1 Then
                        'real time auto end
                        If Me.Sami(l).End <= Me.Sami(l).Start Then
                            ' A last entry with no usable end is shown for 1500 ms.
                            Me.Sami(l).End = Me.Sami(l).Start + 1500
                        End If
                    Else
                        If Me.Sami(l).End <= Me.Sami(l).Start Then
                            ' This runs before blank entries are removed, so an entry can end
                            ' where a blank entry that is removed below began.
                            Me.Sami(l).End = Me.Sami(l + 1).Start
                        End If
                    End If
                Next
                ' Iterates backwards so that RemoveAt does not shift indices still to be visited.
                For k As Integer = Me.Sami.Count - 1 To 0 Step -1
                    If Me.Sami(k).Caption.Trim = "" Then
                        Me.Sami.RemoveAt(k)
                    End If
                Next
            End If

            RaiseEvent CaptionLoaded(Sami)


        Catch ex As Exception

        End Try
    End Sub

    Public Property Sami As System.Collections.Generic.List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return Me._sami
        End Get
        Set(ByVal value As System.Collections.Generic.List(Of ICaptionCommand))
            Me._sami = value
        End Set
    End Property
#End Region
#Region "methods"
    Private Function CleanCaption(ByVal value As String) As String

        Try

            ' The lazy pattern matches each tag separately. For example, "a<i>b</i>" becomes "a b
            ' " rather than having everything from the first "<" to the last ">" replaced.
            Return Regex.Replace(value, "<.+?>", " ")
        Catch ex As Exception
            Return value
        End Try
    End Function
    Private Function Intertime(ByVal tid As TimeSpan) As Integer
        ' Converts to whole milliseconds after rounding to tenths of a second, so the result is
        ' always a multiple of 100.
        Dim tmp As Double = Math.Round(tid.TotalSeconds, 1)
        Return tmp * 1000
    End Function
    Private Function DoubletoIntertime(ByVal tid As Double) As Integer
        Dim tmp As Double = Math.Round(tid, 1)
        ' Seconds are rounded to one decimal before scaling. For example, 2.46 becomes 2.5 and
        ' then 2500.
        Return tmp * 1000
    End Function

    Private Function Istime(ByVal tid As String) As Boolean
        Try


            ' Returns True only when the text has a colon and its first space-separated token
            ' parses as a TimeSpan. Parse failures return False.
            If tid.Contains(":") Then
                Dim tmp() As String = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                Dim h As TimeSpan = TimeSpan.Parse(tmp(0))
                Return True
            End If
            Return False
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
    End Function
    Private Function Parsetime(ByVal tid As String) As TimeSpan
        Try

            If tid.Contains(":") Then
                Dim tmp() As String = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                Dim h As TimeSpan = TimeSpan.Parse(tmp(0))
                Return h
            End If
            ' Nothing here is TimeSpan.Zero, so a failed parse cannot be told apart from
            ' "00:00:00" without Istime.
            Return Nothing
        Catch ex As Exception
            Err.Clear()
            Return Nothing
        End Try
    End Function
#End Region
End Class
End Namespace
