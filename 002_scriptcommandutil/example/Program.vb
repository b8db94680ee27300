' Prints the script commands of one XML file: ScriptCommands, or WMBasicEdit as Windows Media's editor writes it.
Module Program
    Sub Main(ByVal args As String())
        If args.Length < 1 Then
            Console.WriteLine("usage: ScriptCommandExample <file.xml>")
            Return
        End If
        Dim util As New scriptcommandutil.Scriptcommandutil()
        Dim root As String = ""
        Try
            root = XDocument.Load(args(0)).Root.Name.LocalName
        Catch ex As Exception
            ' A file that does not load gives the loader's empty table.
        End Try
        Dim table As DataTable = If(root = "WMBasicEdit", util.LoadWmaEditcaptionsTable(args(0)), util.LoadcaptionsTable(args(0)))
        For Each row As DataRow In table.Rows
            Console.WriteLine("{0}" & vbTab & "{1}" & vbTab & "{2}", row("Time"), row("Command"), row("Caption"))
        Next
    End Sub
End Module
