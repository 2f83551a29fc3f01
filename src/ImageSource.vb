Friend Class ImageSource
End Class
