<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FlyoutColorAplha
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlColor = New System.Windows.Forms.Panel()
        Me.TrB = New TextShadowPlugin.gSizer()
        Me.TrG = New TextShadowPlugin.gSizer()
        Me.TrR = New TextShadowPlugin.gSizer()
        Me.TrA = New TextShadowPlugin.gSizer()
        Me.SuspendLayout()
        '
        'pnlColor
        '
        Me.pnlColor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlColor.Location = New System.Drawing.Point(45, 3)
        Me.pnlColor.Name = "pnlColor"
        Me.pnlColor.Size = New System.Drawing.Size(104, 110)
        Me.pnlColor.TabIndex = 3
        '
        'TrB
        '
        Me.TrB.Animate = True
        Me.TrB.AnimateSpeed = 8
        Me.TrB.AValuePrecision = TextShadowPlugin.gSizer.eValuePrecision.e1
        Me.TrB.BackColor = System.Drawing.Color.LightBlue
        Me.TrB.BackGroundType = TextShadowPlugin.gSizer.eBackgroundType.Solid
        Me.TrB.BarWidth = 75
        Me.TrB.Increment = 1
        Me.TrB.Location = New System.Drawing.Point(3, 61)
        Me.TrB.Maximum = 255
        Me.TrB.Minimum = 0
        Me.TrB.Name = "TrB"
        Me.TrB.ResetValue = 100
        Me.TrB.Size = New System.Drawing.Size(39, 23)
        Me.TrB.TabIndex = 2
        Me.TrB.Text = "GSizer3"
        Me.TrB.Value = 255
        Me.TrB.ValueAdjusted = 255.0!
        Me.TrB.ValueBoxWidth = 22
        Me.TrB.ValueStrFormat = "{0}"
        Me.TrB.ValueToDisplay = TextShadowPlugin.gSizer.eValueToDisplay.Value
        '
        'TrG
        '
        Me.TrG.Animate = True
        Me.TrG.AnimateSpeed = 8
        Me.TrG.AValuePrecision = TextShadowPlugin.gSizer.eValuePrecision.e1
        Me.TrG.BackColor = System.Drawing.Color.LightGreen
        Me.TrG.BackGroundType = TextShadowPlugin.gSizer.eBackgroundType.Solid
        Me.TrG.BarWidth = 75
        Me.TrG.Increment = 1
        Me.TrG.Location = New System.Drawing.Point(3, 32)
        Me.TrG.Maximum = 255
        Me.TrG.Minimum = 0
        Me.TrG.Name = "TrG"
        Me.TrG.ResetValue = 100
        Me.TrG.Size = New System.Drawing.Size(39, 23)
        Me.TrG.TabIndex = 1
        Me.TrG.Text = "GSizer2"
        Me.TrG.Value = 255
        Me.TrG.ValueAdjusted = 255.0!
        Me.TrG.ValueBoxWidth = 22
        Me.TrG.ValueStrFormat = "{0}"
        Me.TrG.ValueToDisplay = TextShadowPlugin.gSizer.eValueToDisplay.Value
        '
        'TrR
        '
        Me.TrR.Animate = True
        Me.TrR.AnimateSpeed = 8
        Me.TrR.AValuePrecision = TextShadowPlugin.gSizer.eValuePrecision.e1
        Me.TrR.BackColor = System.Drawing.Color.LightCoral
        Me.TrR.BackGroundType = TextShadowPlugin.gSizer.eBackgroundType.Solid
        Me.TrR.BarWidth = 75
        Me.TrR.Increment = 1
        Me.TrR.Location = New System.Drawing.Point(3, 3)
        Me.TrR.Maximum = 255
        Me.TrR.Minimum = 0
        Me.TrR.Name = "TrR"
        Me.TrR.ResetValue = 100
        Me.TrR.Size = New System.Drawing.Size(39, 23)
        Me.TrR.TabIndex = 0
        Me.TrR.Text = "GSizer1"
        Me.TrR.Value = 255
        Me.TrR.ValueAdjusted = 255.0!
        Me.TrR.ValueBoxWidth = 22
        Me.TrR.ValueStrFormat = "{0}"
        Me.TrR.ValueToDisplay = TextShadowPlugin.gSizer.eValueToDisplay.Value
        '
        'TrA
        '
        Me.TrA.Animate = True
        Me.TrA.AnimateSpeed = 8
        Me.TrA.AValuePrecision = TextShadowPlugin.gSizer.eValuePrecision.e1
        Me.TrA.BackColor = System.Drawing.SystemColors.Window
        Me.TrA.BackGroundType = TextShadowPlugin.gSizer.eBackgroundType.Hatch
        Me.TrA.BarWidth = 75
        Me.TrA.Increment = 1
        Me.TrA.Location = New System.Drawing.Point(3, 90)
        Me.TrA.Maximum = 255
        Me.TrA.Minimum = 0
        Me.TrA.Name = "TrA"
        Me.TrA.ResetValue = 100
        Me.TrA.Size = New System.Drawing.Size(39, 23)
        Me.TrA.TabIndex = 4
        Me.TrA.Text = "GSizer3"
        Me.TrA.Value = 255
        Me.TrA.ValueAdjusted = 255.0!
        Me.TrA.ValueBoxWidth = 22
        Me.TrA.ValueStrFormat = "{0}"
        Me.TrA.ValueToDisplay = TextShadowPlugin.gSizer.eValueToDisplay.Value
        '
        'FlyoutColorAplha
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TrA)
        Me.Controls.Add(Me.TrB)
        Me.Controls.Add(Me.TrG)
        Me.Controls.Add(Me.TrR)
        Me.Controls.Add(Me.pnlColor)
        Me.Name = "FlyoutColorAplha"
        Me.Size = New System.Drawing.Size(152, 116)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TrR As gSizer
    Friend WithEvents TrG As gSizer
    Friend WithEvents TrB As gSizer
    Friend WithEvents pnlColor As System.Windows.Forms.Panel
    Friend WithEvents TrA As gSizer
End Class
