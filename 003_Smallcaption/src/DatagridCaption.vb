' Shows loaded captions in the grid DGw1 and reports grid clicks to a host. Loading works as in
' the VB6 loader: LoadCaptions clears Sami and starts a new Captionloader. Its completion handler
' adopts the returned list, raises CaptionLoaded and then binds the list to the grid. MarkRow
' highlights one row. A click on a cell raises CellClicked with the row index. SetEventHandler
' attaches both events to methods of the same names on a late-bound host.
Imports System.Windows.Forms

Public Class DatagridCaption

    ''' <summary>
    ''' Replaced by the loader's list on completion, and that list becomes the grid's data source.
    ''' </summary>
    Private _sami As List(Of ICaptionCommand) = New List(Of ICaptionCommand)

    Public Event CaptionLoaded()
    Public Event CellClicked(ByVal Index As Integer)


#Region "Imports -> listeners"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Reassigned on every LoadCaptions, which detaches the handler from the previous loader.
    ''' </summary>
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

        Me.Clear()

        Capt = New Captionloader()

        Capt.LoadCaptions(New Uri(PathUrl))

    End Sub

    ''' <summary>
    ''' Example: with 5 rows and Index 2, row 2 turns LightCyan and rows 0, 1, 3 and 4 go back to
    ''' the window colour. With Index -1 no row matches, so every row is reset. With Index 5 or
    ''' more, nothing changes.
    ''' </summary>
    Public Sub MarkRow(ByVal Index As Integer)

        Try

            Dim cp As Integer = DGw1.Rows.Count
            If cp > 0 And Index <= cp - 1 Then

                For y As Integer = 0 To cp - 1
                    If y = Index Then
                        DGw1.Rows(Index).DefaultCellStyle.BackColor = Color.LightCyan
                    Else
                        DGw1.Rows(y).DefaultCellStyle.BackColor = SystemColors.Window
                    End If

                Next

            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub Capt_CaptionLoaded(ByVal captions As System.Collections.Generic.List(Of ICaptionCommand)) Handles Capt.CaptionLoaded

        Try

            _sami = captions


            While Me.Sami.Count <> captions.Count

            End While

            ' Raised before the grid is bound, so a listener's handler runs while the grid still
            ' shows the previous rows.
            RaiseEvent CaptionLoaded()

            ' Each caption becomes a row, so grid row indexes line up with the indexes used by
            ' Item, MarkRow and CellClicked.
            DGw1.DataSource = Sami

            DGw1.Refresh()


        Catch ex As Exception

        End Try

    End Sub

    Private Sub DGw1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGw1.CellClick

        Try
            ' DataGridView reports -1 as RowIndex for a header click, and that value is passed on
            ' unchanged.
            RaiseEvent CellClicked(e.RowIndex)

        Catch ex As Exception

        End Try


    End Sub



    Public Sub SetEventHandler(ByVal VB6FormOrClassEvent As Object)

        Try
            ' Both handlers share one Try, so if the second AddHandler fails, the first stays
            ' attached.
            AddHandler Me.CaptionLoaded, AddressOf VB6FormOrClassEvent.CaptionLoaded
            AddHandler Me.CellClicked, AddressOf VB6FormOrClassEvent.CellClicked

        Catch vbE As Exception
            System.Diagnostics.Debug.WriteLine(vbE.Message)

        End Try

    End Sub

    Public Sub RemoveEventHandler(ByVal VB6FormOrClassEvent As Object)

        Try
            RemoveHandler Me.CaptionLoaded, AddressOf VB6FormOrClassEvent.CaptionLoaded
            RemoveHandler Me.CellClicked, AddressOf VB6FormOrClassEvent.CellClicked

        Catch vbE As Exception
            System.Diagnostics.Debug.WriteLine(vbE.Message)

        End Try

    End Sub


#Region "properties"


    Public ReadOnly Property Hwnd As Integer
        Get
            ' Reading Handle creates the control's window handle if it does not exist yet.
            Return Me.Handle.ToInt32()

        End Get

    End Property

    Public Sub Show()
        Me.Visible = True
        Me.BringToFront()
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Disposes the control, so it cannot be shown again afterwards.
    ''' </summary>
    Public Sub Close()
        Me.Dispose()
    End Sub

#End Region

End Class
