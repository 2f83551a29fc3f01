''' <summary>
''' The rows one host has in the main window's tables: its row in the main table, and its row in
''' the offline table while its last echo got no reply (Nothing otherwise).
''' </summary>
Friend Class NamedRows

    Friend ReadOnly Name As String
    Friend ReadOnly MainRow As ListViewItem
    Friend OfflineRow As ListViewItem

    Friend Sub New(ByVal hostName As String, ByVal row As ListViewItem)
        Name = hostName
        MainRow = row
    End Sub

End Class
