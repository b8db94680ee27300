' Models a CSS radial gradient so it can be edited in a property grid, and turns it into
' stylesheet text. RadialGradient holds the shape, position, size keyword, an optional background
' size and a SortedBindingList of GradientStopsitem entries. Every setter, and every change to
' that list, raises PropertyChanged so a bound view can refresh. ToString assembles the CSS
' declarations from those values. Each GradientStopsitem redraws a small swatch whenever its color
' changes, and SortedBindingList sorts its items through PropertyComparer, which reads the chosen
' property by reflection.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Design
Imports System.Linq
Imports System
Imports System.Drawing

Public Class RadialGradient
    Implements INotifyPropertyChanged

    Private _Shape As String
<Category("Radial Gradient Settings"), Description("Optional value that specifies the ending shape of the gradient. If this value is omitted, the ending shape is a circle if the size parameter is a single length value, and an ellipse otherwise"), DefaultValue("ellipse"), TypeConverter(GetType(UIFellesEffectEditor))>
    Public Property Shape() As String
        Get
            Return _Shape
        End Get
        Set(ByVal value As String)
            _Shape = value
            NotifyPropertyChanged("Shape")
        End Set
    End Property

    Private _position As String
<Category("Radial Gradient Settings"), Description("Optional value that specifies the center of the gradient. This value can take the same values as the background-position property. If this value is omitted, it defaults to center"), DefaultValue("center"), TypeConverter(GetType(UIFellesEffectEditor))>
    Public Property Position() As String
        Get
            Return _position
        End Get
        Set(ByVal value As String)
            _position = value
            NotifyPropertyChanged("Position")
        End Set
    End Property

    Private _Sizes As String
<Category("Radial Gradient Settings"), Description("Optional value that specifies the center of the gradient. This value can take the same values as the background-position property. If this value is omitted, it defaults to center"), DefaultValue("farthest-corner"), TypeConverter(GetType(UIFellesEffectEditor))>
    Public Property Sizes() As String
        Get
            Return _Sizes
        End Get
        Set(ByVal value As String)
            _Sizes = value
            NotifyPropertyChanged("Sizes")
        End Set
    End Property
    ''' <summary>
    ''' WithEvents ties _list_ListChanged to whichever list this field holds, so adding, removing or
    ''' editing stops is reported as a GradientStops change.
    ''' </summary>
    Private WithEvents _list As SortedBindingList(Of GradientStopsitem)

