Imports NAudio.Wave
Imports NLayer

''' <summary>
''' Decodes an audio file to a 16-bit PCM WAV for MedPlayer2. MP3 is decoded by the managed NLayer
''' decoder and runs anywhere; WMA, ASF and other formats go through Windows Media Foundation and
''' run on Windows only.
''' </summary>
Public Class Converter
    Implements IDisposable

    ''' <summary>
    ''' Raised once, with State 1, after the WAV is written and closed.
    ''' </summary>
    Public Event Convertstatus(ByVal State As Integer)

    Private mp3 As MpegFile
    Private reader As MediaFoundationReader
    Private writer As WaveFileWriter

    ''' <summary>
    ''' The WAV that the player opens.
    ''' </summary>
    Public Property PlayingFile As String = ""

    ''' <summary>
    ''' Writes inputfilename as a PCM WAV at wavfilename. Runs synchronously and throws on failure.
    ''' </summary>
    Public Sub Convert2wav(ByVal wavfilename As String, ByVal inputfilename As String)
        Try
            If IO.Path.GetExtension(inputfilename).ToLower = ".mp3" Then
                mp3 = New MpegFile(inputfilename)
                writer = New WaveFileWriter(wavfilename, New WaveFormat(mp3.SampleRate, 16, mp3.Channels))
                Dim buffer(16383) As Byte
                Dim count As Integer = mp3.ReadSamplesInt16(buffer, 0, buffer.Length)
                Do While count > 0
                    writer.Write(buffer, 0, count)
                    count = mp3.ReadSamplesInt16(buffer, 0, buffer.Length)
                Loop
            Else
                reader = New MediaFoundationReader(inputfilename)
                writer = New WaveFileWriter(wavfilename, reader.WaveFormat)
                reader.CopyTo(writer)
            End If
        Finally
            Dispose()
        End Try
        RaiseEvent Convertstatus(1)
    End Sub

    ''' <summary>
    ''' Closes the decoder and the WAV writer, if open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If writer IsNot Nothing Then writer.Dispose()
        If reader IsNot Nothing Then reader.Dispose()
        If mp3 IsNot Nothing Then mp3.Dispose()
        writer = Nothing
        reader = Nothing
        mp3 = Nothing
    End Sub
End Class
