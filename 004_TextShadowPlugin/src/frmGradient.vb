' Builds a CSS gradient for the host editor. The constructor fills the gradient control from the
' editor's selection, points it at a per-user Gradients folder under My Documents (created if
' missing), and loads all templates. Button2 writes the CSS back to the selection and disposes the
' form, and Button1 disposes it without writing.
Imports SHNC
Imports System.IO
Public Class FrmGradient

    Private editor As ITextHost
    Public Sub New(ByVal txt As ITextHost)
        InitializeComponent()
        Try
            editor = txt
            ' An empty selection is skipped, so the control keeps its own starting CSS.
            If txt.SelectedText <> "" Then
                Me.Css3AvancedGradient1.Css = txt.SelectedText
            End If
            Me.Css3AvancedGradient1.EffectsPath = My.Computer.FileSystem.CombinePath(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Cytelio Zaldanix\Simple Html to Nws\Gradients")
            If Not Directory.Exists(Me.Css3AvancedGradient1.EffectsPath) Then
                Directory.CreateDirectory(Me.Css3AvancedGradient1.EffectsPath)
            End If
            Css3AvancedGradient1.Template = GradientEffectsview.EffectTemplate.All
            Css3AvancedGradient1.loadTemplates()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' If this assignment throws, Dispose is skipped and the message is shown, leaving the
            ' form open.
            editor.SelectedText = Css3AvancedGradient1.Css
            Me.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try
    End Sub

End Class
