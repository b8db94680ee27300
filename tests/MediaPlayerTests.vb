Imports System.IO
Imports NAudio.Wave

Public Class MediaPlayerTests
    ''' <summary>
    ''' The MP3 must be copied to a data folder beside the test assembly.
    ''' </summary>
    Private Shared ReadOnly Mp3 As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "tone.mp3")

    Private Shared Function TempWav() As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".wav")
    End Function

    <Fact>
    Public Sub Mp3ConvertsToWavAndConvertstatusComesOnceAfterItIsClosed()
        Dim wav As String = TempWav()
        ' Records the format and length of the WAV each time Convertstatus fires. Assert.Single
        ' below checks that it fires exactly once.
        Dim seen As New List(Of Tuple(Of WaveFormat, TimeSpan))
        Dim converter As New Mediaplay2.Converter
        ' The handler reads the WAV as MedPlayer2 opens it: its header holds the length only once the writer is closed.
        AddHandler converter.Convertstatus, Sub(state)
                                                Using reader As New WaveFileReader(wav)
                                                    seen.Add(Tuple.Create(reader.WaveFormat, reader.TotalTime))
                                                End Using
                                            End Sub
        converter.Convert2wav(wav, Mp3)
        converter.Dispose()
        ' TagLib reads the MP3's own duration, which serves as the reference length.
        Dim mp3Seconds As Double = TagLib.File.Create(Mp3).Properties.Duration.TotalSeconds
        Assert.Single(seen)
        ' The output is expected as 22050 Hz, 16-bit, mono.
        Assert.Equal(New WaveFormat(22050, 16, 1), seen(0).Item1)
        ' Within one MPEG-2 layer III frame (576 samples) of the MP3's own length.
        Assert.InRange(seen(0).Item2.TotalSeconds, mp3Seconds - 0.027, mp3Seconds + 0.027)
    End Sub

    <Fact>
    Public Sub MissingFileThrowsAndRaisesNoConvertstatus()
        Dim raised As Integer = 0
        Dim converter As New Mediaplay2.Converter
        AddHandler converter.Convertstatus, Sub(state) raised += 1
        ' The source is a new GUID name in the temp folder, so it cannot exist and the call must
        ' fail with FileNotFoundException.
        Assert.Throws(Of FileNotFoundException)(Sub() converter.Convert2wav(TempWav(), Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".mp3")))
        ' Convertstatus must not fire before the conversion fails.
        Assert.Equal(0, raised)
    End Sub
End Class
