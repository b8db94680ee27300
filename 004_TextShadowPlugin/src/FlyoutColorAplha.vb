''' <summary>
''' A color picker that keeps four sliders and a preview panel in step, and reports changes through
''' both INotifyPropertyChanged and the ColorChanged event. Setting CurrentColor or HtmlColor paints
''' the panel and moves the sliders. Each slider's ValueChanged handler rebuilds the panel color
''' from all four slider values, raises PropertyChanged for HtmlColor, CurrentColor and its own
''' channel, then raises ColorChanged. Resizing the panel sets the width of every slider bar, and
''' Alpha turns the A slider into a fraction.
''' </summary>
Public Class FlyoutColorAplha
    Implements System.ComponentModel.INotifyPropertyChanged
    Event ColorChanged(ByVal R1 As Integer, ByVal G1 As Integer, ByVal B1 As Integer, ByVal A1 As Integer)

    Public Property CurrentColor As Color
        Get
            Return Me.pnlColor.BackColor
        End Get
        Set(value As Color)
            ' The panel is painted first. If the sliders raise ValueChanged on assignment, each
            ' handler below repaints the panel from whatever slider values are set at that moment.
            Me.pnlColor.BackColor = value
            Me.TrR.Value = value.R
            Me.TrG.Value = value.G
            Me.TrB.Value = value.B
            Me.TrA.Value = value.A
            Me.NotifyPropertyChanged("CurrentColor")
        End Set
    End Property

    Public Property R As Integer
        Get
            Return Me.TrR.Value
        End Get
        Set(value As Integer)
            Me.TrR.Value = value
            Me.NotifyPropertyChanged("R")
        End Set
    End Property

    Public Property G As Integer
        Get
            Return Me.TrG.Value
        End Get
        Set(value As Integer)
            Me.TrG.Value = value
            Me.NotifyPropertyChanged("G")
        End Set
    End Property

    Public Property B As Integer
        Get
            Return Me.TrB.Value
        End Get
        Set(value As Integer)
            Me.TrB.Value = value
            Me.NotifyPropertyChanged("B")
        End Set
    End Property

    Public Property A As Integer
        Get
            Return Me.TrA.Value
        End Get
        Set(value As Integer)
            Me.TrA.Value = value
            Me.NotifyPropertyChanged("A")
        End Set
    End Property

    Public Property HtmlColor As String
        Get
            ' ToHtml drops the alpha channel, so FromArgb(128, 255, 0, 0) comes back as "#FF0000",
            ' and the A value is lost in this string.
            Return System.Drawing.ColorTranslator.ToHtml(Me.CurrentColor)
        End Get
        Set(value As String)
            ' Going through CurrentColor rather than the panel makes the sliders follow the parsed
            ' color. FromHtml accepts forms such as "#RRGGBB" or a color name.
            Me.CurrentColor = System.Drawing.ColorTranslator.FromHtml(value)
            Me.NotifyPropertyChanged("HtmlColor")
        End Set
    End Property

    Private Sub TrA_ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single) Handles TrA.ValueChanged
        Try
            ' FromArgb throws if any channel lies outside 0 to 255. Here the exception is
            ' discarded, so the repaint and every event in this handler are skipped.
            Me.pnlColor.BackColor = System.Drawing.Color.FromArgb(A, R, G, B)
            Me.NotifyPropertyChanged("HtmlColor")
            Me.NotifyPropertyChanged("CurrentColor")
            Me.NotifyPropertyChanged("A")
            RaiseEvent ColorChanged(R, G, B, A)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TrB_ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single) Handles TrB.ValueChanged
        Me.pnlColor.BackColor = System.Drawing.Color.FromArgb(A, R, G, B)
        Me.NotifyPropertyChanged("HtmlColor")
        Me.NotifyPropertyChanged("CurrentColor")
        Me.NotifyPropertyChanged("B")
        RaiseEvent ColorChanged(R, G, B, A)
    End Sub

    Private Sub TrG_ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single) Handles TrG.ValueChanged
        Me.pnlColor.BackColor = System.Drawing.Color.FromArgb(A, R, G, B)
        Me.NotifyPropertyChanged("HtmlColor")
        Me.NotifyPropertyChanged("CurrentColor")
        Me.NotifyPropertyChanged("G")
        RaiseEvent ColorChanged(R, G, B, A)
    End Sub

    Private Sub TrR_ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single) Handles TrR.ValueChanged
        Me.pnlColor.BackColor = System.Drawing.Color.FromArgb(A, R, G, B)
        Me.NotifyPropertyChanged("HtmlColor")
        Me.NotifyPropertyChanged("CurrentColor")
        Me.NotifyPropertyChanged("R")
        RaiseEvent ColorChanged(R, G, B, A)
    End Sub

    Private Sub pnlColor_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlColor.Resize
        Try
            ' The bars are kept 3 pixels narrower than the panel, so a 120-pixel panel gives bars
            ' 117 wide.
            Dim iWidth As Integer = Me.pnlColor.Width - 3
            Me.TrB.BarWidth = iWidth
            Me.TrG.BarWidth = iWidth
            Me.TrR.BarWidth = iWidth
            Me.TrA.BarWidth = iWidth
        Catch ex As Exception

        End Try
    End Sub
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' With the default Nothing, the event args carry a null name, which binding listeners usually
    ''' take to mean that all properties changed.
    ''' </summary>
    Private Sub NotifyPropertyChanged(Optional ByVal propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

    Public Function Alpha() As Double
        Try
            ' A is scaled to 0 to 1 and rounded to two places, so A = 128 gives 0.50196, which
            ' rounds to 0.5. If anything throws, the Catch returns 1, which means fully opaque.
            Dim iOut As Double = Math.Round((Me.A / 255), 2)
            Return iOut
        Catch ex As Exception
            Return 1
        End Try
    End Function
End Class
