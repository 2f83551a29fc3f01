''' <summary>
''' Replaces every S1 in str with S2, matching without regard to case through text comparison.
''' </summary>
Friend NotInheritable Class TextReplacer
    Friend Shared Function ReplaceIgnoreCase(ByRef str As String, ByVal S1 As String, ByVal S2 As String) As String
        On Error Resume Next
        Return Microsoft.VisualBasic.Replace(expression:=str, find:=S1, replacement:=S2, compare:=CompareMethod.Text)
    End Function
End Class
