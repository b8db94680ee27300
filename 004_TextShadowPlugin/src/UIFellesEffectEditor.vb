Imports System.ComponentModel

''' <summary>
''' Offers a gradient property's CSS keywords, the ones the gradient parser reads, in the property
''' grid as a drop-down list, by property name: Shape, Sizes, Position and Direction. Any other text
''' may still be typed; Angle and ColorStop take numbers and get no list.
''' </summary>
Public Class UIFellesEffectEditor
    Inherits StringConverter

    Private Shared ReadOnly Positions As String() = {"left top", "top left", "center top", "top center", "right top", "top right", "left center", "center left", "center", "right center", "center right", "left bottom", "bottom left", "bottom center", "center bottom", "bottom right", "right bottom", "top", "left", "right", "bottom"}

    Private Shared Function Keywords(ByVal context As ITypeDescriptorContext) As String()
        If context Is Nothing OrElse context.PropertyDescriptor Is Nothing Then Return Nothing
        Select Case context.PropertyDescriptor.Name
            Case "Shape"
                Return {"circle", "ellipse"}
            Case "Sizes"
                Return {"closest-side", "closest-corner", "farthest-side", "farthest-corner"}
            Case "Position"
                Return Positions
            Case "Direction"
                ' "to" takes a side or a corner, never the centre.
                Return Positions.Where(Function(p) Not p.Contains("center")).ToArray()
        End Select
        Return Nothing
    End Function

    Public Overrides Function GetStandardValuesSupported(ByVal context As ITypeDescriptorContext) As Boolean
        Return Keywords(context) IsNot Nothing
    End Function

    Public Overrides Function GetStandardValuesExclusive(ByVal context As ITypeDescriptorContext) As Boolean
        Return False
    End Function

    Public Overrides Function GetStandardValues(ByVal context As ITypeDescriptorContext) As StandardValuesCollection
        Return New StandardValuesCollection(If(Keywords(context), New String() {}))
    End Function
End Class
