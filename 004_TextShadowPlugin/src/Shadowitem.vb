' Holds the settings of one shadow: an inset flag, horizontal and vertical offsets, blur, spread
' and a color. Each property setter stores its value and raises PropertyChanged with that
' property's name so listeners can refresh. All three constructors first reset the fields to the
' same defaults before applying any supplied values. Custom serialization writes every value as a
' string under its property name, and the serialization constructor reads those same keys back, so
' the two key sets must stay in step.
Imports System.ComponentModel
Imports System.Runtime.Serialization


<Serializable()> Public Class Shadowitem
    Implements INotifyPropertyChanged, IDisposable, ISerializable

    ''' <summary>
    ''' Writing these fields directly skips the PropertyChanged notification; only the constructors
    ''' do so, while resetting defaults.
    ''' </summary>
    Private _inset As Boolean
    Private _postionx As Integer
    Private _postiony As Integer
    Private _blur As Integer
    Private _spread As Integer
    Private _color As Color

    ''' <summary>
    ''' Browsable(True) keeps each property listed when the object is shown in a PropertyGrid.
    ''' </summary>
    <Browsable(True)> _
    Public Property Inset As Boolean
        Get
            Return _inset
        End Get
        Set(value As Boolean)
            _inset = value
            NotifyPropertyChanged("Inset")
        End Set
    End Property
    <Browsable(True)> _
    Public Property PositionX As Integer
        Get
            Return _postionx
        End Get
        Set(value As Integer)
            _postionx = value
            NotifyPropertyChanged("PositionX")
        End Set
    End Property
    <Browsable(True)> _
    Public Property PositionY As Integer
        Get
            Return _postiony
        End Get
        Set(value As Integer)
            _postiony = value
            NotifyPropertyChanged("PositionY")
        End Set
    End Property
    <Browsable(True)> _
    Public Property Blur As Integer
        Get
            Return _blur
        End Get
        Set(value As Integer)
            _blur = value
            NotifyPropertyChanged("Blur")
        End Set
    End Property
    <Browsable(True)> _
    Public Property Spread As Integer
        Get
            Return _spread
        End Get
        Set(value As Integer)
            _spread = value
            NotifyPropertyChanged("Spread")
        End Set
    End Property
    <Browsable(True)> _
    Public Property ShadowColor As Color
        Get
            Return _color
        End Get
        Set(value As Color)
            _color = value
            NotifyPropertyChanged("ShadowColor")
        End Set
    End Property

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' A Nothing name, the default, tells listeners that any property may have changed.
    ''' </summary>
    Private Sub NotifyPropertyChanged(Optional propertyName As String = Nothing)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub

    ''' <summary>
    ''' Defaults are not inset, x offset 5, y offset -5, blur 5, no spread and opaque white.
    ''' </summary>
    Public Sub New()
        ' Return to default
        _inset = False
        _postionx = 5
        _postiony = -5
        _blur = 5
        _spread = 0
        _color = Color.FromArgb(255, 255, 255, 255)
    End Sub

    Public Sub New(inset As Boolean, positionX As Integer, positionY As Integer, blur As Integer, spread As Integer, shadowcolor As Color)
        ' Return to default
        _inset = False
        _postionx = 5
        _postiony = -5
        _blur = 5
        _spread = 0
        _color = Color.FromArgb(255, 255, 255, 255)
        ' Values go through the setters, so each raises PropertyChanged; an exception is swallowed
        ' and the fields after it keep their defaults.
        Try
            Me.Inset = inset
            Me.PositionX = positionX
            Me.PositionY = positionY
            Me.Blur = blur
            Me.Spread = spread
            Me.ShadowColor = shadowcolor
        Catch ex As Exception

        End Try
    End Sub

    Public Sub New(info As SerializationInfo, context As StreamingContext)
        ' Return to default
        _inset = False
        _postionx = 5
        _postiony = -5
        _blur = 5
        _spread = 0
        _color = Color.FromArgb(255, 255, 255, 255)
        ' Each value was stored as a string by GetObjectData and is converted back with CBool or
        ' CInt; if a key is missing or fails to convert, that field and the ones after it keep the
        ' defaults set above.
        Try
            Me.Inset = CBool(DirectCast(info.GetValue("Inset", GetType(String)), String))
            Me.PositionX = CInt(DirectCast(info.GetValue("PositionX", GetType(String)), String))
            Me.PositionY = CInt(DirectCast(info.GetValue("PositionY", GetType(String)), String))
            Me.Blur = CInt(DirectCast(info.GetValue("Blur", GetType(String)), String))
            Me.Spread = CInt(DirectCast(info.GetValue("Spread", GetType(String)), String))
            ' The color round-trips as a signed ARGB integer: opaque white is written as "-1", and
            ' Color.FromArgb(-1) rebuilds opaque white.
            Me.ShadowColor = Color.FromArgb(CInt(DirectCast(info.GetValue("ShadowColor", GetType(String)), String)))
        Catch ex As Exception

        End Try

    End Sub

    ' IDisposable
    Private disposedValue As Boolean
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' No disposable resources are held, so disposing only records the flag.
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    'Serializable
    'Called during serialization.
    Public Sub GetObjectData(ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializable.GetObjectData
        ' Any exception here, including the ArgumentNullException for a missing info, is caught
        ' and discarded, so the caller sees none.
        Try
            If info Is Nothing Then
                Throw New ArgumentNullException("info")
            Else
                info.AddValue("Inset", Me.Inset.ToString)
                info.AddValue("PositionX", Me.PositionX.ToString)
                info.AddValue("PositionY", Me.PositionY.ToString)
                info.AddValue("Blur", Me.Blur.ToString)
                info.AddValue("Spread", Me.Spread.ToString)
                ' Storing ToArgb's integer text keeps the alpha channel and matches the FromArgb
                ' read in the serialization constructor.
                info.AddValue("ShadowColor", Me.ShadowColor.ToArgb.ToString)
            End If
        Catch ex As Exception

        End Try

    End Sub
End Class
