''' <summary>
''' Text checks
''' </summary>
Friend NotInheritable Class TextChecks
    ''' <summary>
    ''' Lowercases the text, removes one looked-up substring, trims, and compares the result with
    ''' another looked-up string.
    ''' </summary>
    Friend Shared Function IsEmptyText(ByRef text As String) As Boolean
        On Error Resume Next
        If Trim(LCase(text).Replace(StringLookup.GetString2(-118236818), String.Empty)) = StringLookup.GetString2(-118398667) Then
            Return True
        End If
        Return False
    End Function
End Class
