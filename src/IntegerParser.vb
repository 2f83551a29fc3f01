Friend NotInheritable Class IntegerParser

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    Friend Shared Function ParseInteger(ByRef aString As String) As Integer
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        Try
            Dim MyInt As Integer
            ' Text that is not a number, or that is out of Integer range, throws and yields 0.
            MyInt = CInt(aString)
            Return MyInt
        Catch
            Return 0
        End Try
    End Function

End Class
