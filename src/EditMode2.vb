''' <summary>
''' The view mode MainForm9 starts in.
''' </summary>
Friend Enum EditMode2
    LiveView
End Enum
