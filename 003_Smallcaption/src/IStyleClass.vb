' Describes a style rule: a name, attributes sorted by key, raw css text, and a kind taken from
' the nested CssType enum.
Imports System.Collections.Generic

Public Interface IStyleClass
    Property Name() As String
    Property Attributes() As SortedList(Of String, String)
    Enum CssType

        Htmlelement
        classelement
        IdElement
        ttaf1styling
    End Enum
    Property Css() As String
    Property Typecss() As CssType
End Interface
