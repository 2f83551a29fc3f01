Friend Class ColumnSorter2
End Class
