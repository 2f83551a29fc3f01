Friend NotInheritable Class NamedComponent
    Inherits LabelValuePair

    Friend Sub New(ByVal name As String, ByVal value As String)
        ' Any error raised by SetLabelAndValue is ignored and construction continues.
        On Error Resume Next
        SetLabelAndValue(name, value)
    End Sub
End Class
