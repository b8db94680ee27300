' Reads script-command records from two XML layouts and returns them either as a list of
' scriptcommands objects or as a DataTable. Both layouts go through one parsing helper and one
' attribute mapping, where Type becomes Command and Command becomes Caption. Each table method
' builds its schema first, then calls its matching list loader and copies records into rows in
' document order. Errors are caught at each level, so callers get an empty list or table rather
' than an exception.
Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Xml
Imports System.Xml.Linq
Imports System.Data

Public Class Scriptcommandutil

    ''' <summary>
    ''' Column names here must match the keys the two table loaders assign to each row, or the row
    ''' assignments throw.
    ''' </summary>
    Public Function MakeScriptCommandsTable() As DataTable
        Dim dtable As New DataTable("Scriptcommands")
        Dim time As New DataColumn("Time")
        time.DataType = System.Type.GetType("System.String")
        dtable.Columns.Add(time)

        Dim command As New DataColumn("Command")
        command.DataType = System.Type.GetType("System.String")
        dtable.Columns.Add(command)

        Dim Caption As New DataColumn("Caption")
        command.DataType = System.Type.GetType("System.String")
        dtable.Columns.Add(Caption)

        Return dtable
    End Function

    ''' <summary>
    ''' The parser skips DOCTYPE processing and has no resolver, so no external entities are
    ''' fetched; the reader is disposed only after XDocument.Load has consumed the whole file.
    ''' </summary>
    Private Shared Function LoadXmlDocument(ByVal filename As String) As XDocument
        Dim settings As New XmlReaderSettings()
        settings.DtdProcessing = DtdProcessing.Ignore
        settings.XmlResolver = Nothing
        Using reader As XmlReader = XmlReader.Create(filename, settings)
            Return XDocument.Load(reader)
        End Using
    End Function

#Region "Captions Xml Files"

    ''' <summary>
    ''' Expects a ScriptCommands root with ScriptCommand children; a different root name yields an
    ''' empty list without any error.
    ''' </summary>
    Public Function LoadCaptionsXml(ByVal filename As String) As List(Of scriptcommands)
        Dim ScriptCommandsList As New List(Of scriptcommands)()
        Try
            Dim xdoc As XDocument = LoadXmlDocument(filename)
            Dim ScriptCommandsFileList = _
                From element In xdoc.Elements(("ScriptCommands")).Elements(("ScriptCommand")) _
                Select New scriptcommands() With {.Time = element.Attribute("Time").Value, _
                                            .Command = element.Attribute("Type").Value, _
                                            .Caption = element.Attribute("Command").Value}

            ' The query is deferred, so attributes are read here; a missing attribute throws at
            ' this point.
            ScriptCommandsList.AddRange(ScriptCommandsFileList)
        Catch ex As Exception
            ' A missing file, malformed XML or missing attribute discards any partly filled list
            ' and returns an empty one.
            ScriptCommandsList = New List(Of scriptcommands)()
        End Try
        Return ScriptCommandsList
    End Function

    ''' <summary>
    ''' Because LoadCaptionsXml already returns an empty list on failure, a bad file gives a table
    ''' with columns but no rows.
    ''' </summary>
    Public Function LoadcaptionsTable(ByVal filename As String) As DataTable
        Dim ScriptCommandTable As New DataTable
        Try
            ScriptCommandTable = MakeScriptCommandsTable()
            Dim ScriptCommandsList As List(Of scriptcommands) = LoadCaptionsXml(filename)
            ' For an empty list the range is 0 To -1, so no rows are added.
            For i = 0 To ScriptCommandsList.Count - 1


                Dim row As DataRow = ScriptCommandTable.NewRow()
                row("Time") = ScriptCommandsList(i).Time
                row("Command") = ScriptCommandsList(i).Command
                row("Caption") = ScriptCommandsList(i).Caption
                ScriptCommandTable.Rows.Add(row)

            Next i


        Catch ex As Exception
            ' Reached only if building the table fails, and then the result has no columns at all.
            ScriptCommandTable = New DataTable()
        End Try
        Return ScriptCommandTable
    End Function
#End Region

#Region "WmaEdit Xml files"

    ''' <summary>
    ''' Same mapping as LoadCaptionsXml, but records sit under WMBasicEdit, then Scripts, as Script
    ''' elements.
    ''' </summary>
    Public Function LoadWmaEditCaptionsXml(ByVal filename As String) As List(Of scriptcommands)
        Dim ScriptCommandsList As New List(Of scriptcommands)()
        Try
            Dim xdoc As XDocument = LoadXmlDocument(filename)
            Dim ScriptCommandsFileList = _
                From element In xdoc.Elements(("WMBasicEdit")).Elements(("Scripts")).Elements(("Script")) _
                Select New scriptcommands() With {.Time = element.Attribute("Time").Value, _
                                            .Command = element.Attribute("Type").Value, _
                                            .Caption = element.Attribute("Command").Value}
            ScriptCommandsList.AddRange(ScriptCommandsFileList)
        Catch ex As Exception
            ScriptCommandsList = New List(Of scriptcommands)()
        End Try
        Return ScriptCommandsList
    End Function
    ''' <summary>
    ''' Mirrors LoadcaptionsTable, reading through the WMBasicEdit loader, so a bad file likewise
    ''' yields columns but no rows.
    ''' </summary>
    Public Function LoadWmaEditcaptionsTable(ByVal filename As String) As DataTable
        Dim ScriptCommandTable As New DataTable
        Try
            ScriptCommandTable = MakeScriptCommandsTable()
            Dim ScriptCommandsList As List(Of scriptcommands) = LoadWmaEditCaptionsXml(filename)

            For i = 0 To ScriptCommandsList.Count - 1
                Dim row As DataRow = ScriptCommandTable.NewRow()
                row("Time") = ScriptCommandsList(i).Time
                row("Command") = ScriptCommandsList(i).Command
                row("Caption") = ScriptCommandsList(i).Caption
                ScriptCommandTable.Rows.Add(row)
            Next i
        Catch ex As Exception
            ScriptCommandTable = New DataTable()
        End Try
        Return ScriptCommandTable
    End Function
#End Region

End Class
