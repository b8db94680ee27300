''' <summary>
''' Colour conversions for the hsl() and hsla() colours of the CSS parsers.
''' </summary>
Public Module ColorHelper

    ''' <summary>
    ''' Hue 0-360, saturation and luminance 0-1 give red, green and blue 0-255, e.g. HSL(120, 0.5,
    ''' 0.5) gives RGB(64, 191, 64).
    ''' </summary>
    Public Function HSLtoRGB(ByVal hsl As HSL) As RGB
        Dim h As Double = CDbl(hsl.Hue) / 360.0
        Dim s As Double = CDbl(hsl.Saturation)
        Dim l As Double = CDbl(hsl.Luminance)
        If s = 0 Then
            Dim grey As Integer = ToByte(l)
            Return New RGB(grey, grey, grey)
        End If
        Dim q As Double = If(l < 0.5, l * (1 + s), l + s - l * s)
        Dim p As Double = 2 * l - q
        Return New RGB(ToByte(HueToChannel(p, q, h + 1 / 3)), ToByte(HueToChannel(p, q, h)), ToByte(HueToChannel(p, q, h - 1 / 3)))
    End Function

    Private Function HueToChannel(ByVal p As Double, ByVal q As Double, ByVal t As Double) As Double
        If t < 0 Then t += 1
        If t > 1 Then t -= 1
        If t < 1 / 6 Then Return p + (q - p) * 6 * t
        If t < 1 / 2 Then Return q
        If t < 2 / 3 Then Return p + (q - p) * (2 / 3 - t) * 6
        Return p
    End Function

    Private Function ToByte(ByVal fraction As Double) As Integer
        Return CInt(Math.Round(fraction * 255, MidpointRounding.AwayFromZero))
    End Function
End Module
