''' <summary>
''' The view mode SettingsWindow starts in.
''' </summary>
Friend Enum EditMode2
    LiveView
End Enum
