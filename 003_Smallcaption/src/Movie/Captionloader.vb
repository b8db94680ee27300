' Detects which caption format a text is in and hands it to the matching parser, whether the text
' comes from a local file or a web download, then reports the parsed command list through events.
' LoadCaptions either reads a file synchronously or starts an asynchronous download. Both paths
' end in CheckCaptionType and a Select that runs the parser's ParseCaptionData on a StringReader,
' copies its Sami list into this class's Sami property and raises CaptionLoaded. CaptionLoaderVb6
' wraps one loader for late-bound VB6 clients, keeping the received list and exposing it by index
' and count with a parameterless event.
Imports System.Net
Imports System.IO
Imports System.Web.Script.Serialization


Namespace Movie

Public Class Captionloader
    ''' <summary>
    ''' Declared WithEvents so wc_DownloadStringCompleted is wired to it; reassigning it moves the
    ''' handler to the new client, so a download started by an older client no longer reaches this
    ''' class.
    ''' </summary>
    Private WithEvents wc As New WebClient
    Public Event CaptionLoaded(captions As List(Of ICaptionCommand))
    Public Event Notsupported()
    ''' <summary>
    ''' Result of CheckCaptionType; Notsupported is the fallback when no signature matches.
    ''' </summary>
    Enum Captionformat
        sami
        jsonBrineno
        TTML_DFXP
        Webvtt_Srt
        Lrc
        Notsupported
    End Enum

    ''' <summary>
    ''' Holds the list last taken from a parser; it is the same object passed to CaptionLoaded
    ''' handlers, so they share it with this property.
    ''' </summary>
    Property Sami As New List(Of ICaptionCommand)
    ''' <summary>
    ''' A null Uri is ignored. For a file Uri the text is read and parsed on the calling thread, so
    ''' CaptionLoaded fires before this returns; any read or parse exception is swallowed and no
    ''' event fires. Any other Uri starts a download and returns at once, with the result arriving
    ''' in wc_DownloadStringCompleted.
    ''' </summary>
    Public Sub LoadCaptions(captions As Uri)
        If captions IsNot Nothing Then
            If Not captions.IsFile Then
                wc = New WebClient
                wc.Headers.Add("user-agent", "SmallCaption-Lib")
                wc.DownloadStringAsync(captions)
            Else
                Try
                Dim local As String = My.Computer.FileSystem.ReadAllText(captions.LocalPath)
                Parselocalfile(local)
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' New Uri throws UriFormatException for a relative path or malformed text, before anything is
    ''' loaded.
    ''' </summary>
    Public Sub LoadCaptions(captions As String)
        LoadCaptions(New Uri(captions))
    End Sub

    ''' <summary>
    ''' An empty source raises nothing. Unlike the download path, the text is not trimmed, so a
    ''' leading blank line makes the first line empty and detection then rests only on the LRC
    ''' checks.
    ''' </summary>
    Private Sub Parselocalfile(source As String)
        Try

            If source <> "" Then
                Dim caption As String = source

                Dim thetype As Captionformat = CheckCaptionType(caption)

                Dim pass As ICaptionPaser

                Select Case thetype
                    Case Captionformat.TTML_DFXP
                        pass = New TtmlDfxpLoader
                        pass.ParseCaptionData(New StringReader(caption))
                        Sami = pass.Sami
                        RaiseEvent CaptionLoaded(Sami)

                        Exit Select

                    Case Captionformat.sami
                        pass = New Samiloader()
                        pass.ParseCaptionData(New StringReader(caption))
                        Sami = pass.Sami
                        RaiseEvent CaptionLoaded(Sami)

                        Exit Select

                    Case Captionformat.Webvtt_Srt
                        pass = New WebVttSrtLoader()
                        pass.ParseCaptionData(New StringReader(caption))
                        Sami = pass.Sami
                        RaiseEvent CaptionLoaded(Sami)

                        Exit Select

                    Case Captionformat.jsonBrineno
                        pass = New JsonBrinenoloader()
                        pass.ParseCaptionData(New StringReader(caption))
                        Sami = pass.Sami
                        RaiseEvent CaptionLoaded(Sami)

                        Exit Select

                    Case Captionformat.Lrc
                        pass = New LrcLoader()
                        pass.ParseCaptionData(New StringReader(caption))
                        Sami = pass.Sami
                        RaiseEvent CaptionLoaded(Sami)

                        Exit Select
                    Case Captionformat.Notsupported
                        ' An unrecognised file clears the current list and still raises
                        ' CaptionLoaded with it empty, then Notsupported; the download path raises
                        ' only Notsupported and leaves Sami as it was.
                        Sami.Clear()

                        RaiseEvent CaptionLoaded(Sami)
                        RaiseEvent Notsupported()

                        Exit Select

                End Select

            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub wc_DownloadStringCompleted(sender As Object, e As DownloadStringCompletedEventArgs) Handles wc.DownloadStringCompleted
        ' Not e.Error IsNot Nothing reads as e.Error Is Nothing; AndAlso makes sure e.Result is
        ' read only when the download was neither cancelled nor failed, since reading Result after
        ' a failure throws.
        If Not e.Cancelled AndAlso Not e.Error IsNot Nothing AndAlso e.Result <> "" Then
            ' Trimming drops leading whitespace so the first line checked is the real header.
            Dim caption As String = e.Result.Trim()

            Dim thetype As Captionformat = CheckCaptionType(caption)

            Dim pass As ICaptionPaser

            Select Case thetype
                Case Captionformat.TTML_DFXP
                    pass = New TtmlDfxpLoader
                    pass.ParseCaptionData(New StringReader(caption))
                    Sami = pass.Sami
                    RaiseEvent CaptionLoaded(Sami)

                    Exit Select

                Case Captionformat.sami
                    pass = New Samiloader()
                    pass.ParseCaptionData(New StringReader(caption))
                    Sami = pass.Sami
                    RaiseEvent CaptionLoaded(Sami)

                    Exit Select

                Case Captionformat.Webvtt_Srt
                    pass = New WebVttSrtLoader()
                    pass.ParseCaptionData(New StringReader(caption))
                    Sami = pass.Sami
                    RaiseEvent CaptionLoaded(Sami)

                    Exit Select

                Case Captionformat.jsonBrineno
                    pass = New JsonBrinenoloader()
                    pass.ParseCaptionData(New StringReader(caption))
                    Sami = pass.Sami
                    RaiseEvent CaptionLoaded(Sami)

                    Exit Select

                Case Captionformat.Lrc
                    pass = New LrcLoader()
                    pass.ParseCaptionData(New StringReader(caption))
                    Sami = pass.Sami
                    RaiseEvent CaptionLoaded(Sami)

                    Exit Select
                Case Captionformat.Notsupported

                    ' No CaptionLoaded is raised here, so listeners keep the previous list.
                    RaiseEvent Notsupported()

                    Exit Select

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and the first match wins; all but the LRC tests look only at the first
    ''' line. For example, WEBVTT followed by an empty line gives Webvtt_Srt, while WEBVTT followed
    ''' by NOTE x gives Notsupported.
    ''' </summary>
    Private Function CheckCaptionType(source As String) As Captionformat
        Dim stream As StringReader = New StringReader(source)

        Dim first As String
        first = stream.ReadLine()
        If first.ToLower.Contains("webvtt") Or first.ToLower.Contains("webvtt file") Then

            ' webvtt or srt file
            Dim scond As String = If(stream.ReadLine(), "")

            If scond.Trim.ToLower = "cue-1" Or scond.Trim = "" Then ''srt
                Return Captionformat.Webvtt_Srt
            Else 'not supported
                Return Captionformat.Notsupported
            End If

        ElseIf first.Trim = "1" Or first.Trim = "2" Or first.Trim = "3" Then
            Return Captionformat.Webvtt_Srt
        ElseIf first.ToLower.Trim.StartsWith("processlyricproxyresponse({""status"":") _
             Or first.ToLower.Trim.StartsWith("[{""startmillis"":") _
             Or first.ToLower.Trim.StartsWith("[{""start"":") Then

            Return Captionformat.jsonBrineno
        ElseIf first.ToLower.Contains("<sami") Then

            Return Captionformat.sami
        ElseIf first.ToLower.Contains("<tt ") Or first.ToLower.Contains("<?xml ") Then
            Return Captionformat.TTML_DFXP
        ElseIf source.ToLower.Contains("[00:") And source.ToLower.Contains("[ar:") Then
            Return Captionformat.Lrc
        ElseIf source.ToLower.Contains("[0:") And source.ToLower.Contains("[ar:") Then
            Return Captionformat.Lrc
        Else
            Return Captionformat.Notsupported
        End If
    End Function

