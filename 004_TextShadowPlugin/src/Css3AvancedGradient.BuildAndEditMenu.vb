' Edits a list of CSS3 gradients and previews them as a page background. The list lives in
' gradlist: the add and remove buttons change it, and the paste handlers hand clipboard text to
' the Css property. Adding or removing a gradient refreshes the editors through
' ListBox1_SelectedIndexChanged. Build joins each gradient's Css into a background-image
' declaration, and getHtml wraps that declaration in a minimal page for the Wb preview. The copy
' handlers use the same join without the property name.
Partial Public Class Css3AvancedGradient
    Inherits System.Windows.Forms.UserControl

  Private Function IsknowColor(col As String) As Boolean

    ' Trims and lowercases the name first, so " Red " matches "red". Only the CSS named colours
    ' listed below and "transparent" count as known.
    Select Case col.ToLower.Trim

      Case "transparent", "aliceblue", "antiquewhite", "aqua", "aquamarine", "azure", "beige", "bisque", _
          "black", "blanchedalmond", "blue", "blueviolet", "brown", "burlywood", "cadetblue", "chartreuse", _
          "chocolate", "coral", "cornflowerblue", "cornsilk", "crimson", "cyan", "darkblue", "darkcyan", _
          "darkgoldenrod", "darkgray", "darkgreen", "darkkhaki", "darkmagenta", "darkolivegreen", "darkorange", _
          "darkorchid", "darkred", "darksalmon", "darkseagreen", "darkslateblue", "darkslategray", "darkturquoise", _
          "darkviolet", "deeppink", "deepskyblue", "dimgray", "dodgerblue", "firebrick", "floralwhite", "forestgreen", _
          "fuchsia", "gainsboro", "ghostwhite", "gold", "goldenrod", "gray", "green", "greenyellow", "honeydew", "hotpink", _
          "indianred", "indigo", "ivory", "khaki", "lavender", "lavenderblush", "lawngreen", "lemonchiffon", "lightblue", _
          "lightcoral", "lightcyan", "lightgoldenrodyellow", "lightgray", "lightgreen", "lightpink", "lightsalmon", _
          "lightseagreen", "lightskyblue", "lightslategray", "lightsteelblue", "lightyellow", "lime", "limegreen", "linen", _
          "magenta", "maroon", "mediumaquamarine", "mediumblue", "mediumorchid", "mediumpurple", "mediumseagreen", _
          "mediumslateblue", "mediumspringgreen", "mediumturquoise", "mediumvioletred", "midnightblue", "mintcream", _
          "mistyrose", "moccasin", "navajowhite", "navy", "oldlace", "olive", "olivedrab", "orange", "orangered", _
          "orchid", "palegoldenrod", "palegreen", "paleturquoise", "palevioletred", "papayawhip", "peachpuff", "peru", "pink", _
          "plum", "powderblue", "purple", "red", "rosybrown", "royalblue", "saddlebrown", "salmon", "sandybrown", "seagreen", _
          "seashell", "sienna", "silver", "skyblue", "slateblue", "slategray", "snow", "springgreen", "steelblue", "tan", "teal", _
          "thistle", "tomato", "turquoise", "violet", "wheat", "white", "whitesmoke", "yellow", "yellowgreen"
        Return True
      Case Else
        Return False
    End Select

  End Function

  ''' <summary>
  ''' Clamps a colour channel to 0..255. For example, -5 gives 0, 300 gives 255 and 128 is returned
  ''' unchanged.
  ''' </summary>
  Private Function checkmaxmin(col As Integer) As Integer
    Dim coliore As Integer
    coliore = col
    Try

      If col < 0 Then
        coliore = 0
      ElseIf col > 255 Then
        coliore = 255
      End If
    Catch ex As Exception
      coliore = 255

    End Try

    Return coliore


  End Function

  Private Sub Build()

    Try
      ' With no gradients the preview keeps its current page.
      If gradlist.Count = 0 Then Exit Sub

      Dim xls As String = "background-image: "
      If SingleGradientPreviewToolStripMenuItem.Checked = False Then

        ' Joins every gradient with commas and ends with a semicolon. Two gradients a and b give
        ' "background-image: a,b;".
        For i As Integer = 0 To gradlist.Count - 1

          xls &= gradlist(i).Css & IIf(i < gradlist.Count - 1, ",", ";")
        Next
      Else

        ' In single-gradient preview only the selected entry is shown. With no selection the
        ' preview is left unchanged.
        Try
          If ListBox1.SelectedIndex = -1 Then Exit Sub
          xls &= gradlist(ListBox1.SelectedIndex).Css & ";"

        Catch ex As Exception

        End Try
        
      End If

      ' Any failure while building is swallowed, so the preview simply keeps its last content.
      Wb.DocumentText = getHtml(xls)

    Catch ex As Exception

    End Try

  End Sub


  Private Function getHtml(value As String) As String


  
    ' The <gradient> placeholder puts the background-image declaration inside the html/body rule.
    ' That rule makes the page fill the view on a black background with no margin or scrollbars.
    Dim cssText As String = "html,body  { width: 100%; height: 100%; background-color:black;" + vbCrLf + _
      "<gradient> margin: 0;overflow: hidden;}"

    cssText = Replace(cssText, "<gradient>", value, , , CompareMethod.Text)


    ' The XML literal only provides the page skeleton. The met and css elements are placeholders
    ' that are swapped for raw text after serialising.
    Dim xhtml = <html>
                  <head>
                    <met></met>
                    <style>
                      <css></css>
                    </style>
                  </head>
                  <body></body>
                </html>

    ' This tag is inserted by string replacement because the literal would need a closing tag and
    ' would fail to compile as XML without one.
    Dim meta As String = "<meta http-equiv=""x-ua-compatible"" content=""IE=10; IE=9;"">"

    Dim result As String = xhtml.ToString
    ' The whole skeleton is lowercased before the CSS goes in. This means the gradient text keeps
    ' its original case.
    result = Replace(result.ToLower, "<met></met>", meta, , , CompareMethod.Text)
    result = Replace(result, "<css></css>", cssText, , , CompareMethod.Text)

    Return result
  End Function


  Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click

    Try
      ' A new linear gradient starts with two stops: opaque white at 0 and opaque black at 100.
      Dim lineargradient As New MSLineargradient()
      ' The PropertyChanged subscription must be undone when the gradient is removed, which
      ' Button4_Click does.
      AddHandler lineargradient.PropertyChanged, AddressOf PropertyChanged
      lineargradient.GradientStops.Add(New MSGradientStopsitem() With {.Color = Color.FromArgb(255, 255, 255, 255), .ColorStop = 0})
      lineargradient.GradientStops.Add(New MSGradientStopsitem() With {.Color = Color.FromArgb(255, 0, 0, 0), .ColorStop = 100})


      gradlist.Add(lineargradient)

      Dim index As Integer = gradlist.Count - 1
      Dim src = ListBox1.DataSource
      ' Refreshes the editors against the current selection after the list has grown.
      ListBox1_SelectedIndexChanged(Me, e)


    Catch ex As Exception

    End Try

  End Sub

  Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
    Try

      If ListBox1.SelectedIndex > -1 Then


        Dim tmp As IGradient = gradlist(ListBox1.SelectedIndex)

        ' Unhooks the handler so a removed gradient no longer raises changes into this control.
        RemoveHandler tmp.PropertyChanged, AddressOf PropertyChanged
        gradlist.Remove(tmp)

        ' After a removal the first gradient is selected. When the list becomes empty, both
        ' property grids and the stop list are cleared instead.
        If gradlist.Count > 0 Then
          ListBox1.SelectedIndex = 0
          ListBox1_SelectedIndexChanged(Me, e)
        Else
          PropertyGrid2.SelectedObject = Nothing
          ListBox3.DataSource = Nothing
          PropertyGrid1.SelectedObject = Nothing
        End If
      End If
    Catch ex As Exception

    End Try
  End Sub

  Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
    Try
      Css = My.Computer.Clipboard.GetText
    Catch ex As Exception

    End Try
  End Sub

  Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
    Try
      ' The addtoend flag is raised only for the duration of this Css assignment. The Finally
      ' block lowers it again even when reading the clipboard or assigning fails.
      addtoend = True
      Css = My.Computer.Clipboard.GetText
    Catch ex As Exception

    Finally
      addtoend = False
    End Try
  End Sub

  Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
    Try

      Dim values As String = String.Empty
      ' Uses the same comma-and-semicolon join as Build, but without the "background-image: "
      ' prefix. An empty list copies an empty string.
      For i As Integer = 0 To gradlist.Count - 1

        values &= gradlist(i).Css & IIf(i < gradlist.Count - 1, ",", ";")
      Next

      My.Computer.Clipboard.SetText(values)
    Catch ex As Exception

    End Try

  End Sub

  Private Sub NewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripMenuItem.Click
    Button1_Click(Me, e)
  End Sub

  Private Sub CopyToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripMenuItem.Click
    Try

      Dim values As String = String.Empty
      For i As Integer = 0 To gradlist.Count - 1

        values &= gradlist(i).Css & IIf(i < gradlist.Count - 1, ",", ";")
      Next

      My.Computer.Clipboard.SetText(values)
    Catch ex As Exception

    End Try
  End Sub

  Private Sub PasteToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PasteToolStripMenuItem.Click
    Try
      Css = My.Computer.Clipboard.GetText
    Catch ex As Exception

    End Try
  End Sub

  Private Sub RadialGradientToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RadialGradientToolStripMenuItem.Click
    Button2_Click(Me, e)
  End Sub

  Private Sub LinearGradientToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LinearGradientToolStripMenuItem.Click
    Button3_Click(Me, e)
  End Sub

  Private Sub AddColorItemToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AddColorItemToolStripMenuItem.Click
    Try

      If ListBox1.SelectedIndex > -1 Then

        ' The new stop is opaque white, and its ColorStop is left at the type's default value.
        gradlist(ListBox1.SelectedIndex).GradientStops.Add(New MSGradientStopsitem() With {.Color = Color.FromArgb(255, 255, 255, 255)})

      End If

    Catch ex As Exception

    End Try
  End Sub

End Class
