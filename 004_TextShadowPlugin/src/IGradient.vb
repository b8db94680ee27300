Imports System.ComponentModel

''' <summary>
''' One gradient layer of Css3AvancedGradient, either an MSLineargradient or an MsRadialGradient.
''' </summary>
Public Interface IGradient
    Inherits INotifyPropertyChanged

    ReadOnly Property Name As String
    ReadOnly Property Css As String
    Property GradientStops As SortedBindingList(Of MSGradientStopsitem)
    Function ToString() As String
End Interface
