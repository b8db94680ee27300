' Lets the user edit a box shadow taken from the host editor's selected text and write the result
' back to that selection. The constructor seeds the shadow control from the selection. On load, a
' gallery control is pointed at a per-user BoxShadows folder under My Documents and filled, and
' picking an entry there passes its XML document to the shadow control. Menu items open and save
' .boxshadow files in that same folder, copy and paste the shadow text through the clipboard, and
' remove the selected list entry.
Imports SHNC
Imports System.Xml.Linq
Imports System.IO
Imports System.Windows.Forms

Public Class FrmBoxShadow

    ''' <summary>
    ''' Host editor kept from the constructor; only Button1_Click uses it, to replace the selection
    ''' with the finished shadow.
    ''' </summary>
    Private editor As ITextHost

    ''' <summary>
    ''' Closes without writing anything back to the editor.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Public Sub New(ByVal txt As ITextHost)
        InitializeComponent()
        ' Any error while reading the selection is swallowed, so the dialog is still constructed
        ' and can be shown.
        Try
            editor = txt
            Me.BoxShadow1.CurrentShadow = txt.SelectedText
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FrmBoxShadow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The folder is created if missing. The Open and Save handlers rebuild and check the
            ' same path, so each works even if the folder was removed after load.
            Dim Path As String = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Cytelio Zaldanix\Simple Html to Nws\BoxShadows")
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
            ' EffectsPath is assigned before Loadimages is called.
            Me.Effectimages1.EffectsPath = Path
            Me.Effectimages1.Loadimages()
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Raised by the gallery with the chosen entry's XML document, which is handed to the shadow
    ''' control's Open; a failure there is reported and the dialog stays open.
    ''' </summary>
    Private Sub Effectimages1_EffectSelected(ByVal doc As XDocument) Handles Effectimages1.EffectSelected
        Try
            Me.BoxShadow1.Open(doc)
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' If the assignment throws, Close is skipped, the error is shown and the dialog stays
            ' open with the selection unchanged.
            Me.editor.SelectedText = Me.BoxShadow1.CurrentShadow
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Try
            Dim Path As String = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Cytelio Zaldanix\Simple Html to Nws\BoxShadows")
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If
            ' Cancelling the dialog leaves the current shadow untouched; Using disposes the dialog
            ' either way.
            Using fd As New OpenFileDialog
                fd.FileName = ""
                fd.Filter = "BoxShadow item|*.boxshadow"
                fd.InitialDirectory = Path
                If fd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Me.BoxShadow1.Open(fd.FileName)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        Try
            Dim Path As String = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Cytelio Zaldanix\Simple Html to Nws\BoxShadows")
            If Not Directory.Exists(Path) Then
                Directory.CreateDirectory(Path)
            End If

            Using fd As New SaveFileDialog
                fd.Filter = "Shadow item|*.boxshadow"
                fd.FileName = ""
                ' The dialog asks before overwriting, so SaveWithImage runs only after the user
                ' confirms.
                fd.OverwritePrompt = True
                fd.InitialDirectory = Path

                If fd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Me.BoxShadow1.SaveWithImage(fd.FileName)
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Unlike the file handlers, errors here are swallowed without a message.
        Try
            Using frmAbout As New FrmAbout
                frmAbout.ShowDialog(Me)
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CloseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        Try
            ' An empty shadow is not copied, so the clipboard keeps its previous content.
            If BoxShadow1.CurrentShadow <> "" Then My.Computer.Clipboard.SetText(BoxShadow1.CurrentShadow)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PasteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PasteToolStripMenuItem.Click
        Try
            ' Empty clipboard text leaves the shadows unchanged (the setter ignores "").
            BoxShadow1.CurrentShadow = My.Computer.Clipboard.GetText
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        Try
            ' SelectedIndex is -1 when nothing is selected, and the guard keeps that value away
            ' from RemoveAt. The list box index is used directly as the ShadowList index.
            If BoxShadow1.ListBox1.SelectedIndex > -1 Then BoxShadow1.ShadowList.RemoveAt(BoxShadow1.ListBox1.SelectedIndex)
        Catch ex As Exception
        End Try
    End Sub

End Class
