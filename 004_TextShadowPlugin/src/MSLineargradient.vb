' Builds the CSS text of a linear or repeating linear gradient from property-grid settings, and
' raises PropertyChanged whenever a setting or the stop list changes so a bound editor can
' refresh. Angle and Direction exclude each other, because each setter clears the other field.
' ToString reads Repeating, then whichever of Angle or Direction is set, then the color stops in
' list order. Css returns that text again on every read.
Imports System.ComponentModel
<DisplayName("Lineargradient")> _
Public Class MSLineargradient
    Implements INotifyPropertyChanged
    Implements IGradient

#Region "Private fields"
    Private _name As String = "Linear Gradient"
#End Region
#Region "Properties"
    <Description("")> _
     <Category("Gradient Type")> _
    Public ReadOnly Property Name As String Implements IGradient.Name
        Get
            Return _name
        End Get
    End Property
    ''' <summary>
    ''' Only decides between the repeating-linear-gradient and linear-gradient function names in
    ''' ToString, and is False until set.
    ''' </summary>
    Private _repeating As Boolean = False

    <Category("Repeating Linear Gradient Settings")> _
   <Description("The repeating-Linear-gradient is used to repeat Linear gradients")> _
     Public Property Repeating As Boolean
        Get
            Return _repeating
        End Get
        Set(value As Boolean)
            _repeating = value
            NotifyPropertyChanged("Repeating")
        End Set
    End Property
    <Category("Css Text")> _
    <Description("")> _
    Public ReadOnly Property Css As String Implements IGradient.Css
        Get
            Return ToString()
        End Get
    End Property
    ''' <summary>Optional. The angle the gradient line should assume, expressed as a number between (0 - 360)</summary>
    Private _angle As String

    <DefaultValue("")> _
    <Category("Linear Gradient Settings")> _
   <Description("Optional. The angle the gradient line should assume, expressed as a number between (0 - 360)")> _
     <TypeConverter(GetType(UIFellesEffectEditor))> _
    Public Property Angle As String
        Get
            Return _angle
        End Get
        Set(value As String)
            _angle = value
            ' Clearing the direction keeps a single orientation; the angle branch in ToString also
            ' requires the direction to be empty.
            _direction = String.Empty
            NotifyPropertyChanged("Angle")
        End Set
    End Property

    ''' <summary>Optional value that specifies an ending corner or side for the gradient.to{top,bottom,left,bottom}</summary>
    Private _direction As String
    <Description("Optional value that specifies an ending corner or side for the gradient.")> _
    <Category("Linear Gradient Settings")> _
   <TypeConverter(GetType(UIFellesEffectEditor))> _
    <DefaultValue("top")> _
    Public Property Direction As String
        Get
            Return _direction
        End Get
        Set(value As String)
            _direction = value
            ' Mirror of the Angle setter: an angle and a direction are never both kept, so only
            ' the direction branch in ToString can apply.
            _angle = String.Empty
            NotifyPropertyChanged("Direction")
        End Set
    End Property
    ''' <remarks>from (0 - 100),Not used with repeating-linear-gradient</remarks>
    Private WithEvents _list As New SortedBindingList(Of MSGradientStopsitem)()

    <Description("One or two space-delimited length Integer values (these values will be changed to %)")> _
     <Category("Linear Gradient Settings")> _
     Public Property GradientStops As SortedBindingList(Of MSGradientStopsitem) Implements IGradient.GradientStops
        Get
            Return _list
        End Get
        Set(value As SortedBindingList(Of MSGradientStopsitem))
            ' Because the field is WithEvents, assigning a new list moves the ListChanged handler
            ' below to that list, so edits to the replacement still raise PropertyChanged.
            _list = value
            NotifyPropertyChanged("GradientStops")
        End Set
    End Property

#End Region


#Region "Boilerplate code"

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged 'for auto update ui when paramter changed.
    Private Sub NotifyPropertyChanged(Optional propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
#End Region
    ''' <summary>
    ''' Return css text
    ''' </summary>
    Public Overloads Function ToString() As String Implements IGradient.ToString
        Try
            ' IIf evaluates both arguments and returns Object, which is converted to String here.
            Dim strtemp As String = IIf(Repeating, "repeating-linear-gradient", "linear-gradient")
            Dim cscode As String = "("
            ' The orientation prefix is written only when at least one stop exists, and VB string
            ' comparison treats Nothing as empty, so an unset angle is skipped. For example, Angle
            ' "45" gives "(45deg," and Direction "top" gives "(to top,".
            If Angle <> "" And _direction = "" And GradientStops.Count > 0 Then
                cscode = cscode + Angle + "deg,"
            ElseIf Direction <> "" And GradientStops.Count > 0 Then
                cscode = cscode + "to " + Direction + ","
            End If
            ' With no stops len is -1, so the loop does not run and the result is
            ' "linear-gradient()".
            Dim len As Integer = GradientStops.Count - 1
            For i = 0 To len
                ' Alpha goes from 0-255 to 0-1 with two decimals and a dot. For example, color
                ' (255,0,0) with A 128 gives 128/255 = 0.50196, rounded to 0.5, so the stop is
                ' "rgba(255,0,0,0.5)".
                cscode += "rgba(" + GradientStops(i).Color.R.ToString + "," + GradientStops(i).Color.G.ToString + "," + GradientStops(i).Color.B.ToString + "," + Math.Round(GradientStops(i).Color.A / 255, 2).ToString(System.Globalization.CultureInfo.InvariantCulture).Replace(",", ".") + ")"
                ' A non-empty stop value is appended as a percentage, so ColorStop "50" adds "
                ' 50%".
                If GradientStops(i).ColorStop <> "" Then
                    cscode += " " + GradientStops(i).ColorStop + "%"
                End If
                ' Commas go between stops only, so none follows the last one.
                If i <> len Then
                    cscode += ","
                End If
            Next
            cscode += ")"
            strtemp += cscode
            Return strtemp
        Catch ex As Exception
            ' Any exception while building the text returns an empty string instead of reaching
            ' the property grid or the Css reader.
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Reports edits inside the stop list as a change of GradientStops, so a bound view reads the
    ''' Css text again.
    ''' </summary>
    Private Sub _list_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles _list.ListChanged
        NotifyPropertyChanged("GradientStops")
    End Sub

    Public Sub New()
        ' The calling thread keeps its culture; ToString formats numbers with the invariant
        ' culture so they use a dot.

    End Sub
End Class
