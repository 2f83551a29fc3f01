''' <summary>
''' Returns the current culture's decimal separator, read as the second character of 1.5 formatted
''' as text.
''' </summary>
Friend NotInheritable Class DecimalSeparatorReader
    Friend Shared Function GetDecimalSeparator() As String
        On Error Resume Next
        Dim db As Double = 1.5
        Dim str As String = db.ToString().Substring(1, 1)
        Return str
    End Function
End Class
