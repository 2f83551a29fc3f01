''' <summary>
''' First step of the settings window's start-up work.
''' </summary>
Friend Module AppStartup

    ''' <summary>
    ''' Makes the program's folder the current directory, so the settings file, whose name carries
    ''' no folder, is read and written beside the program wherever it was started from.
    ''' </summary>
    Friend Sub Initialize()
        Environment.CurrentDirectory = My.Application.Info.DirectoryPath
    End Sub

End Module
