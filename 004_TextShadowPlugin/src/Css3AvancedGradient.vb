' A user control for editing CSS3 gradients: its fields hold the designer-placed lists, property
' grid, buttons, menu items and the GradientEffectsview1 template viewer, and its properties
' forward visibility, template, file extension and path settings to those child controls. Css
' turns the gradlist collection into CSS text by joining each item's Css string. Assigning Css
' parses new source into gradlist, clearing it first unless addtoend is set. addtoend is reset
' after every non-empty assignment.
Partial Public Class Css3AvancedGradient
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and
    ''' re-wires those handlers whenever a field is given a new control instance.
    ''' </summary>
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InsertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadialGradientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinearGradientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddColorItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Template, FileExtension, EffectsPath, TemplateviewVisible and loadTemplates all go through
    ''' this field, so any of them throws NullReferenceException while it is Nothing.
    ''' </summary>
    Friend WithEvents GradientEffectsview1 As TextShadowPlugin.GradientEffectsview
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PreviewOptionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SingleGradientPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GradientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteAddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RemoveSelectedItemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoveSelectedItemUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveSelectedItemDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveSelectedColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoveColorUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveColorDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopySelectedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Show or Hide the TableLayoutPanel1 child
    ''' </summary>
    Property ButtonsVisible As Boolean
        Get
            ' Control.Visible reads back False whenever any parent is hidden, so after setting
            ' True this still returns False while this user control itself is not shown.
            Return TableLayoutPanel1.Visible
        End Get
        Set(value As Boolean)
            ' Only the panel's own flag is changed here; the buttons inside keep their own Visible
            ' values and reappear with the panel.
            TableLayoutPanel1.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Show or Hide GradientEffectsview1 child
    ''' </summary>
    Property TemplateviewVisible As Boolean
        Get
            ' As with ButtonsVisible, the getter reflects the whole parent chain, not just the
            ' value last assigned.
            Return GradientEffectsview1.Visible
        End Get
        Set(value As Boolean)
            GradientEffectsview1.Visible = value
        End Set
    End Property
    ''' <summary>
    ''' Sets or returns the templates for the templateview
    ''' </summary>
    ''' <value>A value of GradientEffectsview.EffectTemplate</value>
    ''' <returns>A value of GradientEffectsview.EffectTemplate</returns>
    Property Template As GradientEffectsview.EffectTemplate
        Get
            ' No copy is kept in this control, so reading Template always returns whatever the
            ' viewer currently holds, including changes made through the viewer directly.
            Return GradientEffectsview1.Template
        End Get
        Set(value As GradientEffectsview.EffectTemplate)
            GradientEffectsview1.Template = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the used file extension for the templates
    ''' </summary>
    ''' <value>A string</value>
    ''' <returns>A string</returns>
    Property FileExtension As String
        Get
            Return GradientEffectsview1.FileExtension
        End Get
        Set(value As String)
            ' The value is stored only on the viewer; this control keeps no field of its own for
            ' it.
            GradientEffectsview1.FileExtension = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the used template path
    ''' </summary>
    ''' <value>A string</value>
    ''' <returns>A string</returns>
    Property EffectsPath As String
        Get
            Return GradientEffectsview1.EffectsPath
        End Get
        Set(value As String)
            ' Like FileExtension, this is passed straight to the viewer; assigning it does not
            ' reload the templates by itself.
            GradientEffectsview1.EffectsPath = value
        End Set
    End Property

    ''' <summary>
    ''' start to load the templateviewer images and data
    ''' </summary>
    Public Sub loadTemplates()
        Try
            ' Any exception from loading the templates is passed on to the caller,
            ' so callers are told when templates failed to load.
            GradientEffectsview1.Loadimages()
        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, unlike Throw
            ' ex.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns the CSS3 Code for the generated gradient or sets a source to parse from
    ''' In the set mode, you must use the full source code, with -ms- and/or -o prefix(es)
    ''' </summary>
    Public Property Css() As String
        Get
            ' With an empty gradlist the loop never runs and the getter returns an empty string,
            ' not a lone ";".
            Dim results As String = String.Empty
            Dim idx As Integer
            Try
                For idx = 0 To gradlist.Count - 1
                    ' Every item but the last is followed by a comma and the last by a semicolon,
                    ' so items with Css "a" and "b" give "a,b;". IIf evaluates both branches and
                    ' returns Object, which is then joined as text.
                    results = results & gradlist.Item(idx).Css & IIf(idx < gradlist.Count - 1, ",", ";")
                Next
            Catch ex As Exception

            End Try

            ' If any item throws while its Css is built, the exception is swallowed and the text
            ' joined so far is returned, without the closing semicolon.
            Return results
        End Get
        Set(ByVal Value As String)
            ' In Visual Basic Nothing compares equal to "", so assigning either Nothing or an
            ' empty string leaves gradlist and addtoend untouched.
            If Value <> "" Then
                ' When addtoend is True, the parsed gradients are appended after the existing ones
                ' instead of replacing them.
                If addtoend = False Then gradlist.Clear()
                ParseSource(Value)
                ' The flag is cleared after each parse, so one append-mode assignment is followed
                ' by replace-mode assignments. For example, with addtoend True and two gradients
                ' in the list, parsing one more gives three, and the next assignment clears the
                ' list first.
                addtoend = False
            End If

        End Set
    End Property
End Class
