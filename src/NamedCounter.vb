''' <summary>
''' A name with a count; SizedComponent sets both through SetLabelAndCount when it is created.
''' </summary>
Friend Class NamedCounter

    Friend Label As String
    Friend Count As Integer

    Protected Sub SetLabelAndCount(ByVal name As String, ByVal size As Integer)
        Label = name
        Count = size
    End Sub

End Class
