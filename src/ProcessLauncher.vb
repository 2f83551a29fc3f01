''' <summary>
''' Opens the program's tool windows and starts the outside programs that the Tools menus name.
''' A key is the Name of the window it opens; any other key names an outside program (a client or
''' a web page), which is started with the text as its argument.
''' </summary>
Friend Module ProcessLauncher

    ''' <summary>
    ''' Creates the window whose Name is key, hands it text (the host, address or text to show) and
    ''' shows it; a key that names no window starts the outside program it names.
    ''' </summary>
    Friend Sub OpenWindow(ByVal key As String, ByVal text As String)
        Select Case key
            Case StringLookup.GetString2(-118236858)
                Dim pingWindow As New PingWindow
                pingWindow.DocumentTitle = text
                pingWindow.Show()
            Case StringLookup.GetString2(-118237660)
                Dim editor As New EditorWindow
                editor._filePath = text
                editor.Show()
            Case StringLookup.GetString2(-118236688)
                Dim whoisWindow As New WhoisWindow
                whoisWindow.AddressTextBox.Text = text
                whoisWindow.Show()
            Case StringLookup.GetString2(-118236904)
                Dim lookupWindow As New LookupWindow
                lookupWindow.AddressBox.Text = text
                lookupWindow.Show()
            Case StringLookup.GetString2(-118236895)
                Dim traceWindow As New TraceRouteWindow
                traceWindow.DocumentName = text
                traceWindow.Show()
            Case StringLookup.GetString2(-118236700)
                Dim sweepWindow As New SweepWindow
                sweepWindow.DocumentName = text
                sweepWindow.HostNameTextBox.Text = text
                sweepWindow.Show()
            Case StringLookup.GetString2(-118236707)
                Dim wmiWindow As New WmiWindow
                wmiWindow.AppName = text
                wmiWindow.Show()
            Case Else
                LaunchTool(key, text)
        End Select
    End Sub

    ''' <summary>
    ''' Starts the outside program that key names (remote desktop, SSH, Telnet, Rlogin, raw
    ''' connection, browser) with text as its argument.
    ''' </summary>
    Friend Sub LaunchTool(ByVal key As String, ByVal text As String)
        Try
            System.Diagnostics.Process.Start(key, text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, key)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the saved custom command at position index of SharedState2._itemsByName (the order in
    ''' which the menus list them), with the address put in place of its placeholder.
    ''' </summary>
    Friend Sub LaunchSavedEntry(ByVal index As Integer, ByVal address As String)
        Dim entry As SavedItem = SharedState2._itemsByName.Values(index)
        Dim command As String = TextReplacer.ReplaceIgnoreCase(entry.Arguments, StringLookup.GetString2(-118242994), address)
        Try
            Shell(command, AppWinStyle.NormalFocus)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, command)
        End Try
    End Sub

End Module
