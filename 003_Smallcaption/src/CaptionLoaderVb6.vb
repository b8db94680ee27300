''' <summary>
''' Wraps a Captionloader so a late-bound host can load captions and be told when they are ready.
''' LoadCaptions empties the current list, starts a fresh loader on the given URI, and waits for its
''' CaptionLoaded event. The handler takes over the loader's list as Sami and raises this class's
''' parameterless CaptionLoaded. Item, Count, StyleCount and StyleItem all read from Sami.
''' SetEventHandler attaches that event to a CaptionLoaded method on the object it is passed.
''' </summary>
Public Class CaptionLoaderVb6

    ''' <summary>
    ''' The whole list is replaced when loading completes, so a reference taken earlier through Sami
    ''' keeps pointing at the old list.
    ''' </summary>
    Private _sami As List(Of ICaptionCommand) = New List(Of ICaptionCommand)

    Public Event CaptionLoaded()


#Region "Imports -> listeners"

    Public Sub New()

    End Sub

    Private WithEvents Capt As Captionloader

#End Region

#Region "Properties"

    Public Property Sami As List(Of ICaptionCommand)
        Get
            Return _sami
        End Get
        Set(value As List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property

    ''' <summary>
    ''' Indexes go straight to the List, so a value outside 0 to Count - 1 throws instead of
    ''' returning Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As Object
        Get

            Return Me.Sami(index)

        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get

            Return Me.Sami.Count

        End Get
    End Property

    Public Function StyleCount(ByVal Index As Integer) As Integer

        Return Me.Sami(Index).cssstyle.Count()

    End Function

    Public ReadOnly Property StyleItem(ByVal index As Integer, ByVal CssIndex As Integer) As Object
        Get

            Return Me.Sami(index).cssstyle(CssIndex)

        End Get
    End Property


#End Region

    ' Public Functions
    Public Sub Clear()

        Me.Sami.Clear()

    End Sub

    Public Sub LoadCaptions(ByVal PathUrl As String)

        ' Empties, in place, whatever list Sami holds at that moment, including one received from
        ' an earlier load.
        Me.Clear()

        ' Assigning to the WithEvents field moves the handler to the new loader, so only the
        ' latest load's completion reaches Capt_CaptionLoaded.
        Capt = New Captionloader()

        ' A malformed PathUrl makes the Uri constructor throw, and the exception reaches the
        ' caller because nothing here catches it.
        Capt.LoadCaptions(New Uri(PathUrl))

    End Sub


    Private Sub Capt_CaptionLoaded(ByVal captions As System.Collections.Generic.List(Of ICaptionCommand)) Handles Capt.CaptionLoaded

        Try

            _sami = captions


            ' Sami was just set to the same list as captions, so both counts match and the loop
            ' ends at once.
            While Me.Sami.Count <> captions.Count

            End While

            ' An exception thrown by a listener is swallowed by the empty Catch.
            RaiseEvent CaptionLoaded()

        Catch ex As Exception

        End Try

    End Sub

    Public Sub SetEventHandler(ByVal VB6FormOrClassEvent As Object)

        Try
            ' If binding to the passed object fails, the message goes to debug output and the
            ' caller gets no exception.
            AddHandler Me.CaptionLoaded, AddressOf VB6FormOrClassEvent.CaptionLoaded

        Catch vbE As Exception
            System.Diagnostics.Debug.WriteLine(vbE.Message)

        End Try

    End Sub

    Public Sub RemoveEventHandler(ByVal VB6FormOrClassEvent As Object)

        Try
            RemoveHandler Me.CaptionLoaded, AddressOf VB6FormOrClassEvent.CaptionLoaded

        Catch vbE As Exception
            System.Diagnostics.Debug.WriteLine(vbE.Message)

        End Try

    End Sub
End Class
