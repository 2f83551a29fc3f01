''' <summary>
''' What WmiWindow's catalogue knows of one WMI class (Details, keyed by the lowercased class name):
''' term 0 is the class name, term 1 its description.
''' </summary>
Friend Class SearchTermSet

    Private ReadOnly _terms() As String

    Friend Sub New(ByVal ParamArray terms() As String)
        _terms = terms
    End Sub

    Friend Function GetTerms() As String()
        Return _terms
    End Function

End Class
