Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The WMI query window (WmiWindow) as the program opens it (ProcessLauncher's WMI key), querying
''' this machine through the WMI stand-in (stubs/wmi).
''' </summary>
Public Class WmiWindowTests

    Private Shared Function Open(ByVal host As String) As WmiWindow
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), host)
        Return Application.OpenForms.OfType(Of WmiWindow)().Last()
    End Function

    Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(control, New Object() {e})
    End Sub

    ''' <summary>Checks class index of group index as a click in the class list does.</summary>
    Private Shared Sub CheckClass(ByVal window As WmiWindow, ByVal group As Integer, ByVal index As Integer)
        window._wmiTitlesCheckedList.SelectedIndex = group
        window._wmiClassesCheckedList.SelectedIndex = index
        window._wmiClassesCheckedList.SetItemChecked(index, True)
        Raise(window._wmiClassesCheckedList, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    ''' <summary>Operating system and processor checked, one manual query of the disks.</summary>
    Private Shared Sub RunQueries(ByVal window As WmiWindow)
        CheckClass(window, 0, 0)
        CheckClass(window, 1, 0)
        window._manualQueriesBox.Text = "SELECT Name FROM Win32_Processor" & vbCrLf & "SELECT DeviceID FROM Win32_LogicalDisk WHERE DeviceID = '/'"
        window._makeQueriesButton.PerformClick()
    End Sub

    <Fact>
    Public Sub CatalogueIsListedWithDescriptions()
        Using window As WmiWindow = Open("127.0.0.1")
            window._describeCheckBox.Checked = True
            window._listButton.PerformClick()
            Dim rows As List(Of ListViewItem) = window._resultTable.Items.Cast(Of ListViewItem)().ToList()
            Assert.Equal(window.ItemCount, rows.Where(Function(r) r.BackColor = Color.LightCyan).Count())
            Assert.Equal(window.Entries.Count, rows.Where(Function(r) r.SubItems.Count = 3).Count())
            Assert.Equal("Win32_OperatingSystem", rows(1).SubItems(1).Text)
            Assert.Equal(window.Details("win32_operatingsystem").GetTerms()(1), rows(1).SubItems(2).Text)
            Assert.Contains("[Win32_USBController]", window._textEditorBox.Text)
            Assert.True(window._listButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GroupAndClassChoicesFollowEachOther()
        Using window As WmiWindow = Open("127.0.0.1")
            Dim groups As CheckedListBox = window._wmiTitlesCheckedList
            window._wmiTitlesCheckedList.SelectedIndex = 1
            Assert.Equal(window.GroupItems(2).ToArray(), window._wmiClassesCheckedList.Items.Cast(Of String)().ToArray())
            Assert.Equal(window.GroupDetails(2), window._sideTopLabel.Text)
            ' One class of the group: the group is mixed, the class on, its description shown.
            CheckClass(window, 1, 2)
            Assert.Equal(CheckState.Indeterminate, groups.GetItemCheckState(1))
            Assert.True(window.Entries(window.GroupItems(2)(2)).IsEnabled())
            Assert.Equal(window.Details(LCase(window.GroupItems(2)(2))).GetTerms()(1), window._infoLabel.Text)
            ' Toggling a mixed group's box turns all its classes off, toggling it again all on.
            groups.SetItemChecked(1, False)
            Assert.True(window.GroupItems(2).All(Function(c) Not window.Entries(c).IsEnabled()))
            groups.SetItemChecked(1, True)
            Assert.True(window.GroupItems(2).All(Function(c) window.Entries(c).IsEnabled()))
            ' The choices stay when another group is shown and this one again.
            groups.SelectedIndex = 0
            Assert.Equal(CheckState.Unchecked, groups.GetItemCheckState(0))
            groups.SelectedIndex = 1
            Assert.Equal(CheckState.Checked, groups.GetItemCheckState(1))
            Assert.True(window._wmiClassesCheckedList.CheckedItems.Count = window.GroupItems(2).Count)
            ' A click on the group details clears the group selection.
            Raise(window._sideTopLabel, "OnClick", EventArgs.Empty)
            Assert.Equal(-1, groups.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub CheckedClassesAndManualQueriesRunOnThisMachine()
        Using window As WmiWindow = Open("127.0.0.1")
            RunQueries(window)
            Dim report As String = window._textEditorBox.Text
            Dim model As String = File.ReadAllLines("/proc/cpuinfo").First(Function(l) l.StartsWith("model name")).Split(":"c)(1).Trim()
            Assert.Contains("Version=" & File.ReadAllText("/proc/sys/kernel/osrelease").Trim(), report)
            Assert.Contains("Name=" & model, report)
            Assert.Contains("DeviceID=/" & vbLf, report)
            Assert.Equal(4, window._resultTable.Items.Cast(Of ListViewItem)().Where(Function(r) r.BackColor = Color.LightCyan).Count())
            Assert.False(window._progressBar.Visible)
            Assert.True(window._makeQueriesButton.Enabled)
            ' Another host is not reached: every query reports the failure.
            window._hostBox.Text = "192.0.2.1"
            window._makeQueriesButton.PerformClick()
            Assert.DoesNotContain("Version=", window._textEditorBox.Text)
            Assert.Contains("RPC server is unavailable", window._textEditorBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PauseShowsWhatIsDoneAndStopEndsTheRun()
        Using window As WmiWindow = Open("127.0.0.1")
            Dim shownSoFar As String = Nothing
            Dim pause As New System.Windows.Forms.Timer With {.Interval = 1}
            Dim [stop] As New System.Windows.Forms.Timer With {.Interval = 300}
            AddHandler pause.Tick, Sub()
                                       pause.Stop()
                                       window._pauseButton.PerformClick()
                                   End Sub
            AddHandler [stop].Tick, Sub()
                                        [stop].Stop()
                                        shownSoFar = window._textEditorBox.Text
                                        window._stopButton.PerformClick()
                                    End Sub
            CheckClass(window, 0, 0)
            window._manualQueriesBox.Text = String.Join(vbCrLf, Enumerable.Repeat("SELECT Name FROM Win32_Processor", 500))
            pause.Start()
            [stop].Start()
            window._makeQueriesButton.PerformClick()
            ' Held once some queries were done, then stopped: the rest never ran.
            Dim done As Integer = window._resultTable.Items.Cast(Of ListViewItem)().Where(Function(r) r.BackColor = Color.LightCyan).Count()
            Assert.Contains("Win32_OperatingSystem", shownSoFar)
            Assert.StartsWith(ResourceStrings.Texts(485), window._textEditorBox.Text.Substring(shownSoFar.Length))
            Assert.InRange(done, 1, 500)
            Assert.False(window._stopButton.Enabled)
            Assert.True(window._listButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ATableRowSelectsItsLineOfTheReport()
        Using window As WmiWindow = Open("127.0.0.1")
            RunQueries(window)
            Dim rows As List(Of ListViewItem) = window._resultTable.Items.Cast(Of ListViewItem)().ToList()
            ' The same "Name=..." stands under the processor class and under the manual query: the
            ' row of the manual query selects the later one.
            Dim first As Integer = window._textEditorBox.Text.IndexOf(vbLf & "    Name=") + 5
            For Each row As ListViewItem In {rows.First(Function(r) r.SubItems.Count = 3 AndAlso r.SubItems(1).Text = "Name"), rows.Last(Function(r) r.SubItems.Count = 3 AndAlso r.SubItems(1).Text = "Name")}
                row.Selected = True
                Raise(window._resultTable, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Assert.Equal("Name=" & row.SubItems(2).Text, window._textEditorBox.SelectedText)
                row.Selected = False
            Next
            Assert.True(window._textEditorBox.SelectionStart > first)
        End Using
    End Sub

    <Fact>
    Public Sub ToolsAndSavedCommandsActOnTheSelectedWord()
        Dim mark As String = Path.Combine(Path.GetTempPath(), "mf6-saved-" & Guid.NewGuid().ToString("N") & "-")
        SharedState2._itemsByName("mf6") = New SavedItem With {.Arguments = "touch " & mark & StringLookup.GetString2(-118242994), .Kind = SavedItem.ItemKind.Always}
        Try
            Using window As WmiWindow = Open("127.0.0.1")
                window._textEditorBox.Text = "host 127.0.0.1 up"
                window._textEditorBox.Select(5, 9)
                Raise(window._textEditorBox, "OnKeyUp", New KeyEventArgs(Keys.ShiftKey))
                Assert.True(window._pingHostMenuItem.Enabled)
                Assert.False(window._alexaTopMenuItem.Enabled)
                ' Tools > Resolve opens the lookup window of the word.
                window._resolveDnsEntryMenuItem.PerformClick()
                Using other As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().Last()
                    Assert.Equal("127.0.0.1", other.AddressBox.Text)
                End Using
                Raise(window._editorContextMenu, "OnOpening", New System.ComponentModel.CancelEventArgs())
                window._customMenu.DropDownItems(SharedState2._itemsByName.Keys.ToList().IndexOf("mf6")).PerformClick()
                WaitFor(Function() File.Exists(mark & "127.0.0.1"), 5)
                Assert.True(File.Exists(mark & "127.0.0.1"))
            End Using
        Finally
            SharedState2._itemsByName.Remove("mf6")
            File.Delete(mark & "127.0.0.1")
        End Try
    End Sub

    <Fact>
    Public Sub ReportIsSelectedCopiedZoomedFoundPrintedAndTheWindowCloses()
        Dim window As WmiWindow = Open("127.0.0.1")
        window._textEditorBox.Text = String.Join(" ", Enumerable.Range(1, 2000).Select(Function(i) "word" & i))
        window._selectAllToolButton.PerformClick()
        Assert.Equal(window._textEditorBox.Text, window._textEditorBox.SelectedText)
        Clipboard.Clear()
        window._copyToolButton.PerformClick()
        Assert.Equal(window._textEditorBox.Text, Clipboard.GetText())
        window._maximizeToolButton.PerformClick()
        Assert.Equal(2.0F, window._textEditorBox.ZoomFactor)
        window._minimizeMenuItem.PerformClick()
        window._minimizeMenuItem.PerformClick()
        Assert.Equal(1.0F, window._textEditorBox.ZoomFactor)
        window._textEditorBox.Select(0, 5)
        window._findToolButton.PerformClick()
        Assert.Equal("word1", My.Forms.FindDialog.TextBoxDescripcion.Text)
        ' The preview's pages: 2000 words take more than one, and the run ends.
        Assert.True(PreviewPageCount(window._printDocument) > 1)
        window._exitToolButton.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

    <Fact>
    Public Sub TheTrayHidesTheWindowUntilItsIconIsClicked()
        Using window As WmiWindow = Open("127.0.0.1")
            Dim shown As Boolean = True
            Dim click As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler click.Tick, Sub()
                                       click.Stop()
                                       shown = window.Visible
                                       window.GetType().GetMethod("OnTrayIconClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, New Object() {window, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                                   End Sub
            click.Start()
            window._systemTrayButton.PerformClick()
            Assert.False(shown)
            Assert.True(window.Visible)
        End Using
    End Sub

End Class
