' Example host: plays the host editor's part for the TextShadowPlugin dialogs. Select CSS in the
' text box and open a dialog from the menu; OK writes the edited CSS back over the selection.
Imports TextShadowPlugin

Module Program
    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New HostForm())
    End Sub
End Module

''' <summary>
''' The host's ITextHost over a TextBox's selection.
''' </summary>
Public Class TextBoxHost
    Implements SHNC.ITextHost

    Private ReadOnly Box As TextBox

    Public Sub New(ByVal box As TextBox)
        Me.Box = box
    End Sub

    Public Property SelectedText As String Implements SHNC.ITextHost.SelectedText
        Get
            Return Box.SelectedText
        End Get
        Set(ByVal value As String)
            Box.SelectedText = value
        End Set
    End Property
End Class

Public Class HostForm
    Inherits Form

    Private ReadOnly Editor As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Both, .HideSelection = False, .Font = New Font(FontFamily.GenericMonospace, 10),
        .Text = "text-shadow: 2px 2px 4px #ff0000, -1px -1px 0px rgba(0,0,255,0.5);" & vbCrLf &
                "box-shadow: inset 0px 0px 10px #000000, 5px 5px 5px rgba(0,0,0,0.5);" & vbCrLf &
                "linear-gradient(45deg,rgba(255,0,0,1) 0%,rgba(0,0,255,1) 100%)" & vbCrLf &
                "radial-gradient(circle at center,red 0%,yellow 100%)" & vbCrLf}

    Public Sub New()
        Text = "TextShadowPlugin example host"
        ClientSize = New Size(640, 300)
        Dim host As New TextBoxHost(Editor)
        Dim menu As New MenuStrip()
        menu.Items.Add("Text shadow...", Nothing, Sub() Open(New FrmShadow(host)))
        menu.Items.Add("Box shadow...", Nothing, Sub() Open(New FrmBoxShadow(host)))
        menu.Items.Add("Gradient...", Nothing, Sub() Open(New FrmGradient(host)))
        Controls.Add(Editor)
        Controls.Add(menu)
        MainMenuStrip = menu
        ' The text box selects all its text when it takes the focus; start with nothing selected.
        AddHandler Shown, Sub() Editor.Select(0, 0)
    End Sub

    Private Sub Open(ByVal dialog As Form)
        Using dialog
            dialog.ShowDialog(Me)
        End Using
        ' Under Mono a dialog that disposes itself, as FrmGradient does, leaves its owner disabled.
        Enabled = True
    End Sub
End Class