End Class


' For VB6 IDispatch Support
Public Class CaptionLoaderVb6
    ''' <summary>
    ''' Carries no data; handlers read the captions back through Item, Count and StyleItem.
    ''' </summary>
    Public Event CaptionLoaded()
    ' AddressOf on a late-bound object makes a new delegate each time, so the one added is kept for removal.
    Private vb6Handlers As New Dictionary(Of Object, CaptionLoadedEventHandler)

    ''' <summary>
    ''' The object must expose a public CaptionLoaded method taking no arguments; it is bound late,
    ''' and a binding failure is only written to the debug output.
    ''' </summary>
    Public Sub SetEventHandler(VB6FormOrClassEvent As Object)
        'Add an event handler (sub) with defined cooresponding parameters to the above
        'new event, RaiseEvent Myevent(param) will call the SetEventHandler function
        'parameter(param) with the "param" as parameter
        Try
            vb6Handlers(VB6FormOrClassEvent) = AddressOf VB6FormOrClassEvent.CaptionLoaded
            AddHandler Me.CaptionLoaded, vb6Handlers(VB6FormOrClassEvent)
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Objects that were never registered are ignored; the stored delegate stays in the dictionary
    ''' after removal.
    ''' </summary>
    Public Sub RemoveEventHandler(VB6FormOrClassEvent As Object)
        Try
            If vb6Handlers.ContainsKey(VB6FormOrClassEvent) Then RemoveHandler Me.CaptionLoaded, vb6Handlers(VB6FormOrClassEvent)
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' WithEvents, so replacing it in LoadCaptions detaches the previous loader's event.
    ''' </summary>
    Dim WithEvents Capt As Captionloader

    Property Sami As New List(Of ICaptionCommand)

    ''' <summary>
    ''' Has no As clause, so it returns Object to late-bound callers; an index outside 0 to Count -
    ''' 1 throws from the list.
    ''' </summary>
    Default Public ReadOnly Property Item(index As Integer)
        Get
            Return Sami(index)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return Sami.Count
        End Get
    End Property

    ''' <summary>
    ''' Number of style entries on one caption command; the index must be in range.
    ''' </summary>
    Public Function StyleCount(Index As Integer) As Integer
        Return Sami(Index).cssstyle.Count
    End Function
    Public ReadOnly Property StyleItem(index As Integer, CssIndex As Integer)
        Get
            Return Sami(index).cssstyle(CssIndex)
        End Get
    End Property

    Public Sub Clear()
        Sami.Clear()
    End Sub

    ''' <summary>
    ''' Clears the held list first, so Count reads 0 until the new CaptionLoaded arrives; a remote
    ''' load returns before that happens.
    ''' </summary>
    Public Sub LoadCaptions(PathUrl As String)
        Clear()
        Capt = New Captionloader()
        Capt.LoadCaptions(New Uri(PathUrl))
    End Sub

    Private Sub Capt_CaptionLoaded(captions As List(Of ICaptionCommand)) Handles Capt.CaptionLoaded
        Try

            ' Takes the loader's list itself rather than a copy, then signals VB6 clients.
            Sami = captions
            While Sami.Count <> captions.Count

            End While
            RaiseEvent CaptionLoaded()
        Catch ex As Exception

        End Try


    End Sub
End Class
End Namespace
