''' <summary>
''' The preset picker of FrmShadow and FrmBoxShadow: the built-in text or box shadows, then the
''' user's files.
''' </summary>
Public Class Effectimages
    Inherits EffectsPicker

    Public Enum ShadowTemplate
        TextAndFolder
        BoxAndFolder
    End Enum

    Public Property Template As ShadowTemplate = ShadowTemplate.TextAndFolder

    Public Sub Loadimages()
        Fill(If(Template = ShadowTemplate.TextAndFolder, CObj(New TextShadowEffects()), New BoxShadowEffects()), True)
    End Sub
End Class
