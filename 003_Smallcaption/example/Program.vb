' Shows the cues of one caption file (a path or an http URL) in a DatagridCaption.
Module Program
    Sub Main(ByVal args As String())
        If args.Length < 1 Then
            Console.WriteLine("usage: CaptionExample <caption file or URL>")
            Return
        End If
        Dim source As String = args(0)
        ' LoadCaptions takes an absolute path or a URL; a missing file loads no cues.
        If Not source.Contains("://") Then source = IO.Path.GetFullPath(source)
        Dim form As New Form With {.Text = "Captions: " & args(0), .Width = 640, .Height = 360}
        Dim grid As New Smallcaption.Movie.DatagridCaption With {.Dock = DockStyle.Fill}
        form.Controls.Add(grid)
        AddHandler grid.CaptionLoaded, Sub() form.Text = grid.Count & " captions: " & args(0)
        AddHandler form.Shown, Sub() grid.LoadCaptions(source)
        Application.Run(form)
    End Sub
End Module
