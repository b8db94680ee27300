Imports System.Windows.Threading

' Plays one audio file with MedPlayer2, converting an MP3 to WAV first, and prints its tags and length.
' Windows only: MedPlayer2 is a WPF MediaPlayer, which does not run under Mono.
Module Program
    <STAThread>
    Sub Main(ByVal args As String())
        If args.Length < 1 Then
            Console.WriteLine("usage: Mediaplay2Example <file.mp3>")
            Return
        End If
        Dim player As New Mediaplay2.MedPlayer2()
        player.Mp3convert2wav = True
        AddHandler player.MediaLengthChanged, Sub(sender, length) Console.WriteLine("MediaLength: " & length)
        AddHandler player.MediaEnded, Sub(sender, e) Dispatcher.CurrentDispatcher.InvokeShutdown()
        AddHandler player.MediaFailed, Sub(sender, e)
                                           Console.WriteLine("Failed: " & e.ErrorException.Message)
                                           Dispatcher.CurrentDispatcher.InvokeShutdown()
                                       End Sub
        player.Open(IO.Path.GetFullPath(args(0)))
        Console.WriteLine("Artist: " & player.Artist)
        Console.WriteLine("Title: " & player.Title)
        player.Play()
        ' The player raises its events through this thread's dispatcher.
        Dispatcher.Run()
    End Sub
End Module
