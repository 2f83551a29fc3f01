Friend Class NamedCounter
End Class
