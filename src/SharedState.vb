''' <summary>
''' Module-level shared state: size and count limits with defaults, and KeywordSet entries keyed by
''' integer.
''' </summary>
Friend Module SharedState

    Friend ActiveIndex As Integer
    Friend SelectedIds As Integer()
    Friend MaxFileSize As Long = 20000000
    Friend MaxTotalSize As Long = 20000000
    Friend MaxItems As Integer = 100
    Friend Entries As New Dictionary(Of Integer, KeywordSet)

End Module
