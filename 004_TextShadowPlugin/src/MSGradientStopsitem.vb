Imports System.ComponentModel

''' <summary>
''' One colour stop of an MSLineargradient or MsRadialGradient. PropertyChanged lets the gradient's
''' BindingList report an edit made in the property grid, so the CSS is rebuilt.
''' </summary>
Public Class MSGradientStopsitem
    Implements INotifyPropertyChanged

    Private _color As Color
    <Category("Color Stop Settings"), Description("Color of the stop")>
    Public Property Color As Color
        Get
            Return _color
        End Get
        Set(ByVal value As Color)
            _color = value
            NotifyPropertyChanged("Color")
        End Set
    End Property

    Private _colorStop As String = String.Empty
    ''' <summary>
    ''' Position of the stop in percent, without the "%"; empty for none.
    ''' </summary>
    <Category("Color Stop Settings"), Description("Position of the stop in percent (0 - 100); empty for none")>
    Public Property ColorStop As String
        Get
            Return _colorStop
        End Get
        Set(ByVal value As String)
            _colorStop = value
            NotifyPropertyChanged("ColorStop")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
