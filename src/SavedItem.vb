''' <summary>
''' A saved custom command. SharedState2._itemsByName holds them; the Tools menus list each one
''' with Arguments as its caption (the address put in place of the placeholder), enable it by Kind,
''' and ProcessLauncher.LaunchSavedEntry runs Arguments as a command line.
''' </summary>
Friend Class SavedItem

    ''' <summary>
    ''' When the menu item is enabled. The order is fixed, because the value is written to and read
    ''' from the settings as a number: Always and Disabled ignore the selection, AnyText needs any
    ''' non-empty word, IpOrHost an IP address or a host name, IpAddress only an IP address and
    ''' HostName only a host name.
    ''' </summary>
    Friend Enum ItemKind
        Always = 0
        Disabled = 1
        AnyText = 2
        IpOrHost = 3
        IpAddress = 4
        HostName = 5
    End Enum

    ''' <summary>
    ''' The command line, with the placeholder GetString2(-118242994) where the address goes.
    ''' </summary>
    Friend Arguments As String = String.Empty
    Friend Kind As ItemKind = ItemKind.Always

    ''' <summary>
    ''' One line of the settings report: the kind as a number, a tab, then the command line.
    ''' </summary>
    Friend Function ToRecordString() As String
        Return CInt(Kind).ToString & ControlChars.Tab & Arguments
    End Function

End Class
