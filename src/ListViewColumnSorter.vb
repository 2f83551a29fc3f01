''' <summary>
''' Sorts list view rows by one column. The column and the order are kept here; each comparison
''' hands the two cells to a ColumnSorter of that order, with the column's kind ("int", "bytes",
''' "ms" or "" for text). Cells of an "int" column are read with Val, so a trailing unit such as
''' "ms" or a percent sign does not stop the number from comparing.
''' </summary>
Friend Class ListViewColumnSorter
    Implements IComparer

    Private _column As Integer
    Private _order As SortOrder = SortOrder.None
    Private _kinds() As String

    ''' <summary>
    ''' kinds(i) is the ColumnSorter kind of column i; columns past the end compare as text.
    ''' </summary>
    Friend Sub New(ByVal kinds() As String)
        _kinds = kinds
    End Sub

    ''' <summary>The column sorted by.</summary>
    Friend Function GetSortColumn() As Integer
        Return _column
    End Function

    Friend Sub SetSortColumn(ByVal column As Integer)
        _column = column
    End Sub

    Friend Sub SetSortOrder(ByVal order As SortOrder)
        _order = order
    End Sub

    ''' <summary>The current order.</summary>
    Friend Function GetSortOrder() As SortOrder
        Return _order
    End Function

    Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        On Error Resume Next
        Dim kind As String = String.Empty
        If _column < _kinds.Length Then kind = _kinds(_column)
        Dim sX As String = String.Empty
        Dim sY As String = String.Empty
        ' A row with fewer cells than the column compares as an empty cell.
        If _column < CType(x, ListViewItem).SubItems.Count Then sX = CType(x, ListViewItem).SubItems(_column).Text
        If _column < CType(y, ListViewItem).SubItems.Count Then sY = CType(y, ListViewItem).SubItems(_column).Text
        If kind = "int" Then
            sX = Val(sX).ToString(Globalization.CultureInfo.InvariantCulture)
            sY = Val(sY).ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return New ColumnSorter(_order, kind).Compare(sX, sY)
    End Function

End Class
