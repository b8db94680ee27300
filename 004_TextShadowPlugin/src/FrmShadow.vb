' A dialog for editing a text-shadow string taken from the host editor's current selection and
' writing it back. The constructor keeps the host and seeds Shadow1 with the selected text, and
' Button1 puts Shadow1's value back into the selection before closing. On load, a folder under My
' Documents is created if needed and handed to the effect picker. Choosing an effect passes its
' XML to Shadow1, and the menu opens and saves .txtshadow files in that same folder. Failures in
' user actions are reported in a message box, while the clipboard, delete, close and about
' handlers ignore exceptions.
Imports SHNC
Public Class FrmShadow
    ''' <summary>
    ''' Set only in the constructor and read only by Button1_Click.
    ''' </summary>
    Private editor As SHNC.ITextHost

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Close runs only if the assignment succeeds. On any exception, including a Nothing
            ' editor, the form stays open and the error is shown.
            editor.SelectedText = Me.Shadow1.CurrentShadow
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Public Sub New(ByVal txt As SHNC.ITextHost)
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Try
            editor = txt
            Me.Shadow1.CurrentShadow = txt.SelectedText
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Effectimages1_EffectSelected(ByVal doc As System.Xml.Linq.XDocument) Handles Effectimages1.EffectSelected
        Try
            Me.Shadow1.Open(doc)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub FrmShadow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' The same folder path is built here and in the open and save handlers, so a change
            ' must be made in all three places. The folder is created before EffectsPath is set,
            ' so Loadimages always gets a folder that exists.
            Dim effectpath As String = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "ZalnoRex\Simple Html to Nws\TextShadows")
            If Not IO.Directory.Exists(effectpath) Then IO.Directory.CreateDirectory(effectpath)
            Me.Effectimages1.EffectsPath = effectpath
            Me.Effectimages1.Loadimages()
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Try
            Dim path As String = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "ZalnoRex\Simple Html to Nws\TextShadows")
            If Not IO.Directory.Exists(path) Then IO.Directory.CreateDirectory(path)
            Using dia As New OpenFileDialog
                ' An empty FileName keeps the dialog from pre-filling a name.
                dia.FileName = ""
                dia.Filter = "Shadow item|*.txtshadow"
                dia.InitialDirectory = path
                If dia.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' Open receives the file path here, while the effect picker passes it an
                    ' XDocument instead.
                    Me.Shadow1.Open(dia.FileName)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Try
            Dim path As String = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "ZalnoRex\Simple Html to Nws\TextShadows")
            If Not IO.Directory.Exists(path) Then IO.Directory.CreateDirectory(path)
            Using dia As New SaveFileDialog
                dia.Filter = "Shadow item|*.txtshadow"
                dia.FileName = ""
                ' The user is asked for confirmation before an existing file is replaced.
                dia.OverwritePrompt = True
                dia.InitialDirectory = path
                If dia.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Me.Shadow1.SaveWithImage(dia.FileName)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Try
            ' Clipboard.SetText throws on an empty string, so an empty shadow leaves the clipboard
            ' unchanged.
            If Me.Shadow1.CurrentShadow <> "" Then
                My.Computer.Clipboard.SetText(Me.Shadow1.CurrentShadow)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Try
            ' GetText returns an empty string when the clipboard holds no text, so the check below
            ' keeps the current shadow.
            Dim str As String = My.Computer.Clipboard.GetText

            If str <> "" Then
                Me.Shadow1.CurrentShadow = str
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        Try
            ' A SelectedIndex of -1 means no row is selected. Because the list box index is used
            ' as the ShadowList index, the two must stay in the same order.
            If Me.Shadow1.ShadowList.Count > 0 And Me.Shadow1.ListBox1.SelectedIndex > -1 Then
                Me.Shadow1.ShadowList.RemoveAt(Me.Shadow1.ListBox1.SelectedIndex)
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Try
            ' Using disposes the About form once its modal dialog closes.
            Using frm As New FrmAbout
                frm.ShowDialog(Me)
            End Using
        Catch ex As Exception

        End Try
    End Sub
End Class
