' Parses SRT or WebVTT subtitle text into caption objects held in Sami, then raises CaptionLoaded
' with that list. ParseCaptionData first copies the reader's lines into a row list, then walks the
' rows. Numeric or "cue-" lines and WebVTT blank lines close the current caption. Timing lines set
' its start in milliseconds through Istime, Parsetime, NormalizeTime and Intertime, and the
' remaining lines become caption text with tags stripped. Sami is not cleared here, so each call
' adds to the captions already held.
Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization
Imports System.Windows.Forms

Public Class WebVttSrtLoader
    Implements ICaptionPaser
    Public Event CaptionLoaded(captions As List(Of ICaptionCommand)) Implements ICaptionPaser.CaptionLoaded
    ''' <summary>
    ''' Any exception ends the method with no event raised, and captions already added to Sami stay
    ''' there.
    ''' </summary>
    Public Sub ParseCaptionData(ByVal data As StringReader) Implements ICaptionPaser.ParseCaptionData
        Try
            ' webvtt turns on once a header line is seen and then stays on. skip marks a WebVTT
            ' blank line that no timing line has followed yet, and capture marks that a cue's text
            ' has begun.
            Dim webvtt As Boolean = False
            Dim skip As Boolean = False
            Dim capture As Boolean = False

                Dim rows As New List(Of String)

            ' Using disposes the caller's reader, so the reader cannot be read again after this
            ' call.
            Using data
                Dim model As String = ""
                While data.Peek <> -1
                    model = data.ReadLine()
                    If model.Trim.ToLower = "webvtt" Or model.ToLower.Contains("webvtt file") Then
                        webvtt = True
                    End If

                    ' Only in WebVTT mode are exactly empty lines kept, because they separate cues
                    ' there. In SRT they are dropped and the numeric counter lines split captions
                    ' instead. Header lines equal to "webvtt" or "webvtt file" are never kept.
                    If webvtt And model = "" And Not model.Trim.ToLower.Contains("cue-") Then
                        rows.Add(model)


                    Else
                        If model <> "" Then
                            If model.Trim.ToLower <> "webvtt" And model.Trim.ToLower <> "webvtt file" Then
                                rows.Add(model)
                            End If

                        End If
                    End If
                End While


            End Using
                Dim oneCaption As New CaptionCommand
                Dim itemCounter As Integer = 0
                For Each ln In rows
                    itemCounter += 1

                    ' An SRT counter "12", a WebVTT id "cue-3" or a WebVTT blank line each start a
                    ' new caption; the previous caption is stored only if it has text.
                    If (IsNumeric(ln.Trim.ToLower.Replace("cue-", "")) Or (webvtt And ln.Trim = "")) Then
                        If oneCaption.Caption <> "" Then
                            Sami.Add(oneCaption)
                        End If
                        oneCaption = New CaptionCommand
                        If (webvtt And ln.Trim = "") Then
                            skip = True
                        End If
                    Else
                        ' A line that holds "-->" and whose first space-separated token parses as a
                        ' TimeSpan counts as a timing line. "00:00:01.500 --> 00:00:03.000" gives a start of 1500.
                        If Istime(ln.Trim) Then
                            ' Only the time before the arrow is used and the end time is not read.
                            ' Clearing skip lets the following text lines be taken in WebVTT mode.
                            oneCaption.Start = Intertime(Parsetime(ln.Trim))
                            skip = False
                            capture = False
                        Else
                            If (webvtt And Not skip And capture And ln.Trim = "") Then
                                capture = False
                                skip = True

                            ElseIf (webvtt And Not skip And capture) Then
                                ' Further text lines of the same cue are joined to it with a
                                ' single space.
                                oneCaption.Caption += " " & CleanCaption(ln.Trim())

                                capture = True

                            Else
                                ' In WebVTT, lines between a blank line and the next timing line,
                                ' such as non-numeric cue identifiers, are ignored. In SRT, every
                                ' line that is neither a counter nor a timing line is caption
                                ' text.
                                If Not (webvtt And skip) Then
                                    If oneCaption.Caption <> "" Then
                                        oneCaption.Caption += " " & CleanCaption(ln.Trim())
                                    Else
                                        oneCaption.Caption = CleanCaption(ln.Trim())
                                    End If
                                    If webvtt Then
                                        capture = True
                                    End If
                                End If

                            End If

                        End If
                    End If

                    ' The last caption has no later separator to flush it, so it is added when the
                    ' final row is reached.
                    If itemCounter = rows.Count Then
                        If Not Sami.Contains(oneCaption) And oneCaption.Caption <> "" Then
                            Sami.Add(oneCaption)
                        End If

                    End If

                Next
                ' Sorts captions by Start in ascending order; captions with equal starts may end
                ' up in any order.
                Sami.Sort(Function(elementA As ICaptionCommand, elementB As ICaptionCommand) elementA.Start.CompareTo(elementB.Start))
                If Sami.Count > 0 Then
                    ' Walking backwards keeps the indices of the items not yet visited valid while
                    ' entries are removed.
                    For t As Integer = Sami.Count - 1 To 0 Step -1
                        If Sami(t).Caption.Trim = "" Then
                            Sami.RemoveAt(t)
                        End If
                    Next

                End If
                RaiseEvent CaptionLoaded(Sami)
        Catch ex As Exception

        End Try

    End Sub


