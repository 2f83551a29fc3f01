''' <summary>
''' Small helpers for the result lists of the tool windows.
''' </summary>
Friend Module ListViewHelper

    ''' <summary>
    ''' Sorts the list with the sorter it holds; a list without a sorter keeps its order.
    ''' </summary>
    Friend Sub SortListView(ByVal list As ListView)
        If list.ListViewItemSorter IsNot Nothing Then list.Sort()
    End Sub

    ''' <summary>
    ''' The look every result list shares: whole rows selected, the selection kept visible when
    ''' the list loses focus, clickable column headers.
    ''' </summary>
    Friend Sub ApplyStyle(ByVal list As ListView)
        list.FullRowSelect = True
        list.HideSelection = False
        list.HeaderStyle = ColumnHeaderStyle.Clickable
    End Sub

    ''' <summary>
    ''' Widens the last column to fill the list's width left by the other columns. It measures as
    ''' the windows' own sizing lines do (4 px of border, and the scroll bar once the rows at 20 px
    ''' each overflow the height), so the column they size and this one do not drift apart.
    ''' </summary>
    Friend Sub UpdateColumnWidths(ByVal list As ListView)
        If list.Columns.Count = 0 Then Return
        Dim used As Integer = 4
        For i As Integer = 0 To list.Columns.Count - 2
            used += list.Columns(i).Width
        Next
        If (list.Items.Count + 2) * 20 > list.Height Then used += SystemInformation.VerticalScrollBarWidth
        Dim rest As Integer = list.Width - used
        If rest > 20 Then list.Columns(list.Columns.Count - 1).Width = rest
    End Sub

End Module
