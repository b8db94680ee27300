' Loads caption text from a local file or a remote URI, detects its format from the text and hands
' it to the matching parser. The parser's cue list is then published through the CaptionLoaded
' event. Local files are read and parsed synchronously inside LoadCaptions. Remote URIs download
' asynchronously through the wc field, and the result is handled in wc_DownloadStringCompleted.
' Both paths store the parser's list in Sami before raising CaptionLoaded, so handlers may use
' either the event argument or the property. CaptionCommand and StyleClass are plain holders for
' one cue and one style.
Imports System.Net.WebClient
Imports System.IO


''' <summary>
''' One cue: its id, start and end values, caption text, an active flag and the styles applied to
''' it.
''' </summary>
Public Class CaptionCommand
    Implements ICaptionCommand


    Private _id As String = String.Empty
    Private _active As Boolean = False
    Private _start As Integer
    Private _end As Integer
    Private _label As String = String.Empty
    ''' <summary>
    ''' Each instance starts with its own empty list; the setter stores the given list reference, so
    ''' any later change to that list is seen through this property.
    ''' </summary>
    Private _cssstyle As List(Of IStyleClass) = New List(Of IStyleClass)
    Public Property Active As Boolean Implements ICaptionCommand.Active
        Get
            Return _active
        End Get
        Set(ByVal value As Boolean)
            _active = value
        End Set
    End Property

    Public Property Caption As String Implements ICaptionCommand.Caption
        Get
            Return _label
        End Get
        Set(ByVal value As String)
            _label = value
        End Set
    End Property

    Public Property Id As String Implements ICaptionCommand.Id
        Get
            Return _id
        End Get
        Set(ByVal value As String)
            _id = value
        End Set
    End Property

    Public Property Start As Integer Implements ICaptionCommand.Start
        Get
            Return _start
        End Get
        Set(ByVal value As Integer)
            _start = value
        End Set
    End Property

    Public Property [End] As Integer Implements ICaptionCommand.End
        Get
            Return _end
        End Get
        Set(ByVal value As Integer)
            _end = value
        End Set
    End Property

   
    ''' <summary>
    ''' cssstylle:contains style list of values
    ''' </summary>
    Public Property cssstyle As System.Collections.Generic.List(Of IStyleClass) Implements ICaptionCommand.cssstyle
        Get
            Return _cssstyle
        End Get
        Set(ByVal value As List(Of IStyleClass))
            _cssstyle = value
        End Set
    End Property
End Class

''' <summary>
''' A named style with key/value attributes, a raw css string and a css type that defaults to
''' Htmlelement.
''' </summary>
Public Class StyleClass
    Implements IStyleClass


    Private _name As String = String.Empty
    ''' <summary>
    ''' SortedList keeps attributes ordered by key and throws on Add of a duplicate key.
    ''' </summary>
    Private _attributes As New SortedList(Of String, String)
    Private _css As String = String.Empty
    Private _Typecss As IStyleClass.CssType = IStyleClass.CssType.Htmlelement
    ''' <summary>
    ''' Attributes of style
    ''' </summary>
    Public Property Attributes As System.Collections.Generic.SortedList(Of String, String) Implements IStyleClass.Attributes
        Get
            Return _attributes
        End Get
        Set(ByVal value As SortedList(Of String, String))
            _attributes = value
        End Set

    End Property
    ''' <summary>
    ''' css string of style
    ''' </summary>
    Public Property Css As String Implements IStyleClass.Css
        Get
            Return _css
        End Get
        Set(ByVal value As String)
            _css = value
        End Set
    End Property
    ''' <summary>
    ''' Name of css selector for example .darkcaption
    ''' </summary>
    Public Property Name As String Implements IStyleClass.Name
        Get
            Return _name
        End Get
        Set(ByVal value As String)
            _name = value
        End Set
    End Property
    ''' <summary>
    ''' Type of css
    ''' </summary>
    Public Property Typecss As IStyleClass.CssType Implements IStyleClass.Typecss
        Get
            Return _Typecss
        End Get
        Set(ByVal value As IStyleClass.CssType)
            _Typecss = value
        End Set
    End Property

  
End Class

