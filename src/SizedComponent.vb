Friend NotInheritable Class SizedComponent
    Inherits NamedCounter

    Friend Sub New(ByVal name As String, ByVal size As Integer)
        ' Any error raised by SetLabelAndCount is ignored and construction continues.
        On Error Resume Next
        SetLabelAndCount(name, size)
    End Sub
End Class
