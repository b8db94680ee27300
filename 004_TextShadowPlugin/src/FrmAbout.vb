Public NotInheritable Class FrmAbout

    Private Sub FrmAbout_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' These values replace the designer text and the resource description at load.
        Me.Text = String.Format("About {0}", "Css3 Gradient and Shadow Tools")
        Me.LabelProductName.Text = "TextShadowPlugin"
        Me.LabelCopyright.Text = "Copyright © Example Author 2017"
        Me.LabelCompanyName.Text = "Example Author"
        Me.TextBoxDescription.Text = "Css3 Text Shadow,Box Shadow and Gradient editors" & vbCrLf + "Email : author@mail.example"

    End Sub

    ''' <summary>
    ''' Esc also closes the form, as this button is its CancelButton.
    ''' </summary>
    Private Sub OKButton_Click(sender As System.Object, e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

End Class
