' Caption contract within the Movie namespace that matches the root one but adds an End property;
' Id and Active stay hidden from property grids.
Imports System.Collections.Generic
Imports System.ComponentModel
Namespace Movie
Public Interface ICaptionCommand
    <Browsable(False)>
    Property Id() As String
    Property Start() As Integer
    Property [End]() As Integer
    Property Caption() As String

    <Browsable(False)>
    Property Active() As Boolean

    Property cssstyle() As List(Of IStyleClass)
End Interface
End Namespace
