<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Shadow
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.CmdNew = New System.Windows.Forms.Button()
        Me.CmdInsert = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmdPaste = New System.Windows.Forms.Button()
        Me.CmdCopy = New System.Windows.Forms.Button()
        Me.ComboColor2 = New TextShadowPlugin.ComboColor()
        Me.ComboColor1 = New TextShadowPlugin.ComboColor()
        Me.GSizer1 = New TextShadowPlugin.gSizer()
        Me.GSizer2 = New TextShadowPlugin.gSizer()
        Me.GSizer3 = New TextShadowPlugin.gSizer()
        Me.FlyoutColorAplha1 = New TextShadowPlugin.FlyoutColorAplha()
        Me.GSizer4 = New TextShadowPlugin.gSizer()
        Me.Wb = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Position X"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(64, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Position Y"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(134, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Blur"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(195, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Spread"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(125, 56)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(120, 108)
        Me.ListBox1.TabIndex = 12
        '
        'CmdNew
        '
        Me.CmdNew.Location = New System.Drawing.Point(6, 172)
        Me.CmdNew.Name = "CmdNew"
        Me.CmdNew.Size = New System.Drawing.Size(52, 23)
        Me.CmdNew.TabIndex = 13
        Me.CmdNew.Text = "New"
        Me.CmdNew.UseVisualStyleBackColor = True
        '
        'CmdInsert
        '
        Me.CmdInsert.Location = New System.Drawing.Point(64, 172)
        Me.CmdInsert.Name = "CmdInsert"
        Me.CmdInsert.Size = New System.Drawing.Size(52, 23)
        Me.CmdInsert.TabIndex = 14
        Me.CmdInsert.Text = "Insert"
        Me.CmdInsert.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(266, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "ForeColor"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(263, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "BackColor"
        '
        'CmdPaste
        '
        Me.CmdPaste.Location = New System.Drawing.Point(125, 172)
        Me.CmdPaste.Name = "CmdPaste"
        Me.CmdPaste.Size = New System.Drawing.Size(52, 23)
        Me.CmdPaste.TabIndex = 19
        Me.CmdPaste.Text = "Paste"
        Me.CmdPaste.UseVisualStyleBackColor = True
        '
        'CmdCopy
        '
        Me.CmdCopy.Location = New System.Drawing.Point(183, 172)
        Me.CmdCopy.Name = "CmdCopy"
        Me.CmdCopy.Size = New System.Drawing.Size(52, 23)
        Me.CmdCopy.TabIndex = 20
        Me.CmdCopy.Text = "Copy"
        Me.CmdCopy.UseVisualStyleBackColor = True
        '
        'ComboColor2
        '
        Me.ComboColor2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboColor2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboColor2.FormattingEnabled = True
        Me.ComboColor2.Location = New System.Drawing.Point(266, 168)
        Me.ComboColor2.Name = "ComboColor2"
        Me.ComboColor2.Size = New System.Drawing.Size(187, 21)
        Me.ComboColor2.TabIndex = 17
        '
        'ComboColor1
        '
        Me.ComboColor1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboColor1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboColor1.FormattingEnabled = True
        Me.ComboColor1.Location = New System.Drawing.Point(266, 126)
        Me.ComboColor1.Name = "ComboColor1"
        Me.ComboColor1.Size = New System.Drawing.Size(187, 21)
        Me.ComboColor1.TabIndex = 15
        '
        'GSizer1
        '
        Me.GSizer1.Animate = True
        Me.GSizer1.AnimateSpeed = 5
        Me.GSizer1.AValuePrecision = TextShadowPlugin.gSizer.eValuePrecision.e1
        Me.GSizer1.BackColor = System.Drawing.SystemColors.Window
        Me.GSizer1.BackGroundType = TextShadowPlugin.gSizer.eBackgroundType.Solid
        Me.GSizer1.BarWidth = 50
        Me.GSizer1.Increment = 1
        Me.GSizer1.Location = New System.Drawing.Point(3, 22)
        Me.GSizer1.Maximum = 100
        Me.GSizer1.Minimum = -100
        Me.GSizer1.Name = "GSizer1"
        Me.GSizer1.ResetValue = 100
        Me.GSizer1.Size = New System.Drawing.Size(55, 23)
        Me.GSizer1.TabIndex = 3
        Me.GSizer1.Text = "GSizer1"
        Me.GSizer1.Value = 5
        Me.GSizer1.ValueAdjusted = 5.0!
        Me.GSizer1.ValueBoxWidth = 38
        Me.GSizer1.ValueStrFormat = "{0}"
        Me.GSizer1.ValueToDisplay = TextShadowPlugin.gSizer.eValueToDisplay.Value
        '
        'GSizer2
        '
        Me.GSizer2.Animate = True
        Me.GSizer2.AnimateSpeed = 5
        Me.GSizer2.AValuePrecision = TextShadowPlugin.gSizer.eValuePrecision.e1
        Me.GSizer2.BackColor = System.Drawing.SystemColors.Window
        Me.GSizer2.BackGroundType = TextShadowPlugin.gSizer.eBackgroundType.Solid
        Me.GSizer2.BarWidth = 50
        Me.GSizer2.Increment = 1
        Me.GSizer2.Location = New System.Drawing.Point(64, 22)
        Me.GSizer2.Maximum = 100
        Me.GSizer2.Minimum = -100
        Me.GSizer2.Name = "GSizer2"
        Me.GSizer2.ResetValue = 100
        Me.GSizer2.Size = New System.Drawing.Size(55, 23)
        Me.GSizer2.TabIndex = 5
        Me.GSizer2.Text = "GSizer2"
        Me.GSizer2.Value = -5
        Me.GSizer2.ValueAdjusted = -5.0!
        Me.GSizer2.ValueBoxWidth = 38
        Me.GSizer2.ValueStrFormat = "{0}"
        Me.GSizer2.ValueToDisplay = TextShadowPlugin.gSizer.eValueToDisplay.Value
        '
        'GSizer3
        '
        Me.GSizer3.Animate = True
        Me.GSizer3.AnimateSpeed = 5
        Me.GSizer3.AValuePrecision = TextShadowPlugin.gSizer.eValuePrecision.e1
        Me.GSizer3.BackColor = System.Drawing.SystemColors.Window
        Me.GSizer3.BackGroundType = TextShadowPlugin.gSizer.eBackgroundType.Solid
        Me.GSizer3.BarWidth = 50
        Me.GSizer3.Increment = 1
        Me.GSizer3.Location = New System.Drawing.Point(134, 22)
        Me.GSizer3.Maximum = 100
        Me.GSizer3.Minimum = 0
        Me.GSizer3.Name = "GSizer3"
        Me.GSizer3.ResetValue = 100
        Me.GSizer3.Size = New System.Drawing.Size(55, 23)
        Me.GSizer3.TabIndex = 7
        Me.GSizer3.Text = "GSizer3"
        Me.GSizer3.Value = 5
        Me.GSizer3.ValueAdjusted = 5.0!
        Me.GSizer3.ValueBoxWidth = 38
        Me.GSizer3.ValueStrFormat = "{0}"
        Me.GSizer3.ValueToDisplay = TextShadowPlugin.gSizer.eValueToDisplay.Value
        '
        'FlyoutColorAplha1
        '
        Me.FlyoutColorAplha1.A = 255
        Me.FlyoutColorAplha1.B = 255
        Me.FlyoutColorAplha1.CurrentColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FlyoutColorAplha1.G = 255
        Me.FlyoutColorAplha1.HtmlColor = "#FFFFFF"
        Me.FlyoutColorAplha1.Location = New System.Drawing.Point(3, 51)
        Me.FlyoutColorAplha1.Name = "FlyoutColorAplha1"
        Me.FlyoutColorAplha1.R = 255
        Me.FlyoutColorAplha1.Size = New System.Drawing.Size(116, 115)
        Me.FlyoutColorAplha1.TabIndex = 11
        '
        'GSizer4
        '
        Me.GSizer4.Animate = True
        Me.GSizer4.AnimateSpeed = 5
        Me.GSizer4.AValuePrecision = TextShadowPlugin.gSizer.eValuePrecision.e1
        Me.GSizer4.BackColor = System.Drawing.SystemColors.Window
        Me.GSizer4.BackGroundType = TextShadowPlugin.gSizer.eBackgroundType.Solid
        Me.GSizer4.BarWidth = 50
        Me.GSizer4.Increment = 1
        Me.GSizer4.Location = New System.Drawing.Point(195, 22)
        Me.GSizer4.Maximum = 100
        Me.GSizer4.Minimum = 0
        Me.GSizer4.Name = "GSizer4"
        Me.GSizer4.ResetValue = 100
        Me.GSizer4.Size = New System.Drawing.Size(55, 23)
        Me.GSizer4.TabIndex = 9
        Me.GSizer4.Text = "GSizer4"
        Me.GSizer4.Value = 0
        Me.GSizer4.ValueAdjusted = 0.0!
        Me.GSizer4.ValueBoxWidth = 38
        Me.GSizer4.ValueStrFormat = "{0}"
        Me.GSizer4.ValueToDisplay = TextShadowPlugin.gSizer.eValueToDisplay.Value
        '
        'Wb
        '
        Me.Wb.AllowWebBrowserDrop = False
        Me.Wb.IsWebBrowserContextMenuEnabled = False
        Me.Wb.Location = New System.Drawing.Point(269, 3)
        Me.Wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Wb.Name = "Wb"
        Me.Wb.ScrollBarsEnabled = False
        Me.Wb.Size = New System.Drawing.Size(187, 103)
        Me.Wb.TabIndex = 2
        Me.Wb.WebBrowserShortcutsEnabled = False
        '
        'Shadow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CmdCopy)
        Me.Controls.Add(Me.CmdPaste)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ComboColor2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ComboColor1)
        Me.Controls.Add(Me.GSizer1)
        Me.Controls.Add(Me.GSizer2)
        Me.Controls.Add(Me.GSizer3)
        Me.Controls.Add(Me.CmdInsert)
        Me.Controls.Add(Me.CmdNew)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.FlyoutColorAplha1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GSizer4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Wb)
        Me.Name = "Shadow"
        Me.Size = New System.Drawing.Size(459, 204)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Wb As System.Windows.Forms.WebBrowser
    Friend WithEvents GSizer1 As TextShadowPlugin.gSizer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GSizer2 As TextShadowPlugin.gSizer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GSizer3 As TextShadowPlugin.gSizer
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GSizer4 As TextShadowPlugin.gSizer
    Friend WithEvents FlyoutColorAplha1 As TextShadowPlugin.FlyoutColorAplha
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents CmdNew As System.Windows.Forms.Button
    Friend WithEvents CmdInsert As System.Windows.Forms.Button
    Friend WithEvents ComboColor1 As TextShadowPlugin.ComboColor
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ComboColor2 As TextShadowPlugin.ComboColor
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmdPaste As System.Windows.Forms.Button
    Friend WithEvents CmdCopy As System.Windows.Forms.Button

End Class
