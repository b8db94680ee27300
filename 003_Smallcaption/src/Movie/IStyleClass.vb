' Style rule contract within the Movie namespace that matches the root one: a name, attributes
' sorted by key, css text, and a kind taken from the nested CssType enum.
Imports System.Collections.Generic
Namespace Movie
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
End Namespace
