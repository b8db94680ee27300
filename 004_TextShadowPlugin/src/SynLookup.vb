Imports System.Text.RegularExpressions
Public Class SynLookup
    Private _Found As New List(Of Result)
    Public Class Result
        Public Property Found As String
        Public Property Start As Integer
        Public Property Lenght As Integer
    End Class

    Public Property Found As List(Of Result)
        Get
            Return _Found
        End Get
        Set(value As List(Of Result))
            ' Ignoring Nothing keeps _Found non-null.
            If value IsNot Nothing Then _Found = value
        End Set
    End Property

    Public Function Lookup(ByVal source As String, pattern As String) As List(Of Result)
        Try
            ' Every call returns this same list, so clearing it also empties any list a caller
            ' kept from an earlier lookup.
            _Found.Clear()
            ' VB compares Nothing equal to "", so a null source also returns the empty list.
            If source = "" Then Return _Found
            For Each mat As Match In Regex.Matches(source, pattern, RegexOptions.Singleline)
                Dim result As New Result With {.Found = mat.Value, .Start = mat.Index, .Lenght = mat.Length}
                _Found.Add(result)
            Next
        Catch ex As Exception
            Throw
        End Try
        ' An invalid pattern or a matching error is passed on to the caller instead of
        ' returning a partial list.
        Return _Found
    End Function
    ''' <summary>
    ''' Find Lookup pattern using Regex
    ''' </summary>
    ''' <param name="source">Sting to be Lookup for matching pattern</param>
    ''' <param name="pattern">Regex pattern</param>
    ''' <param name="regexoption">Regex options</param>
    ''' <returns>Return List of words found</returns>
    Public Function Lookup(ByVal source As String, pattern As String, ByVal regexoption As RegexOptions) As List(Of Result)
        Try
            _Found.Clear()
            If source = "" Then Return _Found
            For Each mat As Match In Regex.Matches(source, pattern, regexoption)
                Dim result As New Result With {.Found = mat.Value, .Start = mat.Index, .Lenght = mat.Length}
                _Found.Add(result)
            Next
        Catch ex As Exception
        End Try
        Return _Found
    End Function

End Class
