' Describes one caption: id, start, text, active flag and style list, with Id and Active hidden
' from property grids.
Imports System.Collections.Generic
Imports System.ComponentModel
Public Interface ICaptionCommand
    <Browsable(False)>
    Property Id() As String
    Property Start() As Integer

    Property Caption() As String

    <Browsable(False)>
    Property Active() As Boolean

    Property cssstyle() As List(Of IStyleClass)
End Interface
