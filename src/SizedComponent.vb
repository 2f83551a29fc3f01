Friend NotInheritable Class SizedComponent
    Inherits NamedCounter

    Friend Sub New(ByVal name As String, ByVal size As Integer)
        ' Any error raised by fk is ignored and construction continues.
        On Error Resume Next
        fk(name, size)
    End Sub
End Class
