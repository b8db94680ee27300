' Lists caption commands loaded from a URI in the grid DGw1 and exposes them by index, along with
' each caption's style entries. LoadCaptions clears the grid and list, then starts a
' Captionloader. When the loader raises CaptionLoaded, the handler adopts its list, raises this
' control's own CaptionLoaded and binds the grid. Grid clicks go out as CellClicked with the row
' index. SetEventHandler lets a late-bound object receive both events through its own CellClicked
' and CaptionLoaded methods, and RemoveEventHandler detaches them.
Namespace Movie
Public Class DatagridCaption

    Public Event CaptionLoaded()
    Public Event CellClicked(Index As Integer)

    Dim WithEvents Capt As Captionloader
    Private _sami As New List(Of ICaptionCommand)

    Public Property Sami() As List(Of ICaptionCommand)
        Get
            Return _sami
        End Get
        Set(ByVal value As List(Of ICaptionCommand))
            _sami = value
        End Set
    End Property

    ''' <summary>
    ''' Typed as Object so late-bound callers can read the caption without the interface; an index
    ''' out of range throws from the list.
    ''' </summary>
    Default Public ReadOnly Property Item(index As Integer) As Object
        Get
            Return Sami.Item(index)
        End Get
    End Property
    Public ReadOnly Property Count() As Integer
        Get
            Return Sami.Count
        End Get
    End Property

    Public Function StyleCount(Index As Integer) As Integer
        Return Sami.Item(Index).cssstyle.Count
    End Function
    Public ReadOnly Property StyleItem(index As Integer, CssIndex As Integer) As Object
        Get
            Return Sami.Item(index).cssstyle.Item(CssIndex)
        End Get
    End Property

    Public Sub Clear()
        ' Unbinds the grid before the list it displays is emptied.
        DGw1.DataSource = Nothing
        Sami.Clear()
    End Sub

    Public Sub LoadCaptions(PathUrl As String)
        Clear()
        ' Because Capt is declared WithEvents, assigning a new loader moves the CaptionLoaded
        ' handler to it, so the previous loader's events no longer reach this control.
        Capt = New Smallcaption.Movie.Captionloader()
        ' A string that is not an absolute URI makes the Uri constructor throw to the caller.
        Capt.LoadCaptions(New Uri(PathUrl))
    End Sub

    Public Sub MarkRow(Index As Integer)
        Try
            Dim iCount As Integer = DGw1.Rows.Count
            ' With 5 rows and Index 2, row 2 turns light cyan and rows 0, 1, 3 and 4 get the
            ' window color. A negative Index passes this test and resets every row, while Index 5
            ' or more changes nothing.
            If iCount > 0 And Index <= iCount - 1 Then
                For i As Integer = 0 To iCount - 1
                    If i = Index Then
                        DGw1.Rows(Index).DefaultCellStyle.BackColor = Color.LightCyan
                    Else
                        DGw1.Rows(i).DefaultCellStyle.BackColor = SystemColors.Window
                    End If

                Next
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Capt_CaptionLoaded(captions As System.Collections.Generic.List(Of ICaptionCommand)) Handles Capt.CaptionLoaded
        Try
            ' Takes the loader's list object itself, so Item, Count and Clear then work on that
            ' same list.
            _sami = captions
            While Sami.Count <> captions.Count
            End While

            ' Subscribers are notified before the grid is bound, but Item and Count already read
            ' the new list.
            RaiseEvent CaptionLoaded()
            DGw1.DataSource = Sami
            DGw1.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGw1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGw1.CellClick
        Try
            ' A click on the column header row has RowIndex -1, which is passed on unchanged.
            RaiseEvent CellClicked(e.RowIndex)
        Catch ex As Exception

        End Try
    End Sub

    ' AddressOf on a late-bound object makes a new delegate each time, so the ones added are kept for removal.
    Private vb6Clicked As New Dictionary(Of Object, CellClickedEventHandler)
    Private vb6Loaded As New Dictionary(Of Object, CaptionLoadedEventHandler)

    Public Sub SetEventHandler(VB6FormOrClassEvent As Object)
        Try
            vb6Clicked(VB6FormOrClassEvent) = AddressOf VB6FormOrClassEvent.CellClicked
            vb6Loaded(VB6FormOrClassEvent) = AddressOf VB6FormOrClassEvent.CaptionLoaded
            AddHandler CellClicked, vb6Clicked(VB6FormOrClassEvent)
            AddHandler CaptionLoaded, vb6Loaded(VB6FormOrClassEvent)
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine(ex.Message)
        End Try
    End Sub

    Public Sub RemoveEventHandler(VB6FormOrClassEvent As Object)
        Try
            ' Objects that were never registered are skipped. Their entries are not deleted here,
            ' so the dictionaries keep a reference to each registered object.
            If vb6Clicked.ContainsKey(VB6FormOrClassEvent) Then RemoveHandler CellClicked, vb6Clicked(VB6FormOrClassEvent)
            If vb6Loaded.ContainsKey(VB6FormOrClassEvent) Then RemoveHandler CaptionLoaded, vb6Loaded(VB6FormOrClassEvent)
        Catch ex As Exception
            System.Diagnostics.Debug.WriteLine(ex.Message)
        End Try
    End Sub
    Public ReadOnly Property Hwnd As Integer
        Get
            ' The control's window handle narrowed to Integer for callers that take a 32-bit
            ' handle.
            Return Me.Handle.ToInt32
        End Get
    End Property
#Region "Show Close"
    Public Overloads Sub Show()
        Me.Visible = True
        Me.BringToFront()

        MyBase.Show()
    End Sub
    Overloads Sub Close()
        ' Close disposes the control, so it cannot be shown again afterwards.
        Me.Dispose()
    End Sub
#End Region
End Class
End Namespace
