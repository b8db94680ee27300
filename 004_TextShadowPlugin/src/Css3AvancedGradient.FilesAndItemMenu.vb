' Handles the gradient editor's file and menu actions: saving and opening gradient files,
' capturing the preview page as an embedded image, copying and pasting CSS through the clipboard,
' and reordering gradients and their colour stops. The Save menu writes one Gradientitem root that
' carries Title, Css, Mimetype and a base64 page image. Open and the effect-view selection read
' only that root's Css attribute and pass it to the Css property. SaveWithImage writes a different
' Gradientitems root with per-item radial attributes and no Css attribute. Reordering swaps
' entries by the selected list index, then moves the selection along with the item.
Imports System.IO

Partial Public Class Css3AvancedGradient
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    '''  Save with defaults for smp runs
    ''' </summary>
    ''' <param name="Filename">Full path to file</param>
    Public Sub SaveWithImage(Filename As String)
        Try
            ' An empty path shows a message and writes nothing; any other failure, including from
            ' the capture or the save, reaches the Catch and is shown as a message box.
            If Filename = "" Then
                MsgBox("You have not Set Filename")
                Exit Sub
            End If
            Dim b64 As String
            ' The captured bitmap is disposed as soon as it is encoded, so only the base64 string
            ' outlives this block.
            Using pageImage As Bitmap = CreateImage()
                b64 = SetImageToBase64(pageImage)
            End Using
            Dim xd As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))

            Dim Gradientitems As XElement = New XElement("Gradientitems")
            Gradientitems.Add(New XAttribute("Image", b64))
            For Each item As IGradient In gradlist

                Dim Gradientitem As XElement = New XElement("item")
                ' The exact-type test skips every item whose runtime type is not MsRadialGradient,
                ' subclasses included, so such items are left out of the file without any notice.
                If (item.GetType Is GetType(MsRadialGradient)) Then
                    Dim gi As MsRadialGradient = TryCast(item, MsRadialGradient)
                    Gradientitem.Add(New XAttribute("Type", "Radial"),
                                     New XAttribute("PositionX", gi.AtPosition.X.ToString),
                                     New XAttribute("PositionY", gi.AtPosition.Y.ToString),
                                     New XAttribute("Repeat", gi.Repeating.ToString),
                                     New XAttribute("Shape", gi.Shape.ToString),
                                     New XAttribute("Position", gi.Position.ToString))
                    Gradientitems.Add(Gradientitem)
                End If
            Next
            xd.Add(Gradientitems)
            xd.Save(Filename)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    ''' <summary>
    ''' Returns a 200x200 blank bitmap if the capture fails before the page-sized bitmap is made,
    ''' for example when the scroll rectangle has zero width and the Bitmap constructor throws.
    ''' After the swap, a later failure returns the page-sized bitmap undrawn. The caller owns and
    ''' disposes the result.
    ''' </summary>
    Private Function CreateImage() As Bitmap
        Dim bmp As New Bitmap(200, 200)
        Try
            ' ScrollRectangle covers the whole scrollable body, so a 300x900 page yields a 300x900
            ' bitmap rather than just the visible area.
            Dim a As Rectangle = Wb.Document.Body.ScrollRectangle
            Dim b As New Rectangle
            b.Location = New Point(0, 0)
            b.Size = New Size(a.Width, a.Height)
            Dim r As Rectangle = b
            Dim captured As New Bitmap(r.Width, r.Height)
            ' The placeholder is disposed only after the replacement has been made, so bmp always
            ' refers to a live bitmap.
            bmp.Dispose()
            bmp = captured
            ' TryCast gives Nothing if the DOM document does not expose IViewObject; the Draw call
            ' then throws and the Catch leaves the blank bitmap.
            Dim viewObject As IViewObject = TryCast(Wb.Document.DomDocument, IViewObject)

            Using g As Graphics = Graphics.FromImage(bmp)

                ' The device context is taken from the bitmap's Graphics and released before the
                ' Using ends, because Graphics calls are not allowed while the HDC is held.
                Dim hdc As IntPtr = g.GetHdc()

                viewObject.Draw(CUInt(System.Runtime.InteropServices.ComTypes.DVASPECT.DVASPECT_CONTENT),
                    -1, IntPtr.Zero, IntPtr.Zero, IntPtr.Zero, hdc, r, b, IntPtr.Zero, 0)

                g.ReleaseHdc(hdc)
            End Using
        Catch ex As Exception

        End Try

        Return bmp
    End Function
    ''' <summary>
    ''' Blank or whitespace-only input returns Nothing. Malformed base64 throws from
    ''' FromBase64String, which sits outside the Try and so reaches the caller. A failure to turn
    ''' the bytes into an image returns Nothing.
    ''' </summary>
    Private Function GetimageFromBase64(str As String) As Image
        Dim imagecm As Image = Nothing

        If (str.Trim = "") Then
            Return imagecm
        End If
        Dim imagetools As ImageTool = New ImageTool()
        Dim binaryData As Byte() = Convert.FromBase64String(str.Trim)

        Try
            imagecm = imagetools.byteArrayToImage(binaryData)
        Catch ex As Exception

        End Try
        Return imagecm
    End Function
    ''' <summary>
    ''' A Nothing image or any failure inside ImageTool yields an empty string, so callers always
    ''' get a string to store in the Image attribute.
    ''' </summary>
    Private Function SetImageToBase64(img As Image) As String
        If (img Is Nothing) Then
            Return String.Empty
        End If

        Dim imagetools As ImageTool = New ImageTool()
        Try


            Return imagetools.JpgCompressToBase64String(img, 90)
        Catch ex As Exception

        End Try
        Return String.Empty
    End Function
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        Try

            Dim startupPath As String = String.Empty

            ' Files go to EffectsPath when it is set, otherwise to a Gradients folder under My
            ' Documents, which is created if it is missing.
            If (Not (EffectsPath = "")) Then
                startupPath = EffectsPath
            Else
                startupPath = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Example Maker\Simple Html to Nws\Gradients")
            End If
            If (Not Directory.Exists(startupPath)) Then
                Directory.CreateDirectory(startupPath)
            End If
            Dim sfd As New SaveFileDialog
            sfd.Filter = "Gradient item|*.gradient"
            sfd.FileName = ""
            sfd.OverwritePrompt = True

            sfd.InitialDirectory = startupPath
            ' Cancelling the dialog leaves before any capture or file write happens.
            If Not sfd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Exit Sub

            Dim filename As String = sfd.FileName


            Dim xd As XDocument = New XDocument(New XDeclaration("1.0", "utf-8", Nothing))
            Dim El As XElement = New XElement("Gradientitem")
            Dim base64Str As String
            Using pageImage As Bitmap = CreateImage()
                base64Str = SetImageToBase64(pageImage)
            End Using
            ' The text compare removes every case-insensitive occurrence of the extension, so
            ' "Sunset.Gradient" gives the title "Sunset" and "a.gradient.gradient" gives "a".
            Dim title As String = Replace(Path.GetFileName(filename), Path.GetExtension(filename), "", 1, -1, CompareMethod.Text)

            ' The Mimetype is fixed at "jpg" to match the JpgCompressToBase64String encoding used
            ' for the Image value.
            El.Add(New XAttribute("Title", title),
                    New XAttribute("Css", Css),
                               New XAttribute("Mimetype", "jpg"),
                New XAttribute("Image", base64Str))

            xd.Add(El)
            xd.Save(filename)
        Catch ex As Exception
            MsgBox(ex.Message)

        End Try
    End Sub
    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpenToolStripMenuItem.Click
        Try
            Dim startupPath As String = String.Empty

            If (Not (EffectsPath = "")) Then
                startupPath = EffectsPath
            Else
                startupPath = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Example Maker\Simple Html to Nws\Gradients")
            End If
            If (Not Directory.Exists(startupPath)) Then
                Directory.CreateDirectory(startupPath)
            End If
            Dim ofd As OpenFileDialog = New OpenFileDialog()
            ofd.FileName = ""
            ofd.Filter = "Gradient item|*.gradient"
            ofd.InitialDirectory = startupPath
            If ofd.ShowDialog(Me) = DialogResult.OK Then
                Dim Filename As String = ofd.FileName
                Dim xd As XDocument = XDocument.Load(Filename)
                ' Only the root element is read; an empty Css value leaves the current gradient
                ' unchanged.
                Dim a As XElement = xd.Elements.First
                If a.HasAttributes Then
                    Dim css As String = String.Empty
                    ' A file without a Css attribute makes Value throw; the Catch shows the message
                    ' and the current gradient stays as it was.
                    css = a.Attribute("Css").Value
                    If (Not (css = "")) Then
                        Me.Css = css
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same Css-reading rule as the Open menu, but every failure is swallowed silently,
    ''' and a Nothing document is ignored.
    ''' </summary>
    Private Sub GradientEffectsview1_EffectSelected(doc As XDocument) Handles GradientEffectsview1.EffectSelected
        Try
            If doc Is Nothing Then Exit Sub
            Dim x As XDocument = doc
            Dim a As XElement = x.Elements.First
            If a.HasAttributes Then
                Dim css As String = String.Empty
                css = a.Attribute("Css").Value
                If (Not (css = "")) Then
                    Me.Css = css
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SingleGradientPreviewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SingleGradientPreviewToolStripMenuItem.Click
        Try
            Build()
        Catch ex As Exception

        End Try

    End Sub


    Private Sub PropertyGrid1_Click(sender As Object, e As EventArgs) Handles PropertyGrid1.Click

    End Sub

    ''' <summary>
    ''' Assumes ListBox1's indexes line up with gradlist. With item 2 selected, gradlist entries 1
    ''' and 2 swap and the selection moves to 1; with no selection or with item 0 selected, nothing
    ''' happens.
    ''' </summary>
    Private Sub Moveup()
        Try

            If (ListBox1.SelectedIndex = -1) Then Exit Sub
            Dim i As Integer = ListBox1.SelectedIndex
            If (i <= 0) Then Exit Sub
            Dim oldrow = gradlist(i)
            Dim upper = gradlist(i - 1)
            gradlist(i) = upper
            gradlist(i - 1) = oldrow
            ListBox1.SelectedIndex = i - 1
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The mirror of Moveup: with item 2 selected, entries 2 and 3 swap and the selection moves to
    ''' 3; the last item and an empty selection are left alone.
    ''' </summary>
    Private Sub Movedown()
        Try

            If (ListBox1.SelectedIndex = -1) Then Exit Sub
            Dim i As Integer = ListBox1.SelectedIndex
            If (i = ListBox1.Items.Count - 1) Then Exit Sub
            Dim oldrow = gradlist(i)
            Dim upper = gradlist(i + 1)
            gradlist(i) = upper
            gradlist(i + 1) = oldrow
            ListBox1.SelectedIndex = i + 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RemoveSelectedColorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveSelectedColorToolStripMenuItem.Click
        Try
            ' Both a gradient in ListBox1 and a stop in ListBox3 must be selected; the stop index
            ' is used directly on that gradient's GradientStops.
            If (ListBox1.SelectedIndex <= -1) Then Exit Sub
            If (ListBox3.SelectedIndex <= -1) Then Exit Sub
            gradlist(ListBox1.SelectedIndex).GradientStops.RemoveAt(ListBox3.SelectedIndex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub RemoveSelectedItemToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RemoveSelectedItemToolStripMenuItem.Click
        Try

            ' Removal is delegated to the Button4 handler, with this control passed as the sender.
            Button4_Click(Me, e)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub CopySelectedToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopySelectedToolStripMenuItem.Click
        Try
            If (ListBox1.SelectedIndex = -1) Then Exit Sub

            Dim str As String = String.Empty

            ' Only the selected gradient is copied, ending with ";" so the text can be pasted back
            ' through the Css property.
            str += gradlist(ListBox1.SelectedIndex).Css & ";"


            My.Computer.Clipboard.SetText(str)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PasteAddToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteAddToolStripMenuItem.Click
        ' The flag is set before the Try, so it stays True even when reading the clipboard fails.
        addtoend = True
        Try
            Me.Css = My.Computer.Clipboard.GetText
        Catch ex As Exception

        End Try
    End Sub

    Private Sub UpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpToolStripMenuItem.Click
        Me.Moveup()
    End Sub

    Private Sub DownToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownToolStripMenuItem.Click
        Me.Movedown()
    End Sub

    Private Sub MoveSelectedItemUpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveSelectedItemUpToolStripMenuItem.Click
        Me.Moveup()
    End Sub

    Private Sub MoveSelectedItemDownToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveSelectedItemDownToolStripMenuItem.Click
        Me.Movedown()
    End Sub

    ''' <summary>
    ''' Unlike the paste-add handler, this one leaves addtoend as it is before assigning the
    ''' clipboard text.
    ''' </summary>
    Private Sub PasteToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem1.Click
        Try
            Me.Css = My.Computer.Clipboard.GetText
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem1.Click
        Try
            Dim sb As String = String.Empty
            ' Joins every gradient's Css with commas and ends with a semicolon: three items a, b
            ' and c give "a,b,c;". An empty list gives an empty string.
            For i As Integer = 0 To gradlist.Count - 1

                sb += gradlist.Item(i).Css & IIf(i < gradlist.Count - 1, ",", ";")
            Next
            My.Computer.Clipboard.SetText(sb)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Works on ListBox3's data source, which is cast to SortedBindingList; swapping two items and
    ''' reselecting i-1 keeps the highlighted stop on the item that moved.
    ''' </summary>
    Private Sub MoveColorUpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveColorUpToolStripMenuItem.Click

        Try
            If (ListBox3.SelectedIndex = -1) Then Exit Sub
            Dim i As Integer = ListBox3.SelectedIndex
            If (i <= 0) Then Exit Sub
            Dim items As SortedBindingList(Of MSGradientStopsitem) = ListBox3.DataSource
            Dim oldrow = items(i)
            Dim upper = items(i - 1)
            items(i) = upper
            items(i - 1) = oldrow
            ListBox3.SelectedIndex = i - 1
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MoveColorDownToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MoveColorDownToolStripMenuItem.Click
        Try
            If (ListBox3.SelectedIndex = -1) Then Exit Sub
            Dim i As Integer = ListBox3.SelectedIndex
            ' The last stop cannot move down; otherwise it swaps with the next entry, and the
            ' selection follows it to i+1.
            If (i = ListBox3.Items.Count - 1) Then Exit Sub
            Dim items As SortedBindingList(Of MSGradientStopsitem) = ListBox3.DataSource
            Dim oldrow = items.Item(i)
            Dim upper = items.Item(i + 1)
            items(i) = upper
            items(i + 1) = oldrow
            ListBox3.SelectedIndex = i + 1
        Catch ex As Exception

        End Try

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        Try
            ' The About form is shown modally and disposed when the Using block ends.
            Using about As New FrmAbout()
                about.ShowDialog(Me)
            End Using
        Catch ex As Exception

        End Try

    End Sub

End Class
