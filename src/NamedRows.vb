Friend Class NamedRows
End Class
