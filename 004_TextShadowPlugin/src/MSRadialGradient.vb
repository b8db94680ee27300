' Builds the CSS text of a radial or repeating radial gradient from property-grid settings, and
' raises PropertyChanged on every setting change and on edits inside the stop list. The size can
' be a numeric ShapeSize or a keyword Sizes, and the center a numeric AtPosition or a keyword
' Position. Setting a non-empty value for one member of each pair resets the other. ToString picks
' one prefix from whichever shape, size and center are set, then appends the color stops. Css
' returns that text on each read.
Imports System.ComponentModel
Imports System.Drawing

<DisplayName("RadialGradient")> _
Public Class MsRadialGradient
    Implements INotifyPropertyChanged
    Implements IGradient
#Region "Private field"
    Private _name As String = "Radial Gradient"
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
    ''' Written first in the ToString prefix; some branches lowercase and trim it, while others
    ''' write it as entered.
    ''' </summary>
    Private _Shape As String
    <TypeConverter(GetType(UIFellesEffectEditor))> _
    <Description("Optional value that specifies the ending shape of the gradient. If this value is omitted, the ending shape is a circle if the size parameter is a single length value, and an ellipse otherwise")> _
    <DefaultValue("ellipse")> _
    <Category("Radial Gradient Settings")> _
    Public Property Shape As String
        Get
            Return _Shape
        End Get
        Set(value As String)
            _Shape = value
            NotifyPropertyChanged("Shape")
        End Set
    End Property
    Private _shapesize As Size

    <Category("Radial Gradient Settings")> _
    <Description("How big the shape must be")> _
    Public Property ShapeSize As Size
        Get
            Return _shapesize
        End Get
        Set(value As Size)
            Try
                _shapesize = value
                ' Size.IsEmpty means width and height are both 0, so a 0 x 0 size counts as unset
                ' and leaves Sizes alone. Any other size clears the keyword size, so ToString sees
                ' only one.
                If Not _shapesize.IsEmpty Then
                    _Sizes = String.Empty
                End If
                NotifyPropertyChanged("ShapeSize")
            Catch ex As Exception
            End Try
        End Set
    End Property
    Private _atposition As Point
    <Category("Radial Gradient Settings")> _
    <description("Where to put the gradient")> _
    Public Property AtPosition As Point
        Get
            Return _atposition
        End Get
        Set(value As Point)
            Try
                _atposition = value
                ' Point.IsEmpty means X and Y are both 0, so the point (0,0) counts as no numeric
                ' center and leaves Position alone.
                If Not _atposition.IsEmpty Then
                    _position = String.Empty
                End If
                NotifyPropertyChanged("AtPosition")
            Catch ex As Exception
            End Try
        End Set
    End Property
    'Optional value that specifies the center of the gradient. This value can take the same values as the background-position property. If this value is omitted, it defaults to center
    Private _position As String

    <DefaultValue("center")> _
     <TypeConverter(GetType(UIFellesEffectEditor))> _
     <Description("Optional value that specifies the center of the gradient. This value can take the same values as the background-position property. If this value is omitted, it defaults to center")> _
     <Category("Radial Gradient Settings")> _
    Public Property Position As String
        Get
            Return _position
        End Get
        Set(value As String)
            _position = value
            ' A non-empty keyword center resets AtPosition to (0,0), which ToString reads as
            ' unset. An empty string leaves AtPosition as it was.
            If _position <> "" Then
                _atposition = New Point
            End If
            NotifyPropertyChanged("Position")
        End Set
    End Property

    Private _Sizes As String

    <Description("Optional value that specifies the center of the gradient. This value can take the same values as the background-position property. If this value is omitted, it defaults to center")> _
     <Category("Radial Gradient Settings")> _
    <DefaultValue("farthest-corner")> _
    <TypeConverter(GetType(UIFellesEffectEditor))> _
    Public Property Sizes As String
        Get
            Return _Sizes
        End Get
        Set(value As String)
            _Sizes = value
            ' A non-empty keyword size resets ShapeSize to 0 x 0, which ToString reads as unset.
            ' An empty string leaves ShapeSize unchanged.
            If _Sizes <> "" Then
                _shapesize = New Size
            End If
            NotifyPropertyChanged("Sizes")
        End Set
    End Property
    ''' <remarks>from (0 - 100),Not used with repeating-linear-gradient</remarks>
    Private WithEvents _list As New SortedBindingList(Of MSGradientStopsitem)
    <category("Radial Gradient Settings")> _
     <Description("One or two space-delimited length Integer values (these values will be changed to %). If one length value is specified, it indicates the radius of the circle. If two values length  are specified, the first value represents the horizontal radius, and the second the vertical radius.")> _
     Public Property GradientStops As SortedBindingList(Of MSGradientStopsitem) Implements IGradient.GradientStops

        Get
            Return _list
        End Get
        Set(value As SortedBindingList(Of MSGradientStopsitem))
            ' The field is WithEvents, so assigning a new list moves the ListChanged handler below
            ' to it and later edits to the new list still raise PropertyChanged.
            _list = value
            NotifyPropertyChanged("GradientStops")
        End Set
    End Property
    Private _repeating As Boolean

    <Description("The repeating-radial-gradient is used to repeat radial gradients")> _
     <category("Repeating Radial Gradient Settings")> _
    Public Property Repeating As Boolean
        Get
            Return _repeating
        End Get
        Set(value As Boolean)
            ' Only switches between the repeating-radial-gradient and radial-gradient function
            ' names in ToString.
            _repeating = value
            NotifyPropertyChanged("Repeating")
        End Set
    End Property
    <Description("")> _
    <Category("Css Text")> _
    Public ReadOnly Property Css As String Implements IGradient.Css
        Get
            ' Recomputed from the current settings on every read, so there is no backing field to
            ' keep in step.
            Return ToString()
        End Get
    End Property

