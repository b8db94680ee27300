''' <summary>
''' The preset picker of Css3AvancedGradient: the built-in gradients (embed), or those and the
''' user's files (All).
''' </summary>
Public Class GradientEffectsview
    Inherits EffectsPicker

    Public Enum EffectTemplate
        embed
        All
    End Enum

    Public Property Template As EffectTemplate = EffectTemplate.embed

    Public Sub Loadimages()
        Fill(New GradientEffects(), Template = EffectTemplate.All)
    End Sub
End Class
