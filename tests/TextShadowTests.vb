Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports TextShadowPlugin

''' <summary>
''' 004_TextShadowPlugin: the dialogs' jobs as a host runs them, and the rules they rest on.
''' </summary>
Public Class TextShadowTests

    ''' <summary>
    ''' Stands in for the editor. The dialogs read the selection from SelectedText and write their
    ''' result back to it.
    ''' </summary>
    Private Class TestHost
        Implements SHNC.ITextHost
        Public Property SelectedText As String Implements SHNC.ITextHost.SelectedText
    End Class

    ''' <summary>
    ''' Showing the form creates its controls before the first Button captioned "OK" is clicked.
    ''' </summary>
    Private Shared Sub ClickOk(ByVal dialog As Form)
        dialog.Show()
        dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
    End Sub

    <Fact>
    Public Sub EachDialogsOkWritesTheRebuiltCssToTheHost()
        Dim host As New TestHost With {.SelectedText = "text-shadow: 2px 2px 4px #ff0000, -1px -1px 0px rgba(0,0,255,0.5);"}
        Using dialog As New FrmShadow(host)
            ClickOk(dialog)
        End Using
        ' Each layer gets a 0px spread, and hex colours become rgba with alpha 1. Layers are
        ' joined by a bare comma, with a leading space and a trailing semicolon.
        Assert.Equal(" text-shadow: 2px 2px 4px 0px rgba(255,0,0,1),-1px -1px 0px 0px rgba(0,0,255,0.5);", host.SelectedText)

        host.SelectedText = "box-shadow: inset 0px 0px 10px #000000, 5px 5px 5px rgba(0,0,0,0.5);"
        Using dialog As New FrmBoxShadow(host)
            ClickOk(dialog)
        End Using
        ' The inset keyword keeps its place at the front, which leaves two spaces after the colon.
        Assert.Equal(" box-shadow:  inset 0px 0px 10px 0px rgba(0,0,0,1),5px 5px 5px 0px rgba(0,0,0,0.5);", host.SelectedText)

        host.SelectedText = "linear-gradient(45deg,rgba(255,0,0,1) 0%,rgba(0,0,255,1) 100%)"
        Using dialog As New FrmGradient(host)
            ClickOk(dialog)
        End Using
        ' Gradients come back unchanged, with no leading space, and only a semicolon is added.
        Assert.Equal("linear-gradient(45deg,rgba(255,0,0,1) 0%,rgba(0,0,255,1) 100%);", host.SelectedText)
    End Sub

    <Fact>
    Public Sub PickingAPresetLoadsItsLayers()
        Using dialog As New FrmShadow(New TestHost)
            dialog.Show()
            Dim list = DirectCast(dialog.Controls.OfType(Of Effectimages).Single().Controls(0), ListView)
            ' Presets without a Title list under their property's name, without a picture.
            Assert.Equal(-1, list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "IEGlow").ImageIndex)
            ' Presets that have a Title list under it together with a picture.
            Dim preset As ListViewItem = list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "3DBrown3")
            Assert.NotEqual(-1, preset.ImageIndex)
            ' Selecting the item alone loads the preset. The Shadow control then holds one layer
            ' per Shadowitem element.
            preset.Selected = True
            Dim shadow As Shadow = dialog.Controls.OfType(Of Shadow).Single()
            Assert.Equal(DirectCast(preset.Tag, XDocument).Root.Elements("Shadowitem").Count(), shadow.ShadowList.Count)
            ' The colour is compared as a packed ARGB integer.
            Assert.Equal(Color.FromArgb(-10739968), shadow.ShadowList(0).ShadowColor)
        End Using
        Using dialog As New FrmGradient(New TestHost)
            dialog.Show()
            Dim gradient As Css3AvancedGradient = dialog.Controls.OfType(Of Css3AvancedGradient).Single()
            Dim list = DirectCast(gradient.Controls.OfType(Of GradientEffectsview).Single().Controls(0), ListView)
            Dim preset As ListViewItem = list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "deepblue")
            preset.Selected = True
            ' The expected value is parsed from the preset's Css attribute by a fresh control, so
            ' both sides pass through the same normalisation.
            Using expected As New Css3AvancedGradient With {.Css = DirectCast(preset.Tag, XDocument).Root.Attribute("Css").Value}
                Assert.Equal(expected.Css, gradient.Css)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub SaveWithImageThenOpenGivesTheSameShadow()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txtshadow")
        Try
            Using source As New Shadow(), target As New Shadow()
                source.CurrentShadow = "2px 2px 4px #ff0000, -1px -1px 0px rgba(0,0,255,0.5)"
                ' Writes XML whose Image attribute holds the preview as Base64. Open reads the
                ' layers back from that file.
                source.SaveWithImage(file)
                target.Open(file)
                Assert.Equal(source.CurrentShadow, target.CurrentShadow)
                Assert.NotNull(New ImageTool().byteArrayToImage(Convert.FromBase64String(XDocument.Load(file).Root.Attribute("Image").Value)))
                ' Treats the saved file as a folder, so the write must fail. ThrowsAny also
                ' accepts subclasses such as DirectoryNotFoundException.
                Assert.ThrowsAny(Of IOException)(Sub() source.SaveWithImage(Path.Combine(file, "x.txtshadow")))
            End Using
        Finally
            ' Finally deletes the file even when an assertion fails.
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub GSizerClampsValueAndRaisesValueChangedOnEveryChange()
        Using sizer As New gSizer With {.Minimum = -10, .Maximum = 10}
            Dim seen As New List(Of Integer)
            AddHandler sizer.ValueChanged, Sub(sender, value, adjusted) seen.Add(value)
            ' 50 is clamped to 10, which is a change, so the event fires. The second 50 is still
            ' 10, so it does not fire. -3 fires. Raising Minimum to 0 pulls -3 up to 0 and fires,
            ' which gives 10, -3, 0.
            sizer.Value = 50
            sizer.Value = 50
            sizer.Value = -3
            sizer.Minimum = 0
            Assert.Equal({10, -3, 0}, seen)
        End Using
    End Sub

    <Fact>
    Public Sub HSLtoRGBGivesTheCssColours()
        Assert.Equal(New RGB(255, 0, 0), ColorHelper.HSLtoRGB(New HSL(0, 1, 0.5)))
        ' With L 0.5 and S 0.5, the chroma is 0.5 and m is 0.25. Green comes to 0.75×255 = 191.25,
        ' rounded to 191, and red and blue come to 63.75, rounded to 64.
        Assert.Equal(New RGB(64, 191, 64), ColorHelper.HSLtoRGB(New HSL(120, 0.5, 0.5)))
        ' Zero saturation gives grey whatever the hue: 0.5×255 = 127.5, rounded to 128.
        Assert.Equal(New RGB(128, 128, 128), ColorHelper.HSLtoRGB(New HSL(200, 0, 0.5)))
    End Sub

    <Fact>
    Public Sub ShadowParserReadsRgbaHslAndNamedColours()
        Using shadow As New Shadow()
            ' Accepts the property name and a trailing semicolon. hsl(120,50%,50%) becomes
            ' rgba(64,191,64,1) and red becomes rgba(255,0,0,1), as the next line expects.
            shadow.CurrentShadow = "text-shadow: 1px 2px 3px rgba(0,0,255,0.5), 1px 1px 2px hsl(120,50%,50%), 3px 3px 1px red;"
            Assert.Equal(" text-shadow: 1px 2px 3px 0px rgba(0,0,255,0.5),1px 1px 2px 0px rgba(64,191,64,1),3px 3px 1px 0px rgba(255,0,0,1);", shadow.CurrentShadow)
        End Using
    End Sub
End Class
