''' <summary>
''' Three value types hold a colour as HSL, RGB or YUV components. Each type clamps every component
''' into a fixed range when that component is assigned through its property. The constructors also
''' assign through these properties, so clamping applies at construction, while a default instance
''' starts with all fields at zero. Equality compares the three components exactly, and Equals and
''' GetHashCode build on that operator, so equal values hash alike.
''' </summary>
Public Structure HSL
    Private _Hue As Double
    Private _Saturation As Double
    Private _Luminance As Double

    ''' <summary>
    ''' Components are compared exactly as doubles, so values that differ only by rounding count as
    ''' different; a Saturation of 0.1+0.2 does not equal one of 0.3.
    ''' </summary>
    Public Shared Operator =(ByVal item1 As HSL, ByVal item2 As HSL) As Boolean
        Return If(item1.Hue <> item2.Hue OrElse item1.Saturation <> item2.Saturation OrElse item1.Luminance <> item2.Luminance, False, True)
    End Operator
    Public Shared Operator <>(ByVal item1 As HSL, ByVal item2 As HSL) As Boolean
        Return If(item1.Hue <> item2.Hue OrElse item1.Saturation <> item2.Saturation OrElse item1.Luminance <> item2.Luminance, True, False)
    End Operator

    ''' <summary>
    ''' With no As clause this is an Object property, so the setter compares value late-bound and
    ''' the Double field converts it on store. Assigning 400 stores 360, and assigning -5 stores 0.
    ''' </summary>
    Public Property Hue
        Get
            Return _Hue
        End Get
        Set(ByVal value)
            If value > 360 Then
                _Hue = 360
            ElseIf value < 0 Then
                _Hue = 0
            Else
                _Hue = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Saturation, like Luminance below, is clamped to the range 0 to 1, so 1.2 stores 1.
    ''' </summary>
    Public Property Saturation
        Get
            Return _Saturation
        End Get
        Set(ByVal value)
            If value > 1 Then
                _Saturation = 1
            ElseIf value < 0 Then
                _Saturation = 0
            Else
                _Saturation = value
            End If
        End Set
    End Property
    Public Property Luminance
        Get
            Return _Luminance
        End Get
        Set(ByVal value)
            If value > 1 Then
                _Luminance = 1
            ElseIf value < 0 Then
                _Luminance = 0
            Else
                _Luminance = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Assigning through the properties rather than the fields makes constructor arguments clamp
    ''' too; HSL(-10, 0.5, 2) holds 0, 0.5 and 1.
    ''' </summary>
    Public Sub New(ByVal h As Double, ByVal s As Double, ByVal l As Double)
        Hue = h : Saturation = s : Luminance = l
    End Sub

    ''' <summary>
    ''' Only a boxed value of this same structure can be equal; RGB or YUV with matching numbers
    ''' returns False before the cast is reached.
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As System.Object) As Boolean
        If obj Is Nothing OrElse Not Me.GetType Is obj.GetType Then
            Return False
        End If
        Return Me = CType(obj, HSL)
    End Function
    Public Overrides Function GetHashCode() As System.Int32
        Return (Hue.GetHashCode Xor Saturation.GetHashCode) Xor Luminance.GetHashCode
    End Function
End Structure
Public Structure RGB
    Private _Red As Integer
    Private _Green As Integer
    Private _Blue As Integer

    Public Shared Operator =(ByVal item1 As RGB, ByVal item2 As RGB) As Boolean
        Return If(item1.Red <> item2.Red OrElse item1.Green <> item2.Green OrElse item1.Blue <> item2.Blue, False, True)
    End Operator
    Public Shared Operator <>(ByVal item1 As RGB, ByVal item2 As RGB) As Boolean
        Return If(item1.Red <> item2.Red OrElse item1.Green <> item2.Green OrElse item1.Blue <> item2.Blue, True, False)
    End Operator

    Public Property Red
        Get
            Return _Red
        End Get
        Set(ByVal value)
            ' The bounds are checked before the value is stored, and the Integer field then rounds
            ' any fraction using banker's rounding, so 12.5 stores 12 and 13.5 stores 14.
            If value > 255 Then
                _Red = 255
            ElseIf value < 0 Then
                _Red = 0
            Else
                _Red = value
            End If
        End Set
    End Property
    Public Property Green
        Get
            Return _Green
        End Get
        Set(ByVal value)
            If value > 255 Then
                _Green = 255
            ElseIf value < 0 Then
                _Green = 0
            Else
                _Green = value
            End If
        End Set
    End Property
    Public Property Blue
        Get
            Return _Blue
        End Get
        Set(ByVal value)
            If value > 255 Then
                _Blue = 255
            ElseIf value < 0 Then
                _Blue = 0
            Else
                _Blue = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Integer arguments still pass through the clamping setters, so RGB(300, -1, 128) holds 255, 0
    ''' and 128.
    ''' </summary>
    Public Sub New(ByVal r As Integer, ByVal g As Integer, ByVal b As Integer)
        Red = r : Green = g : Blue = b
    End Sub

    Public Overrides Function Equals(ByVal obj As System.Object) As Boolean
        If obj Is Nothing OrElse Not Me.GetType Is obj.GetType Then
            Return False
        End If
        Return Me = CType(obj, RGB)
    End Function
    Public Overrides Function GetHashCode() As System.Int32
        ' XOR ignores the order of the components, so RGB(1,2,3) and RGB(3,2,1) get the same hash
        ' code, though the = operator still tells them apart.
        Return (Red.GetHashCode Xor Green.GetHashCode) Xor Blue.GetHashCode
    End Function
End Structure
Public Structure YUV
    Private _Y As Double
    Private _U As Double
    Private _V As Double

    Public Shared Operator =(ByVal item1 As YUV, ByVal item2 As YUV) As Boolean
        Return If(item1.Y <> item2.Y OrElse item1.U <> item2.U OrElse item1.V <> item2.V, False, True)
    End Operator
    Public Shared Operator <>(ByVal item1 As YUV, ByVal item2 As YUV) As Boolean
        Return If(item1.Y <> item2.Y OrElse item1.U <> item2.U OrElse item1.V <> item2.V, True, False)
    End Operator

    Public Property Y
        Get
            Return _Y
        End Get
        Set(ByVal value)
            ' Y is clamped to the range 0 to 1 like Luminance, while U and V below are clamped
            ' symmetrically around zero.
            If value > 1 Then
                _Y = 1
            ElseIf value < 0 Then
                _Y = 0
            Else
                _Y = value
            End If
        End Set
    End Property
    Public Property U
        Get
            Return _U
        End Get
        Set(ByVal value)
            ' A value of 0.5 stores 0.436, and -1 stores -0.436.
            If value > 0.436 Then
                _U = 0.436
            ElseIf value < -0.436 Then
                _U = -0.436
            Else
                _U = value
            End If
        End Set
    End Property
    Public Property V
        Get
            Return _V
        End Get
        Set(ByVal value)
            If value > 0.615 Then
                _V = 0.615
            ElseIf value < -0.615 Then
                _V = -0.615
            Else
                _V = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Visual Basic names are case-insensitive, so the parameters y, u and v hide the properties.
    ''' The Me. prefix sends each assignment through the clamping setter instead of reassigning the
    ''' parameter.
    ''' </summary>
    Public Sub New(ByVal y As Double, ByVal u As Double, ByVal v As Double)
        Me.Y = y : Me.U = u : Me.V = v
    End Sub

    Public Overrides Function Equals(ByVal obj As System.Object) As Boolean
        If obj Is Nothing OrElse Not Me.GetType Is obj.GetType Then
            Return False
        End If
        Return Me = CType(obj, YUV)
    End Function
    Public Overrides Function GetHashCode() As System.Int32
        Return (Y.GetHashCode Xor U.GetHashCode) Xor V.GetHashCode
    End Function
End Structure
