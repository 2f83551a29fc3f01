''' <summary>
''' A name with a text value; NamedComponent sets both through ff when it is created.
''' </summary>
Friend Class LabelValuePair

    Friend Label As String
    Friend Value As String

    Protected Sub ff(ByVal name As String, ByVal text As String)
        Label = name
        Value = text
    End Sub

End Class
