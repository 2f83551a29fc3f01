Imports System.Text

Partial Friend NotInheritable Class WmiWindow
    Inherits Form

    ''' <summary>
    ''' Fills the catalogue the window lists and queries: the groups (GroupNames, GroupDetails and
    ''' GroupItems, 1-based, ItemCount of them), every class's on/off flag (Entries, by class name,
    ''' all off at first) and its description (Details, by lowercased class name, term 1).
    ''' </summary>
    Private Sub InitializeCatalog()

        ItemCount = 0

        AddGroup("Operating system", "The installed system, the computer it runs on, its firmware, time zone and updates.",
            "Win32_OperatingSystem|Version, build, install and boot times, memory totals and the running processes count of the operating system.",
            "Win32_ComputerSystem|Name, domain, maker, model, processor count and physical memory of the computer.",
            "Win32_BIOS|Maker, version, release date and serial number of the firmware.",
            "Win32_TimeZone|The time zone and its daylight saving rules.",
            "Win32_QuickFixEngineering|Updates and hot fixes installed on the system.",
            "Win32_BootConfiguration|Boot, system and temporary folders used at start-up.")
        AddGroup("Processor and memory", "Processors, their caches, the memory modules and the page file.",
            "Win32_Processor|Name, maker, cores, logical processors and clock speed of each processor.",
            "Win32_CacheMemory|Level, size and state of the processor caches.",
            "Win32_PhysicalMemory|Capacity, speed, maker and slot of each memory module.",
            "Win32_PageFileUsage|Size and current use of each page file.")
        AddGroup("Storage", "Disks, partitions, volumes and the drives they appear as.",
            "Win32_LogicalDisk|Each drive: file system, size, free space and volume name.",
            "Win32_DiskDrive|Each physical disk: model, interface, size and partitions.",
            "Win32_DiskPartition|Each partition: disk, index, type, size and whether it boots.",
            "Win32_Volume|Each volume: drive letter, label, file system, capacity and free space.",
            "Win32_CDROMDrive|Each optical drive: drive letter, maker and media loaded.")
        AddGroup("Network", "Network adapters, their address settings, connections and shares.",
            "Win32_NetworkAdapter|Each network adapter: name, maker, MAC address, speed and connection state.",
            "Win32_NetworkAdapterConfiguration|Address settings of each adapter: IP addresses, masks, gateways, DNS and DHCP.",
            "Win32_NetworkConnection|Connected network resources such as mapped drives.",
            "Win32_Share|Folders, printers and other resources shared by the computer.")
        AddGroup("Software", "Running processes, services, installed products and what starts with the system.",
            "Win32_Process|Each running process: name, id, parent, command line and memory use.",
            "Win32_Service|Each service: name, state, start mode, account and program path.",
            "Win32_Product|Software installed by the installer service: name, version and vendor.",
            "Win32_StartupCommand|Commands that run when a user logs on.",
            "Win32_Environment|System and user environment variables.")
        AddGroup("Users and groups", "Accounts and groups known to the computer.",
            "Win32_UserAccount|Each user account: name, domain, full name, state and password rules.",
            "Win32_Group|Each group: name, domain and description.",
            "Win32_SystemAccount|Built-in system accounts and their security identifiers.")
        AddGroup("Devices", "Display, sound, input, printing and USB devices.",
            "Win32_VideoController|Each display adapter: name, memory, driver and current resolution.",
            "Win32_SoundDevice|Each sound device: name, maker and state.",
            "Win32_Keyboard|Keyboards: name, layout and number of function keys.",
            "Win32_PointingDevice|Mice and other pointing devices: name, maker and buttons.",
            "Win32_Printer|Each printer: name, port, driver, state and whether it is the default.",
            "Win32_USBController|USB controllers: name, maker and state.")

    End Sub

    ''' <summary>
    ''' Adds one group of the catalogue; each class is given as "name|description".
    ''' </summary>
    Private Sub AddGroup(ByVal name As String, ByVal description As String, ByVal ParamArray classes() As String)

        ItemCount += 1
        GroupNames(ItemCount) = name
        GroupDetails(ItemCount) = description
        GroupItems(ItemCount) = New List(Of String)

        For Each item As String In classes
            Dim parts() As String = item.Split("|"c)
            GroupItems(ItemCount).Add(parts(0))
            If Not Entries.ContainsKey(parts(0)) Then Entries.Add(parts(0), New NamedFlag)
            Details(LCase(parts(0))) = New SearchTermSet(parts(0), parts(1))
        Next

    End Sub

    ''' <summary>
    ''' Runs the queries on the host in the parameters panel, with its user and password when a
    ''' user is given: one "SELECT * FROM" for every checked class of the catalogue, in catalogue
    ''' order, then every line of the manual queries box as it stands. For each query the report
    ''' gets a header line and one "property=value" line per property of every object found (a
    ''' blank line between objects, the error text when the query fails), and the table a LightCyan
    ''' query row followed by one row per property. Pause and Stop work as in RunSearch.
    ''' </summary>
    Private Sub ToggleScan(ByVal sender As Object, ByVal e As EventArgs)

        _stopRequested = False
        _paused = False

        If _running = True Or _isActive = True Then
            Exit Sub
        End If

        Dim host As String = _hostBox.Text.Trim()
        Dim queries As New List(Of String)

        For p As Integer = 1 To ItemCount
            For Each className As String In GroupItems(p)
                If Entries(className).IsEnabled() AndAlso Not queries.Contains("SELECT * FROM " & className) Then
                    queries.Add("SELECT * FROM " & className)
                End If
            Next
        Next
        For Each line As String In _manualQueriesBox.Lines
            If line.Trim() <> String.Empty Then queries.Add(line.Trim())
        Next

        _isActive = True
        _makeQueriesButton.Enabled = False
        _makeQueriesButton.BackColor = Color.LightGray
        _portScanToolButton.Enabled = False
        _startQueriesMenuItem.Enabled = False
        _listButton.Enabled = False
        _listButton.BackColor = Color.LightGray
        _listPortsMenuItem.Enabled = False
        _listPortsToolButton.Enabled = False
        _newMenuItem.Enabled = False
        _pauseButton.BackColor = Color.Cyan
        _pauseButton.Enabled = True
        _pauseMenuItem.Enabled = True
        _pauseToolButton.Enabled = True
        _stopButton.BackColor = Color.OrangeRed
        _stopButton.Enabled = True
        _stopQueriesMenuItem.Enabled = True
        _stopToolButton.Enabled = True

        _resultTable.Items.Clear()
        _textEditorBox.Text = "\\" & host & "\root\cimv2" & vbLf & vbLf
        _progressBar.Maximum = Math.Max(queries.Count, 1)
        _progressBar.Value = 0
        _progressBar.Visible = True

        Dim ticks As Long = Now.Ticks
        Dim delta_ticks As Long
        Dim report As New StringBuilder
        Dim rows As New List(Of ListViewItem)
        Dim scope As System.Management.ManagementScope = Nothing
        Dim connectError As String = String.Empty

        Try
            Dim options As New System.Management.ConnectionOptions
            If _userBox.Text <> String.Empty Then
                options.Username = _userBox.Text
                options.Password = _passwordBox.Text
            End If
            scope = New System.Management.ManagementScope("\\" & host & "\root\cimv2", options)
            scope.Connect()
        Catch ex As Exception
            connectError = ex.Message
        End Try

        _matchCount = 0

        For Each query As String In queries

            System.Windows.Forms.Application.DoEvents()

            _matchCount += 1
            report.Append(StringLookup.GetString2(-118298043)).Append(query).Append(":"c).Append(vbLf)
            rows.Add(New ListViewItem(query))
            rows(rows.Count - 1).BackColor = Color.LightCyan

            Try
                If connectError <> String.Empty Then Throw New Exception(connectError)
                Dim searcher As New System.Management.ManagementObjectSearcher(scope, New System.Management.ObjectQuery(query))
                For Each found As System.Management.ManagementObject In searcher.Get()
                    For Each item As System.Management.PropertyData In found.Properties
                        Dim value As String = String.Empty
                        If TypeOf item.Value Is Array Then
                            Dim parts As New List(Of String)
                            For Each part As Object In CType(item.Value, Array)
                                parts.Add(Convert.ToString(part))
                            Next
                            value = String.Join(", ", parts)
                        Else
                            value = Convert.ToString(item.Value)
                        End If
                        report.Append("    ").Append(item.Name).Append("="c).Append(value).Append(vbLf)
                        Dim row As New ListViewItem(String.Empty)
                        row.SubItems.Add(item.Name)
                        row.SubItems.Add(value)
                        rows.Add(row)
                    Next
                    report.Append(vbLf)
                Next
            Catch ex As Exception
                report.Append("    ").Append(ex.Message).Append(vbLf).Append(vbLf)
            End Try

            _progressBar.Value = _matchCount

            ' As in RunSearch: while paused, what is done so far is shown, then the wait lasts until
            ' Pause is pressed again or Stop.
            If _paused = True Then
                delta_ticks = Now.Ticks - ticks
                _textEditorBox.AppendText(report.ToString)
                _resultTable.Items.AddRange(rows.ToArray)
                report.Clear()
                rows.Clear()
                Do While _paused = True
                    System.Windows.Forms.Application.DoEvents()
                    System.Threading.Thread.Sleep(1)
                    If _stopRequested = True Then
                        Exit Do
                    End If
                Loop
                ticks = Now.Ticks - delta_ticks
            End If

            If _stopRequested = True Then
                Exit For
            End If
        Next

        Dim seconds As Double = Math.Round((Now.Ticks - ticks) * 0.0001 * 0.001, 2)
        Dim unit As String = If(seconds <> 1, ResourceStrings.Texts(472), ResourceStrings.Texts(473))

        report.Append(ResourceStrings.Texts(485)).Append("."c).Append(vbLf).Append(_matchCount).Append(" "c)
        If _matchCount <> 1 Then
            report.Append(ResourceStrings.Texts(486).Replace(StringLookup.GetString2(-118242308), seconds.ToString).Replace(StringLookup.GetString2(-118258736), unit))
        Else
            report.Append(ResourceStrings.Texts(487).Replace(StringLookup.GetString2(-118242308), seconds.ToString).Replace(StringLookup.GetString2(-118258736), unit))
        End If
        report.Append("."c).Append(vbLf)

        _textEditorBox.AppendText(report.ToString)
        _resultTable.Items.AddRange(rows.ToArray)
        _resultTable.Columns(2).Width = _resultTable.Width - 4 - (_resultTable.Columns(0).Width + _resultTable.Columns(1).Width) - SystemInformation.VerticalScrollBarWidth
        _textEditorBox.SelectionStart = _textEditorBox.TextLength
        _textEditorBox.Focus()

        _progressBar.Visible = False
        _listButton.Enabled = True
        _listButton.BackColor = Color.GreenYellow
        _listPortsMenuItem.Enabled = True
        _listPortsToolButton.Enabled = True
        _newMenuItem.Enabled = True
        _pauseButton.BackColor = Color.LightGray
        _pauseButton.Enabled = False
        _pauseMenuItem.Enabled = False
        _pauseMenuItem.Checked = False
        _pauseToolButton.Enabled = False
        _pauseToolButton.Checked = False
        _stopButton.BackColor = Color.LightGray
        _stopButton.Enabled = False
        _stopQueriesMenuItem.Enabled = False
        _stopToolButton.Enabled = False
        _isActive = False

        UpdateInputState(sender, e)

        If _closeRequested = True Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Pause: holds a running list or query run, or lets it go on; the pause items show the state.
    ''' </summary>
    Private Sub ToggleLabels(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        _paused = Not _paused
        _pauseMenuItem.Checked = _paused
        _pauseToolButton.Checked = _paused
    End Sub

    ''' <summary>
    ''' Stop: ends a running list or query run (also while paused); what was done is kept.
    ''' </summary>
    Private Sub LockControls(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        _stopRequested = True
        _paused = False
    End Sub

    ''' <summary>
    ''' The query controls are on only when no run is going and a host is given.
    ''' </summary>
    Private Sub UpdateInputState(ByVal sender As Object, ByVal e As EventArgs) Handles _hostBox.TextChanged
        On Error Resume Next
        Dim ready As Boolean = Not (_running Or _isActive) And _hostBox.Text.Trim() <> String.Empty
        _makeQueriesButton.Enabled = ready
        _makeQueriesButton.BackColor = If(ready, Color.GreenYellow, Color.LightGray)
        _portScanToolButton.Enabled = ready
        _startQueriesMenuItem.Enabled = ready
    End Sub

    ''' <summary>
    ''' Lays the window out again after a language change; the labels have fixed widths, so the
    ''' controls keep their places and only the strips are measured again.
    ''' </summary>
    Private Sub LayoutControls(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        Me.PerformLayout()
    End Sub

    ''' <summary>
    ''' A saved custom command: the item's Name is its position among the saved entries.
    ''' </summary>
    Private Sub OnContextMenuItemClick(ByVal sender As Object, ByVal e As EventArgs)
        On Error Resume Next
        ProcessLauncher.LaunchSavedEntry(CInt(CType(sender, ToolStripMenuItem).Name), _textEditorBox.SelectedText)
    End Sub

    ''' <summary>
    ''' Closing during a run stops it first; the run closes the window when it has ended.
    ''' </summary>
    Private Sub OnClosingRequested(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If _running Or _isActive Then
            _closeRequested = True
            _stopRequested = True
            _paused = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A new selection in the report brings the tool menus in line with it.
    ''' </summary>
    Private Sub OnEditorSelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _textEditorBox.MouseUp, _textEditorBox.KeyUp
        On Error Resume Next
        UpdateSelectionMenus()
    End Sub

End Class