Public Class Captionloader

    Event CaptionLoaded(ByVal captions As List(Of ICaptionCommand))
    Event Notsupported()
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on wc_DownloadStringCompleted follows whatever
    ''' instance is assigned; reassigning it in LoadCaptions detaches the handler from the previous
    ''' instance, so only the latest download's completion is handled.
    ''' </summary>
    WithEvents wc As New Net.WebClient
    ''' <summary>
    ''' Holds the most recent parse result; starts as an empty list.
    ''' </summary>
    Private _sami As New List(Of ICaptionCommand)
    
    Enum Captionformat
        sami
        jsonBrineno
        TTML_DFXP
        Webvtt_Srt
        Lrc
        Notsupported
    End Enum

    ''' <summary>
    ''' A Nothing URI is ignored; file URIs are read at once, any other scheme is downloaded.
    ''' </summary>
    Public Sub LoadCaptions(ByVal captions As Uri)
        If captions Is Nothing Then Exit Sub
        If captions.IsFile = False Then
            wc = New Net.WebClient()
            wc.Headers.Add("user-agent", "SmallCaption-Lib")
            ' Returns immediately; parsing and the events happen later in
            ' wc_DownloadStringCompleted.
            wc.DownloadStringAsync(captions)
        Else
            Try
                ' Any exception from reading is swallowed here, and Parselocalfile swallows its
                ' own, so a failed local load raises no event at all.
                Dim source As String = My.Computer.FileSystem.ReadAllText(captions.LocalPath)
                Me.Parselocalfile(source)
            Catch ex As Exception

            End Try

        End If
    End Sub
    ''' <summary>
    ''' New Uri throws on text that is not an absolute URI, and that exception is not caught here;
    ''' an absolute path such as C:\x.srt becomes a file URI.
    ''' </summary>
    Public Sub LoadCaptions(ByVal captions As String)
        Me.LoadCaptions(New Uri(captions))
    End Sub

    Private Sub Parselocalfile(ByVal source As String)
        Dim _resulttype As Captionformat
        Dim xml As String = ""
        Dim parse As IO.StringReader
        Dim w As ICaptionPaser
        Try


            ' Parsed as (source = "") = False, i.e. only non-empty text is processed; empty text
            ' raises nothing. Unlike the download path the text is not trimmed, so a file that
            ' begins with a blank line has an empty first line and is Notsupported unless it
            ' matches the LRC test.
            If source = "" = False Then

                xml = source
                _resulttype = CheckCaptionType(xml)
                ' Every supported case follows the same steps: make the parser, feed it a
                ' StringReader over the text, take its Sami list, raise CaptionLoaded.
                Select Case _resulttype

                    Case Captionformat.TTML_DFXP
                        w = New TtmlDfxpLoader
                        parse = New IO.StringReader(xml)
                        w.ParseCaptionData(parse)
                        Sami = w.Sami
                        RaiseEvent CaptionLoaded(Sami)
                    Case Captionformat.sami

                        w = New Samiloader()
                        parse = New IO.StringReader(xml)
                        w.ParseCaptionData(parse)
                        Sami = w.Sami
                        RaiseEvent CaptionLoaded(Sami)

                    Case Captionformat.Webvtt_Srt
                        w = New WebVttSrtLoader
                        parse = New IO.StringReader(xml)
                        w.ParseCaptionData(parse)
                        Sami = w.Sami
                        RaiseEvent CaptionLoaded(Sami)

                    Case Captionformat.jsonBrineno
                        w = New JsonBrinenoloader
                        parse = New IO.StringReader(xml)
                        w.ParseCaptionData(parse)
                        Sami = w.Sami
                        RaiseEvent CaptionLoaded(Sami)

                    Case Captionformat.Lrc
                        w = New LrcLoader
                        parse = New IO.StringReader(xml)
                        w.ParseCaptionData(parse)
                        Sami = w.Sami
                        RaiseEvent CaptionLoaded(Sami)

                    Case Captionformat.Notsupported
                        ' Clears the list currently held in Sami, which is the same list object
                        ' earlier CaptionLoaded handlers received, then reports it empty before
                        ' raising Notsupported.
                        Sami.Clear()
                        RaiseEvent CaptionLoaded(Sami)
                        RaiseEvent Notsupported()
                End Select

            Else

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub wc_DownloadStringCompleted(ByVal sender As Object, ByVal e As System.Net.DownloadStringCompletedEventArgs) Handles wc.DownloadStringCompleted
        Dim _resulttype As Captionformat
        Dim xml As String = ""
        Dim parse As IO.StringReader
        Dim w As ICaptionPaser
        ' AndAlso short-circuits, so e.Result is read only when there was no error or
        ' cancellation; a failed or empty download raises no event.
        If e.Cancelled = False AndAlso e.Error Is Nothing AndAlso e.Result = "" = False Then


            ' Trimming removes leading blank lines so format detection sees the first real line.
            xml = e.Result.Trim()
            _resulttype = CheckCaptionType(xml)
            Select Case _resulttype

                Case Captionformat.TTML_DFXP
                    w = New TtmlDfxpLoader
                    parse = New IO.StringReader(xml)
                    w.ParseCaptionData(parse)
                    Sami = w.Sami
                    RaiseEvent CaptionLoaded(Sami)
                Case Captionformat.sami

                    w = New Samiloader()
                    parse = New IO.StringReader(xml)
                    w.ParseCaptionData(parse)
                    Sami = w.Sami
                    RaiseEvent CaptionLoaded(Sami)

                Case Captionformat.Webvtt_Srt
                    w = New WebVttSrtLoader
                    parse = New IO.StringReader(xml)
                    w.ParseCaptionData(parse)
                    Sami = w.Sami
                    RaiseEvent CaptionLoaded(Sami)

                Case Captionformat.jsonBrineno
                    w = New JsonBrinenoloader
                    parse = New IO.StringReader(xml)
                    w.ParseCaptionData(parse)
                    Sami = w.Sami
                    RaiseEvent CaptionLoaded(Sami)

                Case Captionformat.Lrc
                    w = New LrcLoader
                    parse = New IO.StringReader(xml)
                    w.ParseCaptionData(parse)
                    Sami = w.Sami
                    RaiseEvent CaptionLoaded(Sami)

                ' Unlike the local path, Sami keeps its previous contents and CaptionLoaded is not
                ' raised.
                Case Captionformat.Notsupported
                    RaiseEvent Notsupported()

            End Select
        Else

        End If


    End Sub
    ''' <summary>
    ''' The tests run in order and the first match wins; all but the LRC test look only at the first
    ''' line, compared in lower case.
    ''' </summary>
    Private Function CheckCaptionType(ByVal source As String) As Captionformat


        'Sami
        'Webvtt srt
        'TTML DFXP
        'jsonBrineno

        Dim parser As New IO.StringReader(source)

        Dim firstline As String = parser.ReadLine()
        'Next line

        Dim secondline As String
        ' For WebVTT the second line must be blank or "cue-1": "WEBVTT" followed by an empty line
        ' gives Webvtt_Srt, while "WEBVTT" followed directly by a timing line gives Notsupported.
        If firstline.ToLower().Contains("webvtt") Or firstline.ToLower().Contains("webvtt file") Then
            secondline = parser.ReadLine()

            If secondline IsNot Nothing AndAlso (secondline.Trim().ToLower() = "cue-1" Or secondline.Trim() = "") Then
                Return Captionformat.Webvtt_Srt
            Else
                Return Captionformat.Notsupported
            End If

        ElseIf firstline.Trim() = "1" Or firstline.Trim() = "2" Or firstline.Trim() = "3" Then

            ' Reached when the trimmed first line is a SubRip cue index of 1, 2 or 3; a file
            ' starting at "4" falls through to the later tests.
            Return Captionformat.Webvtt_Srt

        ElseIf firstline.ToLower().Trim().StartsWith("processlyricproxyresponse({""status"":") Or firstline.ToLower().Trim().StartsWith("[{""startmillis"":") Or firstline.ToLower().Trim().StartsWith("[{""start"":") Then
            ' Because the line is lowercased, a first line beginning [{"startMillis": also matches
            ' the lowercase prefix.
            Return Captionformat.jsonBrineno

        ElseIf firstline.ToLower().Contains("<sami") Then
            ' Only the first line is searched, so "<SAMI>" must appear there.
            Return Captionformat.sami
        ElseIf firstline.ToLower().Contains("<tt ") Or firstline.ToLower().Contains("<?xml ") Then
            ' Any first line with an XML declaration is classified as TTML/DFXP whatever its root
            ' element is.
            Return Captionformat.TTML_DFXP

        ElseIf source.ToLower().Contains("[00:") And source.ToLower().Contains("[ar:") Then
            ' LRC needs both a timestamp tag and an [ar: tag anywhere in the text: "[ar:Name]"
            ' plus "[00:12.00]Line" gives Lrc, while the same text without the [ar: tag gives
            ' Notsupported.
            Return Captionformat.Lrc
        ElseIf source.ToLower().Contains("[0:") And source.ToLower().Contains("[ar:") Then
            Return Captionformat.Lrc
        Else
            Return Captionformat.Notsupported
        End If


    End Function
    ''' <summary>
    ''' Last parse result; the loader replaces the whole list on each successful parse rather than
    ''' adding to it.
    ''' </summary>
    Public Property Sami() As List(Of ICaptionCommand)
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property
End Class