#End Region


#Region "Boilerplate code"

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged 'for auto update ui when paramter changed.
    Private Sub NotifyPropertyChanged(Optional propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

#End Region
    ''' <summary>
    ''' Because this shadows rather than overrides, a caller holding the object as Object gets the
    ''' base ToString. The CSS comes through this class type, IGradient or Css.
    ''' </summary>
    Public Shadows Function ToString() As String Implements IGradient.ToString
        Try
            Dim strtemp As String = IIf(Repeating, "repeating-radial-gradient", "radial-gradient")
            ' The setters keep ShapeSize and Sizes, and AtPosition and Position, mutually
            ' exclusive, so each combination of shape present or absent, size kind and center kind
            ' matches exactly one branch below. With nothing set, no branch applies.
            Dim cscode As String = "("
            ' The first branch that matches the set fields writes the prefix. If none matches, no
            ' prefix is written and only the stops follow. For example, Shape "circle", ShapeSize
            ' 40 x 20 and AtPosition (10,30) give "circle 40% 20% at 10% 30%,", width first as the
            ' parser reads it.
            If Shape <> "" And Not ShapeSize.IsEmpty And Not _atposition.IsEmpty And Position = "" And Sizes = "" Then

                ' Numeric size and center are both written as percentages of the integer values.
                cscode += Shape + " " + ShapeSize.Width.ToString + "% " + ShapeSize.Height.ToString + "% at " + AtPosition.X.ToString + "% " + AtPosition.Y.ToString + "%,"
            ElseIf Shape <> "" And Not ShapeSize.IsEmpty And Position <> "" And _atposition.IsEmpty And Sizes = "" Then

                cscode += Shape + " " + ShapeSize.Width.ToString + "% " + ShapeSize.Height.ToString + "% at " + Position + ","
            ElseIf Shape <> "" And Sizes <> "" And Not _atposition.IsEmpty And ShapeSize.IsEmpty And Position = "" Then

                ' A keyword size with a numeric center. For example, "ellipse", Sizes
                ' "closest-side" and AtPosition (25,75) give "ellipse closest-side at 25% 75%,".
                cscode += Shape + " " + Sizes + " at " + AtPosition.X.ToString + "% " + AtPosition.Y.ToString + "%,"
            ElseIf Shape <> "" And Sizes <> "" And _position <> "" And _atposition.IsEmpty And ShapeSize.IsEmpty Then
                ' Both keywords. For example, "circle", "farthest-corner" and "center" give
                ' "circle farthest-corner at center,".
                cscode += Shape + " " + Sizes + " at " + Position + ","
            ElseIf Shape = "" And Not ShapeSize.IsEmpty And Not _atposition.IsEmpty And Position = "" And Sizes = "" Then

                ' Without a shape only the size and center are written, so ShapeSize 30 x 30 with
                ' AtPosition (50,50) gives "30% 30% at 50% 50%,".
                cscode += ShapeSize.Width.ToString + "% " + ShapeSize.Height.ToString + "% at " + AtPosition.X.ToString + "% " + AtPosition.Y.ToString + "%,"
            ElseIf Shape = "" And Not ShapeSize.IsEmpty And _position <> "" And _atposition.IsEmpty And Sizes = "" Then

                cscode += ShapeSize.Width.ToString + "% " + ShapeSize.Height.ToString + "% at " + Position + ","
            ElseIf Shape = "" And Sizes <> "" And Not _atposition.IsEmpty And ShapeSize.IsEmpty And _position = "" Then

                cscode += Sizes + " at " + AtPosition.X.ToString + "% " + AtPosition.Y.ToString + "%,"
            ElseIf Shape = "" And Sizes <> "" And _position <> "" And _atposition.IsEmpty And ShapeSize.IsEmpty Then

                cscode += Sizes + " at " + Position + ","
            ElseIf Shape <> "" And Sizes <> "" And _position = "" And _atposition.IsEmpty And ShapeSize.IsEmpty Then

                cscode += Shape + " " + Sizes + ","
            ElseIf Shape = "" And _position <> "" And _atposition.IsEmpty And ShapeSize.IsEmpty And Sizes = "" Then

                ' The leading space gives "( at top," for Position "top", since nothing precedes
                ' the center here.
                cscode += " at " + Position + ","
            ElseIf Shape = "" And ShapeSize.IsEmpty And Not _atposition.IsEmpty And Position = "" And Sizes = "" Then

                cscode += " at " + AtPosition.X.ToString + "% " + AtPosition.Y.ToString + "%,"
            ElseIf Shape <> "" And _position <> "" And _atposition.IsEmpty And Sizes = "" And ShapeSize.IsEmpty Then

                ' This and the later shape branches lowercase and trim the shape, so " Circle "
                ' with Position "center" gives "circle at center,".
                cscode += Shape.ToLower().Trim() + " at " + Position.Trim() + ","
            ElseIf Shape <> "" And ShapeSize.IsEmpty And _atposition.IsEmpty And Sizes = "" And Position = "" Then

                cscode += Shape.ToLower().Trim() + ","
            ElseIf Shape <> "" And Not ShapeSize.IsEmpty And _atposition.IsEmpty And Sizes = "" And _position = "" Then

                ' For example, "ellipse" with ShapeSize 60 x 40 gives "ellipse 60% 40%,".
                cscode += Shape.ToLower().Trim() + " " + CStr(ShapeSize.Width) + "% " + CStr(ShapeSize.Height) + "%,"
            ElseIf Shape = "" And Not ShapeSize.IsEmpty And _atposition.IsEmpty And Sizes = "" And Position = "" Then

                cscode += CStr(ShapeSize.Width) + "% " + CStr(ShapeSize.Height) + "%,"
            ElseIf Shape <> "" And Not AtPosition.IsEmpty And _position = "" Then
                cscode += Shape.ToLower().Trim() + " at " + AtPosition.X.ToString + "% " + AtPosition.Y.ToString + "%,"
            ElseIf Shape = "" And ShapeSize.IsEmpty And _atposition.IsEmpty And Sizes <> "" And Position = "" Then
                ' A keyword size on its own is lowercased and trimmed, so "Closest-Side" gives
                ' "closest-side,".
                cscode += Sizes.ToLower().Trim() + ","
            End If
            ' With no stops len is -1, so only the prefix and ")" are written. Unlike
            ' MSLineargradient, the prefix here does not depend on the stop count.
            Dim len As Integer = GradientStops.Count - 1
            For i = 0 To len
                ' Alpha is scaled to 0-1 with two decimals in the current culture, then any
                ' decimal comma becomes a dot. For example, A 64 gives 64/255 = 0.25098, rounded
                ' to 0.25, so pure blue yields "rgba(0,0,255,0.25)".
                cscode += "rgba(" + GradientStops(i).Color.R.ToString + "," + GradientStops(i).Color.G.ToString + "," + GradientStops(i).Color.B.ToString + "," + Math.Round(GradientStops(i).Color.A / 255, 2).ToString.Replace(",", ".") + ")"
                If GradientStops(i).ColorStop <> "" Then
                    ' Appends the stop value as a percentage, so "30" adds " 30%".
                    cscode &= IIf(GradientStops(i).ColorStop <> "", " " + GradientStops(i).ColorStop + "%", "")
                End If
                If i <> len Then
                    cscode += ","
                End If
            Next

            cscode += ")"
            strtemp += cscode
            Return strtemp
        Catch ex As Exception
            ' Any exception while building the text returns an empty Css string.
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
End Class
