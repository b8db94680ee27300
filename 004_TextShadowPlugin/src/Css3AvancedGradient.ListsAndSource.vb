' Keeps a bound list of gradient objects and lets the user edit them through two linked
' list/property-grid pairs. ListBox1 shows the list and feeds the selected gradient to
' PropertyGrid1. Its SelectedObjectsChanged handler then binds that gradient's stops to ListBox3,
' whose selected stop goes to PropertyGrid2. Any list change, gradient property change or timer
' tick calls Build. ParseSource reads CSS text, pulls out each gradient function, strips its name
' and opening parenthesis, and hands the rest to ParseRadGrad or ParseLinear.
Option Compare Text
Imports System.ComponentModel
Partial Public Class Css3AvancedGradient
    Inherits System.Windows.Forms.UserControl

    Private addtoend As Boolean = False
    Private _effectspath As String = String.Empty

    ''' <summary>
    ''' WithEvents lets gradlist_ListChanged fire on every add, remove or reset. The constructor
    ''' replaces this instance before binding it, and the handler follows the new instance.
    ''' </summary>
    Private WithEvents gradlist As New BindingList(Of IGradient)

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Clear raises ListChanged, so Build runs on the empty list.
            gradlist.Clear()
            PropertyGrid1.SelectedObject = Nothing
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            Dim r As New MsRadialGradient
            ' Edits made to this gradient in PropertyGrid1 trigger Build through this handler.
            AddHandler r.PropertyChanged, AddressOf PropertyChanged
            With r.GradientStops
                ' A new radial gradient starts with two stops: opaque white at 0 and opaque black
                ' at 100.
                .Add(New MSGradientStopsitem With {.Color = Color.FromArgb(255, 255, 255, 255), .ColorStop = 0})
                .Add(New MSGradientStopsitem With {.Color = Color.FromArgb(255, 0, 0, 0), .ColorStop = 100})
            End With
            gradlist.Add(r)
            Dim i As Integer = gradlist.Count - 1
            Dim lds = ListBox1.DataSource

            ' Adding an item may leave the current selection unchanged, so this call pushes the
            ' selected item into PropertyGrid1 by hand.
            ListBox1_SelectedIndexChanged(Me, e)

        Catch ex As Exception

        End Try
    End Sub

    Public Sub New()
        InitializeComponent()
        ' Sets the UI thread's culture to en-US, so numbers converted to text use a period as the
        ' decimal separator.
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.GetCultureInfo("en-US")
        gradlist = New BindingList(Of IGradient)
        ListBox1.DisplayMember = "Name"
        ListBox1.DataSource = gradlist


    End Sub

    Private Sub PropertyGrid1_SelectedObjectsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PropertyGrid1.SelectedObjectsChanged
        Try
            Dim o = PropertyGrid1.SelectedObject
            If o Is Nothing Then
                ListBox3.DataSource = Nothing
                Exit Sub
            End If
            ' Only exact type matches are handled; a subclass of either gradient type would leave
            ' ListBox3 unchanged.
            If o.GetType Is GetType(MSLineargradient) Then
                Dim z = TryCast(o, MSLineargradient)
                ListBox3.DataSource = z.GradientStops
                ListBox3.DisplayMember = "Color"
                ' The preview is redrawn here only while the single-gradient menu option is
                ' checked.
                If SingleGradientPreviewToolStripMenuItem.Checked = True Then
                    Singlebuild(z.Css)
                End If
            ElseIf o.GetType Is GetType(MsRadialGradient) Then
                Dim z = TryCast(o, MsRadialGradient)
                ListBox3.DataSource = z.GradientStops
                ListBox3.DisplayMember = "Color"
                If SingleGradientPreviewToolStripMenuItem.Checked = True Then
                    Singlebuild(z.Css)
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Singlebuild(ByVal value As String)
        ' The gradient CSS becomes one background-image declaration, and getHtml wraps it into the
        ' page shown in Wb.
        Dim s As String = "background-image: " & value & ";"
        Wb.DocumentText = getHtml(s)
    End Sub
    Private Sub ListBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.Click
        Try
            ' DataSource is typed Object, so Count and Item are late-bound. A SelectedIndex of -1
            ' makes Item throw, and the Catch swallows that.
            If ListBox3.DataSource.Count > 0 Then
                PropertyGrid2.SelectedObject = ListBox3.DataSource.Item(ListBox3.SelectedIndex)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ListBox1_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DataSourceChanged
        Try
            If ListBox1.DataSource Is Nothing Then
                PropertyGrid1.SelectedObject = Nothing
                Exit Sub
            End If
            If ListBox1.DataSource Is Nothing Then Exit Sub

            ' Rebinding the list selects its first gradient in PropertyGrid1. An empty list leaves
            ' the grid unchanged.
            If ListBox1.DataSource.Count > 0 Then
                PropertyGrid1.SelectedObject = ListBox1.DataSource.Item(0)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            If ListBox1.DataSource Is Nothing Then
                PropertyGrid1.SelectedObject = Nothing
                Exit Sub
            End If
            ' SelectedIndex is -1 when nothing is selected, and in that case PropertyGrid1 keeps
            ' its current object.
            If ListBox1.SelectedIndex = -1 Then
                Exit Sub
            End If
            PropertyGrid1.SelectedObject = ListBox1.DataSource.Item(ListBox1.SelectedIndex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListBox3_DataSourceChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.DataSourceChanged
        Try
            If ListBox3.DataSource Is Nothing Then
                PropertyGrid2.SelectedObject = Nothing
                Exit Sub
            End If
            If ListBox3.DataSource Is Nothing Then Exit Sub

            ' Binding a new stop list shows its first stop in PropertyGrid2.
            If ListBox3.DataSource.Count > 0 Then
                PropertyGrid2.SelectedObject = ListBox3.DataSource.Item(0)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        Try
            Build()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub gradlist_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles gradlist.ListChanged
        ListBox1.Refresh()
        Build()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is one-shot: it disables itself, so each enable produces exactly one Build.
        Timer1.Enabled = False
        Build()
    End Sub
    Private Sub ParseSource(ByVal value As String)

        Try
            Dim f As New List(Of String)
            Dim s As String = value
            ' Only CRLF pairs become spaces, so a gradient written across several lines can still
            ' be matched as one string.
            s = Replace(s, vbCrLf, " ")
            ' remove css comments
            s = System.Text.RegularExpressions.Regex.Replace(s, "/\*.+?\*/", String.Empty, System.Text.RegularExpressions.RegexOptions.Singleline)

            Dim sy As New SynLookup
            ' The pattern allows one level of nested parentheses inside the function, such as
            ' rgb(0,0,0). Repeating forms are searched first, and each match is removed from s,
            ' because \b also matches after the hyphen in "repeating-radial-gradient".
            Dim linear_gradient As String = "\brepeating-radial-gradient\(([^()]|\([^()]*\))*\)"
            sy.Lookup(s, linear_gradient)

            For Each th In sy.Found
                f.Add(th.Found.Trim)
                s = Replace(s, th.Found, "")
            Next
            ' Found is cleared before the next lookup, so matches from this pass are not added
            ' again.
            sy.Found.Clear()
            linear_gradient = "\brepeating-linear-gradient\(([^()]|\([^()]*\))*\)"
            sy.Lookup(s, linear_gradient)

            For Each th In sy.Found
                f.Add(th.Found.Trim)
                s = Replace(s, th.Found, "")
            Next
            sy.Found.Clear()

            linear_gradient = "\bradial-gradient\(([^()]|\([^()]*\))*\)"
            sy.Lookup(s, linear_gradient)

            For Each th In sy.Found
                f.Add(th.Found.Trim)
                s = Replace(s, th.Found, "")
            Next
            sy.Found.Clear()

            linear_gradient = "\blinear-gradient\(([^()]|\([^()]*\))*\)"
            sy.Lookup(s, linear_gradient)

            For Each th In sy.Found
                f.Add(th.Found.Trim)
                s = Replace(s, th.Found, "")
            Next

            ' f is ordered by kind, not by position in the source: repeating-radial,
            ' repeating-linear, radial, then linear.
            For i As Integer = 0 To f.Count - 1
                Dim ss As String = f(i).Trim
                If ss.ToLower.StartsWith("radial-gradient") = True Then
                    ss = Replace(ss, "radial-gradient", "")
                    ' Only the first "(" is removed, so the closing ")" stays. For example,
                    ' "linear-gradient(red, rgb(0,0,0))" reaches ParseLinear as "red,
                    ' rgb(0,0,0))".
                    ss = Replace(ss, "(", "", , 1)
                    ParseRadGrad(ss, False)
                ElseIf ss.ToLower.StartsWith("repeating-radial-gradient") = True Then
                    ss = Replace(ss, "repeating-radial-gradient", "")
                    ss = Replace(ss, "(", "", , 1)
                    ParseRadGrad(ss, True)
                ElseIf ss.ToLower.StartsWith("linear-gradient") = True Then
                    ss = Replace(ss, "linear-gradient", "")
                    ss = Replace(ss, "(", "", , 1)
                    ParseLinear(ss, False)
                ElseIf ss.ToLower.StartsWith("repeating-linear-gradient") = True Then
                    ss = Replace(ss, "repeating-linear-gradient", "")
                    ss = Replace(ss, "(", "", , 1)
                    ParseLinear(ss, True)
                End If
            Next
            ' The preview is blanked now; Build runs later on the next timer tick.
            Wb.DocumentText = "<html><body></body></html>"
            Timer1.Enabled = True
            ' Resyncs PropertyGrid1 with the current ListBox1 selection after the parsers have
            ' added gradients.
            ListBox1_SelectedIndexChanged(Me, New EventArgs)
        Catch ex As Exception

        End Try
    End Sub
End Class
