' Parser contract within the Movie namespace, typed against the Movie caption interface; it fills
' Sami from a reader and raises CaptionLoaded.
Imports System.Collections.Generic
Imports System.IO
Namespace Movie
Public Interface ICaptionPaser
    Property Sami() As List(Of ICaptionCommand)
    Event CaptionLoaded(ByVal captions As List(Of ICaptionCommand))
    Sub ParseCaptionData(ByVal data As StringReader)
End Interface
End Namespace
