Friend Class LabelValuePair
End Class
