' Keeps a drop-down of named colors in step with FlyoutColor1, whose color this class exposes as
' CurrentColor, R, G, B and HtmlColor, raising PropertyChanged on each set. The constructor fills
' WebColors with the non-system named colors, sorts them, and binds their "#RRGGBB" codes, in the
' same order, to cmb. DrawItem paints a swatch from WebColors at the item's index, so both lists
' must keep the same order. Picking an item writes its code back through HtmlColor, and
' FlyoutColor1's ColorChanged is re-raised unchanged.
Imports System.ComponentModel

Public Class flyoutwithdrop
    Implements INotifyPropertyChanged

    Public Property CurrentColor As Color
        Get
            Return FlyoutColor1.CurrentColor
        End Get
        Set(ByVal value As Color)
            FlyoutColor1.CurrentColor = value
            ' Unlike R, G, B and HtmlColor, this setter raises the event with its property name.
            NotifyPropertyChanged("CurrentColor")
        End Set
    End Property

    Public Property R As Integer
        Get
            Return FlyoutColor1.R
        End Get
        Set(ByVal value As Integer)
            ' Raised with no name, since HtmlColor and CurrentColor are read from the
            ' same editor.
            FlyoutColor1.R = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property G As Integer
        Get
            Return FlyoutColor1.G
        End Get
        Set(ByVal value As Integer)
            FlyoutColor1.G = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property B As Integer
        Get
            Return FlyoutColor1.B
        End Get
        Set(ByVal value As Integer)
            FlyoutColor1.B = value
            NotifyPropertyChanged()
        End Set
    End Property

    Public Property HtmlColor As String
        Get
            Return FlyoutColor1.HtmlColor
        End Get
        Set(ByVal value As String)
            FlyoutColor1.HtmlColor = value
            NotifyPropertyChanged()
        End Set
    End Property

    Event ColorChanged(ByVal R1 As Integer, ByVal G1 As Integer, ByVal B1 As Integer)
    ' Web Colors held as List of type Color
    Private WebColors As New List(Of Color)

    ' HTML Web Colors held as List of type String
    Private HtmlColors As New List(Of String)


    Private Sub cmb_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmb.DrawItem

        Dim cb As ComboBox = DirectCast(sender, ComboBox)
        ' SelectedIndex-style -1 or an index past WebColors draws nothing rather than throwing.
        If e.Index < 0 OrElse e.Index >= WebColors.Count Then Return
        Dim c As Color = WebColors(e.Index)

        ' Swatch width in pixels. With 15, the swatch spans 3 to 18 from the item's left and the
        ' text starts at 21.
        Static X As Integer = 15

        ' Inset 3 pixels on the top and left, and the height shrinks by 6. An item 16 high gives a
        ' 15 by 10 swatch.
        Dim rect As New Rectangle(e.Bounds.X + 3, e.Bounds.Y + 3, X, e.Bounds.Height - 6)
        e.DrawBackground()

        Using brush As New SolidBrush(c)
            e.Graphics.FillRectangle(brush, rect)
            e.Graphics.DrawRectangle(Pens.Black, rect)
        End Using
        ' Convert the Color object to HTML code and remove
        ' the alpha portion. 
        Dim textColor As Color = c

        ' "x2" gives two lowercase hex digits per channel, then ToUpper. R=255, G=165, B=0 gives
        ' "#FFA500", matching the HtmlColors entry at this index.
        Dim HTML_Code As String = _
            String.Format("#{0}{1}{2}", _
                          textColor.R.ToString("x2"), _
                          textColor.G.ToString("x2"), _
                          textColor.B.ToString("x2")) _
                .ToUpper

        e.Graphics.DrawString(HTML_Code, cb.Font, Brushes.Black, _
             e.Bounds.X + (X + 6), e.Bounds.Y)

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb.SelectedIndexChanged

        Try
            ' When nothing is selected, SelectedIndex is -1 and Items(-1) throws. The Catch
            ' swallows that and any error from the HtmlColor setter.
            Dim sz As String = cmb.Items(cmb.SelectedIndex).ToString

            ' Goes through the property, not FlyoutColor1, so PropertyChanged is raised.
            Me.HtmlColor = sz

        Catch ex As Exception

        End Try

    End Sub

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private Overloads Sub NotifyPropertyChanged(Optional ByVal propertyName As String = vbNullString)

        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))

    End Sub

    Private Sub FlyoutColor1_ColorChanged(ByVal R1 As Integer, ByVal G1 As Integer, ByVal B1 As Integer) Handles FlyoutColor1.ColorChanged

        RaiseEvent ColorChanged(R1, G1, B1)

    End Sub
    Public Sub New()
        ' This call is required by the designer.
        MyBase.New()
        InitializeComponent()
        ' Insert code required on object creation below this point.

        Try
            Dim c As Color
            Dim i As Integer
            Dim strHtmlCode As String = Nothing
            Dim Item As String

            For Each Item In [Enum].GetNames(GetType(KnownColor))

                c = Color.FromName(Item)

                ' Names sharing one value, such as Aqua and Cyan, both stay, so the drop-down can
                ' show the same code twice.
                If Not c.IsSystemColor AndAlso c <> Color.Transparent Then

                    WebColors.Add(c)

                End If

            Next

            ' Sorting must come before HtmlColors is built, or swatches and codes would not line
            ' up.
            WebColors.Sort(AddressOf SortColors)

            For i = 0 To WebColors.Count - 1

                c = WebColors(i)

                strHtmlCode = String.Format( _
             "#{0}{1}{2}", _
             c.R.ToString("x2"), _
             c.G.ToString("x2"), _
             c.B.ToString("x2")) _
             .ToUpper

                HtmlColors.Add(strHtmlCode)

            Next


            cmb.DataSource = HtmlColors

            ' Without this, cmb_DrawItem is never called.
            cmb.DrawMode = DrawMode.OwnerDrawFixed

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Comparison for List.Sort. It returns the first nonzero of the hue, saturation and brightness
    ''' comparisons. Gray (hue 0, saturation 0) versus Red (hue 0, saturation 1) ties on hue, so
    ''' Gray sorts first.
    ''' </summary>
    Private Function SortColors(ByVal x As Color, ByVal y As Color) As Integer

        Dim i As Integer
        Dim z As Integer

        ' Compare by hue, then saturation, then brightness.
        i = x.GetHue().CompareTo(y.GetHue())

        z = x.GetSaturation().CompareTo(y.GetSaturation())

        Dim xx As Integer = x.GetBrightness().CompareTo(y.GetBrightness())

        If i <> 0 Then

            Return i

        ElseIf z <> 0 Then

            Return z

        ElseIf xx <> 0 Then

            Return xx

        Else

            ' Reached for colors with equal hue, saturation and brightness, such as Aqua and Cyan.
            ' Their relative order after the sort is not fixed.
            Return 0

        End If

    End Function
End Class