<Category("Radial Gradient Settings"), Description("One or two space-delimited length Integer values (these values will be changed to %). If one length value is specified, it indicates the radius of the circle. If two values length  are specified, the first value represents the horizontal radius, and the second the vertical radius.")>
    Public Property GradientStops() As SortedBindingList(Of GradientStopsitem)
        Get
            Return _list
        End Get
        Set(ByVal value As SortedBindingList(Of GradientStopsitem))
            ' Assigning through this setter unhooks the handler from the previous list and hooks
            ' it to the new one.
            _list = value

            NotifyPropertyChanged("GradientStops")
        End Set
    End Property
    Private _Usesize As Boolean
    <Category("Extra Settings"), Description("Enable height and width for the background")>
    Public Property UseSize() As Boolean
        Get
            Return _Usesize
        End Get
        Set(ByVal value As Boolean)
            _Usesize = value
            NotifyPropertyChanged("UseSize")

        End Set
    End Property

    Private _size As Drawing.Size
    <Category("Extra Settings"), Description("Optional value that specifies the height and width for the background")>
    Public Property Size() As Drawing.Size
        Get
            Return _size
        End Get
        Set(ByVal value As Drawing.Size)
            _size = value
            NotifyPropertyChanged("Size")

        End Set
    End Property


    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(Optional ByVal propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

    ''' <summary>
    ''' Builds an -ms- prefixed and an unprefixed background-image line from the same argument text.
    ''' For example, Position "center", Shape "circle", Sizes empty and stops red/0 and blue/100
    ''' give "( center, circle, red 0% , blue 100% );" after each prefix.
    ''' </summary>
    Public Overloads Function ToString() As String
        Try
            Dim final As String
            Dim Gradent As String
            Dim Gradent2 As String

            Gradent = "background-image:radial-gradient"
            Gradent2 = "background-image:-ms-radial-gradient"
            Dim strcss As String
            strcss = "( "


            ' A comma follows the position only when something else comes after it; otherwise only
            ' a space is added. An empty or Nothing Position both compare equal to "", so the text
            ' starts "(  " with no position.
            If Not Position = "" And (Not Shape = "" Or Not Sizes = "" Or GradientStops.Count > 0) Then
                strcss += Position + ", "
            Else
                strcss += Position + " "
            End If


            ' Shape and Sizes share one comma-terminated segment; when both are empty, no segment
            ' is written at all.
            If Not Shape = "" And Not Sizes = "" Then
                strcss += Shape + " " + Sizes + ", "
            ElseIf Not Shape = "" And Sizes = "" Then
                strcss += Shape + ", "
            ElseIf Shape = "" And Not Sizes = "" Then
                strcss += Sizes + ", "
            End If


            Dim i As Integer
            Dim counts As Integer = GradientStops.Count - 1
            ' Stops are written in the list's current order, so a sort on the binding list changes
            ' the output. ColorStop always gets a "%" suffix, and the comma goes only between
            ' entries, never after the last.
            For i = 0 To counts
                strcss += GradientStops.Item(i).Color + " " + GradientStops.Item(i).ColorStop + "% "


                If Not i = counts Then
                    strcss += ", "
                End If

            Next

            strcss += ");" + vbNewLine

            Gradent2 = Gradent2 + strcss
            ' The prefixed line comes first, and each declaration is followed by an extra line
            ' break.
            final = Gradent2 + vbNewLine & Gradent & strcss & vbNewLine

            If UseSize Then
                ' Width and height are emitted as percentages, not pixels; for example, Size
                ' 50x100 gives "background-size: 50% 100%;".
                final = final + " background-size: " + Size.Width.ToString + "% " + Size.Height.ToString + "%;" + vbNewLine
            End If


            Return final
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Forwards list-level changes as a property change, so listeners need only watch
    ''' PropertyChanged.
    ''' </summary>
    Private Sub _list_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles _list.ListChanged
        NotifyPropertyChanged("GradientStops")
    End Sub
End Class


Public Class GradientStopsitem
    Implements INotifyPropertyChanged

    ''' <summary>
    ''' Preview stays Nothing until a color that can be parsed is assigned.
    ''' </summary>
    Public Sub New()
        _img = Nothing
    End Sub

    Private _img As Image
    Public ReadOnly Property Preview As Image
        Get
            Return _img
        End Get
    End Property

    Private _color As String
   <Category("Color Stop Settings"), Description("Values of the color stop applied"), Editor(GetType(UIWebcolorEditor), GetType(UITypeEditor))>
    Public Property Color() As String
        Get
            Return _color
        End Get
        Set(ByVal value As String)

            _color = value
            ' The swatch is redrawn before the notification, so a handler that reads Preview
            ' already sees the new color.
            drawimage()
            NotifyPropertyChanged("Color")
        End Set
    End Property
    Private _colorStop As String
    <Category("Color Stop Settings"), Description("Optional value that specifies the center of the gradient. This value can take the same values as the background-position property. If this value is omitted, it defaults to center"), DefaultValue("0"), TypeConverter(GetType(UIFellesEffectEditor))>
    Public Property ColorStop() As String
        Get
            Return _colorStop
        End Get
        Set(ByVal value As String)

            _colorStop = value
            NotifyPropertyChanged("ColorStop")
        End Set
    End Property

    ''' <summary>
    ''' Parses Color as an HTML color string and paints a 70x70 bitmap filled with it for use as
    ''' Preview.
    ''' </summary>
    Private Sub drawimage()
        Dim clr As Color
        Try
            clr = ColorTranslator.FromHtml(Color)
            ' A parsed value equal to the default Color leaves the existing preview untouched.
            If Not clr = Nothing Then
                Dim solidBrush1 As SolidBrush = New SolidBrush(clr)
                Dim graphicsImage As Bitmap = New Bitmap(70, 70)
                Dim graphics1 As Graphics = Graphics.FromImage(graphicsImage)

                Dim rectangle1 As Rectangle = New Rectangle(1, 1, 70, 70)
                graphics1.FillRectangle(solidBrush1, 0, 0, 70, 70)
                graphics1.Dispose()
                solidBrush1.Dispose()

                ' The previous bitmap is disposed only after the new one is fully drawn, so
                ' Preview is never left pointing at a disposed image.
                If _img IsNot Nothing Then _img.Dispose()
                _img = graphicsImage

            End If
        Catch ex As Exception

        End Try
       
    End Sub


    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Private Sub NotifyPropertyChanged(Optional ByVal propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class


Public Class SortedBindingList(Of T)
    Inherits BindingList(Of T)


    Public Sub New()
        m_bIsSorted = False
    End Sub

    ' state info (sort flag, sort direction and property)
    Private m_bIsSorted As Boolean
    ''' <summary>
    ''' The last sort direction and property are stored so SortDirectionCore and SortPropertyCore
    ''' can report them to bound controls.
    ''' </summary>
    Private m_SortDirection As ListSortDirection
    Private m_SortProperty As PropertyDescriptor

    ' override to set supports sort 
    Protected Overrides ReadOnly Property SupportsSortingCore() As Boolean
        Get
            ' Returning True lets binding clients call ApplySort through IBindingList.
            Return True
        End Get
    End Property

    ' override to set is sorted
    Protected Overrides ReadOnly Property IsSortedCore() As Boolean
        Get
            Return m_bIsSorted
        End Get
    End Property

    ' override to set remove sort
    Protected Overrides Sub RemoveSortCore()
        ' Only the flag is cleared; the items keep the order the last sort gave them.
        m_bIsSorted = False
    End Sub

    ' override to actually sort
    Protected Overrides Sub ApplySortCore(prop As PropertyDescriptor, direction As ListSortDirection)
        ' BindingList's default constructor stores items in a List(Of T), which allows an in-place
        ' Sort; any other backing list is left unsorted and marked as not sorted.
        Dim items As List(Of T) = TryCast(Me.Items, List(Of T))
        If items IsNot Nothing Then
            m_SortDirection = direction
            m_SortProperty = prop
            Dim pc = New PropertyComparer(Of T)(prop, m_SortDirection)
            items.Sort(pc)
            m_bIsSorted = True
        Else
            m_bIsSorted = False
        End If
        ' A Reset notification is raised in both branches, so bound views reload the whole list.
        Me.OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
    End Sub

    ' override to set property sort
    Protected Overrides ReadOnly Property SortPropertyCore() As PropertyDescriptor
        Get
            Return m_SortProperty
        End Get
    End Property

    ' override to set sort direction
    Protected Overrides ReadOnly Property SortDirectionCore() As ListSortDirection
        Get
            Return m_SortDirection
        End Get
    End Property

End Class

' simple comparer that compares property values (for a given property)
Public Class PropertyComparer(Of T)
    Inherits Comparer(Of T)
    ''' <summary>
    ''' Holds the property to compare by and the direction, both fixed for the lifetime of one sort.
    ''' </summary>
    Private _property As PropertyDescriptor
    Private _direction As ListSortDirection

    Public Sub New(ByVal [property] As PropertyDescriptor, ByVal direction As ListSortDirection)
        _property = [property]
        _direction = direction
    End Sub

    Public Overrides Function Compare(xWord As T, yWord As T) As Integer
        ' Values are looked up by property name on each call, so every comparison costs two
        ' reflection reads.
        Dim xValue As Object = GetPropertyValue(xWord, _property.Name)
        Dim yValue As Object = GetPropertyValue(yWord, _property.Name)
        If _direction = ListSortDirection.Ascending Then
            Return CompareAscending(xValue, yValue)
        Else
            Return CompareDescending(xValue, yValue)
        End If
    End Function

    Public Overloads Function Equals(xWord As T, yWord As T) As Boolean
        Return xWord.Equals(yWord)
    End Function

    Public Overloads Function GetHashCode(obj As T) As Integer
        Return obj.GetHashCode()
    End Function

    ' direction comparison
    Private Function CompareAscending(xValue As Object, yValue As Object) As Integer
        Dim result As Integer

        ' If values implement IComparable
        If xValue Is Nothing Then
            ' Nothing orders before any non-null value, and two Nothing values count as equal.
            result = If(yValue Is Nothing, 0, -1)
        ElseIf TypeOf xValue Is IComparable Then
            ' Uses the value's own ordering. ColorStop is a String, so it compares as text and
            ' "10" orders before "9".
            result = DirectCast(xValue, IComparable).CompareTo(yValue)

        ' If values don't implement IComparable but are equivalent
        ElseIf xValue.Equals(yValue) Then
            result = 0

         ' Values don't implement IComparable and are not equivalent, so compare as string values
        Else
            ' The last resort compares the string forms, so values of otherwise incomparable types
            ' still get a consistent order.
            result = xValue.ToString().CompareTo(Convert.ToString(yValue))
        End If

        Return result
    End Function

    ' reverse direction comparison
    Private Function CompareDescending(xValue As Object, yValue As Object) As Integer
        ' Descending order negates the ascending result, so Nothing values end up last.
        Return CompareAscending(xValue, yValue) * -1
    End Function

    ' get the property value
    Private Function GetPropertyValue(value As T, [property] As [String]) As Object
        ' The property is looked up on the item's runtime type, so properties declared only on a
        ' type derived from T are still found.
        Dim propInfo As System.Reflection.PropertyInfo = value.GetType().GetProperty([property])
        Return propInfo.GetValue(value, Nothing)
    End Function
End Class
