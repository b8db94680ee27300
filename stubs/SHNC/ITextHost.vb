' Stand-in for the host editor's SDK, which is not here: only the text-host interface that the
' TextShadowPlugin dialogs are handed. A host implements it over its editor's selection.
Namespace SHNC

    ''' <summary>
    ''' The host's editor: the dialogs read the selected CSS on opening and write the edited CSS back.
    ''' </summary>
    Public Interface ITextHost
        Property SelectedText As String
    End Interface

End Namespace
