<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window (MainWindow): its jobs through its own handlers, pinging only this machine and a
''' name that does not resolve, then the rules they rest on.
''' </summary>
Public Class MainWindowTests

    Private Shared Function OpenWindow() As MainWindow
        Dim window As New MainWindow
        window.Show()
        Application.DoEvents()
        Return window
    End Function

    ''' <summary>Calls one of the window's private handlers or routines.</summary>
    Private Shared Function Run(ByVal window As MainWindow, ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(MainWindow).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window, args)
    End Function

    Private Shared Function Value(ByVal window As MainWindow, ByVal name As String) As Object
        Return GetType(MainWindow).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(window)
    End Function

    ''' <summary>Two echoes to each host, 100 ms apart, started with the Start button.</summary>
    Private Shared Sub PingHosts(ByVal window As MainWindow, ParamArray hosts() As String)
        window._wordListBox.Items.AddRange(hosts)
        window._pingCountBox.Text = "2"
        window._pingTimeBox.Text = "100"
        window._pingTimeoutBox.Text = "500"
        window._pingButton.PerformClick()
        WaitFor(Function() Not window._stopButton.Enabled, 20)
    End Sub

    ''' <summary>The seconds that the report gives as the run's elapsed time.</summary>
    Private Shared Function Elapsed(ByVal window As MainWindow) As String
        Return Split(CStr(Run(window, "BuildReport", False)), ResourceStrings.Texts(380) & StringLookup.GetString2(-118228491))(1).Split(" "c)(0)
    End Function

    Private Shared Function Hosts(ByVal table As ListView) As String()
        Return (From row As ListViewItem In table.Items Select row.Text).ToArray()
    End Function

    <Fact>
    Public Sub MainWindowIsCreatedAndLaidOut()
        Using window As MainWindow = Global.My.MyProject.Forms.MainWindow
            window.Show()
            Application.DoEvents()
            ' InitializeLayout sizes the window and puts the tables, menus and charts in place.
            Assert.Equal(1200, window.Width)
            Assert.True(window._menuStrip.Items.Count > 0 AndAlso window._toolBar.Items.Count > 0)
            Assert.Equal(14, window._mainTable.Columns.Count)
            Assert.NotNull(window._pieChartBox.Image)
        End Using
    End Sub

    <Fact>
    Public Sub PingingTheHostListFillsTablesAndStatistics()
        Using window As MainWindow = OpenWindow()
            PingHosts(window, "127.0.0.1", "localhost", "nohost.invalid")
            Dim rows As ListView.ListViewItemCollection = window._mainTable.Items
            Assert.Equal({"2", "2", "0"}, {rows(0).SubItems(5).Text, rows(0).SubItems(6).Text, rows(0).SubItems(8).Text})
            Assert.NotEqual(String.Empty, rows(1).SubItems(1).Text)
            Assert.Equal("2", rows(2).SubItems(8).Text)
            Assert.Equal({"nohost.invalid"}, Hosts(window._offlineTable))
            Assert.Equal({"6", "2", "0"}, {window._sentBox.Text, window._noReplyBox.Text, window._minBox.Text})
            Assert.Equal(SharedState2.StatusColors(0), rows(0).BackColor)
            Assert.Equal(SharedState2.StatusColors(3), rows(2).BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub PauseHoldsTheEchoesAndStopEndsTheScan()
        Using window As MainWindow = OpenWindow()
            window._wordListBox.Items.Add("127.0.0.1")
            window._pingCountBox.Text = "0"
            window._pingTimeBox.Text = "100"
            window._startPingButton.PerformClick()
            Dim sent As Func(Of String) = Function() window._mainTable.Items(0).SubItems(5).Text
            WaitFor(Function() sent() <> String.Empty, 5)
            window._pausePingsMenuItem.PerformClick()
            WaitFor(Function() False, 0.4)
            Dim held As String = sent()
            Dim heldTime As String = Elapsed(window)
            WaitFor(Function() False, 0.6)
            Assert.Equal(held, sent())
            Assert.Equal(heldTime, Elapsed(window))
            window._pauseButton.PerformClick()
            WaitFor(Function() sent() <> held, 5)
            Assert.NotEqual(held, sent())
            window._stopPingsMenuItem.PerformClick()
            Assert.True(window._pingButton.Enabled AndAlso Not window._stopButton.Enabled)
            held = sent()
            heldTime = Elapsed(window)
            WaitFor(Function() False, 0.6)
            Assert.Equal(held, sent())
            ' Time counts only while the run goes: the ended run's time stays.
            Assert.Equal(heldTime, Elapsed(window))
        End Using
    End Sub

    <Fact>
    Public Sub ThresholdsStepAndRedrawThePie()
        Using window As MainWindow = OpenWindow()
            PingHosts(window, "127.0.0.1", "nohost.invalid")
            Assert.Equal({50.0, 0, 0, 50.0}, CType(Value(window, "_bandPercents"), Double()))
            Dim pie As Drawing.Image = window._pieChartBox.Image
            ' A lower limit typed above the upper one is stepped to one below it.
            window._redLimitBox.Text = "90"
            window._orangeLimitBox.Text = "95"
            Run(window, "StepLowerBound", Nothing, EventArgs.Empty)
            Assert.Equal("89", window._orangeLimitBox.Text)
            Assert.Equal(89, window.ModeOneMin)
            Assert.NotSame(pie, window._pieChartBox.Image)
            ' Only Ctrl+V pastes, and only a number that keeps the box within its limits.
            window._redLimitBox.Text = String.Empty
            Clipboard.SetText("50")
            For Each key As Keys In {Keys.Shift Or Keys.V, Keys.Control Or Keys.V}
                Dim press As New KeyEventArgs(key)
                Run(window, "RestrictSecondTextBoxKey", window._redLimitBox, press)
                Assert.Equal(key = (Keys.Shift Or Keys.V), press.SuppressKeyPress)
            Next
            Clipboard.SetText("500")
            Dim overLimit As New KeyEventArgs(Keys.Control Or Keys.V)
            Run(window, "RestrictSecondTextBoxKey", window._redLimitBox, overLimit)
            Assert.True(overLimit.SuppressKeyPress)
            ' The time mode puts its own limits in the boxes.
            window._pieTimesRadio.Checked = True
            Assert.Equal({"100", "200"}, {window._orangeLimitBox.Text, window._redLimitBox.Text})
        End Using
    End Sub

    <Fact>
    Public Sub LineChartFollowsItsSourceAndTrackBar()
        Using window As MainWindow = OpenWindow()
            PingHosts(window, "127.0.0.1", "nohost.invalid")
            Dim chart As Drawing.Image = window._lineChartBox.Image
            window._lineOnlinePercentRadio.Checked = True
            Assert.NotSame(chart, window._lineChartBox.Image)
            Assert.Equal(50.0, CType(Value(window, "CpuSamples"), List(Of Double)).Last())
            chart = window._lineChartBox.Image
            window._trackBar.Value = window._trackBar.Minimum
            Run(window, "OnBandWidthChanged", Nothing, EventArgs.Empty)
            Assert.Equal(window._trackBar.Minimum, Value(window, "_chartSpacing"))
            Assert.NotSame(chart, window._lineChartBox.Image)
        End Using
    End Sub

    ''' <summary>
    ''' The picture buttons build a dated default name from a hidden date interval, so they end in a
    ''' message; a given file name is saved directly.
    ''' </summary>
    <Fact>
    Public Sub ChartImageIsSavedUnderAGivenName()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "main-window-pie.png")
        Using window As MainWindow = OpenWindow()
            Run(window, "SaveImageFile", window._pieChartBox, "pie", path)
            Using saved As Drawing.Image = Drawing.Image.FromFile(path)
                Assert.Equal(window._pieChartBox.Image.Size, saved.Size)
            End Using
        End Using
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub FilteredTabTakesCheckedBandsAndColumnClicksSort()
        Using window As MainWindow = OpenWindow()
            PingHosts(window, "localhost", "nohost.invalid", "127.0.0.1")
            window._filteredRedCheck.Checked = True
            Assert.Equal({"nohost.invalid"}, Hosts(window._filterTable))
            window._filteredWhiteCheck.Checked = True
            Assert.Equal(3, window._filterTable.Items.Count)
            Run(window, "SortByColumn", Nothing, New ColumnClickEventArgs(0))
            Assert.Equal({"127.0.0.1", "localhost", "nohost.invalid"}, Hosts(window._mainTable))
            Run(window, "SortByColumn", Nothing, New ColumnClickEventArgs(0))
            Assert.Equal({"nohost.invalid", "localhost", "127.0.0.1"}, Hosts(window._mainTable))
        End Using
    End Sub

    <Fact>
    Public Sub SelectAllAndCopyPutTheRowsOnTheClipboard()
        Using window As MainWindow = OpenWindow()
            PingHosts(window, "127.0.0.1", "nohost.invalid")
            window._selectAllMenuItem.PerformClick()
            Assert.Equal(2, window._mainTable.SelectedItems.Count)
            window._copyMenuItem.PerformClick()
            Dim lines() As String = Split(Clipboard.GetText(), StringLookup.GetString2(-118243313))
            Assert.StartsWith("127.0.0.1" & ControlChars.Tab, lines(1))
            Assert.StartsWith("nohost.invalid" & ControlChars.Tab, lines(2))
        End Using
    End Sub

    <Fact>
    Public Sub ReportIsPrintedOnPages()
        Using window As MainWindow = OpenWindow()
            PingHosts(window, "127.0.0.1")
            Assert.True(PreviewPageCount(window._printDocument) > 0)
            ' The job's text is dropped at its end, so the next job starts empty.
            Assert.Equal(0, CType(Value(window, "_printBox"), RichTextBox).TextLength)
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOnAFilteredRowOpensTheHostWindow()
        Using window As MainWindow = OpenWindow()
            PingHosts(window, "127.0.0.1")
            window._filteredWhiteCheck.Checked = True
            window._tabControl.SelectedTab = window._filteredTabPage
            window._filterTable.Items(0).Selected = True
            Run(window, "ShowSelectedDetail", Nothing, EventArgs.Empty)
            Dim detail As PingWindow = Application.OpenForms.OfType(Of PingWindow)().SingleOrDefault()
            Assert.NotNull(detail)
            Assert.Equal("127.0.0.1", detail.DocumentTitle)
            detail.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ToolsRunOnTheSelectedHost()
        Dim mark As String = IO.Path.Combine(IO.Path.GetTempPath(), "main-window-custom-127.0.0.1")
        SharedState2._itemsByName("main window test") = New SavedItem With {.Arguments = "touch " & IO.Path.Combine(IO.Path.GetTempPath(), "main-window-custom-" & StringLookup.GetString2(-118242994))}
        Using window As MainWindow = OpenWindow()
            PingHosts(window, "127.0.0.1")
            window._mainTable.Items(0).Selected = True
            Run(window, "UpdateHostCommandsForSelection", window._mainTable, Nothing)
            window._toolBarResolveDnsButton.PerformClick()
            Dim lookup As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().SingleOrDefault()
            Assert.NotNull(lookup)
            Assert.Equal("127.0.0.1", lookup.AddressBox.Text)
            lookup.Close()
            ' A saved custom command runs with the host in place of its placeholder.
            window._customMenuItem.DropDownItems(0).PerformClick()
            WaitFor(Function() IO.File.Exists(mark), 5)
        End Using
        SharedState2._itemsByName.Remove("main window test")
        Assert.True(IO.File.Exists(mark))
        IO.File.Delete(mark)
    End Sub

    <Fact>
    Public Sub TrayHidesTheWindowUntilTheIconIsClicked()
        Using window As MainWindow = OpenWindow()
            Dim hidden As Boolean
            Dim ticks As Integer
            Dim clicker As New Timer With {.Interval = 200}
            AddHandler clicker.Tick, Sub()
                                         ticks += 1
                                         If ticks = 1 Then
                                             hidden = Not window.Visible AndAlso window._notifyIcon.Visible
                                             Run(window, "RestoreFromTray", window._notifyIcon, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                                         ElseIf ticks > 25 Then
                                             ' Ends the wait of a broken tray path, so the test fails instead of hanging.
                                             GetType(MainWindow).GetField("_isInitialized", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(window, False)
                                         End If
                                     End Sub
            clicker.Start()
            window._toolBarSystemTrayButton.PerformClick()
            clicker.Stop()
            Assert.True(hidden)
            Assert.Equal(1, ticks)
            Assert.True(window.Visible AndAlso Not window._notifyIcon.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ExitDuringAScanStopsTheWorkers()
        Dim window As MainWindow = OpenWindow()
        window._wordListBox.Items.Add("127.0.0.1")
        window._pingCountBox.Text = "0"
        window._pingButton.PerformClick()
        Dim worker As PingMonitor = CType(Value(window, "Workers"), PingMonitor())(0)
        window._exitButton.PerformClick()
        Assert.True(window.IsDisposed)
        WaitFor(Function() Not worker.IsRunning(), 3)
        Assert.False(worker.IsRunning())
    End Sub

    ' ---- Rules the jobs rest on ----

    <Fact>
    Public Sub BandsFollowTheLimitsOfThePieMode()
        Using window As MainWindow = OpenWindow()
            window.ModeOneMin = 50 : window.ModeOneMax = 90
            Dim band As Func(Of String, String, Integer) =
                Function(lost, time) CInt(Run(window, "BandOf", New ListViewItem({"h", "a", "s", time, "", "", "", lost & StringLookup.GetString2(-118380129)})))
            ' Percent mode: lost percent against the limits; no reply time means no reply.
            Assert.Equal({0, 1, 2, 3}, {band("49.5", "1"), band("50", "1"), band("90", "1"), band("0", "")})
            ' Time mode: reply time against 100 and 200 ms.
            window._pieTimesRadio.Checked = True
            Assert.Equal({0, 1, 2}, {band("100", "99"), band("0", "100"), band("0", "200")})
            ' Every echo is one share: below, within, from the upper limit on, no reply.
            Dim echoes As List(Of Double) = CType(Value(window, "_allValues"), List(Of Double))
            echoes.AddRange({-1, 99, 99, 250})
            Run(window, "ComputeBandPercents")
            Assert.Equal({50.0, 0, 25.0, 25.0}, CType(Value(window, "_bandPercents"), Double()))
            echoes.Clear()
            Run(window, "ComputeBandPercents")
            Assert.Equal({50.0, 0, 25.0, 25.0}, CType(Value(window, "_bandPercents"), Double()))
        End Using
    End Sub

    <Fact>
    Public Sub ColumnsSortByTheirKind()
        Using window As MainWindow = OpenWindow()
            For Each cells As String() In {New String() {"10.0.0.2", "", "", "100"}, New String() {"9.0.0.1", "", "", "9"}, New String() {"10.0.0.10", "", "", "10"}}
                window._mainTable.Items.Add(New ListViewItem(cells))
            Next
            ' Addresses by their numbers, reply times as numbers.
            Run(window, "SortByColumn", Nothing, New ColumnClickEventArgs(0))
            Assert.Equal({"9.0.0.1", "10.0.0.2", "10.0.0.10"}, Hosts(window._mainTable))
            Run(window, "SortByColumn", Nothing, New ColumnClickEventArgs(3))
            Assert.Equal({"9.0.0.1", "10.0.0.10", "10.0.0.2"}, Hosts(window._mainTable))
        End Using
    End Sub

    <Fact>
    Public Sub ReportHoldsTheHeaderAndTheSelectedRows()
        Using window As MainWindow = OpenWindow()
            window._mainTable.Items.Add(New ListViewItem({"first", "1"}))
            window._mainTable.Items.Add(New ListViewItem({"second", "2"}))
            window._mainTable.Items(1).Selected = True
            Dim text As String = CStr(Run(window, "BuildReport", False))
            Assert.Contains(ControlChars.Tab & StringLookup.GetString2(-118243313) & "second" & ControlChars.Tab & "2" & ControlChars.Tab, text)
            Assert.DoesNotContain("first", text)
            ' In markup each row, the header row included, is closed once.
            Dim markup As String = CStr(Run(window, "BuildReport", True))
            Assert.Equal(2, Split(markup, StringLookup.GetString2(-118380500)).Length - 1)
        End Using
    End Sub

    <Fact>
    Public Sub HostCommandsFollowTheKindOfTheSelectedHost()
        Using window As MainWindow = OpenWindow()
            Run(window, "UpdateHostCommands", "127.0.0.1")
            Assert.True(window._toolBarResolveDnsButton.Enabled AndAlso Not window._toolBarAlexaButton.Enabled)
            Run(window, "UpdateHostCommands", "example.com")
            Assert.True(window._toolBarResolveDnsButton.Enabled AndAlso window._toolBarAlexaButton.Enabled)
            Run(window, "UpdateHostCommands", "no host here")
            Assert.False(window._toolBarResolveDnsButton.Enabled OrElse window._toolBarAlexaButton.Enabled)
        End Using
    End Sub

End Class
