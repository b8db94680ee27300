' Contract for a parser that reads caption text from a reader, fills the Sami list and announces
' it through CaptionLoaded.
Imports System.Collections.Generic
Imports System.IO

Public Interface ICaptionPaser
    Property Sami() As List(Of ICaptionCommand)

    Event CaptionLoaded(ByVal captions As List(Of ICaptionCommand))
    Sub ParseCaptionData(ByVal data As StringReader)
End Interface
