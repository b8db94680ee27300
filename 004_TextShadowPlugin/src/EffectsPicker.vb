Imports System.IO
Imports System.Reflection

''' <summary>
''' The preset picker that Effectimages and GradientEffectsview share. It lists the built-in presets,
''' the XDocument properties of a presets class, and then the files in EffectsPath that match
''' FileExtension. Each entry shows its root's Title, or else the property's or file's name, with
''' its Image, a base64 JPEG, as a thumbnail; an entry whose image is missing or does not decode
''' shows no picture. Picking an entry raises EffectSelected with its document.
''' </summary>
Public Class EffectsPicker
    Inherits UserControl

    Public Event EffectSelected(ByVal doc As XDocument)

    Private WithEvents View As New ListView With {.Dock = DockStyle.Fill, .MultiSelect = False, .HideSelection = False}

    Public Sub New()
        Controls.Add(View)
    End Sub

    ''' <summary>
    ''' The folder of the user's own saved presets.
    ''' </summary>
    Public Property EffectsPath As String = String.Empty

    ''' <summary>
    ''' The file pattern of the user's presets, for example "*.boxshadow".
    ''' </summary>
    Public Property FileExtension As String = String.Empty

    ''' <summary>
    ''' The thumbnails; a new list is made on loading when none is set.
    ''' </summary>
    Public Property Images As ImageList
        Get
            Return View.LargeImageList
        End Get
        Set(ByVal value As ImageList)
            View.LargeImageList = value
        End Set
    End Property

    ''' <summary>
    ''' Lists the presets of the given class first, then, when withFiles is set, the files.
    ''' </summary>
    Protected Sub Fill(ByVal presets As Object, ByVal withFiles As Boolean)
        View.Items.Clear()
        If Images Is Nothing Then Images = New ImageList With {.ImageSize = New Size(64, 64), .ColorDepth = ColorDepth.Depth24Bit}
        Images.Images.Clear()
        For Each p As PropertyInfo In presets.GetType().GetProperties()
            If p.PropertyType Is GetType(XDocument) Then Add(DirectCast(p.GetValue(presets, Nothing), XDocument), p.Name)
        Next
        If withFiles AndAlso EffectsPath <> "" AndAlso Directory.Exists(EffectsPath) Then
            For Each f As String In Directory.GetFiles(EffectsPath, FileExtension)
                Try
                    Add(XDocument.Load(f), Path.GetFileNameWithoutExtension(f))
                Catch ex As Exception
                    ' A file that is no XML is not listed.
                End Try
            Next
        End If
    End Sub

    Private Sub Add(ByVal doc As XDocument, ByVal name As String)
        Dim title As XAttribute = doc.Root.Attribute("Title")
        Dim item As New ListViewItem(If(title IsNot Nothing AndAlso title.Value <> "", title.Value, name)) With {.Tag = doc}
        Try
            Images.Images.Add(New ImageTool().byteArrayToImage(Convert.FromBase64String(doc.Root.Attribute("Image").Value)))
            item.ImageIndex = Images.Images.Count - 1
        Catch ex As Exception
            ' Listed without a picture.
        End Try
        View.Items.Add(item)
    End Sub

    Private Sub View_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles View.SelectedIndexChanged
        If View.SelectedItems.Count > 0 Then RaiseEvent EffectSelected(DirectCast(View.SelectedItems(0).Tag, XDocument))
    End Sub
End Class
