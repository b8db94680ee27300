' Wraps the WPF MediaPlayer with tag reading, optional conversion to WAV, fixed speed and seek
' steps, and position readouts as formatted strings. The opening paths lead to Open(String) or
' Open(Uri). These read artist and title with TagLib, then pass the file either to MyBase.Open or,
' for MP3 or WMA/ASF files with the matching convert flag set, to Convert2wav. Convert2wav writes
' a temporary WAV file through a Converter, and the Converter's Convertstatus event makes the
' player open that file, so _tempfile is the state linking the two. The MediaOpened handler
' formats the track length and raises MediaLengthChanged, while the position properties recompute
' from Position on every read.
Imports System.Threading
Imports System.Globalization
Imports TagLib
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports NAudio.Wave

Public Class MedPlayer2
    Inherits System.Windows.Media.MediaPlayer

    ''' <summary>
    ''' Set only inside the tag-reading blocks of Open and reset to Nothing once artist and title
    ''' are read.
    ''' </summary>
    Dim ID3 As TagLib.File
    ''' <summary>
    ''' Declared WithEvents so that wavconvert_Convertstatus is attached while a Converter is
    ''' assigned; setting the field to Nothing in Convert2wav detaches it again.
    ''' </summary>
    Dim WithEvents wavconvert As Converter = Nothing
    ''' <summary>
    ''' Path of the latest WAV output, written by Convert2wav and read by wavconvert_Convertstatus
    ''' to open it.
    ''' </summary>
    Dim _tempfile As String = ""
    ''' <summary>
    ''' Toggles between 1 and 2 on each conversion, so the first conversion writes temp2.wav.
    ''' </summary>
    Private filenr As Integer = 1
    ''' <summary>
    ''' Artist and title keep the previous track's values when TagLib cannot read a new file,
    ''' because the tag block in Open catches the error before assigning them.
    ''' </summary>
    Private _Artist As String = " "
    Private _Title As String = " "
    Private _Mp3convert As Boolean = False
    Private _Wmaconvert As Boolean = False
    Dim _HaveScript As Boolean
    Dim _HaveSyncedLyric As Boolean
    Public Event Convertdone(ByVal finish As Boolean)

    Private _Url As String = " "
    ''' <summary>
    ''' Cached position strings; each position property assigns its field from Position before
    ''' returning it.
    ''' </summary>
    Private _currentpos As String = "00:00.00"
    Private _currentposmilliseconds As String = "0"
    Private _currentposRoundmilliseconds As String = "0"
    Private _currentposFullRoundmilliseconds As String = "0"
    Private _mediaLength As String = "00:00.00"

    Public Event MediaLengthChanged(ByVal sender As Object, ByVal e As String)
    Public Event SpeedChanged(ByVal sender As Object, ByVal e As Double)


    Public ReadOnly Property Artist As String
        Get
            Return _Artist
        End Get
    End Property
    Public Property Title As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value

        End Set
    End Property

    ''' <summary>
    ''' When True, Open routes .mp3 files through Convert2wav instead of opening them directly.
    ''' </summary>
    Public Property Mp3convert2wav As Boolean
        Get
            Return _Mp3convert
        End Get
        Set(ByVal value As Boolean)
            _Mp3convert = value
        End Set

    End Property

    ''' <summary>
    ''' When True, Open routes .wma and .asf files through Convert2wav instead of opening them
    ''' directly.
    ''' </summary>
    Public Property Wmaconvert2wav As Boolean
        Get
            Return _Wmaconvert
        End Get
        Set(ByVal value As Boolean)
            _Wmaconvert = value
        End Set

    End Property
    Public Property HaveScript As Boolean
        Get
            Return _HaveScript
        End Get
        Set(ByVal value As Boolean)
            _HaveScript = value
        End Set

    End Property
    Public Property HaveSyncedLyric As Boolean
        Get
            Return _HaveSyncedLyric
        End Get
        Set(ByVal value As Boolean)
            _HaveSyncedLyric = value
        End Set

    End Property

    ''' <summary>
    ''' Each speed method sets SpeedRatio and then reports it through SpeedChanged; if setting it
    ''' throws, no event is raised.
    ''' </summary>
    Public Sub Slow()
        Try
            SpeedRatio = 0.5
            RaiseEvent SpeedChanged(Me, SpeedRatio)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Normal()
        Try
            SpeedRatio = 1
            RaiseEvent SpeedChanged(Me, SpeedRatio)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub Fast()
        Try
            SpeedRatio = 2
            RaiseEvent SpeedChanged(Me, SpeedRatio)
        Catch ex As Exception
        End Try
    End Sub



    ''' <summary>
    ''' The Double sum is converted to Integer, so a position of 1234.6 ms plus 1000 lands at 2235
    ''' ms; any exception while seeking is discarded.
    ''' </summary>
    Public Sub Forward1000()
        Try
            Dim currenpos As Integer = Position.TotalMilliseconds + 1000
            Dim time As New TimeSpan(0, 0, 0, 0, currenpos)
            Position = time
        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub
    Public Sub Forward3000()
        Try
            Dim currenpos As Integer = Position.TotalMilliseconds + 3000
            Dim time As New TimeSpan(0, 0, 0, 0, currenpos)
            Position = time
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Public Sub Forward30000()
        Try
            Dim currenpos As Integer = Position.TotalMilliseconds + 30000
            Dim time As New TimeSpan(0, 0, 0, 0, currenpos)
            Position = time
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub

    ''' <summary>
    ''' Subtracting can go below zero, for example 400 ms minus 1000 gives a TimeSpan of -600 ms,
    ''' which is passed to Position as is.
    ''' </summary>
    Public Sub Backward1000()
        Try
            Dim currenpos As Integer = Position.TotalMilliseconds - 1000
            Dim time As New TimeSpan(0, 0, 0, 0, currenpos)
            Position = time
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Public Sub Backward3000()
        Try
            Dim currenpos As Integer = Position.TotalMilliseconds - 3000
            Dim time As New TimeSpan(0, 0, 0, 0, currenpos)
            Position = time
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub
    Public Sub Backward30000()
        Try
            Dim currenpos As Integer = Position.TotalMilliseconds - 30000
            Dim time As New TimeSpan(0, 0, 0, 0, currenpos)
            Position = time
        Catch ex As Exception
            Err.Clear()
        End Try
    End Sub


    Public Property Url As String
        Get
            Return _Url
        End Get
        Set(ByVal Value As String)
            ' The value is stored before Open(String) runs, and Open then sets _Url to the same
            ' string; failures inside Open end in its own message box.
            _Url = Value
            Try
                Open(Value)
            Catch ex As Exception
            End Try
        End Set
    End Property
    Public ReadOnly Property CurrentPosition As String
        Get
            If Position.TotalMilliseconds > 0 Then
                ' Drops the hours and keeps hundredths, for example "00:01:23.4560000" becomes
                ' "01:23.45" and "00:00:01" becomes "00:01.00".
                _currentpos = Position.ToString("mm\:ss\.ff")

            Else
                _currentpos = "00:00.00"
            End If
            Return _currentpos
        End Get
    End Property
    Public ReadOnly Property CurrenPosMilliseconds As String
        Get
            If Position.TotalMilliseconds > 0 Then
                ' Keeps one decimal place, for example 83456.789 becomes "83456.7" and 1000 stays "1000".
                _currentposmilliseconds = ((Position.Ticks \ 1000) / 10).ToString
            Else
                _currentposmilliseconds = "0"
            End If
            Return _currentposmilliseconds
        End Get

    End Property

    Public ReadOnly Property CurrenPosRoundMilliseconds As String
        Get

            If Position.TotalMilliseconds > 0 Then
                ' The branch depends on the en-US text of TotalMilliseconds: 83456.789 has a point
                ' after two or more digits and becomes Round(83.456789, 1) * 1000 = 83500, a 100
                ' ms step, while a whole 83456 has no point and becomes Round(8.3456, 1) * 10000 =
                ' 83000, a 1000 ms step.
                If Position.TotalMilliseconds.ToString.IndexOf(".") > 1 Then
                    _currentposRoundmilliseconds = (Math.Round(Position.TotalMilliseconds / 1000, 1) * 1000).ToString

                Else
                    _currentposRoundmilliseconds = (Math.Round(Position.TotalMilliseconds / 10000, 1) * 10000).ToString

                End If
            Else
                _currentposRoundmilliseconds = "0"
            End If

            Return _currentposRoundmilliseconds
        End Get

    End Property
    Public ReadOnly Property CurrenPosfullRoundMilliseconds As String
        Get
            If Position.TotalMilliseconds > 0 Then
                ' Converts the minute and second text of CurrentPosition to whole milliseconds, so
                ' the hundredths are lost in GetCurrentpossition.
                _currentposFullRoundmilliseconds = GetCurrentpossition(CurrentPosition).ToString
            Else
                _currentposFullRoundmilliseconds = "0"
            End If
            Return _currentposFullRoundmilliseconds
        End Get
    End Property
    Public Property MediaLength As String
        Get
            Return _mediaLength

        End Get
        Set(ByVal value As String)
            _mediaLength = value
        End Set
    End Property

    ''' <summary>
    ''' Refreshes all four cached fields in one pass; "83456.789" is cut after one decimal to
    ''' "83456.7", and a Position text such as "00:01:23.4560000" gives "01:23.45" from index 3 with
    ''' length 8.
    ''' </summary>
    Private Sub GetPos()
        Try
            If Position.TotalMilliseconds > 0 Then
                _currentposmilliseconds = Position.TotalMilliseconds.ToString.Substring(0, Position.TotalMilliseconds.ToString.IndexOf(".") + 2)
                If Position.TotalMilliseconds.ToString.IndexOf(".") > 1 Then
                    _currentposRoundmilliseconds = (Math.Round(Position.TotalMilliseconds / 1000, 1) * 1000).ToString

                Else
                    _currentposRoundmilliseconds = (Math.Round(Position.TotalMilliseconds / 10000, 1) * 10000).ToString
                End If
                _currentpos = Position.ToString.Substring(3, Position.ToString.LastIndexOf("."))
            Else
                _currentpos = "00:00.00"
                _currentposmilliseconds = "0"
                _currentposRoundmilliseconds = "0"
            End If
            _currentposFullRoundmilliseconds = GetCurrentpossition(_currentpos).ToString
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' Splits "mm:ss.ff" on ":" and reads the parts with Val; the seconds go into an Integer and
    ''' are rounded, so "01:23.45" gives 60000 + 23000 = 83000 while "01:23.75" gives 84000, and
    ''' text without ":" fails on splits(1) and returns 0.
    ''' </summary>
    Private Function GetCurrentpossition(ByVal value As String) As Integer
        Try
            Dim curr As String
            Dim min As Integer
            Dim sec As Integer
            curr = value
            Dim splits() As String = Split(curr, ":")

            min = Val(splits(0))
            sec = Val(splits(1))
            Dim posmil As Integer = (min * 60 * 1000) + (sec * 1000)
            Return posmil
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Treats the numeric value as a count of 600000-tick (60 ms) units, so "2" becomes 1200000
    ''' ticks and returns "00:00:00.1200000"; text Val cannot read counts as 0.
    ''' </summary>
    Private Function MilliSecoundToMinute(ByVal value As String) As String
        Try

            Dim currenpos As New TimeSpan(CLng(Val(value.ToString) * 600000))
            Dim time As TimeSpan = currenpos
            Return time.ToString
        Catch ex As Exception
            Return "00:00.00"
        End Try
    End Function
    ''' <summary>
    ''' NaturalDuration.TimeSpan throws when the duration has no time span, such as an Automatic
    ''' duration, and the catch then skips MediaLengthChanged and keeps the old length.
    ''' </summary>
    Private Sub MedPlayer_MediaOpened(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MediaOpened
        Try
            _mediaLength = NaturalDuration.TimeSpan.ToString("mm\:ss\.ff")
            RaiseEvent MediaLengthChanged(Me, _mediaLength)
        Catch ex As Exception
        End Try
    End Sub

    Public Overloads Sub Open(ByVal Source As System.Uri)
        Try
            If Source.AbsolutePath.IndexOf("://") > -1 Then
                _Url = Source.AbsolutePath
            Else
                ' Non-URL sources are reduced to a backslash file path so that TagLib and the
                ' extension check get a local path.
                _Url = Replace(Source.LocalPath, "/", "\")
            End If

            Try

                ID3 = TagLib.File.Create(_Url)

                Thread.Sleep(10)
                ' A file without a performer gets an empty artist.
                _Artist = Trim(ID3.Tag.Performers.FirstOrDefault)

                _Title = Trim(ID3.Tag.Title)
                Dim lyric As String = ID3.Tag.Lyrics
                ID3 = Nothing
            Catch ex As Exception
            End Try
            Try
                Dim ext As String = _Url
                ' The extension starts at the last "." and is compared in lower case; a path
                ' without a "." throws here and falls through to a direct MyBase.Open.
                Select Case ext.ToLower.Substring(ext.LastIndexOf(".")).ToLower
                    Case ".mp3"
                        If _Mp3convert = True Then
                            Convert2wav("", ext)
                            ' Leaving here skips MyBase.Open, because playback of the converted
                            ' file starts from wavconvert_Convertstatus.
                            Exit Sub
                        End If

                    Case ".wma", ".asf"
                        If _Wmaconvert = True Then
                            Convert2wav("", ext)
                            Exit Sub
                        End If
                End Select

            Catch ex As Exception
            End Try


            MyBase.Open(Source)

        Catch ex As Exception

            ' Other failures, including those from MyBase.Open, are shown in a message box instead
            ' of being thrown to the caller.
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Overloads Sub Open(ByVal Source As String)
        Try

            _Url = Source

            Try
                ID3 = TagLib.File.Create(_Url)
                Thread.Sleep(10)
                _Artist = Trim(ID3.Tag.Performers.FirstOrDefault)
                _Title = Trim(ID3.Tag.Title)

                Dim lyric As String = ID3.Tag.Lyrics
                ID3 = Nothing
            Catch ex As Exception
            End Try
            Try
                Select Case Source.ToLower.Substring(Source.LastIndexOf(".")).ToLower
                    Case ".mp3"
                        If _Mp3convert = True Then
                            Convert2wav("", Source)
                            Exit Sub
                        End If
                    Case ".wma", ".asf"
                        If _Wmaconvert = True Then
                            Convert2wav("", Source)
                            Exit Sub
                        End If
                End Select

            Catch ex As Exception
            End Try


            ' New Uri needs an absolute path or URI, so a relative path ends in the message box
            ' below.
            MyBase.Open(New System.Uri(Source))

        Catch ex As Exception

            MsgBox(ex.Message)
        End Try
    End Sub


    Public Overloads Sub Open()
        Try

            Dim openfile As New OpenFileDialog
            ' The dialog also offers .m4a, which matches no case in Open and goes straight to
            ' MyBase.Open.
            openfile.Filter = "Windows Media Audio (*.wma;*.mp3;*.asf;*.m4a)|*.wma;*.mp3;*.asf;*.m4a"
            openfile.RestoreDirectory = (True)
            If openfile.ShowDialog = Windows.Forms.DialogResult.OK Then
                Open(openfile.FileName)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub New()
        MyBase.new()
        ' Changes the culture of the whole calling thread, not just this player; the checks for
        ' "." in TotalMilliseconds text depend on it.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")


    End Sub

    Private Sub Convert2wav(ByVal wavfilename As String, ByVal inputfilename As String)
        Try
            wavconvert = New Converter
            ' Alternating the name means each conversion writes a different file from the one
            ' before it: temp2.wav, then temp1.wav, then temp2.wav.
            If filenr = 1 Then
                filenr = 2
            Else
                filenr = 1
            End If
            _tempfile = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\temp" & filenr.ToString & ".wav"
            wavconvert.PlayingFile = _tempfile
            ' Convertstatus events raised while this call runs reach the handler below, until the
            ' field is set to Nothing; Convertdone(True) is raised only if no step throws.
            wavconvert.Convert2wav(_tempfile, inputfilename)
            wavconvert.Dispose()
            wavconvert = Nothing
            RaiseEvent Convertdone(True)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ignores State and opens _tempfile on every status event, bypassing the tag reading and the
    ''' extension check in Open.
    ''' </summary>
    Private Sub wavconvert_Convertstatus(ByVal State As Integer) Handles wavconvert.Convertstatus
        Try

            MyBase.Open(New System.Uri(_tempfile))
        Catch ex As Exception
        End Try
    End Sub


End Class
