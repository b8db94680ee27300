Imports System.IO

Public Class ScriptCommandTests
    ''' <summary>
    ''' xUnit creates a new class instance for each test, so each fact gets its own util.
    ''' </summary>
    Private ReadOnly util As New scriptcommandutil.Scriptcommandutil()

    Private Shared Function WriteXml(ByVal xml As String) As String
        ' GetTempFileName creates an empty file, and WriteAllText then overwrites it.
        Dim path As String = IO.Path.GetTempFileName()
        File.WriteAllText(path, xml)
        Return path
    End Function

    Private Shared Sub AssertRows(ByVal table As DataTable)
        ' The table's Type attribute lands in the Command column, and the Command attribute lands
        ' in Caption.
        Assert.Equal({"Time", "Command", "Caption"}, table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal(2, table.Rows.Count)
        ' Time stays as the text written in the file ("00:00:01.5" is not parsed). Cast(Of String)
        ' needs every cell to be a string.
        Assert.Equal({"00:00:01.5", "TEXT", "Hello"}, table.Rows(0).ItemArray.Cast(Of String))
        Assert.Equal({"00:00:03", "URL", "http://x/"}, table.Rows(1).ItemArray.Cast(Of String))
    End Sub

    <Fact>
    Public Sub ScriptCommandsFileLoadsInDocumentOrder()
        Dim path As String = WriteXml("<ScriptCommands><ScriptCommand Time=""00:00:01.5"" Type=""TEXT"" Command=""Hello""/>" &
                                      "<ScriptCommand Time=""00:00:03"" Type=""URL"" Command=""http://x/""/></ScriptCommands>")
        ' The list maps each element's Type to Command and its Command attribute to Caption, in
        ' document order.
        Dim list = util.LoadCaptionsXml(path)
        Assert.Equal("TEXT", list(0).Command)
        Assert.Equal("Hello", list(0).Caption)
        AssertRows(util.LoadcaptionsTable(path))
    End Sub

    <Fact>
    Public Sub WmBasicEditFileLoadsTheSameWay()
        ' Same attributes as before, but nested under WMBasicEdit/Scripts/Script instead of
        ' ScriptCommands/ScriptCommand.
        Dim path As String = WriteXml("<WMBasicEdit><Scripts><Script Time=""00:00:01.5"" Type=""TEXT"" Command=""Hello""/>" &
                                      "<Script Time=""00:00:03"" Type=""URL"" Command=""http://x/""/></Scripts></WMBasicEdit>")
        Assert.Equal(2, util.LoadWmaEditCaptionsXml(path).Count)
        AssertRows(util.LoadWmaEditcaptionsTable(path))
    End Sub

    <Fact>
    Public Sub MissingMalformedOrIncompleteFilesGiveEmptyResults()
        ' The second element has no Command attribute. The whole file then yields nothing, not the
        ' one complete row.
        Dim incomplete As String = WriteXml("<ScriptCommands><ScriptCommand Time=""1"" Type=""TEXT"" Command=""a""/><ScriptCommand Time=""2"" Type=""TEXT""/></ScriptCommands>")
        ' Unclosed tags make this XML malformed.
        Dim malformed As String = WriteXml("<WMBasicEdit><Scripts>")
        Dim missing As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        ' Each loader returns an empty list or table instead of throwing, whether the file is
        ' incomplete, malformed or missing.
        Assert.Empty(util.LoadCaptionsXml(incomplete))
        Assert.Equal(0, util.LoadcaptionsTable(incomplete).Rows.Count)
        Assert.Empty(util.LoadWmaEditCaptionsXml(malformed))
        Assert.Equal(0, util.LoadWmaEditcaptionsTable(missing).Rows.Count)
        Assert.Empty(util.LoadCaptionsXml(missing))
    End Sub
End Class
