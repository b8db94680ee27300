Imports System.Windows.Forms
Imports TextShadowPlugin

''' <summary>
''' 004_TextShadowPlugin: the gradient Css round trip, and the shadow dialogs' picker, New and menus.
''' </summary>
Public Class GradientTests

    ''' <summary>
    ''' Colour stops plus the closing parenthesis, appended to each radial case so that the
    ''' InlineData rows only need to give shape and position; the linear cases carry their own
    ''' stops.
    ''' </summary>
    Private Const Stops As String = ",rgba(255,0,0,1),rgba(0,0,255,1))"

    ''' <summary>
    ''' Css set parses each gradient into MSLineargradient or MsRadialGradient; Css read writes them
    ''' back through their ToString. Each radial case takes another branch of parser and ToString.
    ''' </summary>
    <Theory>
    <InlineData("repeating-linear-gradient(to right,rgba(255,0,0,0.5) 10%,rgba(0,0,255,1) 20%)", "")>
    <InlineData("radial-gradient(ellipse 30% 60% at 10% 20%", "")>
    <InlineData("radial-gradient(ellipse 30% 60% at center", "")>
    <InlineData("radial-gradient(30% 60% at 10% 20%", "")>
    <InlineData("radial-gradient(30% 60% at center", "")>
    <InlineData("radial-gradient(circle 40% at 10% 30%", "radial-gradient(circle 40% 40% at 10% 30%")>
    <InlineData("radial-gradient(closest-side at center", "")>
    <InlineData("radial-gradient(farthest-corner at left top", "")>
    <InlineData("radial-gradient(circle at center left", "")>
    <InlineData("linear-gradient(to right,rgba(255,0,0,0.5),rgba(0,0,255,1))", "")>
    <InlineData("radial-gradient(circle at center,rgba(255,0,0,0.5)", "")>
    Public Sub GradientCssRoundTrip(ByVal css As String, ByVal expected As String)
        ' An empty expected means the Css must come back unchanged, so Stops goes onto expected
        ' only when a normalised form is given. For example, "circle 40% at 10% 30%" plus Stops
        ' must come back as "circle 40% 40% at 10% 30%" plus Stops.
        If css.Contains("radial") Then css &= Stops : expected &= If(expected = "", "", Stops)
        Using gradient As New Css3AvancedGradient()
            gradient.Css = css
            ' Reading Css always ends the text with a semicolon, so the input or its normalised
            ' form is compared with ";" added.
            Assert.Equal(If(expected = "", css, expected) & ";", gradient.Css)
        End Using
    End Sub

    <Fact>
    Public Sub TextShadowsSavedByTheUserListInThePicker()
        ' A fresh folder named by a GUID, so that the picker can find only the file this test
        ' saves.
        Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Using dialog As New FrmShadow(Nothing)
            dialog.Show()
            ' Single() fails if the dialog holds no Effectimages control or more than one.
            Dim picker As Effectimages = dialog.Controls.OfType(Of Effectimages).Single()
            Dim shadow As Shadow = dialog.Controls.OfType(Of Shadow).Single()
            shadow.CurrentShadow = "1px 1px 1px red"
            ' The picker lists the file by its name without the .txtshadow extension, which is why
            ' the test looks for "Mine" below.
            shadow.Save(IO.Path.Combine(folder, "Mine.txtshadow"))
            picker.EffectsPath = folder
            ' Loadimages reads EffectsPath again. The test takes the picker's first child control
            ' to be its ListView.
            picker.Loadimages()
            Assert.Contains(DirectCast(picker.Controls(0), ListView).Items.Cast(Of ListViewItem), Function(i) i.Text = "Mine")
        End Using
        ' Runs after the Using block has disposed the dialog.
        IO.Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub NewClearsTheBuiltCss()
        Using text As New Shadow(), box As New BoxShadow()
            text.CurrentShadow = "2px 2px 4px red"
            box.CurrentShadow = "2px 2px 4px red"
            text.NewShadows()
            box.NewShadows()
            ' NewShadows leaves the property name with an empty value list. The leading space and
            ' trailing semicolon are part of the built Css.
            Assert.Equal(" text-shadow: ;", text.CurrentShadow)
            Assert.Equal(" box-shadow: ;", box.CurrentShadow)
        End Using
    End Sub

    <Fact>
    Public Sub BoxShadowMenuCopiesDeletesPastesAndCloses()
        Dim dialog As New FrmBoxShadow(Nothing)
        dialog.Show()
        Dim box As BoxShadow = dialog.Controls.OfType(Of BoxShadow).Single()
        ' Flattens the second-level items of every top menu into a dictionary keyed by caption.
        ' ToDictionary throws on a repeated caption, so each caption must be unique across all the
        ' menus.
        Dim menu = dialog.Controls.OfType(Of MenuStrip).Single().Items.OfType(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)).ToDictionary(Function(m) m.Text)
        box.CurrentShadow = "1px 1px 1px red, 2px 2px 2px blue"
        menu("Copy").PerformClick()
        Assert.Equal(box.CurrentShadow, Clipboard.GetText())
        menu("Delete Selected").PerformClick()
        ' After the two-layer Css is set, Delete Selected leaves only the red layer. That layer is
        ' rebuilt with a 0px spread and an rgba colour.
        Assert.Equal(" box-shadow: 1px 1px 1px 0px rgba(255,0,0,1);", box.CurrentShadow)
        menu("Paste").PerformClick()
        ' Paste brings back the two-layer Css copied earlier and replaces the list rather than
        ' adding to it. Adding would give three layers.
        Assert.Equal(2, box.ShadowList.Count)
        menu("Close").PerformClick()
        ' Close disposes the form rather than only hiding it.
        Assert.True(dialog.IsDisposed)
    End Sub
End Class
