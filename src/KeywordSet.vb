Friend Class KeywordSet
End Class
