Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' The traceroute window (TraceRouteWindow) as the program opens it, tracing only this machine and a name
''' that does not resolve; then the hop and statistics rules its jobs rest on.
''' </summary>
Public Class TraceRouteWindowTests

    Private Shared ReadOnly TraceKey As String = StringLookup.GetString2(-118236895)
    Private Shared ReadOnly Lost As String = StringLookup.GetString2(-118300009)

    ''' <summary>Opens the window through the launcher; Load traces the host before Show returns.</summary>
    Private Shared Function Trace(ByVal host As String) As TraceRouteWindow
        ProcessLauncher.OpenWindow(TraceKey, host)
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of TraceRouteWindow)().Last()
    End Function

    Private Shared Function Run(ByVal window As TraceRouteWindow, ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(TraceRouteWindow).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, args)
    End Function

    Private Shared Function Field(ByVal window As TraceRouteWindow, ByVal name As String) As Object
        Return GetType(TraceRouteWindow).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window)
    End Function

    Private Shared Sub AddRow(ByVal window As TraceRouteWindow, ParamArray cells() As String)
        Dim row As New ListViewItem(cells(0))
        For i As Integer = 1 To cells.Length - 1
            row.SubItems.Add(cells(i))
        Next
        window.ResultsView.Items.Add(row)
    End Sub

    <Fact>
    Public Sub TraceOfLoopbackListsTheHopCountsAndReports()
        Using window As TraceRouteWindow = Trace("127.0.0.1")
            Assert.Equal(1, window.ResultsView.Items.Count)
            Assert.Equal("1", window.ResultsView.Items(0).Text)
            Assert.Equal("127.0.0.1", window.ResultsView.Items(0).SubItems(4).Text)
            Assert.Equal("3", window.TwelfthLabel.Text)
            Assert.Equal("3", window.FourteenthLabel.Text)
            Assert.Equal("0", window.ThirdLabel.Text)
            Assert.Contains("[127.0.0.1]", window.MainRichTextBox.Text)
            Assert.NotNull(window.FirstPictureBox.Image)
            Assert.NotNull(window.SecondPictureBox.Image)
            Assert.True(window.ThirdButton.Enabled)
            Assert.False(window.FirstButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub NameThatDoesNotResolveGivesNoHopsAndSaysSo()
        Using window As TraceRouteWindow = Trace("nohost.invalid")
            Assert.Equal(0, window.ResultsView.Items.Count)
            Assert.Contains("nohost.invalid", window.MainRichTextBox.Text)
            Assert.EndsWith(StringLookup.GetString2(-118228699), window.MainRichTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PauseTogglesAndStopEndsTheRun()
        Using window As TraceRouteWindow = Trace("127.0.0.1")
            ' As during a run: the flag set and the pause and stop buttons enabled.
            GetType(TraceRouteWindow).GetField("IsRunning", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(window, True)
            window.SecondButton.Enabled = True
            window.FirstButton.Enabled = True
            window.SecondButton.PerformClick()
            Assert.True(CBool(Field(window, "IsPaused")))
            Assert.Equal(ResourceStrings.Texts(368), window.SecondButton.Text)
            window.SecondButton.PerformClick()
            Assert.False(CBool(Field(window, "IsPaused")))
            window.FirstButton.PerformClick()
            Assert.False(CBool(Field(window, "IsRunning")))
            Assert.False(window.FirstButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StatisticsCountRepliesAndLostButNotEmptyCells()
        Using window As TraceRouteWindow = Trace("127.0.0.1")
            ' As at the start of a run: no rows, min and max shown empty.
            window.ResultsView.Items.Clear()
            window.FourthLabel.Text = String.Empty
            window.FifthLabel.Text = String.Empty
            window.LowLimit = 50
            window.EndIndex = 100
            AddRow(window, "1", "10", "60", "200", "10.0.0.1", "")
            AddRow(window, "2", Lost, "", "", "", "")
            Run(window, "MetodoEstatistica")
            Assert.Equal("4", window.TwelfthLabel.Text)
            Assert.Equal("3", window.FourteenthLabel.Text)
            Assert.Equal("1", window.ThirdLabel.Text)
            Assert.Equal("10", window.FourthLabel.Text)
            Assert.Equal("200", window.FifthLabel.Text)
            ' One reply in each class and one lost: four equal pie shares.
            Assert.Equal(New Double() {25, 25, 25, 25}, DirectCast(Field(window, "Weights"), Double()))
        End Using
    End Sub

    <Fact>
    Public Sub HopProbeStopsAtTheTargetOrAfterTheSilentLimit()
        Dim toTarget As New PageFetcher("127.0.0.1", 10, 40, 500, 1)
        toTarget.ProbeNext()
        Assert.True(toTarget.Finished)
        Assert.Equal("127.0.0.1", toTarget.ReplyAddress)
        Assert.Equal(New Boolean() {True, True, True}, toTarget.GetReplies())
        Dim silent As New PageFetcher("nohost.invalid", 2, 40, 100, 1)
        silent.ProbeNext()
        Assert.False(silent.Finished)
        Assert.Equal(-1, silent.GetTimes()(0))
        silent.ProbeNext()
        Assert.True(silent.Finished)
        Assert.Equal(2, silent.Iteration)
    End Sub

    <Fact>
    Public Sub HeaderClickSortsTheHopsBothWays()
        Using window As TraceRouteWindow = Trace("127.0.0.1")
            AddRow(window, "10", "5", "5", "5", "10.0.0.10", "")
            AddRow(window, "2", "5", "5", "5", "10.0.0.2", "")
            Run(window, "OnColumnClick", window.ResultsView, New ColumnClickEventArgs(0))
            Assert.Equal({"1", "2", "10"}, (From r As ListViewItem In window.ResultsView.Items Select r.Text).ToArray())
            Run(window, "OnColumnClick", window.ResultsView, New ColumnClickEventArgs(0))
            Assert.Equal({"10", "2", "1"}, (From r As ListViewItem In window.ResultsView.Items Select r.Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ToolsFollowTheSelectedWord()
        Using window As TraceRouteWindow = Trace("127.0.0.1")
            Dim box As RichTextBox = window.MainRichTextBox
            box.Select(box.Text.IndexOf("127.0.0.1"), 9)
            Run(window, "UpdateMenuItems")
            Assert.True(window.FirstMenuItem.Enabled AndAlso window.PopupMenuItem12.Enabled AndAlso window.ToolMenuItem8.Enabled)
            Assert.False(window.MenuItem13.Enabled)
            Assert.Equal(ResourceStrings.Texts(138), window.FirstMenuItem.Text)
            box.Select(0, 0)
            Run(window, "UpdateMenuItems")
            Assert.False(window.FirstMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ReportBoxCopiesSelectsZoomsFindsAndOpensTheEditor()
        Using window As TraceRouteWindow = Trace("localhost")
            Dim box As RichTextBox = window.MainRichTextBox
            box.Select(box.Text.IndexOf("localhost ["), 9)
            window.ThirdToolStripButton.PerformClick()
            Assert.Equal("localhost", Clipboard.GetText())
            window.SecondToolStripButton.PerformClick()
            Assert.Equal(2.0F, box.ZoomFactor)
            window.FifthToolStripButton.PerformClick()
            Assert.True(My.Forms.FindDialog.Visible)
            Assert.Equal("localhost", My.Forms.FindDialog.TextBoxDescripcion.Text)
            window.ThirteenthToolStripButton.PerformClick()
            Assert.Contains(Application.OpenForms.OfType(Of EditorWindow)(), Function(f) f.Visible)
            Application.OpenForms.OfType(Of EditorWindow)().Last().Dispose()     ' the editor would ask to save when a later test closes it
            window.SeventhToolStripButton.PerformClick()
            Assert.Equal(0, box.SelectionStart)
        End Using
    End Sub

    <Fact>
    Public Sub ChartImageIsSavedAndThePrintPreviewGetsPages()
        Using window As TraceRouteWindow = Trace("127.0.0.1")
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "mf3-lines.png")
            IO.File.Delete(path)
            Run(window, "SaveImage", window.FirstPictureBox, path, path)
            Using saved As System.Drawing.Image = System.Drawing.Image.FromFile(path)
                Assert.Equal(window.FirstPictureBox.Width, saved.Width)
            End Using
            Assert.True(PreviewPageCount(window.PrintDocument1) > 0)
        End Using
    End Sub

    <Fact>
    Public Sub ReportSavedAsAWebPageKeepsItsTextAndItsChartsBesideIt()
        Using window As TraceRouteWindow = Trace("127.0.0.1")
            Dim page As String = IO.Path.Combine(IO.Path.GetTempPath(), "trace-report.html")
            Dim chart As String = IO.Path.Combine(IO.Path.GetTempPath(), "trace-report" & StringLookup.GetString2(-118228980) & ResourceStrings.Texts(392) & ".png")
            IO.File.Delete(page)
            window.MainRichTextBox.AppendText(vbLf & "<b>a & b</b>")
            ' The file types are hidden texts, so the dialog gets three of its own; the second is the
            ' web page, and its charts are named after the page.
            window.SaveDialog.Filter = "1|*.*|2|*.*|3|*.*"
            window.SaveDialog.FilterIndex = 2
            AnswerNextDialog(page)
            window.FourthToolStripButton.PerformClick()
            Assert.Contains("&lt;b&gt;a &amp; b&lt;/b&gt;", IO.File.ReadAllText(page))
            Assert.True(IO.File.Exists(chart))
        End Using
    End Sub

    <Fact>
    Public Sub TrayHidesUntilTheIconIsClickedAndExitCloses()
        Dim window As TraceRouteWindow = Trace("127.0.0.1")
        Dim hiddenInTray As Boolean
        ' The tray icon's click, half a second later, ends the wait of the tray button.
        Dim click As New Threading.Thread(Sub()
                                              Threading.Thread.Sleep(500)
                                              window.BeginInvoke(New MethodInvoker(Sub()
                                                                                       hiddenInTray = Not window.Visible AndAlso window.TrayIcon.Visible
                                                                                       Run(window, "RestoreFromTray", window.TrayIcon, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                                                                                   End Sub))
                                          End Sub)
        click.Start()
        window.BFBotSystemTray.PerformClick()
        Assert.True(hiddenInTray)
        Assert.True(window.Visible)
        window.EleventhToolStripButton.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

End Class
