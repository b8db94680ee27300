<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGradient
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGradient))
        Me.Css3AvancedGradient1 = New TextShadowPlugin.Css3AvancedGradient()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Css3AvancedGradient1
        '
        Me.Css3AvancedGradient1.ButtonsVisible = False
        Me.Css3AvancedGradient1.Css = ""
        Me.Css3AvancedGradient1.EffectsPath = ""
        Me.Css3AvancedGradient1.FileExtension = "*.gradient"
        Me.Css3AvancedGradient1.Location = New System.Drawing.Point(-2, 1)
        Me.Css3AvancedGradient1.Name = "Css3AvancedGradient1"
        Me.Css3AvancedGradient1.Size = New System.Drawing.Size(1118, 358)
        Me.Css3AvancedGradient1.TabIndex = 0
        Me.Css3AvancedGradient1.Template = TextShadowPlugin.GradientEffectsview.EffectTemplate.embed
        Me.Css3AvancedGradient1.TemplateviewVisible = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(9, 359)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(1028, 359)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FrmGradient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1113, 394)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Css3AvancedGradient1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGradient"
        Me.Text = "Gradient"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Css3AvancedGradient1 As TextShadowPlugin.Css3AvancedGradient
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
