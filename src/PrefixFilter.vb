''' <summary>
''' Keeps the list items that start with a given text, compared ordinally and so case-sensitively.
''' </summary>
Friend NotInheritable Class PrefixFilter
    Private dircompare As String

    Friend Function FilterByPrefix(ByVal list_compare1 As List(Of String), ByVal compare_file1 As String) As List(Of String)
        On Error Resume Next
        ' Stored in a field because the FindAll predicate receives only the item.
        dircompare = compare_file1
        Return list_compare1.FindAll(AddressOf compare)
    End Function

    Private Function compare(ByVal item As String) As Boolean
        On Error Resume Next
        ' Mid returns a shorter item whole, and that cannot equal the longer pattern.
        If String.CompareOrdinal(Mid(item, 1, dircompare.Length), dircompare) = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
