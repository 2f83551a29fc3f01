Friend NotInheritable Class LongParser

    Friend Shared Function ParseLongOrZero(ByRef Value As String) As Long
        Dim returnValue As Long
        Try
            ' Any text that does not convert, including a value beyond Long range, yields 0.
            returnValue = CType(Value, Long)
        Catch
            returnValue = 0
        End Try
        Return returnValue
    End Function

End Class
