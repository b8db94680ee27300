''' <summary>
''' Holds one script command as three independent strings, Time, Command and Caption, each stored in
''' its own private field with no validation; the loaders fill them from the XML attributes Time,
''' Type and Command.
''' </summary>
Public Class scriptcommands

#Region "Fields"
    Private _TitleID As String
    Public Property Time() As String
        Get
            Return _TitleID
        End Get
        Set(ByVal value As String)
            _TitleID = value
        End Set
    End Property

    Private _Artist As String
    Public Property Command() As String
        Get
            Return _Artist
        End Get
        Set(ByVal value As String)
            _Artist = value
        End Set
    End Property

    Private _Title As String
    Public Property Caption() As String
        Get
            Return _Title
        End Get
        Set(ByVal value As String)
            _Title = value
        End Set
    End Property
#End Region
End Class
