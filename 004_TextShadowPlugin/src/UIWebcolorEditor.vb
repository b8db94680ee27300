Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Windows.Forms.Design

''' <summary>
''' Property-grid editor for a web colour held as a String: drops down flyoutwithdrop and returns
''' its HtmlColor.
''' </summary>
Public Class UIWebcolorEditor
    Inherits UITypeEditor

    Public Overrides Function GetEditStyle(ByVal context As ITypeDescriptorContext) As UITypeEditorEditStyle
        Return UITypeEditorEditStyle.DropDown
    End Function

    Public Overrides Function EditValue(ByVal context As ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
        Dim service As IWindowsFormsEditorService = Nothing
        If provider IsNot Nothing Then service = TryCast(provider.GetService(GetType(IWindowsFormsEditorService)), IWindowsFormsEditorService)
        If service Is Nothing Then Return value
        Using picker As New flyoutwithdrop()
            Try
                If CStr(value) <> "" Then picker.HtmlColor = CStr(value)
            Catch ex As Exception
                ' Text that is no colour leaves the picker on its default.
            End Try
            service.DropDownControl(picker)
            Return picker.HtmlColor
        End Using
    End Function
End Class
