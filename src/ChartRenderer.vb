Friend Class ChartRenderer
End Class