#Region "properies"

    Private _sami As New List(Of ICaptionCommand)
    Property Sami() As List(Of ICaptionCommand) Implements ICaptionPaser.Sami
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property

#End Region

    Private Function CleanCaption(value As String) As String

        Try
            ' Each tag is replaced by a space, so "<i>Hi</i>" becomes " Hi ". The lazy .+? stops
            ' at the first ">", so the text between tags survives.
            Return System.Text.RegularExpressions.Regex.Replace(value, "<.+?>", " ")
        Catch ex As Exception
            Return value
        End Try
    End Function

    ''' <summary>
    ''' Rounds to tenths of a second before converting to milliseconds: 1.567 s becomes 1.6 s and
    ''' gives 1600.
    ''' </summary>
    Private Function Intertime(ByVal tid As TimeSpan) As Integer
        Dim sec As Double = Math.Round(tid.TotalSeconds, 1)
        Return CInt(sec * 1000)
    End Function

    ''' <summary>
    ''' True only when the line holds ":" and "--&gt;" and its first space-separated token parses as
    ''' a time; a parse failure lands in Catch and gives False.
    ''' </summary>
    Private Function Istime(ByVal tid As String) As Boolean
        Try

            If tid.Contains(":") And tid.Contains("-->") Then
                Dim tmp As String() = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                Dim ts As TimeSpan = TimeSpan.Parse(NormalizeTime(tmp(0)))
                Return True
            End If

            Return False
        Catch ex As Exception
            Err.Clear()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Unlike Istime it does not require "--&gt;". A line without ":" or with an unparseable first
    ''' token gives a zero TimeSpan, so Start becomes 0.
    ''' </summary>
    Private Function Parsetime(ByVal tid As String) As TimeSpan
        Try

            If tid.Contains(":") Then
                Dim tmp As String() = tid.Split(" ".ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                Dim ts As TimeSpan = TimeSpan.Parse(NormalizeTime(tmp(0)))
                Return ts
            End If

            Return New TimeSpan
        Catch ex As Exception
            Err.Clear()
            Return New TimeSpan
        End Try
    End Function

    ''' <summary>
    ''' Makes SRT and short WebVTT times readable by TimeSpan.Parse: "00:00:01,500" becomes
    ''' "00:00:01.500", and "01:05.250", which has only two colon parts, becomes "00:01:05.250".
    ''' </summary>
    Private Function NormalizeTime(ByVal token As String) As String
        Dim t As String = token.Replace(",", ".")
        If t.Split(":"c).Length = 2 Then
            t = "00:" & t
        End If
        Return t
    End Function
End Class
