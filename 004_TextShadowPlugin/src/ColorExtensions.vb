' Maps arbitrary System.Drawing colors to the nearest named or known color, builds display names
' for them, and brightens, darkens or grays colors. GetColorBestName and GetColorBest drop alpha
' and ask GetColorNearestKnown for the closest known color. They return that match only when its
' RGB is exactly equal; otherwise they fall back to the input or its opaque copy. The two internal
' searches scan every candidate (Color's static properties or the KnownColor names) and keep the
' smallest RGB distance, so each call costs a full pass over the palette. Pure white is handled
' before any search, giving White, or Transparent at alpha 0.
Option Infer On
Public Module ColorExtensions


    ''' <summary>
    ''' Result of a nearest-color search: the winning candidate's name, its Color and its distance.
    ''' The fields stay at their defaults only if every candidate is skipped.
    ''' </summary>
    Friend Structure sColor
        Public Name As String
        Public Color As Color
        Public Distance As Double
        ''' <summary>
        ''' Formats the RGB channels only, ignoring alpha and name; red gives RGB=(255,0,0).
        ''' </summary>
        Public Function ToRGBString() As String
            Return $"RGB=({ Color.R},{ Color.G},{Color.B})"
        End Function
    End Structure


    ''' <summary>
    ''' A named color returns its own name at once; otherwise the reflection search over Color's
    ''' properties picks the closest one, leaving out system colors by default.
    ''' </summary>
    Public Function GetColorNearestName(unknownColor As Color, Optional ByVal SkipSystemColors As Boolean = True) As String
        ' find the known color closest to an unnamed color
        If unknownColor.IsNamedColor Then
            Return unknownColor.Name
        End If

        Return GetColorNearestNameInternal(unknownColor, SkipSystemColors).Name
    End Function


    ''' <summary>
    ''' A known color maps to itself. For any other color, the search over KnownColor names picks
    ''' the closest entry, and its Color, built from a known name, converts back to the enum value.
    ''' </summary>
    Public Function GetColorNearestKnown(unknownColor As Color, Optional ByVal SkipSystemColors As Boolean = True) As KnownColor
        ' find the known color closest to an unnamed color
        If unknownColor.IsKnownColor Then
            Return unknownColor.ToKnownColor
        End If

        With GetColorNearestKnownInternal(unknownColor, SkipSystemColors)
            Return .Color.ToKnownColor
        End With
    End Function

    ''' <summary>
    ''' Example: FromArgb(128,255,0,0) is unnamed, and its opaque copy equals Red exactly. The
    ''' result is Red unless withAlpha is set; then alpha 128 is kept and the name is the hex ARGB
    ''' string 80ff0000.
    ''' </summary>
    Public Function GetColorBestName(unknownColor As Color, Optional ByVal withAlpha As Boolean = False, Optional ByVal SkipSystemColors As Boolean = True) As String
        ' find the best name for an unknown color
        Dim KnownColor As KnownColor
        Dim Newcolor As Color

        ' Pure white reports White at any alpha except 0, which reports Transparent, matching the
        ' internal searches.
        If unknownColor.R = 255 AndAlso unknownColor.G = 255 AndAlso unknownColor.B = 255 Then
            If unknownColor.A = 0 Then Return "Transparent" Else Return "White"
        End If

        If unknownColor.IsNamedColor Then
            Return unknownColor.Name
        End If

        'Create new color without alpha values and get nearest knowncolor to it
        Newcolor = System.Drawing.Color.FromArgb(unknownColor.R, unknownColor.G, unknownColor.B)
        ' A color made by FromArgb is never a known color, so this always goes through the
        ' distance search.
        KnownColor = GetColorNearestKnown(Newcolor, SkipSystemColors)

        ' Being nearest is not enough: only an exact RGB match returns the known color; a near
        ' miss returns a hex name instead.
        If Equals(Newcolor.ToArgb, System.Drawing.Color.FromKnownColor(KnownColor).ToArgb) Then
            ' nearest known is exactly the same
            If Not withAlpha OrElse (withAlpha And unknownColor.A = 255) Then
                Return System.Drawing.Color.FromKnownColor(KnownColor).Name
            End If
            Return unknownColor.Name
        End If

        ' uniq Color
        If withAlpha Then Return unknownColor.Name
        ' The opaque copy's name is its hex ARGB string beginning with ff.
        Return Newcolor.Name
    End Function

    ''' <summary>
    ''' Follows the same decision path as GetColorBestName but returns the Color itself; a known
    ''' result comes from FromKnownColor.
    ''' </summary>
    Public Function GetColorBest(unknownColor As Color, Optional ByVal withAlpha As Boolean = False, Optional ByVal SkipSystemColors As Boolean = True) As Color
        ' find the best color for an unknown color
        Dim KnownColor As KnownColor
        Dim Newcolor As Color

        If unknownColor.R = 255 AndAlso unknownColor.G = 255 AndAlso unknownColor.B = 255 Then
            If unknownColor.A = 0 Then Return Color.Transparent Else Return Color.White
        End If

        If unknownColor.IsNamedColor Then
            Return unknownColor
        End If

        'Create new color without alpha values and get nearest knowncolor to it
        Newcolor = System.Drawing.Color.FromArgb(unknownColor.R, unknownColor.G, unknownColor.B)
        KnownColor = GetColorNearestKnown(Newcolor, SkipSystemColors)

        If Equals(Newcolor.ToArgb, System.Drawing.Color.FromKnownColor(KnownColor).ToArgb) Then
            ' nearest known is exactly the same
            If Not withAlpha OrElse (withAlpha And unknownColor.A = 255) Then
                Return System.Drawing.Color.FromKnownColor(KnownColor)
            End If
            Return unknownColor
        End If

        ' uniq Color
        If withAlpha Then Return unknownColor
        Return Newcolor
    End Function


    Private Function GetColorNearestNameInternal(unknownColor As Color, Optional ByVal SkipSystemColors As Boolean = True) As sColor

        ' The first real candidate always beats Double.MaxValue, so the fields get filled either
        ' here by the white case or inside the loop.
        GetColorNearestNameInternal = Nothing

        ' Special color White
        If unknownColor.R = 255 AndAlso unknownColor.G = 255 AndAlso unknownColor.B = 255 Then
            If unknownColor.A = 0 Then
                GetColorNearestNameInternal.Name = "Transparent"
                GetColorNearestNameInternal.Distance = 0
                GetColorNearestNameInternal.Color = Color.Transparent
            Else
                GetColorNearestNameInternal.Name = "White"
                GetColorNearestNameInternal.Distance = 0
                GetColorNearestNameInternal.Color = Color.White
            End If
            Exit Function
        End If

        Dim sDistance As Double = Double.MaxValue
        ' The public static properties declared on Color are the named colors, such as Red and
        ' Transparent; each is read with a null target.
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Static Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.DeclaredOnly
        Dim Distance As Double
        Dim Color2 As System.Drawing.Color
        Dim r, g, b As Double

        For Each prop As Reflection.PropertyInfo In GetType(System.Drawing.Color).GetProperties(flags)
            Color2 = prop.GetValue(Nothing, Nothing)
            ' System colors follow the desktop theme, so by default they are left out of the
            ' match.
            If SkipSystemColors AndAlso Color2.IsSystemColor Then Continue For

            ' CInt makes the subtraction integer arithmetic, so a negative channel difference can
            ' be squared.
            Distance = Math.Sqrt(Math.Pow(CInt(unknownColor.R) - Color2.R, 2) +
                Math.Pow(CInt(unknownColor.G) - Color2.G, 2) +
                Math.Pow(CInt(unknownColor.B) - Color2.B, 2))

            ' Takes the square root of a third of the Euclidean distance. Both steps rise with the
            ' distance, so the ranking matches plain Euclidean distance. Example: black against
            ' Red gives 255, then sqrt(85) ≈ 9.22.
            Distance = Math.Sqrt(Distance / 3)

            ' Strict less-than keeps the earlier candidate on ties, so enumeration order decides
            ' between equal RGB values such as Aqua and Cyan.
            If Distance < sDistance Then
                sDistance = Distance
                GetColorNearestNameInternal.Name = prop.Name
                GetColorNearestNameInternal.Distance = Distance
                GetColorNearestNameInternal.Color = Color2
            End If
        Next prop

    End Function

    ''' <summary>
    ''' Runs the same search over KnownColor names, so the winner is always a known color that
    ''' ToKnownColor can convert.
    ''' </summary>
    Private Function GetColorNearestKnownInternal(unknownColor As Color, Optional ByVal SkipSystemColors As Boolean = True) As sColor

        GetColorNearestKnownInternal = Nothing

        ' Special color White
        If unknownColor.R = 255 AndAlso unknownColor.G = 255 AndAlso unknownColor.B = 255 Then
            If unknownColor.A = 0 Then
                GetColorNearestKnownInternal.Name = "Transparent"
                GetColorNearestKnownInternal.Distance = 0
                GetColorNearestKnownInternal.Color = Color.Transparent
            Else
                GetColorNearestKnownInternal.Name = "White"
                GetColorNearestKnownInternal.Distance = 0
                GetColorNearestKnownInternal.Color = Color.White
            End If
            Exit Function
        End If

        Dim sDistance As Double = Double.MaxValue
        Dim Distance As Double
        Dim namedColor As System.Drawing.Color

        ' FromName on each enum name yields the known color, system colors included, hence the
        ' filter below.
        For Each known As String In System.Enum.GetNames(GetType(KnownColor))
            namedColor = Color.FromName(known)

            If SkipSystemColors AndAlso namedColor.IsSystemColor Then Continue For

            Distance = Math.Sqrt(Math.Pow(CInt(unknownColor.R) - namedColor.R, 2) +
                            Math.Pow(CInt(unknownColor.G) - namedColor.G, 2) +
                            Math.Pow(CInt(unknownColor.B) - namedColor.B, 2))

            Distance = Math.Sqrt(Distance / 3)

            If Distance < sDistance Then
                sDistance = Distance
                GetColorNearestKnownInternal.Name = namedColor.Name
                GetColorNearestKnownInternal.Distance = Distance
                GetColorNearestKnownInternal.Color = namedColor
            End If
        Next known

    End Function


    ''' <summary>
    ''' Orders by hue, then saturation, then brightness. Grays have hue 0 and saturation 0, so they
    ''' sort ahead of every chromatic color.
    ''' </summary>
    Friend Function SortColors(ByVal x As Color, ByVal y As Color) As Integer
        Dim hue As Integer = x.GetHue().CompareTo(y.GetHue())
        Dim saturation As Integer = x.GetSaturation().CompareTo(y.GetSaturation())
        Dim brightness As Integer = x.GetBrightness().CompareTo(y.GetBrightness())
        If hue <> 0 Then Return hue
        If saturation <> 0 Then Return saturation
        If brightness <> 0 Then Return brightness
        Return 0
    End Function


    ''' <summary>
    ''' Adds DimDegree to each channel and clamps to 0..255, so a positive degree brightens and a
    ''' negative one darkens; the result is opaque. Example: (250,10,100) with +20 gives
    ''' (255,30,120), and with -20 gives (230,0,80).
    ''' </summary>
    Public Function DimTheColor(ByVal DimColor As Color, ByVal DimDegree As Integer) As Color


        If DimColor = Color.Transparent Or DimDegree = 0 Then Return DimColor

        Dim Rd, Gr, Bl As Integer

        ' Integer sums can pass 255 or drop below 0 before the clamping below.
        Rd = DimColor.R + DimDegree
        Gr = DimColor.G + DimDegree
        Bl = DimColor.B + DimDegree

        If Rd > 255 Then Rd = 255
        If Gr > 255 Then Gr = 255
        If Bl > 255 Then Bl = 255

        If Rd < 0 Then Rd = 0
        If Gr < 0 Then Gr = 0
        If Bl < 0 Then Bl = 0

        Return Drawing.Color.FromArgb(Rd, Gr, Bl)

    End Function

    ''' <summary>
    ''' The weights 0.3, 0.59 and 0.11 sum to 1, so the gray value stays within 0..255, and alpha is
    ''' kept. Example: (100,200,0) gives 30+118+0 = 148, so (148,148,148).
    ''' </summary>
    Public Function GrayTheColor(ByVal GrayColor As Color) As Color

        Dim Gray As Integer
        Gray = CInt((0.3 * GrayColor.R) + (0.59 * GrayColor.G) + (0.11 * GrayColor.B))
        Return Drawing.Color.FromArgb(GrayColor.A, Gray, Gray, Gray)

    End Function

End Module
