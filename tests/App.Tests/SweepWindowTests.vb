Imports System.Reflection

''' <summary>
''' The address-range sweep window, opened as the program opens it (ProcessLauncher's port-scan key).
''' Targets are this machine only: 127.0.0.x answer, 0.0.0.0 gets no answer (timeout) and the
''' broadcast 127.255.255.255 cannot be pinged (unreachable).
''' </summary>
Public Class SweepWindowTests

    Private Shared Function Open(ByVal first As String, ByVal last As String) As SweepWindow
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), first)
        Dim window As SweepWindow = Application.OpenForms.OfType(Of SweepWindow)().Last()
        window.HostStatusTextBox.Text = last
        Return window
    End Function

    Private Shared Function Field(ByVal window As SweepWindow, ByVal name As String) As Object
        Return GetType(SweepWindow).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window)
    End Function

    Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(control, New Object() {e})
    End Sub

    <Fact>
    Public Sub SweepFillsListReportCountersAndCharts()
        Using window As SweepWindow = Open("127.0.0.1", "127.0.0.3")
            window.btnStart.PerformClick()
            Assert.Equal(3, window.ItemList.Items.Count)
            Assert.Equal("127.0.0.2", window.ItemList.Items(1).SubItems(1).Text)
            Assert.Contains("127.0.0.3", window.RichTextBoxResultados.Text)
            Assert.Equal("3", window.ProcessedCountLabel.Text)
            Assert.Equal("3", window.PassedCountLabel.Text)
            Assert.Equal("0", window.FailedCountLabel.Text)
            Assert.NotNull(window.ChartPicture.Image)
            Assert.NotNull(window.HistogramPicture.Image)
            Assert.True(window.btnStart.Enabled)
            Assert.False(window.btnStop.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SilentAndUnpingableAddressesAreCountedNotListed()
        Using window As SweepWindow = Open("127.255.255.254", "127.255.255.255")
            window.btnStart.PerformClick()
            Assert.Equal(1, window.ItemList.Items.Count)
            Assert.Equal("1", window.PassedCountLabel.Text)
            Assert.Equal("1", window.SkippedCountLabel.Text)
            ' Each address weighs 100 / processed percent, so the shares add up to 100.
            Assert.Equal(New Double() {50, 0, 50}, CType(Field(window, "ChartValues"), Double()))
            window.HostNameTextBox.Text = "0.0.0.0"
            window.HostStatusTextBox.Text = String.Empty
            window.btnStart.PerformClick()
            Assert.Equal(0, window.ItemList.Items.Count)
            Assert.Equal("1", window.FailedCountLabel.Text)
            Assert.Equal(New Double() {0, 100, 0}, CType(Field(window, "ChartValues"), Double()))
        End Using
    End Sub

    <Fact>
    Public Sub PauseHoldsAndStopEndsTheSweep()
        Using window As SweepWindow = Open("127.0.0.1", "127.0.39.255")
            ' Pause, read the counter once the current address is done, read it again, then Stop.
            Dim ticks As Integer, heldAt As String = Nothing, heldStill As Boolean
            Dim clock As New Timer With {.Interval = 300}
            AddHandler clock.Tick, Sub()
                                       ticks += 1
                                       If ticks = 1 Then window.btnSave.PerformClick()
                                       If ticks = 2 Then heldAt = window.ProcessedCountLabel.Text
                                       If ticks = 3 Then
                                           clock.Stop()
                                           heldStill = (heldAt = window.ProcessedCountLabel.Text)
                                           window.btnStop.PerformClick()
                                       End If
                                   End Sub
            clock.Start()
            window.btnStart.PerformClick()
            Assert.True(heldStill)
            Assert.True(CInt(window.ProcessedCountLabel.Text) < 10240)
            Assert.Equal(window.ItemList.Items.Count.ToString, window.PassedCountLabel.Text)
            ' Loopback addresses answer, whatever their name lookups take; the address column
            ' keeps its width once the list scrolls.
            Assert.Equal("0", window.FailedCountLabel.Text)
            Assert.True(window.ItemList.Columns(1).Width > 100)
            Assert.True(window.btnStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RelistAndSortByColumn()
        Using window As SweepWindow = Open("127.0.0.1", "127.0.0.3")
            window.btnStart.PerformClick()
            window.btnReset.PerformClick()
            Assert.StartsWith(StringLookup.GetString2(-118228699) & ResourceStrings.Texts(588), window.RichTextBoxResultados.Text)
            Assert.Contains("127.0.0.2", window.RichTextBoxResultados.Text)
            Assert.Equal(3, window.ItemList.Items.Count)
            Assert.True(window.btnStart.Enabled)
            ' A second click on the same column reverses the order.
            Raise(window.ItemList, "OnColumnClick", New ColumnClickEventArgs(1))
            Raise(window.ItemList, "OnColumnClick", New ColumnClickEventArgs(1))
            Assert.Equal("127.0.0.3", window.ItemList.Items(0).SubItems(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ToolsFollowTheSelectedWordAndSavedCommandsRunOnIt()
        Dim marker As String = IO.Path.Combine(IO.Path.GetTempPath(), "mf4cmd127.0.0.2")
        IO.File.Delete(marker)
        SharedState2._itemsByName.Clear()
        SharedState2._itemsByName.Add("touch", New SavedItem With {.Arguments = "touch " & IO.Path.Combine(IO.Path.GetTempPath(), "mf4cmd") & StringLookup.GetString2(-118242994), .Kind = SavedItem.ItemKind.Always})
        Using window As SweepWindow = Open("127.0.0.1", "127.0.0.3")
            window.btnStart.PerformClick()
            Dim at As Integer = window.RichTextBoxResultados.Text.IndexOf("127.0.0.2 (")
            window.RichTextBoxResultados.Select(at, 9)
            Raise(window.EditorContextMenu, "OnOpening", New System.ComponentModel.CancelEventArgs())
            Assert.True(window.LocalIPAddressHostCmd.Enabled)
            Assert.True(window.FirstPageButton.Enabled And window.ActualSizeMenuItem.Enabled)
            Assert.False(window.ListViewMenuItem.Enabled)
            Assert.Equal(ResourceStrings.Texts(136), window.LocalizeHostAddress.Text)
            Assert.True(window.CommandsContextMenuItem.Enabled)
            window.CommandsContextMenuItem.DropDownItems(0).PerformClick()
            Threading.Thread.Sleep(1000)
            Assert.True(IO.File.Exists(marker))
            window.RichTextBoxResultados.Select(0, 0)
            Raise(window.EditorContextMenu, "OnOpening", New System.ComponentModel.CancelEventArgs())
            Assert.False(window.LocalIPAddressHostCmd.Enabled)
        End Using
        SharedState2._itemsByName.Clear()
    End Sub

    <Fact>
    Public Sub TextJobsCopySelectZoomFindEditorPreviewClose()
        Dim window As SweepWindow = Open("127.0.0.1", "127.0.0.2")
        window.btnStart.PerformClick()
        window.Item219B.PerformClick()
        Assert.Equal(0, window.RichTextBoxResultados.SelectionStart)
        Assert.True(window.RichTextBoxResultados.SelectionLength >= window.RichTextBoxResultados.TextLength)
        window.Item238A.PerformClick()
        Assert.Equal(2.0F, window.RichTextBoxResultados.ZoomFactor)
        window.PrintMenuItem.PerformClick()
        Assert.Equal(window.RichTextBoxResultados.Text, My.Forms.FindDialog.TextBoxDescripcion.Text)
        My.Forms.FindDialog.Hide()
        ' With nothing selected the editor item opens the whole report in a new editor window.
        window.RichTextBoxResultados.Select(0, 0)
        window.LocalizeHostAddress.PerformClick()
        Dim editor As EditorWindow = Application.OpenForms.OfType(Of EditorWindow)().Last()
        Application.DoEvents()
        Assert.Contains("127.0.0.2", editor.TextBox1.Text)
        editor.Dispose()
        ' The begin-print step gives every job its own copy of the report: the preview gets pages.
        Assert.True(PreviewPageCount(window.pd) >= 1)
        window.Item226A.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

End Class
