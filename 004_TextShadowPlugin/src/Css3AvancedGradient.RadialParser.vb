' Turns the argument text of a CSS radial gradient into an MsRadialGradient and appends it to
' gradlist. ParseRadGrad splits the text on commas, then splits each piece on spaces, and picks a
' pattern by the number of tokens: shape, extent keyword, size, 'at' position or colour stop.
' Functional colours such as rgba(...) or hsl(...) are broken apart by the comma split. The branch
' that meets the opening piece therefore reads the following pieces directly and moves the loop
' index past them. Tokens are classified by IsShape, IsExtentKeword, IsSize, IsAt and IsPosition
' and converted by SizeFix, GetSize and the colour helpers; any exception drops the whole
' gradient.
Partial Public Class Css3AvancedGradient
    Inherits UserControl


#Region "Fields"

#End Region

#Region "Properties"

#End Region

#Region "Radial"

    ''' <summary>
    ''' this parse a radial gradient.
    ''' </summary>
    ''' <param name="value">Radial gradient string.</param>
    ''' <param name="repeating">Radial gradient is repeating or not?</param>
    Private Sub ParseRadGrad(ByVal value As String, ByVal repeating As Boolean)
        ' Any exception below leaves through the Catch with nothing added to gradlist and no error
        ' reported. This includes reading past the end of sArr when a functional colour is cut
        ' short.
        Try
            Dim rg As New MsRadialGradient

            ' The handler is attached before any property is set, so any change notifications rg
            ' raises during parsing already reach PropertyChanged.
            AddHandler rg.PropertyChanged, AddressOf PropertyChanged

            If repeating = True Then
                rg.Repeating = True
            Else
                rg.Repeating = False
            End If

            Dim sArr() As String
            Dim s As String = value ' full string
            Dim Item, Chkarr() As String
            Dim TmpSize As Integer

            ' Commas separate both the gradient's top-level parts and the arguments inside rgb(),
            ' rgba(), hsl() and hsla(), so one colour can span several entries. For example,
            ' 'rgba(255, 0, 0, 0.5) 40%' becomes 'rgba(255', ' 0', ' 0' and ' 0.5) 40%'.
            sArr = s.Split(",")

            ' The colour branches advance i inside the loop body. In Visual Basic that change
            ' carries into the next pass, so pieces a colour has already consumed are not visited
            ' again.
            For i = 0 To sArr.Count - 1

                ' Item is the trimmed comma piece; the number of its space-separated tokens
                ' decides which group of patterns is tried.
                Item = sArr(i).Trim 'bring me the colorstop
                'split it with space
                Chkarr = Item.Split({" "}, StringSplitOptions.RemoveEmptyEntries)
                'nem volt space hanem lehet vess
                If Chkarr.Count = 0 Then
                    Item.Split({","}, StringSplitOptions.RemoveEmptyEntries)
                End If

                ' Case values are the token count minus one, so Case 0 means a single token. An
                ' empty piece gives -1, matches no case and is skipped, and a piece that fits none
                ' of the patterns in its case is ignored too. A later piece that sets the same
                ' property overwrites the earlier value.
                Select Case Chkarr.Count - 1

                    Case = 0 '11
                        ' A lone token is tried as shape, then extent keyword, then size, then the
                        ' colour forms; the first match wins and ends this piece.
                        If IsShape(Chkarr(0)) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            Continue For
                        End If

                        If IsExtentKeword(Chkarr(0)) = True Then
                            rg.Sizes = Chkarr(0).ToLower.Trim
                            Continue For
                        End If

                        ' A single length sets both width and height of ShapeSize to the same
                        ' integer taken from SizeFix.
                        If IsSize(Chkarr(0)) = True Then
                            'shape size
                            TmpSize = CInt(SizeFix(Chkarr(0).Trim))
                            rg.ShapeSize = New Size(TmpSize, TmpSize)
                            Continue For
                        End If

                        ' A trailing ')' is removed before the lookup so a named colour that
                        ' closes a piece still matches; the stop is added without a ColorStop.
                        If IsknowColor(Chkarr(0).ToLower.Replace(")", "")) = True Then
                            Dim temp0 As New MSGradientStopsitem
                            temp0.Color = RgbaColorFromKnown(Chkarr(0).ToLower.Replace(")", "").Trim)
                            rg.GradientStops.Add(temp0)
                            Continue For
                        End If

                        ' Hex colours go through the same RgbaColorFromKnown call as named colours
                        ' and also get no ColorStop.
                        If Chkarr(0).ToLower.Trim.StartsWith("#") = True Then
                            Dim temp0 As New MSGradientStopsitem
                            temp0.Color = RgbaColorFromKnown(Chkarr(0).ToLower.Replace(")", "").Trim)
                            rg.GradientStops.Add(temp0)
                            Continue For
                        End If

                        ' 'rgba' is tested before 'rgb', and 'hsla' before 'hsl', because each
                        ' shorter name is contained in the longer one and would otherwise capture
                        ' it. The opening piece carries red. Green, blue and alpha come from the
                        ' next three pieces, and the last of these may also hold a stop after ')'.
                        If Chkarr(0).ToLower.Contains("rgba") = True Then
                            ' rgba color followed by gradient stop 
                            Dim c As Color = ParseRGBA(Chkarr(0).ToLower, sArr(i + 1).Trim, sArr(i + 2).Trim, sArr(i + 3).Trim)
                            ' Parsecolorstop receives the untrimmed fourth piece, the one that may
                            ' carry the stop after ')'.
                            Dim stoptmp As String = Parsecolorstop(sArr(i + 3))

                            Dim msGradient As New MSGradientStopsitem
                            msGradient.Color = c
                            ' The stop is attached only when text follows ")" and Parsecolorstop
                            ' returns something other than the piece with ")" removed. Otherwise
                            ' the colour is added without a ColorStop.
                            Dim chk1 As String = sArr(i + 3).Replace(")", "")

                            ' With ' 0.5) 40%' the split on ')' yields two parts, so the
                            ' Parsecolorstop result is attached. With ' 0.5)' there is only one
                            ' part, and the colour is added with no ColorStop.
                            If chk1 <> stoptmp AndAlso sArr(i + 3).Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries).Count > 1 Then
                                msGradient.ColorStop = stoptmp
                            Else
                                'not have propper stop
                            End If
                            rg.GradientStops.Add(msGradient)


                            ' Skips the three pieces already read; with the loop's own step, the
                            ' next pass starts at the piece after the alpha.
                            i += 3

                            Continue For
                        End If

                        If Chkarr(0).ToLower.Contains("rgb") = True Then
                            ' In this branch alphavalue carries the blue component, and the colour
                            ' is always opaque. Red comes from the opening piece with 'rgb' and
                            ' '(' removed, green from the next piece, and blue plus an optional
                            ' stop from the one after.
                            Dim alphavalue As Integer
                            ' rgb color followed by gradient stop 
                            Dim red As Integer = Replace(Replace(Chkarr(0).Trim, "rgb", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                            Dim green As Integer = sArr(i + 1).Trim
                            ' Splitting on ')' separates blue from an optional stop: ' 0) 40%'
                            ' gives '0' and ' 40%', while ' 0)' gives only '0'.
                            Dim blue1() As String = sArr(i + 2).Trim.Split({")"}, StringSplitOptions.RemoveEmptyEntries)
                            alphavalue = 255
                            Dim stop1 As New MSGradientStopsitem
                            Dim c1 As Color
                            Dim ch As String = String.Empty
                            ' One part adds the colour without a stop, and two parts add it with
                            ' the SizeFix result as ColorStop. Any other count adds nothing, yet
                            ' both following pieces are still skipped.
                            Select Case blue1.Count - 1
                                Case Is = 0
                                    alphavalue = CInt(blue1(0).Trim)
                                    c1 = Color.FromArgb(255, checkmaxmin(red), checkmaxmin(green), checkmaxmin(alphavalue))
                                    stop1.Color = c1
                                    rg.GradientStops.Add(stop1)
                                Case Is = 1
                                    alphavalue = CInt(blue1(0).Trim)
                                    stop1.ColorStop = SizeFix(blue1(1))
                                    c1 = Color.FromArgb(255, checkmaxmin(red), checkmaxmin(green), checkmaxmin(alphavalue))
                                    stop1.Color = c1
                                    rg.GradientStops.Add(stop1)
                            End Select
                            ' Two extra pieces, green and blue, were consumed.
                            i += 2
                            Continue For
                        End If


                        ' Hue comes from the opening piece with 'hsla' and '(' removed. Saturation
                        ' and lightness come from the next two pieces with '%' stripped and are
                        ' divided by 100 for HSL. The fourth piece holds alpha and an optional
                        ' stop after ')'.
                        If Chkarr(0).ToLower.Contains("hsla") = True Then
                            ' hsla color followed by gradient stop 
                            Dim hue As Integer = Replace(Replace(Chkarr(0).ToLower, "hsla", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                            Dim Saturation As Integer = Replace(sArr(i + 1).Trim, "%", "", , , CompareMethod.Text)
                            Dim lightness As Integer = Replace(sArr(i + 2).Trim, "%", "", , , CompareMethod.Text)
                            Dim alpha() As String = sArr(i + 3).Trim.Split({")"}, StringSplitOptions.RemoveEmptyEntries)
                            Dim alphavalue As Double = 0
                            Dim msGradient0 As New MSGradientStopsitem
                            Dim ch As String = String.Empty
                            Select Case alpha.Count - 1
                                Case Is = 0
                                    ' Alpha is read with the invariant culture, so '0.5' parses as
                                    ' one half whatever the machine's decimal separator.
                                    alphavalue = Double.Parse(alpha(0).Trim, Globalization.CultureInfo.InvariantCulture)
                                Case Is = 1
                                    alphavalue = Double.Parse(alpha(0).Trim, Globalization.CultureInfo.InvariantCulture)
                                    ch = SizeFix(alpha(1))
                            End Select
                            ' Alpha in the 0 to 1 range is scaled to 0 to 255; CInt rounds halves
                            ' to even, so 0.5 gives 127.5 and then 128.
                            Dim alaphacolor As Integer = CInt(255.0 * alphavalue)
                            Dim hsl As New HSL(hue, CDbl(Saturation / 100.0), CDbl(lightness / 100.0))
                            Dim rgb As RGB = ColorHelper.HSLtoRGB(hsl)
                            ' HSLtoRGB supplies the red, green and blue channels; only the alpha
                            ' goes through checkmaxmin here.
                            Dim c1 As Color = Color.FromArgb(checkmaxmin(alaphacolor), CInt(rgb.Red), CInt(rgb.Green), CInt(rgb.Blue))
                            msGradient0.Color = c1
                            ' ch stays empty when nothing followed ')', so ColorStop is set to an
                            ' empty string in that case.
                            msGradient0.ColorStop = ch
                            rg.GradientStops.Add(msGradient0)
                            i += 3
                            Continue For
                        End If

                        ' Reached only when the token holds 'hsl' but not 'hsla'. Hue comes from
                        ' the opening piece after removing 'hsl(' and any remaining '('.
                        ' Saturation comes from the next piece, and lightness with an optional
                        ' stop from the one after that.
                        If Chkarr(0).ToLower.Contains("hsl") = True Then
                            ' hsl color followed by gradient stop 
                            Dim hue As Integer = Replace(Replace(Chkarr(0).ToLower.Trim, "hsl(", "", , , CompareMethod.Text), "(", "", , , CompareMethod.Text).Trim
                            Dim Saturation As Integer = Replace(sArr(i + 1).Trim, "%", "", , , CompareMethod.Text)
                            ' For ' 25%) 30%' the split gives '25%' and ' 30%'; lightness is read
                            ' from the first part and the stop from the second.
                            Dim lightness() As String = sArr(i + 2).Trim.Split({")"}, StringSplitOptions.RemoveEmptyEntries)
                            Dim alpha As Integer = 255
                            Dim ch As String = String.Empty
                            Dim alphavalue As Double = 0
                            Dim msGradient As New MSGradientStopsitem

                            Select Case lightness.Count - 1
                                Case Is = 0
                                    ' Here alphavalue holds the lightness number. Unlike the hsla
                                    ' branch, Double.Parse uses the current culture.
                                    alphavalue = Double.Parse(Replace(lightness(0).Trim, "%", "", , , CompareMethod.Text))
                                Case Is = 1
                                    alphavalue = Double.Parse(Replace(lightness(0).Trim, "%", "", , , CompareMethod.Text))
                                    ch = SizeFix(lightness(1))
                            End Select

                            Dim alaphacolor As Integer = CInt(255.0 * alphavalue)
                            ' Lightness is divided by 100, so 25 becomes 0.25; the resulting
                            ' colour is built fully opaque.
                            Dim hsl As New HSL(hue, CDbl(Saturation / 100.0), CDbl(alphavalue / 100.0))
                            Dim rgb As RGB = ColorHelper.HSLtoRGB(hsl)

                            Dim c1 As Color = Color.FromArgb(255, CInt(rgb.Red), CInt(rgb.Green), CInt(rgb.Blue))
                            msGradient.Color = c1
                            msGradient.ColorStop = ch
                            rg.GradientStops.Add(msGradient)
                            ' Two extra pieces, saturation and lightness, were consumed.
                            i += 2
                            Continue For
                        End If

                    ' Two tokens can take several forms: a named or hex colour with a lone ')', a
                    ' colour with a stop, an rgba opener split by a space, 'at' with one position
                    ' word, or a shape with an extent keyword.
                    Case Is = 1 ' 2
                        If (IsknowColor(Chkarr(0).ToLower) Or Chkarr(0).ToLower.Trim.StartsWith("#")) And Chkarr(1).Trim = ")" = True Then
                            Dim temp0 As New MSGradientStopsitem
                            temp0.Color = RgbaColorFromKnown(Chkarr(0).ToLower.Replace(")", "").Trim)
                            rg.GradientStops.Add(temp0)
                            'end block
                            Continue For
                        End If

                        ' The stop is read by GetSize after removing ')', so both 'red 40%)' and
                        ' 'red 40%' give a stop.
                        If (IsknowColor(Chkarr(0).ToLower.Replace(")", "")) Or Chkarr(0).ToLower.Trim.StartsWith("#")) And IsSize(Chkarr(1).Replace(")", "")) = True Then
                            Dim temp0 As New MSGradientStopsitem
                            temp0.Color = RgbaColorFromKnown(Chkarr(0).ToLower.Trim.Replace(")", ""))
                            Dim Tmpstop As Integer = GetSize(Chkarr(1).Replace(")", ""))

                            ' Values above 100, and any token containing 'px' or 'pt', are turned
                            ' into a percentage of the screen's working-area width. For example,
                            ' 480 on a 1920-wide area gives 480 / 1920 * 100 = 25. Other values
                            ' are stored unchanged as the stop.
                            If Tmpstop > 100 Or Chkarr(1).ToLower.Contains("px") Or Chkarr(1).ToLower.Contains("pt") Then
                                Tmpstop = CInt(Tmpstop / My.Computer.Screen.WorkingArea.Width * 100)
                                temp0.ColorStop = Tmpstop.ToString.Trim
                            Else
                                temp0.ColorStop = Tmpstop.ToString.Trim
                            End If
                            rg.GradientStops.Add(temp0)
                            'end block
                            Continue For
                        End If

                        ' Handles an rgba opener followed by a size token and reads the next three
                        ' pieces like the single-token branch. Its own Try makes a failure skip
                        ' only this piece, without consuming the next three, instead of abandoning
                        ' the whole gradient.
                        If Chkarr(0).ToLower.Contains("rgba") And IsSize(Chkarr(1)) = True Then
                            'end block
                            Try
                                ' rgba color followed by gradient stop 
                                Dim c As Color = ParseRGBA(Chkarr(0).ToLower, sArr(i + 1).Trim, sArr(i + 2).Trim, sArr(i + 3).Trim)
                                Dim stoptmp As String = Parsecolorstop(sArr(i + 3))

                                Dim msGradient As New MSGradientStopsitem
                                msGradient.Color = c
                                Dim chk1 As String = sArr(i + 3).Replace(")", "")

                                If chk1 <> stoptmp AndAlso sArr(i + 3).Split(New String() {")"}, StringSplitOptions.RemoveEmptyEntries).Count > 1 Then
                                    msGradient.ColorStop = stoptmp
                                Else
                                    'not have propper stop
                                End If
                                rg.GradientStops.Add(msGradient)

                                i += 3
                                Continue For
                            Catch ex As Exception
                                Continue For
                            End Try

                        End If

                        ' 'at' followed by one position word sets Position to that word in lower
                        ' case.
                        If IsAt(Chkarr(0)) And IsPosition(Chkarr(1).Trim) = True Then
                            rg.Position = (Chkarr(1).ToLower.Trim)
                            'end
                            Continue For
                        End If


                        ' A shape followed by an extent keyword sets both Shape and Sizes from one
                        ' piece.
                        If IsShape(Chkarr(0)) And IsExtentKeword(Chkarr(1).Trim) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            rg.Sizes = Chkarr(1).ToLower.Trim
                            'end
                            Continue For
                        End If

                    Case Is = 2 ' 3

                        ' Three tokens where colour, stop and closing ')' are separate, e.g. 'red
                        ' 40% )'. The stop follows the same rule of turning lengths into
                        ' percentages as the two-token case.
                        If (IsknowColor(Chkarr(0).ToLower) Or Chkarr(0).ToLower.Trim.StartsWith("#")) And IsSize(Chkarr(1)) And Chkarr(2).Trim = ")" = True Then
                            Dim temp0 As New MSGradientStopsitem
                            temp0.Color = RgbaColorFromKnown(Chkarr(0).ToLower.Replace(")", "").Trim)
                            Dim Tmpstop As Integer = GetSize(Chkarr(1))
                            If Tmpstop > 100 Or Chkarr(1).ToLower.Contains("px") Or Chkarr(1).ToLower.Contains("pt") Then
                                Tmpstop = CInt(Tmpstop / My.Computer.Screen.WorkingArea.Width * 100)
                                temp0.ColorStop = Tmpstop.ToString.Trim
                            Else
                                temp0.ColorStop = Tmpstop.ToString.Trim
                            End If
                            rg.GradientStops.Add(temp0)
                            'end block
                            Continue For
                        End If

                        ' A shape and a one-word 'at' position set Shape and Position together.
                        If IsShape(Chkarr(0)) And IsAt(Chkarr(1)) And IsPosition(Chkarr(2).Trim) = True Then
                            rg.Shape = Chkarr(0).Trim
                            rg.Position = Chkarr(2).Trim
                            'end block
                            Continue For
                        End If

                        If IsExtentKeword(Chkarr(0)) And IsAt(Chkarr(1)) And IsPosition(Chkarr(2).Trim) = True Then
                            rg.Sizes = Chkarr(0).ToLower.Trim
                            rg.Position = Chkarr(2).ToLower.Trim
                            'end block
                            Continue For
                        End If
                        ' 'at' with two sizes sets AtPosition to a point from the SizeFix values.
                        ' 'at' with two position words, tested next, instead sets Position to the
                        ' words joined by one space.
                        If IsAt((Chkarr(0))) And IsSize(Chkarr(1).Trim) And IsSize(Chkarr(2).Trim) = True Then
                            Dim AtPointX As Integer = CInt(SizeFix(Chkarr(1).Trim))
                            Dim AtPointY As Integer = CInt(SizeFix(Chkarr(2).Trim))
                            rg.AtPosition = New Point(AtPointX, AtPointY)
                            'end block
                            Continue For
                        End If

                        If IsAt(Chkarr(0)) And IsPosition(Chkarr(1).Trim & " " & Chkarr(2).Trim) = True Then
                            rg.Position = (Chkarr(1).ToLower.Trim & " " & Chkarr(2).ToLower.Trim)
                            'end
                            Continue For
                        End If

                    Case Is = 3 ' 4

                        ' Four tokens: a shape, extent keyword or pair of sizes combined with 'at'
                        ' and either position words or coordinates. A single size after the shape
                        ' sets equal width and height.
                        If IsShape(Chkarr(0)) And IsSize(Chkarr(1)) And IsAt(Chkarr(2)) And IsPosition(Chkarr(3).Trim) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            Dim TmpSize0 As Integer = CInt(SizeFix(Chkarr(1).Trim))
                            rg.ShapeSize = New Size(TmpSize0, TmpSize0)
                            rg.Position = Chkarr(3).ToLower.Trim
                            'end block
                            Continue For
                        End If

                        If IsShape(Chkarr(0)) And IsAt(Chkarr(1)) And IsPosition(Chkarr(2).ToLower.Trim & " " & Chkarr(3).ToLower.Trim) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            rg.Position = (Chkarr(2).ToLower.Trim & " " & Chkarr(3).ToLower.Trim)
                            'end block
                            Continue For
                        End If

                        ' Coordinates after 'at' go to AtPosition rather than Position; the
                        ' shape's size is left as it was.
                        If IsShape(Chkarr(0)) And IsAt(Chkarr(1)) And IsSize(Chkarr(2).ToLower.Trim) And IsSize(Chkarr(3).ToLower.Trim) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            Dim TmpAtPointx1 As Integer = CInt(SizeFix(Chkarr(2).Trim))
                            Dim TmpAtPointy1 As Integer = CInt(SizeFix(Chkarr(3).Trim))
                            rg.AtPosition = New Point(TmpAtPointx1, TmpAtPointy1)

                            'end block
                            Continue For
                        End If

                        If IsExtentKeword(Chkarr(0)) And IsAt(Chkarr(1)) And IsPosition(Chkarr(2).Trim & " " & Chkarr(3).Trim) = True Then
                            rg.Sizes = Chkarr(0).ToLower.Trim
                            rg.Position = Chkarr(2).Trim & " " & Chkarr(3).Trim
                            'end block
                            Continue For
                        End If

                        If IsExtentKeword(Chkarr(0)) And IsAt(Chkarr(1)) And IsSize(Chkarr(2).Trim) And IsSize(Chkarr(3).Trim) = True Then
                            rg.Sizes = Chkarr(0).ToLower.Trim
                            Dim TmpatNextX1 As Integer = CInt(SizeFix(Chkarr(2).Trim))
                            Dim TmpAtPointy0 As Integer = CInt(SizeFix(Chkarr(3).Trim))
                            rg.AtPosition = New Point(TmpatNextX1, TmpAtPointy0)
                            'end block
                            Continue For
                        End If

                        ' Two sizes before 'at' give the width and height of ShapeSize, built from
                        ' the first and second tokens.
                        If IsSize(Chkarr(0)) And IsSize(Chkarr(1)) And IsAt(Chkarr(2)) And IsPosition(Chkarr(3).Trim) = True Then
                            rg.Position = Chkarr(3).ToLower.Trim
                            Dim TmpX1 As Integer = CInt(SizeFix(Chkarr(0).Trim))
                            Dim TmpY1 As Integer = CInt(SizeFix(Chkarr(1).Trim))
                            rg.ShapeSize = New Point(TmpX1, TmpY1)
                            'end block
                            Continue For
                        End If

                    Case Is = 4 ' 5

                        ' Five tokens, where the position after 'at' is two words joined by one
                        ' space; one size after the shape again means equal width and height.
                        If IsShape(Chkarr(0)) And IsSize(Chkarr(1)) And IsAt(Chkarr(2)) And
                            IsPosition(Chkarr(3).Trim & " " & Chkarr(4).Trim) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            Dim TmpSize0 As Integer = CInt(SizeFix(Chkarr(1).Trim))
                            rg.ShapeSize = New Size(TmpSize0, TmpSize0)
                            rg.Position = Chkarr(3).Trim & " " & Chkarr(4).Trim
                            'end block
                            Continue For
                        End If

                        ' Matches the same shape and single size as above, but with x and y
                        ' coordinates after 'at' that go to AtPosition. TmpSize0 is reused for the
                        ' x coordinate after the size has been stored.
                        If IsShape(Chkarr(0)) And IsSize(Chkarr(1)) And IsAt(Chkarr(2)) And IsSize(Chkarr(3).Trim) And IsSize(Chkarr(4).Trim) = True Then
                            If True Then
                                rg.Shape = Chkarr(0).ToLower.Trim
                                Dim TmpSize0 As Integer = CInt(SizeFix(Chkarr(1).Trim))
                                rg.ShapeSize = New Size(TmpSize0, TmpSize0)
                                TmpSize0 = CInt(SizeFix(Chkarr(3).Trim))
                                Dim TmpY1 As Integer = CInt(SizeFix(Chkarr(4).Trim))
                                rg.AtPosition = New Point(TmpSize0, TmpY1)
                                'end block
                                Continue For
                            End If
                        End If

                        ' A shape with separate width and height, followed by 'at' and a one-word
                        ' position.
                        If IsShape(Chkarr(0)) And IsSize(Chkarr(1)) And IsSize(Chkarr(2)) And IsAt(Chkarr(3)) And IsPosition(Chkarr(4).Trim) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            Dim TmpSize0 As Integer = CInt(SizeFix(Chkarr(1).Trim))
                            Dim TmpY1 As Integer = CInt(SizeFix(Chkarr(2).Trim))
                            rg.ShapeSize = New Size(TmpSize0, TmpY1)
                            rg.Position = Chkarr(4).ToLower.Trim
                            'end block
                            Continue For
                        End If

                        ' The extent keyword goes to Sizes while the two coordinates after 'at' go
                        ' to AtPosition.
                        If IsShape(Chkarr(0)) And IsExtentKeword(Chkarr(1)) And IsAt(Chkarr(2)) And IsSize(Chkarr(3)) And IsSize(Chkarr(4)) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            rg.Sizes = Chkarr(1).ToLower.Trim
                            Dim TmpatNextX1 As Integer = CInt(SizeFix(Chkarr(3).Trim))
                            Dim TmpAtPointy0 As Integer = CInt(SizeFix(Chkarr(4).Trim))
                            rg.AtPosition = New Point(TmpatNextX1, TmpAtPointy0)
                            'end block
                            Continue For
                        End If

                        ' Width and height followed by 'at' and two coordinates set ShapeSize and
                        ' AtPosition; Shape and Sizes keep whatever earlier pieces gave them.
                        If IsSize(Chkarr(0)) And IsSize(Chkarr(1)) And IsAt(Chkarr(2)) And IsSize(Chkarr(3).Trim) And IsSize(Chkarr(4).Trim) = True Then
                            Dim check As String = String.Empty
                            rg.ShapeSize = New Size(CInt(SizeFix(Chkarr(0).Trim)), CInt(SizeFix(Chkarr(1).Trim)))
                            rg.AtPosition = New Point(CInt(SizeFix(Chkarr(3).Trim)), CInt(SizeFix(Chkarr(4).Trim)))
                            'end block
                            Continue For
                        End If

                        If IsSize(Chkarr(0)) And IsSize(Chkarr(1)) And IsAt(Chkarr(2)) And IsPosition(Chkarr(3).Trim & " " & Chkarr(4).Trim) = True Then
                            rg.ShapeSize = New Size(CInt(SizeFix(Chkarr(0).Trim)), CInt(SizeFix(Chkarr(1).Trim)))
                            rg.Position = Chkarr(3).Trim & " " & Chkarr(4).Trim
                            'end block
                            Continue For
                        End If

                    Case Is = 5 ' 6

                        ' Six tokens: a shape with width and height, then 'at' with two position
                        ' words or two coordinates.
                        If IsShape(Chkarr(0)) And IsSize(Chkarr(1)) And IsSize(Chkarr(2)) And
                            IsAt(Chkarr(3)) And IsPosition(Chkarr(4).Trim & " " & Chkarr(5).Trim) = True Then
                            rg.Shape = Chkarr(0).ToLower.Trim
                            Dim TmpH0 As Integer = CInt(SizeFix(Chkarr(1).Trim))
                            Dim TmpV0 As Integer = CInt(SizeFix(Chkarr(2).Trim))
                            rg.ShapeSize = New Size(TmpH0, TmpV0)
                            rg.Position = Chkarr(4).Trim & " " & Chkarr(5).Trim
                            'end block
                            Continue For
                        End If

                        ' TmpH0 and TmpV0 are reused, first for ShapeSize and then for the
                        ' AtPosition coordinates.
                        If IsShape(Chkarr(0)) And IsSize(Chkarr(1)) And IsSize(Chkarr(2)) And IsAt(Chkarr(3)) And
                            IsSize(Chkarr(4).Trim) And IsSize(Chkarr(5).Trim) = True Then

                            rg.Shape = Chkarr(0).ToLower.Trim

                            Dim TmpH0 As Integer = CInt(SizeFix(Chkarr(1).Trim))
                            Dim TmpV0 As Integer = CInt(SizeFix(Chkarr(2).Trim))
                            rg.ShapeSize = New Size(TmpH0, TmpV0)
                            TmpH0 = CInt(SizeFix(Chkarr(4).Trim))
                            TmpV0 = CInt(SizeFix(Chkarr(5).Trim))
                            rg.AtPosition = New Point(TmpH0, TmpV0)
                            'end block
                            Continue For
                        End If

                End Select

            Next

            ' Reached only when no exception escaped the loop; the gradient, holding whatever
            ' parts were recognised, is appended to gradlist.
            gradlist.Add(rg)

        Catch ex As Exception
        End Try

    End Sub

#End Region

End Class
