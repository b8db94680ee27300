' Plain data classes behind ICaptionCommand and IStyleClass: one caption entry with its timing,
' text, id, active flag and list of styles, and one style with its name, CSS text, attribute map
' and kind.
Imports System.Xml.Linq

Namespace Movie
Public Class CaptionCommand
    Implements ICaptionCommand

    Public Property Active As Boolean = False Implements ICaptionCommand.Active
    Public Property Caption As String = String.Empty Implements ICaptionCommand.Caption
    Public Property Id As String = String.Empty Implements ICaptionCommand.Id
    Public Property Start As Integer Implements ICaptionCommand.Start
    ''' <summary>
    ''' Starts as an empty list, so StyleCount returns 0 for a caption without styles instead of
    ''' failing.
    ''' </summary>
    Public Property cssstyle As List(Of IStyleClass) = New List(Of IStyleClass) Implements ICaptionCommand.cssstyle
    Public Property [End] As Integer Implements ICaptionCommand.End
End Class

Public Class StyleClass
    Implements IStyleClass
    Public Property Attributes As SortedList(Of String, String) = New SortedList(Of String, String) Implements IStyleClass.Attributes
    Public Property Css As String = String.Empty Implements IStyleClass.Css
    Public Property Name As String = String.Empty Implements IStyleClass.Name
    ''' <summary>
    ''' Defaults to Htmlelement unless the creator sets another type.
    ''' </summary>
    Public Property Typecss As IStyleClass.CssType = IStyleClass.CssType.Htmlelement Implements IStyleClass.Typecss

End Class

End Namespace
