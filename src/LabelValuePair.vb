''' <summary>
''' A name with a text value; NamedComponent sets both through SetLabelAndValue when it is created.
''' </summary>
Friend Class LabelValuePair

    Friend Label As String
    Friend Value As String

    Protected Sub SetLabelAndValue(ByVal name As String, ByVal text As String)
        Label = name
        Value = text
    End Sub

End Class
