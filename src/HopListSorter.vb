''' <summary>
''' Sorts the traceroute's hop list by one column. Column and Order are set by the column-header
''' click; with Order None the rows go back to hop order (column 0), the order in which they
''' arrived. Cells that both read as numbers (hop, times) compare as numbers, other cells as text
''' (addresses through ColumnSorter's "bytes" kind, so 10.0.0.2 comes before 10.0.0.10).
''' </summary>
Friend Class HopListSorter
    Implements IComparer

    Friend Column As Integer
    Friend Order As SortOrder = SortOrder.None

    Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim column As Integer = Me.Column
        Dim order As SortOrder = Me.Order
        If order = SortOrder.None Then
            column = 0
            order = SortOrder.Ascending
        End If
        Dim sX As String = String.Empty
        Dim sY As String = String.Empty
        If column < CType(x, ListViewItem).SubItems.Count Then sX = CType(x, ListViewItem).SubItems(column).Text
        If column < CType(y, ListViewItem).SubItems.Count Then sY = CType(y, ListViewItem).SubItems(column).Text
        Dim nX, nY As Double
        If Double.TryParse(sX, nX) And Double.TryParse(sY, nY) Then
            Return New ColumnSorter(order, "int").Compare(sX, sY)
        End If
        Return New ColumnSorter(order, "bytes").Compare(sX, sY)
    End Function

End Class
