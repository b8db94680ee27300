' Turns the text inside a CSS linear-gradient or repeating-linear-gradient into an
' MSLineargradient and appends it to gradlist. ParseLinear splits the text on commas and reads
' each piece by its token count: it picks up an angle, a "to" direction or a color stop. Color
' functions such as rgba(...) are broken apart by that comma split, so their branches read the
' following segments and move the loop index past them. The helpers below parse colors, turn sizes
' into percentages and test keywords. Bad input is mostly swallowed, either by skipping a segment
' or by falling back to opaque white.
Imports System.ComponentModel.Composition

Partial Public Class Css3AvancedGradient
    Inherits System.Windows.Forms.UserControl

#Region "parse functions"

    ''' <summary>
    ''' Builds one gradient from the comma-separated argument list and adds it to gradlist;
    ''' Repeating only sets a flag on the result, while the parsing stays the same.
    ''' </summary>
    Private Sub ParseLinear(ByVal value As String, Repeating As Boolean)
        Dim glinear As New MSLineargradient
        ' The handler is attached before any property is set, so every assignment made during
        ' parsing happens with it already wired.
        AddHandler glinear.PropertyChanged, AddressOf PropertyChanged
        Try
            If Repeating = True Then
                glinear.Repeating = True
            Else
                glinear.Repeating = False
            End If
            Dim lineargradient As String = value
            ' Commas inside color functions are split too, so "rgba(0, 0, 0, 0.5)" becomes four
            ' segments; the color branches rebuild them from res.
            Dim res As String() = lineargradient.Split(New Char() {","c})

            ' i is changed inside the loop by the color branches, and Next then adds one more,
            ' which skips the segments a color function used up.
            For i = 0 To res.Count - 1
                Dim paramisholder As String = res(i).Trim
                Dim res2 As String() = paramisholder.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
                ' A failure inside one segment, such as a missing res(i + n) or a failed number
                ' conversion, only drops that segment. The loop then goes on with i not moved
                ' forward, so leftover pieces of the same color function are read as segments of
                ' their own.
                Try
                    ' Branches on the number of space-separated tokens minus one; an empty segment
                    ' gives -1 and falls to Case Else.
                    Select Case res2.Count - 1
                        Case 0
                            Select Case True
                                ' "45deg" has "deg" removed case-insensitively, and "45" is
                                ' converted to the Integer 45.
                                Case res2(0).ToLower.Trim.EndsWith("deg")
                                    Dim nan As Integer = Replace(res2(0), "deg", "", 1, -1, CompareMethod.Text).Trim
                                    glinear.Angle = nan
                                    Continue For
                                ' The ")" is removed because the last argument of the gradient may
                                ' still carry the closing parenthesis of the whole function.
                                Case IsknowColor(res2(0).ToLower.Replace(")", ""))
                                    Dim g As New MSGradientStopsitem
                                    g.Color = RgbaColorFromKnown(res2(0).ToLower.Replace(")", "").Trim)
                                    glinear.GradientStops.Add(g)
                                    Continue For
                                ' Hex colors go through the same ColorTranslator path as named
                                ' colors.
                                Case res2(0).ToLower.Trim.StartsWith("#")
                                    Dim g As New MSGradientStopsitem
                                    g.Color = RgbaColorFromKnown(res2(0).ToLower.Replace(")", "").Trim)
                                    glinear.GradientStops.Add(g)
                                    Continue For
                                ' rgba is tested before rgb because any text that contains "rgba"
                                ' also contains "rgb"; the same holds for hsla before hsl.
                                Case res2(0).ToLower.Contains("rgba")
                                    ' For "rgba(255, 0, 0, 0.5) 50%", res2(0) is "rgba(255", and
                                    ' the next three segments hold green, blue and "0.5) 50%".
                                    Dim gst As Color = ParseRGBA(res2(0).ToLower, res(i + 1).Trim, res(i + 2).Trim, res(i + 3).Trim)
                                    Dim g As New MSGradientStopsitem
                                    g.Color = gst
                                    ' This reads the last rgba segment. With no position after
                                    ' ")", Parsecolorstop returns the alpha itself, so a stop is
                                    ' set only when text follows ")".
                                    Dim csp As String = Parsecolorstop(res(i + 3))
                                    Dim ep As String = res(i + 3).Replace(")", "")
                                    If ep <> csp AndAlso res(i + 3).Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries).Count > 1 Then
                                        g.ColorStop = csp
                                    End If
                                    glinear.GradientStops.Add(g)
                                    ' Together with Next this moves past the three segments that
                                    ' were used, so the loop resumes after the whole rgba(...).
                                    i = i + 3
                                    Continue For

                                ' For "rgb(10, 20, 30) 40%", h takes the red value 10 and s takes
                                ' green 20, while z splits "30) 40%" into the blue value and the
                                ' position.
                                Case res2(0).ToLower.Contains("rgb")
                                    Dim h As Integer = Replace(Replace(res2(0).Trim, "rgb", "", 1, -1, CompareMethod.Text), "(", "", 1, -1, CompareMethod.Text).Trim
                                    Dim s As Integer = res(i + 1).Trim
                                    Dim z As String() = res(i + 2).Trim.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)
                                    Dim v As Integer = 255

                                    Dim g As New MSGradientStopsitem
                                    Dim posf As String = String.Empty

                                    ' With one piece there is no position; with two pieces the
                                    ' second becomes the stop. Any other count adds no stop, but i
                                    ' still moves ahead by two.
                                    Select Case z.Count - 1
                                        Case 0
                                            v = z(0).Trim
                                            g.Color = Color.FromArgb(255, checkmaxmin(h), checkmaxmin(s), checkmaxmin(v))
                                            glinear.GradientStops.Add(g)
                                        Case 1
                                            v = z(0).Trim
                                            g.ColorStop = SizeFix(z(1))
                                            g.Color = Color.FromArgb(255, checkmaxmin(h), checkmaxmin(s), checkmaxmin(v))
                                            glinear.GradientStops.Add(g)
                                    End Select
                                    i = i + 2
                                    Continue For
                                ' For "hsla(120, 100%, 50%, 0.5) 20%", the hue is 120, saturation
                                ' and lightness are 100 and 50 once "%" is removed, the alpha is
                                ' 0.5 and the stop is "20".
                                Case res2(0).ToLower.Contains("hsla")
                                    Dim h As Integer = Replace(Replace(res2(0).ToLower, "hsla", "", 1, -1, CompareMethod.Text), "(", "", 1, -1, CompareMethod.Text).Trim
                                    Dim s As Integer = Replace(res(i + 1).Trim, "%", "", 1, -1, CompareMethod.Text)
                                    Dim l As Integer = Replace(res(i + 2).Trim, "%", "", 1, -1, CompareMethod.Text)
                                    Dim a As String() = res(i + 3).Trim.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)
                                    Dim v As Double = 0

                                    Dim g As New MSGradientStopsitem
                                    Dim posf As String = String.Empty
                                    Select Case a.Count - 1
                                        Case 0
                                            v = Double.Parse(a(0).Trim, Globalization.CultureInfo.InvariantCulture)
                                        Case 1
                                            v = Double.Parse(a(0).Trim, Globalization.CultureInfo.InvariantCulture)
                                            posf = SizeFix(a(1))
                                    End Select
                                    ' 0.5 * 255 = 127.5, which VB's rounding to even turns into
                                    ' 128 when it is stored as an Integer.
                                    Dim av As Integer = v * 255
                                    ' HSL takes saturation and lightness as fractions, so the
                                    ' percents are divided by 100; the integer division by 100
                                    ' here gives a Double in VB.
                                    Dim hslp As New HSL(h, s / 100, l / 100)
                                    Dim rgp As RGB = ColorHelper.HSLtoRGB(hslp)
                                    Dim tgp As Color = Color.FromArgb(checkmaxmin(av), rgp.Red, rgp.Green, rgp.Blue)


                                    g.Color = tgp
                                    g.ColorStop = posf
                                    glinear.GradientStops.Add(g)
                                    i = i + 3
                                    Continue For
                                ' For "hsl(120, 100%, 50%)", the first Replace removes "hsl(" and
                                ' the second removes any "(" left over.
                                Case res2(0).ToLower.Contains("hsl")
                                    Dim h As Integer = Replace(Replace(res2(0).ToLower.Trim, "hsl(", "", 1, -1, CompareMethod.Text), "(", "", 1, -1, CompareMethod.Text).Trim
                                    Dim s As Integer = Replace(res(i + 1).Trim, "%", "", 1, -1, CompareMethod.Text)
                                    ' The third segment holds the lightness plus ")" and, after
                                    ' that, an optional position.
                                    Dim l As String() = res(i + 2).Trim.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)
                                    Dim v As Integer = 255
                                    Dim posf As String = String.Empty
                                    Dim a As Double = 0
                                    Dim g As New MSGradientStopsitem

                                    ' This value is parsed with the current culture, unlike the
                                    ' hsla branch, and it is held in a even though it is the
                                    ' lightness.
                                    Select Case l.Count - 1
                                        Case 0
                                            a = Double.Parse(Replace(l(0).Trim, "%", "", 1, -1, CompareMethod.Text))
                                        Case 1
                                            a = Double.Parse(Replace(l(0).Trim, "%", "", 1, -1, CompareMethod.Text))
                                            posf = SizeFix(l(1))
                                    End Select
                                    Dim av As Integer = a * 255
                                    Dim hslp As New HSL(h, s / 100, a / 100)
                                    Dim rgp As RGB = ColorHelper.HSLtoRGB(hslp)
                                    ' The alpha is fixed at 255 for hsl; the lightness is passed
                                    ' in as a / 100 on the line before.
                                    Dim tgp As Color = Color.FromArgb(255, rgp.Red, rgp.Green, rgp.Blue)

                                    g.Color = tgp
                                    g.ColorStop = posf
                                    glinear.GradientStops.Add(g)
                                    i = i + 2
                                    Continue For
                            End Select
                        ' With two tokens the piece is either "to <side>" or a color followed by a
                        ' stop.
                        Case 1
                            Select Case True
                                ' "to right" sets Direction to "right"; only the one-word entries
                                ' of IsPosition can match here.
                                Case IsTo(res2(0).ToLower.Trim) And IsPosition(res2(1).Trim)
                                    glinear.Direction = res2(1).ToLower.Trim
                                    Continue For

                                ' Matches a color whose closing parenthesis stands apart, as in
                                ' "red )"; no stop is set.
                                Case (IsknowColor(res2(0).ToLower) Or res2(0).ToLower.Trim.StartsWith("#")) And res2(1).Trim = ")"
                                    Dim g As New MSGradientStopsitem
                                    g.Color = RgbaColorFromKnown(res2(0).ToLower.Replace(")", "").Trim)
                                    glinear.GradientStops.Add(g)
                                    Continue For

                                ' For "red 30%", GetSize gives 30 and the stop is "30". For "red
                                ' 200px" on a working area 1920 wide, 200 / 1920 * 100 ≈ 10.4,
                                ' which is stored as 10.
                                Case (IsknowColor(res2(0).ToLower.Replace(")", "")) Or res2(0).ToLower.Trim.StartsWith("#")) And IsSize(res2(1).Replace(")", ""))
                                    Dim g As New MSGradientStopsitem
                                    g.Color = RgbaColorFromKnown(res2(0).ToLower.Trim.Replace(")", ""))


                                    Dim posf As Integer = GetSize(res2(1).Replace(")", ""))
                                    ' Any value above 100 is scaled as pixels even when it has no
                                    ' unit or ends in "%", so "150%" becomes a fraction of the
                                    ' screen width.
                                    If posf > 100 Or (res2(1).ToLower.Contains("px") Or res2(1).ToLower.Contains("pt")) Then
                                        posf = ((posf / My.Computer.Screen.WorkingArea.Width) * 100)
                                        g.ColorStop = posf.ToString.Trim
                                    Else
                                        g.ColorStop = posf.ToString.Trim
                                    End If
                                    glinear.GradientStops.Add(g)
                                    Continue For

                                ' A two-token segment that matches nothing is ignored, and the
                                ' loop moves to the next segment.
                                Case Else
                                    Dim rr As String = String.Empty
                            End Select
                        ' With three tokens the piece is a corner direction such as "to top
                        ' right", stored as "top right".
                        Case 2
                            Select Case True
                                Case IsTo(res2(0).ToLower.Trim) And IsPosition(res2(1).ToLower.Trim & " " & res2(2).ToLower.Trim)

                                    glinear.Direction = (res2(1).ToLower.Trim + " " + res2(2).ToLower.Trim)
                                    Continue For
                                ' Any "to" with two more words sets the direction, even when
                                ' IsPosition does not accept the pair.
                                Case IsTo(res2(0).ToLower.Trim)
                                    glinear.Direction = (res2(1).ToLower.Trim + " " + res2(2).ToLower.Trim)
                                    Continue For
                                Case Else
                                    Dim rrx As String = String.Empty
                                    Continue For
                            End Select
                        ' Segments with four or more tokens, or with none, add nothing.
                        Case Else
                            Dim xx As String = String.Empty
                    End Select
                Catch ex As Exception

                End Try


            Next
            ' The gradient is added even when no stops were parsed; only an exception outside the
            ' segment loop keeps it out of gradlist.
            gradlist.Add(glinear)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds a Color from the four rgba pieces ParseLinear passes in: the "rgba(R" text plus
    ''' green, blue and the alpha segment.
    ''' </summary>
    Private Function ParseRGBA(value As String, G As String, B As String, A As String) As Color

        Try
            Dim R As Integer = Replace(Replace(value.ToLower.Trim, "rgba", "", 1, -1, CompareMethod.Text), "(", "", 1, -1, CompareMethod.Text).Trim
            Dim t As Integer = G.Trim
            Dim bv As Integer = B.Trim
            Dim ap As Integer = 0
            ' The alpha segment may hold the alpha, ")" and a position, for example "0.5) 50%",
            ' which splits into "0.5" and " 50%".
            Dim ddd = A.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)
            ' With one piece the alpha is the whole text minus ")". With two or three pieces it is
            ' the first piece. With no pieces, as for ")" alone, the alpha is 255.
            Select Case ddd.Count
                Case 1
                    Dim ns As Double = Double.Parse(Replace(A, ")", "", 1, -1, CompareMethod.Text).Trim, Globalization.CultureInfo.InvariantCulture)
                    ap = 255 * ns

                Case 2
                    Dim tq As Double = Double.Parse(ddd(0), Globalization.CultureInfo.InvariantCulture)
                    ap = 255 * tq
                Case 3
                    Dim o As Double = Double.Parse(ddd(0), Globalization.CultureInfo.InvariantCulture)
                    ap = 255 * o
                Case Else
                    ap = 255
            End Select

            Dim s As Color = Color.FromArgb(checkmaxmin(ap), checkmaxmin(R), checkmaxmin(t), checkmaxmin(bv))
            Return s

        Catch ex As Exception
            ' Any conversion failure, such as text where a number is expected, gives opaque white
            ' instead of an exception.
            Dim tco As Color = Color.FromArgb(255, 255, 255, 255)
            Return tco
        End Try

    End Function

    ''' <summary>
    ''' Reads the position that follows the closing ")" of a color function and returns it as a
    ''' percent string; it returns an empty string when there is no size to read.
    ''' </summary>
    Public Function Parsecolorstop(value As String) As String
        Dim colorstop As String = String.Empty
        Try
            ' One piece means there is no ")" followed by text, so that piece itself is tested.
            ' Two pieces means the second is the text after ")". Other counts return empty.
            Select Case value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries).Count
                Case 1
                    'parse just one as init point
                    If IsSize(value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)(0)) Then

                        Dim posa As Integer = GetSize(value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)(0))

                        If posa > 100 Or (value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)(0).ToLower.Contains("px") Or value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)(0).ToLower.Contains("pt")) Then
                            ' Pixel and point values, and anything above 100, become a percentage
                            ' of the screen working-area width: 480px on 1920 gives 25.
                            posa = ((posa / My.Computer.Screen.WorkingArea.Width) * 100)

                            colorstop = posa.ToString

                        Else
                            colorstop = posa.ToString

                        End If

                    End If
                Case 2
                    ' For "0.5) 50%", the second piece " 50%" passes IsSize and GetSize yields 50,
                    ' which is kept as "50".
                    If IsSize(value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)(1)) Then
                        Dim posa As Integer = GetSize(value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)(1))
                        If posa > 100 Or (value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)(1).ToLower.Contains("px") Or value.Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries)(1).ToLower.Contains("pt")) Then
                            posa = ((posa / My.Computer.Screen.WorkingArea.Width) * 100)
                            colorstop = posa.ToString

                        Else
                            colorstop = posa.ToString
                        End If
                    End If
            End Select

        Catch ex As Exception

        End Try
        ' Stays empty when the piece is not a size or when something throws.
        Return colorstop
    End Function

    ''' <summary>
    ''' ColorTranslator.FromHtml accepts both HTML color names and "#rrggbb" forms; text it cannot
    ''' read gives opaque white.
    ''' </summary>
    Private Function RgbaColorFromKnown(value As String) As Color
        Try
            Dim cl As Color = ColorTranslator.FromHtml(value.Trim)
            ' Rebuilding from the ARGB parts gives a plain Color with no named-color identity, so
            ' it compares by value with colors built elsewhere from numbers.
            Dim cr As Color = Color.FromArgb(cl.A, cl.R, cl.G, cl.B)
            Return cr
        Catch ex As Exception
            Dim er As Color = Color.FromArgb(255, 255, 255, 255)
            Return er
        End Try

    End Function

    ''' <summary>
    ''' Turns a size into a whole-number percent as text. px and pt are scaled by the screen
    ''' working-area width, and other sizes go through GetSize unchanged, so "150%" stays 150 here.
    ''' </summary>
    Private Function SizeFix(value As String) As String
        'get validated size string
        Dim p As Integer = 0
        If value.ToLower.Contains("px") Or value.ToLower.Contains("pt") Then
            Dim v As Integer = GetSize(value.Trim)
            ' "384px" on a working area 1920 wide gives 384 / 1920 * 100 = 20; the string is
            ' turned back into the Integer p.
            p = CInt((v / My.Computer.Screen.WorkingArea.Width) * 100).ToString
        Else
            p = GetSize(value.Trim)
        End If
        Return p
    End Function


