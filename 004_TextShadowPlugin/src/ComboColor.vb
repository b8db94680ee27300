''' <summary>
''' Presents an owner-drawn drop-down of web colors, each shown as a swatch and its #RRGGBB code.
''' The constructor builds WebColors from the KnownColor names, sorted by hue, saturation and
''' brightness, and writes the matching codes into HtmlColors and Items at the same indices.
''' DrawItem relies on that shared indexing to paint each swatch. Setcolor selects an entry by code.
''' A selection change stores the item text in _htmlcolor, then raises PropertyChanged for HtmlColor
''' and ColorChanged with the code.
''' </summary>
Public Class ComboColor
    Implements System.ComponentModel.INotifyPropertyChanged

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Event ColorChanged(ByVal htmlcolor As String)
    Private WebColors As Generic.List(Of System.Drawing.Color) = New Generic.List(Of Color)
    Private HtmlColors As Generic.List(Of String) = New Generic.List(Of String)
    Private _htmlcolor As String

    Public Sub New()
        Me.InitializeComponent()

        Try

            ' The list is built only at run time, not in the designer. An exception is swallowed,
            ' leaving whatever was added so far, and DrawMode unset if it came first.
            If Not Me.DesignMode Then
                Dim unknownColor As System.Drawing.Color
                Dim colorCode As String = Nothing

                ' Populate the combo.

                For Each known As String In System.Enum.GetNames(GetType(KnownColor))
                    unknownColor = Color.FromName(known)
                    ' Names sharing one RGB value, such as Aqua and Cyan, both stay, so the list
                    ' can hold duplicate codes.
                    If Not unknownColor.IsSystemColor AndAlso Not unknownColor = Color.Transparent Then WebColors.Add(unknownColor)
                Next
                WebColors.Sort(AddressOf SortColors)

                For Index As Integer = 0 To WebColors.Count - 1
                    unknownColor = WebColors(Index)
                    ' Uppercase #RRGGBB with no alpha; Orange becomes #FFA500.
                    colorCode = $"#{unknownColor.R.ToString("x2")}{unknownColor.G.ToString("x2")}{unknownColor.B.ToString("x2")}".ToUpper
                    HtmlColors.Add(colorCode)
                    Items.Add(colorCode)
                Next
                Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub NotifyPropertyChanged(Optional ByVal propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    ''' <summary>
    ''' Selects the first code containing the argument, case-insensitively and after trimming. A
    ''' partial value such as ff00 therefore matches the first such code in hue order, and
    ''' duplicates resolve to the earlier entry. With no match, the selection is left as it was.
    ''' </summary>
    Public Sub Setcolor(ByVal col As String)

        Try

            For Index As Integer = 0 To HtmlColors.Count - 1
                If HtmlColors(Index).ToLower.Trim.Contains(col.ToLower.Trim) Then
                    Me.SelectedIndex = Index
                    Exit Sub
                End If
            Next

        Catch ex As Exception
        End Try

    End Sub

    Public ReadOnly Property HtmlColor() As String
        Get
            Return _htmlcolor
        End Get
    End Property

    Private Function SortColors(ByVal x As Color, ByVal y As Color) As Integer
        Dim hue As Integer = x.GetHue().CompareTo(y.GetHue())
        Dim saturation As Integer = x.GetSaturation().CompareTo(y.GetSaturation())
        Dim brightness As Integer = x.GetBrightness().CompareTo(y.GetBrightness())
        If hue <> 0 Then Return hue
        If saturation <> 0 Then Return saturation
        If brightness <> 0 Then Return brightness
        Return 0
    End Function

    Private Sub ComboColor_DrawItem(sender As Object, e As Windows.Forms.DrawItemEventArgs) Handles Me.DrawItem

        Try

            ' Skips -1, drawn for an empty selection, and any index beyond the palette.
            If e.Index <= -1 OrElse e.Index > WebColors.Count - 1 Then Exit Sub

            Static WidthWindow As Integer = 15

            Dim box As Windows.Forms.ComboBox = sender
            Const bx = 3
            Const by = 3
            ' The swatch sits 3 px in from the item's left and top, 15 px wide and 6 px shorter
            ' than the row; a 16 px row gives 15×10.
            Dim arect As New Rectangle(e.Bounds.X + bx, e.Bounds.Y + by, WidthWindow, e.Bounds.Height - by * 2)
            Dim unknownColor = WebColors(e.Index)

            e.DrawBackground()

            Using brsh As New SolidBrush(unknownColor)
                e.Graphics.FillRectangle(brsh, arect)
                e.Graphics.DrawRectangle(Pens.Black, arect)
            End Using

            Dim colorCode As String = $"#{unknownColor.R.ToString("x2")}{unknownColor.G.ToString("x2")}{unknownColor.B.ToString("x2")}".ToUpper
            ' The text starts at X+21, 6 px past where the swatch's width ends.
            e.Graphics.DrawString(colorCode, box.Font, Brushes.Black, e.Bounds.X + WidthWindow + 6, e.Bounds.Y)

        Catch ex As Exception
        End Try

    End Sub

    Private Sub ComboColor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MyBase.SelectedIndexChanged

        Try

            ' A cleared selection (index -1) throws here, so _htmlcolor keeps its previous value
            ' and no event is raised.
            Dim colorCode As String = Items(Me.SelectedIndex).ToString
            _htmlcolor = colorCode
            ' _htmlcolor is set before both events, so handlers of either one can read the new
            ' HtmlColor.
            NotifyPropertyChanged("HtmlColor")
            RaiseEvent ColorChanged(colorCode)

        Catch ex As Exception
        End Try

    End Sub

End Class
