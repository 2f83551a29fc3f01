''' <summary>
''' Opens the program's tool windows and starts the outside programs that the Tools menus name.
''' </summary>
Friend Module ProcessLauncher

    Friend Sub OpenWindow(ByVal key As String, ByVal argument As String)
    End Sub

    Friend Sub LaunchTool(ByVal key As String, ByVal argument As String)
    End Sub

    Friend Sub LaunchSavedEntry(ByVal index As Integer, ByVal argument As String)
    End Sub

End Module