#End Region

#Region "Partial field work"
    ''' <summary>
    ''' Case-insensitive test for the keyword "at" once spaces are trimmed.
    ''' </summary>
    Private Function IsAt(value As String) As Boolean
        Select Case value.ToLower.Trim
            Case "at"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Case-insensitive test for the keyword "to"; ParseLinear uses it to detect direction
    ''' segments.
    ''' </summary>
    Private Function IsTo(value As String) As Boolean
        Select Case value.ToLower.Trim
            Case "to"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Accepts only the two shape keywords, circle and ellipse, case-insensitively.
    ''' </summary>
    Private Function IsShape(value As String) As Boolean
        Select Case value.ToLower.Trim
            Case "circle", "ellipse"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' True for a plain number, or for a number that ends in %, px or pt; "12px" gives true and
    ''' "abc%" gives false.
    ''' </summary>
    Private Function IsSize(value As String) As Boolean
        'check the string conatin any size detail or not
        value = value.Trim
        Select Case value.ToLower.EndsWith("%") Or value.ToLower.EndsWith("px") Or value.ToLower.EndsWith("pt")
            Case True
                ' Replace removes every case-insensitive "px", "pt" and "%" anywhere in the text,
                ' not only the suffix, before the numeric test.
                value = Replace(Replace(Replace(value, "px", "", 1, -1, CompareMethod.Text), "pt", "", 1, -1, CompareMethod.Text), "%", "", 1, -1, CompareMethod.Text).Trim
                Return IsNumeric(value)
            Case False
                Select Case IsNumeric(value)
                    Case True
                        Return True
                    Case False
                        Return False
                End Select
        End Select
        Return IsNumeric(value)
    End Function

    ''' <summary>
    ''' Accepts the four extent keywords, case-insensitively.
    ''' </summary>
    Private Function IsExtentKeword(value As String) As Boolean
        Select Case value.ToLower.Trim
            Case "closest-side", "closest-corner", "farthest-side", "farthest-corner"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Single sides and "center" match, as do two-word pairs in either order. The words must be
    ''' separated by exactly one space, which is how ParseLinear joins them.
    ''' </summary>
    Private Function IsPosition(value As String) As Boolean
        Select Case value.ToLower.Trim
            Case "left top", "top left", "center top", "top center", "right top", "top right", "left center", "center left", "center", "right center", "center right", "left bottom", "bottom left", "bottom center", "center bottom", "bottom right", "right bottom", "top", "left", "right", "bottom"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Returns the number in a size with its unit removed; text that is not numeric gives 0, and a
    ''' conversion failure is caught and also gives 0.
    ''' </summary>
    Private Function GetSize(value As String) As Integer
        Try
            value = value.Trim
            Select Case value.ToLower.EndsWith("%") Or value.ToLower.EndsWith("px") Or value.ToLower.EndsWith("pt")
                Case True
                    value = Replace(Replace(Replace(value, "px", "", 1, -1, CompareMethod.Text), "pt", "", 1, -1, CompareMethod.Text), "%", "", 1, -1, CompareMethod.Text).Trim
                    ' The string goes back through VB's Integer conversion, so "12.6%" becomes 13.
                    Return value
                Case False
                    Select Case IsNumeric(value)
                        Case True
                            Return value
                        Case False
                            Return 0
                    End Select
            End Select
        Catch ex As Exception

        End Try
        Return 0
    End Function

    ''' <summary>
    ''' True when any space-separated word equals one of the listed CSS color names exactly; the
    ''' match is case-sensitive, so "Red" does not count.
    ''' </summary>
    Private Function ContainKnownColor(col As String) As Boolean
        Try
            Dim words As String() = col.Split(New String() {" "}, StringSplitOptions.RemoveEmptyEntries)
            Dim y As String() = New String() {"transparent", "aliceblue", "antiquewhite", "aqua", "aquamarine", "azure", "beige", "bisque", "black", "blanchedalmond", "blue", "blueviolet", "brown", "burlywood", "cadetblue", "chartreuse", "chocolate", "coral", "cornflowerblue", "cornsilk", "crimson", "cyan", "darkblue", "darkcyan", "darkgoldenrod", "darkgray", "darkgreen", "darkkhaki", "darkmagenta", "darkolivegreen", "darkorange", "darkorchid", "darkred", "darksalmon", "darkseagreen", "darkslateblue", "darkslategray", "darkturquoise", "darkviolet", "deeppink", "deepskyblue", "dimgray", "dodgerblue", "firebrick", "floralwhite", "forestgreen", "fuchsia", "gainsboro", "ghostwhite", "gold", "goldenrod", "gray", "green", "greenyellow", "honeydew", "hotpink", "indianred", "indigo", "ivory", "khaki", "lavender", "lavenderblush", "lawngreen", "lemonchiffon", "lightblue", "lightcoral", "lightcyan", "lightgoldenrodyellow", "lightgray", "lightgreen", "lightpink", "lightsalmon", "lightseagreen", "lightskyblue", "lightslategray", "lightsteelblue", "lightyellow", "lime", "limegreen", "linen", "magenta", "maroon", "mediumaquamarine", "mediumblue", "mediumorchid", "mediumpurple", "mediumseagreen", "mediumslateblue", "mediumspringgreen", "mediumturquoise", "mediumvioletred", "midnightblue", "mintcream", "mistyrose", "moccasin", "navajowhite", "navy", "oldlace", "olive", "olivedrab", "orange", "orangered", "orchid", "palegoldenrod", "palegreen", "paleturquoise", "palevioletred", "papayawhip", "peachpuff", "peru", "pink", "plum", "powderblue", "purple", "red", "rosybrown", "royalblue", "saddlebrown", "salmon", "sandybrown", "seagreen", "seashell", "sienna", "silver", "skyblue", "slateblue", "slategray", "snow", "springgreen", "steelblue", "tan", "teal", "thistle", "tomato", "turquoise", "violet", "wheat", "white", "whitesmoke", "yellow", "yellowgreen"}
            ' Cross-joins the name list with the words and takes the first match, or Nothing when
            ' there is none.
            Dim result As String = (From g In y, f In words Where f = g Select f).FirstOrDefault
            ' In VB, a Nothing string compares equal to "", so this catches the no-match case.
            If (result = "") Then
                Return False
            End If
            Return True
        Catch ex As Exception

        End Try
        Return False
    End Function


#End Region
End Class
