<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class flyoutwithdrop
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.FlyoutColor1 = New TextShadowPlugin.FlyoutColor()
        Me.cmb = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'FlyoutColor1
        '
        Me.FlyoutColor1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlyoutColor1.B = 255
        Me.FlyoutColor1.CurrentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlyoutColor1.G = 255
        Me.FlyoutColor1.HtmlColor = "#FFFFFF"
        Me.FlyoutColor1.Location = New System.Drawing.Point(3, 3)
        Me.FlyoutColor1.Name = "FlyoutColor1"
        Me.FlyoutColor1.R = 255
        Me.FlyoutColor1.Size = New System.Drawing.Size(165, 90)
        Me.FlyoutColor1.TabIndex = 0
        '
        'cmb
        '
        Me.cmb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb.FormattingEnabled = True
        Me.cmb.Location = New System.Drawing.Point(3, 90)
        Me.cmb.Name = "cmb"
        Me.cmb.Size = New System.Drawing.Size(165, 21)
        Me.cmb.TabIndex = 1
        '
        'flyoutwithdrop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmb)
        Me.Controls.Add(Me.FlyoutColor1)
        Me.Name = "flyoutwithdrop"
        Me.Size = New System.Drawing.Size(172, 114)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlyoutColor1 As TextShadowPlugin.FlyoutColor
    Friend WithEvents cmb As System.Windows.Forms.ComboBox

End Class
