Partial Class Css3AvancedGradient
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PropertyGrid2 = New System.Windows.Forms.PropertyGrid
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveSelectedColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.MoveColorUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoveColorDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GradientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopySelectedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.PasteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteAddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.RemoveSelectedItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.MoveSelectedItemUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoveSelectedItemDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.MovetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RadialGradientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinearGradientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddColorItemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviewOptionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SingleGradientPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label4 = New System.Windows.Forms.Label
        Me.GradientEffectsview1 = New GradientEffectsview
        Me.Wb = New System.Windows.Forms.WebBrowser
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PropertyGrid2
        '
        Me.PropertyGrid2.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGrid2.Location = New System.Drawing.Point(471, 50)
        Me.PropertyGrid2.Name = "PropertyGrid2"
        Me.PropertyGrid2.Size = New System.Drawing.Size(221, 295)
        Me.PropertyGrid2.TabIndex = 12
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Location = New System.Drawing.Point(364, 44)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(101, 303)
        Me.ListBox3.TabIndex = 11
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.LineColor = System.Drawing.SystemColors.ControlDark
        Me.PropertyGrid1.Location = New System.Drawing.Point(151, 49)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.Size = New System.Drawing.Size(207, 296)
        Me.PropertyGrid1.TabIndex = 10
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(8, 43)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(137, 303)
        Me.ListBox1.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Gradient Items"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(151, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Selected Gradient"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(364, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Gradient Colors"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button5, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button6, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button7, 6, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(8, 352)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(568, 30)
        Me.TableLayoutPanel1.TabIndex = 17
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Clear"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(84, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Add Radial"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(165, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Add Linear"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(246, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Remove"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(327, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "Paste"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(408, 3)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Paste Add"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(489, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "Copy"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.InsertToolStripMenuItem, Me.PreviewOptionToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1118, 24)
        Me.MenuStrip1.TabIndex = 18
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(103, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripMenuItem2, Me.ColorToolStripMenuItem, Me.GradientToolStripMenuItem, Me.ToolStripMenuItem3, Me.MovetToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.CopyToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(116, 6)
        '
        'ColorToolStripMenuItem
        '
        Me.ColorToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveSelectedColorToolStripMenuItem, Me.ToolStripMenuItem6, Me.MoveColorUpToolStripMenuItem, Me.MoveColorDownToolStripMenuItem})
        Me.ColorToolStripMenuItem.Name = "ColorToolStripMenuItem"
        Me.ColorToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.ColorToolStripMenuItem.Text = "Color"
        '
        'RemoveSelectedColorToolStripMenuItem
        '
        Me.RemoveSelectedColorToolStripMenuItem.Name = "RemoveSelectedColorToolStripMenuItem"
        Me.RemoveSelectedColorToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.RemoveSelectedColorToolStripMenuItem.Text = "Remove Selected Color"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(193, 6)
        '
        'MoveColorUpToolStripMenuItem
        '
        Me.MoveColorUpToolStripMenuItem.Name = "MoveColorUpToolStripMenuItem"
        Me.MoveColorUpToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.MoveColorUpToolStripMenuItem.Text = "Move Color Up"
        '
        'MoveColorDownToolStripMenuItem
        '
        Me.MoveColorDownToolStripMenuItem.Name = "MoveColorDownToolStripMenuItem"
        Me.MoveColorDownToolStripMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.MoveColorDownToolStripMenuItem.Text = "Move Color Down"
        '
        'GradientToolStripMenuItem
        '
        Me.GradientToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopyToolStripMenuItem1, Me.CopySelectedToolStripMenuItem, Me.ToolStripMenuItem1, Me.PasteToolStripMenuItem1, Me.PasteAddToolStripMenuItem, Me.ToolStripMenuItem4, Me.RemoveSelectedItemToolStripMenuItem, Me.ToolStripMenuItem5, Me.MoveSelectedItemUpToolStripMenuItem, Me.MoveSelectedItemDownToolStripMenuItem})
        Me.GradientToolStripMenuItem.Name = "GradientToolStripMenuItem"
        Me.GradientToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.GradientToolStripMenuItem.Text = "Gradient"
        '
        'CopyToolStripMenuItem1
        '
        Me.CopyToolStripMenuItem1.Name = "CopyToolStripMenuItem1"
        Me.CopyToolStripMenuItem1.Size = New System.Drawing.Size(212, 22)
        Me.CopyToolStripMenuItem1.Text = "Copy"
        '
        'CopySelectedToolStripMenuItem
        '
        Me.CopySelectedToolStripMenuItem.Name = "CopySelectedToolStripMenuItem"
        Me.CopySelectedToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.CopySelectedToolStripMenuItem.Text = "Copy Selected"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(209, 6)
        '
        'PasteToolStripMenuItem1
        '
        Me.PasteToolStripMenuItem1.Name = "PasteToolStripMenuItem1"
        Me.PasteToolStripMenuItem1.Size = New System.Drawing.Size(212, 22)
        Me.PasteToolStripMenuItem1.Text = "Paste"
        '
        'PasteAddToolStripMenuItem
        '
        Me.PasteAddToolStripMenuItem.Name = "PasteAddToolStripMenuItem"
        Me.PasteAddToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.PasteAddToolStripMenuItem.Text = "Paste Add"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(209, 6)
        '
        'RemoveSelectedItemToolStripMenuItem
        '
        Me.RemoveSelectedItemToolStripMenuItem.Name = "RemoveSelectedItemToolStripMenuItem"
        Me.RemoveSelectedItemToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.RemoveSelectedItemToolStripMenuItem.Text = "Remove Selected Item"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(209, 6)
        '
        'MoveSelectedItemUpToolStripMenuItem
        '
        Me.MoveSelectedItemUpToolStripMenuItem.Name = "MoveSelectedItemUpToolStripMenuItem"
        Me.MoveSelectedItemUpToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MoveSelectedItemUpToolStripMenuItem.Text = "Move Selected Item Up"
        '
        'MoveSelectedItemDownToolStripMenuItem
        '
        Me.MoveSelectedItemDownToolStripMenuItem.Name = "MoveSelectedItemDownToolStripMenuItem"
        Me.MoveSelectedItemDownToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.MoveSelectedItemDownToolStripMenuItem.Text = "Move Selected Item Down"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(116, 6)
        '
        'MovetToolStripMenuItem
        '
        Me.MovetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UpToolStripMenuItem, Me.DownToolStripMenuItem})
        Me.MovetToolStripMenuItem.Name = "MovetToolStripMenuItem"
        Me.MovetToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.MovetToolStripMenuItem.Text = "Move"
        '
        'UpToolStripMenuItem
        '
        Me.UpToolStripMenuItem.Name = "UpToolStripMenuItem"
        Me.UpToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.UpToolStripMenuItem.Text = "Up"
        '
        'DownToolStripMenuItem
        '
        Me.DownToolStripMenuItem.Name = "DownToolStripMenuItem"
        Me.DownToolStripMenuItem.Size = New System.Drawing.Size(105, 22)
        Me.DownToolStripMenuItem.Text = "Down"
        '
        'InsertToolStripMenuItem
        '
        Me.InsertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RadialGradientToolStripMenuItem, Me.LinearGradientToolStripMenuItem, Me.AddColorItemToolStripMenuItem})
        Me.InsertToolStripMenuItem.Name = "InsertToolStripMenuItem"
        Me.InsertToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.InsertToolStripMenuItem.Text = "Insert"
        '
        'RadialGradientToolStripMenuItem
        '
        Me.RadialGradientToolStripMenuItem.Name = "RadialGradientToolStripMenuItem"
        Me.RadialGradientToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.RadialGradientToolStripMenuItem.Text = "Radial Gradient"
        '
        'LinearGradientToolStripMenuItem
        '
        Me.LinearGradientToolStripMenuItem.Name = "LinearGradientToolStripMenuItem"
        Me.LinearGradientToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.LinearGradientToolStripMenuItem.Text = "Linear Gradient"
        '
        'AddColorItemToolStripMenuItem
        '
        Me.AddColorItemToolStripMenuItem.Name = "AddColorItemToolStripMenuItem"
        Me.AddColorItemToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.AddColorItemToolStripMenuItem.Text = "Add color Item"
        '
        'PreviewOptionToolStripMenuItem
        '
        Me.PreviewOptionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleGradientPreviewToolStripMenuItem})
        Me.PreviewOptionToolStripMenuItem.Name = "PreviewOptionToolStripMenuItem"
        Me.PreviewOptionToolStripMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.PreviewOptionToolStripMenuItem.Text = "Preview Option"
        '
        'SingleGradientPreviewToolStripMenuItem
        '
        Me.SingleGradientPreviewToolStripMenuItem.CheckOnClick = True
        Me.SingleGradientPreviewToolStripMenuItem.Name = "SingleGradientPreviewToolStripMenuItem"
        Me.SingleGradientPreviewToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.SingleGradientPreviewToolStripMenuItem.Text = "Single Gradient Preview"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(468, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Selected Color Item"
        '
        'GradientEffectsview1
        '
        Me.GradientEffectsview1.EffectsPath = ""
        Me.GradientEffectsview1.FileExtension = "*.gradient"
        Me.GradientEffectsview1.Images = Nothing
        Me.GradientEffectsview1.Location = New System.Drawing.Point(992, 50)
        Me.GradientEffectsview1.Name = "GradientEffectsview1"
        Me.GradientEffectsview1.Size = New System.Drawing.Size(117, 297)
        Me.GradientEffectsview1.TabIndex = 19
        Me.GradientEffectsview1.Template = GradientEffectsview.EffectTemplate.embed
        '
        'Wb
        '
        Me.Wb.AllowWebBrowserDrop = False
        Me.Wb.IsWebBrowserContextMenuEnabled = False
        Me.Wb.Location = New System.Drawing.Point(698, 50)
        Me.Wb.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Wb.Name = "Wb"
        Me.Wb.ScrollBarsEnabled = False
        Me.Wb.Size = New System.Drawing.Size(288, 297)
        Me.Wb.TabIndex = 13
        Me.Wb.WebBrowserShortcutsEnabled = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Css3AvancedGradient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GradientEffectsview1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Wb)
        Me.Controls.Add(Me.PropertyGrid2)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.PropertyGrid1)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "Css3AvancedGradient"
        Me.Size = New System.Drawing.Size(1118, 390)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Wb As System.Windows.Forms.WebBrowser
    Friend WithEvents PropertyGrid2 As System.Windows.Forms.PropertyGrid
End Class
