''' <summary>
''' The view mode SettingsWindow starts in.
''' </summary>
Friend Enum ViewMode
    LiveView
End Enum
