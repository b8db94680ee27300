Imports System.ComponentModel
Imports System.Drawing.Drawing2D

''' <summary>
''' A compact integer slider: a value box ValueBoxWidth wide, and beside it a drop button that opens
''' a bar BarWidth wide. The mouse wheel, the arrow keys and the bar change Value by Increment, a
''' double click on the value box sets ResetValue, and Value always stays within Minimum..Maximum.
''' </summary>
<DefaultEvent("ValueChanged")>
Public Class gSizer
    Inherits Control

    ''' <summary>
    ''' With its one member e1 = 1, ValueAdjusted divides Value by 1, so ValueAdjusted equals Value
    ''' and setting it writes Value unchanged.
    ''' </summary>
    Public Enum eValuePrecision
        e1 = 1
    End Enum

    ''' <summary>
    ''' Solid fills the dropped bar with the owner's BackColor; Hatch fills it with a light-grey and
    ''' white checker board instead.
    ''' </summary>
    Public Enum eBackgroundType
        Solid
        Hatch
    End Enum

    Public Enum eValueToDisplay
        Value
    End Enum

    ''' <summary>
    ''' Raised on every change of Value, also when it is set from code.
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal Value As Integer, ByVal ValueAdj As Single)

    ''' <summary>
    ''' Starts at 0, inside the default range 0..100. Every write goes through the Value setter,
    ''' which clamps it to _minimum.._maximum.
    ''' </summary>
    Private _value As Integer
    Private _minimum As Integer = 0
    Private _maximum As Integer = 100
    Private _increment As Integer = 1
    ''' <summary>
    ''' Width of the dropped bar, not of the control; OnMouseDown applies it each time the bar
    ''' opens.
    ''' </summary>
    Private _barWidth As Integer = 75
    ''' <summary>
    ''' Pixels on the left that form the value box. A press at or to the right of this width opens
    ''' the bar, and a double click left of it resets the value.
    ''' </summary>
    Private _valueBoxWidth As Integer = 22
    ''' <summary>
    ''' Composite format passed to String.Format with the value; for example, "{0}px" shows 12 as
    ''' "12px".
    ''' </summary>
    Private _valueStrFormat As String = "{0}"
    Private _backGroundType As eBackgroundType = eBackgroundType.Solid

    ''' <summary>
    ''' The bar keeps a reference back to this control. It reads Fraction, Animate and
    ''' BackGroundType from it and calls SetFromBar.
    ''' </summary>
    Private WithEvents Bar As New SizerBar(Me)
    ''' <summary>
    ''' Has no padding, so the hosted bar fills the whole drop-down.
    ''' </summary>
    Private ReadOnly Drop As New ToolStripDropDown With {.Padding = Padding.Empty}

    Public Sub New()
        ' Selectable lets the control take focus, so it gets the arrow keys and the wheel. Double
        ' buffering and ResizeRedraw keep the box and button flicker-free.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        ' With AutoSize off, the host keeps the size that OnMouseDown gives it, instead of taking
        ' the bar's preferred size.
        Drop.Items.Add(New ToolStripControlHost(Bar) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False})
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Drop is not among Controls, so it is disposed here together with the control.
        If disposing Then Drop.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Public Property Animate As Boolean = True
    ''' <summary>
    ''' How many steps the bar's fill takes to glide to a new value when Animate is set.
    ''' </summary>
    Public Property AnimateSpeed As Integer = 5
    Public Property AValuePrecision As eValuePrecision = eValuePrecision.e1
    Public Property ResetValue As Integer
    Public Property ValueToDisplay As eValueToDisplay = eValueToDisplay.Value

    Public Property BackGroundType As eBackgroundType
        Get
            Return _backGroundType
        End Get
        Set(ByVal value As eBackgroundType)
            _backGroundType = value
            ' Only the bar draws the background type, so only the bar is repainted.
            Bar.Invalidate()
        End Set
    End Property

    Public Property BarWidth As Integer
        Get
            Return _barWidth
        End Get
        Set(ByVal value As Integer)
            ' Kept at least 10 pixels wide, so the bar stays wide enough to press on.
            _barWidth = Math.Max(10, value)
        End Set
    End Property

    Public Property ValueBoxWidth As Integer
        Get
            Return _valueBoxWidth
        End Get
        Set(ByVal value As Integer)
            _valueBoxWidth = value
            Invalidate()
        End Set
    End Property

    Public Property ValueStrFormat As String
        Get
            Return _valueStrFormat
        End Get
        Set(ByVal value As String)
            _valueStrFormat = value
            Invalidate()
        End Set
    End Property

    Public Property Increment As Integer
        Get
            Return _increment
        End Get
        Set(ByVal value As Integer)
            ' Kept at least 1. This means SetFromBar never divides by zero, and the wheel and
            ' arrow keys always move the value.
            _increment = Math.Max(1, value)
        End Set
    End Property

    Public Property Minimum As Integer
        Get
            Return _minimum
        End Get
        Set(ByVal value As Integer)
            ' A new Minimum above Maximum pulls Maximum up with it. Reassigning Value then clamps
            ' the current value into the new range. For example, with Value 50 and Minimum set to
            ' 60, Value becomes 60 and ValueChanged is raised.
            _minimum = value
            If _maximum < value Then _maximum = value
            Me.Value = _value
        End Set
    End Property

    Public Property Maximum As Integer
        Get
            Return _maximum
        End Get
        Set(ByVal value As Integer)
            _maximum = value
            If _minimum > value Then _minimum = value
            Me.Value = _value
        End Set
    End Property

    Public Property Value As Integer
        Get
            Return _value
        End Get
        Set(ByVal value As Integer)
            ' Clamped first. For example, with Maximum 100, setting 150 stores 100, and setting
            ' 150 again then exits early with no repaint, glide or event.
            value = Math.Min(_maximum, Math.Max(_minimum, value))
            If value = _value Then Exit Property
            _value = value
            Invalidate()
            ' Runs before the event, so the bar's fill starts moving toward the new value even
            ' when no handler is attached.
            Bar.Glide()
            RaiseEvent ValueChanged(Me, _value, ValueAdjusted)
        End Set
    End Property

    ''' <summary>
    ''' Value divided by AValuePrecision.
    ''' </summary>
    Public Property ValueAdjusted As Single
        Get
            ' The enum's integer value is the divisor; for e1 it is 1.
            Return CSng(_value / CInt(AValuePrecision))
        End Get
        Set(ByVal value As Single)
            Me.Value = CInt(value * CInt(AValuePrecision))
        End Set
    End Property

    ''' <summary>
    ''' Where Value lies between Minimum (0) and Maximum (1).
    ''' </summary>
    Private ReadOnly Property Fraction As Single
        Get
            ' An empty range gives 0 rather than dividing by zero. For example, with range 0..200
            ' and value 50, the result is 50 / 200 = 0.25.
            Return If(_maximum = _minimum, 0.0F, CSng((_value - _minimum) / (_maximum - _minimum)))
        End Get
    End Property

    ''' <summary>
    ''' Sets the value at a point of the bar, rounded to a whole number of Increments from Minimum.
    ''' </summary>
    Private Sub SetFromBar(ByVal x As Integer)
        ' x is scaled over Width - 1 pixels, so the last pixel maps to 1. It is clamped to 0..1
        ' because a drag beyond either end gives an x outside the bar. For example, with bar width
        ' 75 and x 37, f = 37 / 74 = 0.5.
        Dim f As Double = Math.Min(1, Math.Max(0, x / Math.Max(1, Bar.Width - 1)))
        ' The position is snapped to whole increments from Minimum. For example, with range
        ' 0..100, Increment 5 and f 0.53: 53 / 5 = 10.6, which rounds to 11, giving 55.
        Value = _minimum + CInt(Math.Round(f * (_maximum - _minimum) / _increment)) * _increment
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' The box is no wider than the control. The -1 keeps DrawRectangle's right and bottom
        ' edges inside the client area.
        Dim box As New Rectangle(0, 0, Math.Min(_valueBoxWidth, Width) - 1, Height - 1)
        e.Graphics.FillRectangle(SystemBrushes.Window, box)
        ' The border turns blue while the control has focus; OnGotFocus and OnLostFocus repaint it
        ' so the colour switches.
        e.Graphics.DrawRectangle(If(Focused, Pens.RoyalBlue, SystemPens.ControlDark), box)
        TextRenderer.DrawText(e.Graphics, String.Format(_valueStrFormat, _value), Font, box, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
        ' The drop button takes the rest of the width and is drawn only when it is wider than 2
        ' pixels.
        Dim button As New Rectangle(_valueBoxWidth, 0, Width - _valueBoxWidth - 1, Height - 1)
        If button.Width > 2 Then
            e.Graphics.FillRectangle(New SolidBrush(BackColor), button)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, button)
            Dim cx As Integer = button.X + button.Width \ 2, cy As Integer = Height \ 2
            ' A small downward-pointing triangle, centred in the button.
            e.Graphics.FillPolygon(SystemBrushes.ControlText, {New Point(cx - 3, cy - 1), New Point(cx + 4, cy - 1), New Point(cx, cy + 3)})
        End If
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Focus()
        ' Only a left press on the button area opens the bar; a press on the value box just takes
        ' focus.
        If e.Button = MouseButtons.Left AndAlso e.X >= _valueBoxWidth Then
            ' Sizing happens on every open from BarWidth and the current Height. The host item is
            ' sized by hand because its AutoSize is off.
            Bar.Size = New Size(_barWidth, Height)
            Drop.Items(0).Size = Bar.Size
            Drop.Show(Me, New Point(0, Height))
        End If
    End Sub

    Protected Overrides Sub OnMouseDoubleClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseDoubleClick(e)
        ' The reset value also passes through the Value setter, so a ResetValue outside the range
        ' is clamped.
        If e.X < _valueBoxWidth Then Value = ResetValue
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        ' Each wheel event moves exactly one Increment in the wheel's direction, whatever the size
        ' of Delta; a Delta of 240 still moves one step.
        Value += Math.Sign(e.Delta) * _increment
    End Sub

    ''' <summary>
    ''' Returning True keeps the arrow keys from moving focus to another control, so they reach
    ''' OnKeyDown.
    ''' </summary>
    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Up, Keys.Down, Keys.Left, Keys.Right
                Return True
        End Select
        Return MyBase.IsInputKey(keyData)
    End Function

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        Select Case e.KeyCode
            Case Keys.Up, Keys.Right
                Value += _increment
            Case Keys.Down, Keys.Left
                Value -= _increment
        End Select
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        MyBase.OnGotFocus(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
        MyBase.OnLostFocus(e)
        Invalidate()
    End Sub

    ''' <summary>
    ''' The bar that drops down: its background (BackColor, or a checker board for Hatch), the part
    ''' up to the value filled, and a thumb. Pressing or dragging on it sets the value.
    ''' </summary>
    Private Class SizerBar
        Inherits Control

        Private ReadOnly Owner As gSizer
        ''' <summary>
        ''' The fraction currently drawn, from 0 to 1. It trails Owner.Fraction while the timer runs
        ''' and equals it once the glide ends.
        ''' </summary>
        Private shown As Single
        Private WithEvents Timer As New Timer With {.Interval = 15}

        Public Sub New(ByVal owner As gSizer)
            Me.Owner = owner
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' Moves the drawn fill to the owner's value, in AnimateSpeed steps when Animate is set.
        ''' </summary>
        Public Sub Glide()
            ' A hidden bar cannot be seen moving, so it snaps to the value and repaints instead of
            ' animating.
            If Owner.Animate AndAlso Visible Then
                Timer.Start()
            Else
                shown = Owner.Fraction
                Invalidate()
            End If
        End Sub

        Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer.Tick
            Dim target As Single = Owner.Fraction
            ' Each tick covers a share of the remaining distance, but at least 0.01, so the fill
            ' slows down and the glide still ends. Math.Max(1, ...) guards against an AnimateSpeed
            ' of 0 or below. For example, with speed 5 and a target 1 away, the ticks move 0.2,
            ' then 0.16, and so on.
            Dim stepSize As Single = Math.Max(0.01F, Math.Abs(target - shown) / Math.Max(1, Owner.AnimateSpeed))
            If Math.Abs(target - shown) <= stepSize Then
                shown = target
                Timer.Stop()
            Else
                shown += Math.Sign(target - shown) * stepSize
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            ' Snapping when the bar is shown makes the drop-down open with the fill already at the
            ' value, with no glide.
            shown = Owner.Fraction
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            If Owner.BackGroundType = eBackgroundType.Hatch Then
                Using checker As New HatchBrush(HatchStyle.LargeCheckerBoard, Color.LightGray, Color.White)
                    g.FillRectangle(checker, ClientRectangle)
                End Using
            Else
                Using back As New SolidBrush(Owner.BackColor)
                    g.FillRectangle(back, ClientRectangle)
                End Using
            End If
            ' Pixel column of the value. The 3-pixel thumb is centred on it and held inside the
            ' left edge.
            Dim x As Integer = CInt(shown * (Width - 1))
            ' The fill is translucent black with alpha 90, so the solid or checker background
            ' shows through it.
            Using fill As New SolidBrush(Color.FromArgb(90, Color.Black))
                g.FillRectangle(fill, 0, 0, x, Height)
            End Using
            g.FillRectangle(Brushes.Black, Math.Max(0, x - 1), 0, 3, Height)
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            ' A left press sets the value directly at the pressed point.
            If e.Button = MouseButtons.Left Then Owner.SetFromBar(e.X)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            ' Dragging with the left button held keeps setting the value; an x beyond the bar is
            ' clamped by SetFromBar.
            If e.Button = MouseButtons.Left Then Owner.SetFromBar(e.X)
        End Sub
    End Class
End Class
