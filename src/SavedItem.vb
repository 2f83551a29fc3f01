Friend Class SavedItem
End Class
