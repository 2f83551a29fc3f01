''' <summary>
''' What the sessions editor of SettingsWindow is doing: nothing yet (GrowUp, the start), a new entry
''' (Add) or a change to the selected one (Edit).
''' </summary>
Friend Enum EditMode
    GrowUp
    Add
    Edit
End Enum
