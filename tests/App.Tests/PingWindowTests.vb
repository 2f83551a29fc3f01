Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' The single-host ping window (PingWindow) as the program opens it: live runs only to 127.0.0.1
''' and to a name that does not resolve, and the replay of a host's results as the main window
''' stores them.
''' </summary>
Public Class PingWindowTests

    Private Shared ReadOnly PingKey As String = StringLookup.GetString2(-118236858)
    Private Shared ReadOnly SummaryEnd As String = StringLookup.GetString2(-118228699)

    ''' <summary>
    ''' Opens a live window through the launcher with count and size set before its run starts
    ''' (Load posts the start), 100 ms apart.
    ''' </summary>
    Private Shared Function OpenLive(ByVal host As String, ByVal count As String, Optional ByVal size As String = "1") As PingWindow
        ProcessLauncher.OpenWindow(PingKey, host)
        Dim window As PingWindow = Application.OpenForms.OfType(Of PingWindow)().Last()
        window.CommentTextBox.Text = count
        window.SearchTextBox.Text = "100"
        window.FilterTextBox.Text = size
        Return window
    End Function

    Private Shared Function Ended(ByVal window As PingWindow) As Func(Of Boolean)
        ' The box starts with the closing text, so the summary's caption is looked for too.
        Return Function() window.ContentRichTextBox.Text.Contains(ResourceStrings.Texts(539) & ":") AndAlso window.ContentRichTextBox.Text.EndsWith(SummaryEnd)
    End Function

    Private Shared Function Run(ByVal window As PingWindow, ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(PingWindow).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(window, args)
    End Function

    Private Shared Function Value(ByVal window As PingWindow, ByVal name As String) As Object
        Return GetType(PingWindow).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window)
    End Function

    ''' <summary>The reply lines of the log: address, size and time as RunSimulation writes them.</summary>
    Private Shared Function Replies(ByVal window As PingWindow, ByVal size As String) As Integer
        Dim mark As String = ResourceStrings.Texts(535) & " 127.0.0.1" & StringLookup.GetString2(-118228491) & ResourceStrings.Texts(If(size = "1", 544, 536)) & "=" & size & " " & ResourceStrings.Texts(537) & "="
        Return (window.ContentRichTextBox.Text.Length - window.ContentRichTextBox.Text.Replace(mark, "").Length) \ mark.Length
    End Function

    <Fact>
    Public Sub LiveRunOpenedByTheLauncherLogsEachEchoAndTheSummary()
        Using window As PingWindow = OpenLive("127.0.0.1", "3", "56")
            WaitFor(Ended(window), 15)
            Assert.Equal(3, Replies(window, "56"))
            ' sent, received, lost
            Assert.Equal({"3", "3"}, {window.WarningLabel.Text, window.OutputLabel.Text})
            Assert.StartsWith("0", window.StatusLabel.Text)
            Assert.True(window.CloseButton.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheLossShownCountsTheEchoThatFailedLast()
        ' The loss template holds its slot alone, so the label shows the percentage itself.
        Dim template As String = ResourceStrings.Texts(534)
        ResourceStrings.Texts(534) = StringLookup.GetString2(-118242308)
        Try
            Using window As PingWindow = OpenLive("127.0.0.1", "2")
                window.SearchTextBox.Text = "1000"
                ' After the first reply the size goes past what an echo can carry, so the second fails.
                Using check As New Windows.Forms.Timer With {.Interval = 20}
                    AddHandler check.Tick, Sub()
                                               If CLng(Value(window, "TotalCount")) = 1 Then GetType(PingWindow).GetField("Rounds", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(window, 70000)
                                           End Sub
                    check.Start()
                    WaitFor(Ended(window), 15)
                End Using
                Assert.Equal("1" & StringLookup.GetString2(-118228733) & FormatNumber(50, 2) & ")", window.StatusLabel.Text)
            End Using
        Finally
            ResourceStrings.Texts(534) = template
        End Try
    End Sub

    <Fact>
    Public Sub ANameThatDoesNotResolveEndsTheRunWithoutEchoes()
        Using window As PingWindow = OpenLive("nohost.invalid", "3")
            WaitFor(Function() window.ContentRichTextBox.Text.Contains(ResourceStrings.Texts(530) & "."), 15)
            Assert.Contains(ResourceStrings.Texts(530) & ".", window.ContentRichTextBox.Text)
            Assert.DoesNotContain("IP=", window.ContentRichTextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PauseHoldsTheRunStopEndsItWithTheSummaryAndExitCloses()
        Dim window As PingWindow = OpenLive("127.0.0.1", "0")
        Dim sent As New List(Of String)
        ' Pause, read the sent count twice half a second apart, resume, stop.
        Dim steps() As Action = {Sub() window.SaveButton.PerformClick(),
                                 Sub() sent.Add(window.WarningLabel.Text),
                                 Sub() sent.Add(window.WarningLabel.Text),
                                 Sub() window.SaveButton.PerformClick(),
                                 Sub() window.OpenButton.PerformClick()}
        Dim stepIndex As Integer
        Using script As New Windows.Forms.Timer With {.Interval = 500}
            AddHandler script.Tick, Sub()
                                        If stepIndex < steps.Length Then steps(stepIndex)()
                                        stepIndex += 1
                                    End Sub
            script.Start()
            WaitFor(Function() stepIndex > steps.Length AndAlso Ended(window)(), 20)
        End Using
        Assert.Equal(sent(0), sent(1))
        Assert.True(CInt(window.WarningLabel.Text) > CInt(sent(1)))
        Assert.Equal(CInt(window.WarningLabel.Text), Replies(window, "1"))
        Assert.EndsWith(SummaryEnd, window.ContentRichTextBox.Text)
        Assert.False(window.OpenButton.Enabled)
        window.RefreshButton.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

    <Fact>
    Public Sub ParameterBoxesTakeOnlyValuesInRangeAndLeavingResetsTheRest()
        Using window As PingWindow = OpenLive("127.0.0.1", "1", "56")
            WaitFor(Ended(window), 15)
            ' box, text, field, value kept: size 1-65535, TTL capped at 255, timeout 100-10000,
            ' interval and count not negative.
            For Each c As Object() In {New Object() {window.FilterTextBox, "70000", "Rounds", 56},
                                       New Object() {window.FilterTextBox, "0", "Rounds", 56},
                                       New Object() {window.PathTextBox, "300", "Offset", 255},
                                       New Object() {window.PathTextBox, "0", "Offset", 255},
                                       New Object() {window.NameTextBox, "50", "Seed", 1000},
                                       New Object() {window.NameTextBox, "2000", "Seed", 2000},
                                       New Object() {window.SearchTextBox, "-5", "DelayMs", 100L},
                                       New Object() {window.CommentTextBox, "-1", "MaxIterations", 1}}
                CType(c(0), TextBox).Text = CStr(c(1))
                Assert.Equal(c(3), Value(window, CStr(c(2))))
            Next
            ' Leaving a box with an out-of-range or empty value puts the default text back.
            For Each c As Object() In {New Object() {window.FilterTextBox, "0", "ValidatePortNumber", -118234807},
                                       New Object() {window.FilterTextBox, "", "ValidatePortNumber", -118234807},
                                       New Object() {window.PathTextBox, "300", "ValidateColorDepth", -118228901},
                                       New Object() {window.NameTextBox, "50", "ValidateSampleSize", -118228923},
                                       New Object() {window.CommentTextBox, "", "ValidateEndValue", -118234831}}
                CType(c(0), TextBox).Text = CStr(c(1))
                Run(window, CStr(c(2)), window, EventArgs.Empty)
                Assert.Equal(StringLookup.GetString2(CInt(c(3))), CType(c(0), TextBox).Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ReplayShowsTheStoredEchoesTheirStatisticsHistogramAndPie()
        ' Three echoes and one loss, stored as the main window's UpdateHostRow stores them.
        Dim stats As New RunStatistics
        stats.Messages.AddRange({"10:00:01", "10:00:02", "10:00:03", "10:00:04"})
        stats.ErrorCodes.AddRange({10, 30, 80, 0})
        stats.Errors.AddRange({"127.0.0.1", "127.0.0.1", "127.0.0.1", ""})
        stats.Warnings.AddRange({"128", "128", "128", ""})
        stats.Paths.AddRange({"Success", "Success", "Success", "TimedOut"})
        SharedState2._itemsById(57) = New WorkerState
        SharedState2._itemsById(57).TasksByKey.Add("127.0.0.1", stats)
        Try
            ' As MainWindow's OpenSelectedRecord opens it.
            Using window As New PingWindow
                window.LowerBound = 50
                window.UpperBound = 90
                window.SetTimestamp(2500)
                window.SetGridSpacing(57)
                window.SetTitle("127.0.0.1")
                window.DocumentTitle = "127.0.0.1"
                window.Show()
                Application.DoEvents()
                Dim log As String = window.ContentRichTextBox.Text
                Assert.Contains("[10:00:04]-TimedOut", log)
                ' sent 4, received 3, lost 1 (25 %), min 10, max 80, average 40
                For Each part As String In {ResourceStrings.Texts(295) & "=4", ResourceStrings.Texts(375) & "=3", StringLookup.GetString2(-118230770) & "=1", "25.00%",
                                            ResourceStrings.Texts(297) & "=10 ", ResourceStrings.Texts(298) & "=80 ", ResourceStrings.Texts(379) & "=40.00 "}
                    Assert.Contains(part, log)
                Next
                ' pie: below 50, 50 to 90, above, lost
                Assert.Equal({50.0, 25.0, 0.0, 25.0}, CType(Value(window, "PercentBuckets"), Double()))
                ' A new lower bound regroups the echoes when the box is left.
                window.NotesTextBox.Text = "20"
                Run(window, "OnLowerBoundLeave", window, EventArgs.Empty)
                Assert.Equal({25.0, 50.0, 0.0, 25.0}, CType(Value(window, "PercentBuckets"), Double()))
                ' The histogram is redrawn when its mode changes, and without points when unchecked.
                Dim before As Drawing.Image = window.LogoPictureBox.Image
                Dim mode As RadioButton = If(window.SecondRadioButton.Checked, window.ThirdRadioButton, window.SecondRadioButton)
                mode.Checked = True
                Assert.NotSame(before, window.LogoPictureBox.Image)
                before = window.LogoPictureBox.Image
                window.AllCheckBox.Checked = Not window.AllCheckBox.Checked
                Run(window, "OnRenderClick", window.AllCheckBox, EventArgs.Empty)
                Assert.NotEqual(Pixels(before), Pixels(window.LogoPictureBox.Image))
            End Using
        Finally
            SharedState2._itemsById.Remove(57)
        End Try
    End Sub

    Private Shared Function Pixels(ByVal image As Drawing.Image) As String
        Using stream As New IO.MemoryStream
            image.Save(stream, Drawing.Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(stream.ToArray())
        End Using
    End Function

    <Fact>
    Public Sub ToolsActOnTheAddressClickedInTheLog()
        Using window As PingWindow = OpenLive("127.0.0.1", "1")
            WaitFor(Ended(window), 15)
            With window.ContentRichTextBox
                ' Dragged over the address: the hidden separators around it are digits too, so a
                ' click alone would take them into the word.
                .Select(.Text.IndexOf("127.0.0.1"), 9)
            End With
            Run(window, "SelectWordOnClick", window.ContentRichTextBox, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Assert.Equal("127.0.0.1", window.ContentRichTextBox.SelectedText)
            Assert.True(window.ExitMenuItem.Enabled)
            ' The ping tool opens another ping window on the word.
            window.ExitMenuItem.PerformClick()
            Using other As PingWindow = Application.OpenForms.OfType(Of PingWindow)().Last()
                Assert.NotSame(window, other)
                Assert.Equal("127.0.0.1", other.DocumentTitle)
                other.CommentTextBox.Text = "1"
                WaitFor(Ended(other), 15)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LogIsSelectedCopiedZoomedAndPrintedPageByPage()
        Using window As PingWindow = OpenLive("127.0.0.1", "2")
            WaitFor(Ended(window), 15)
            window.Menu3Item2.PerformClick()
            Assert.Equal(window.ContentRichTextBox.Text, window.ContentRichTextBox.SelectedText)
            Clipboard.Clear()
            window.Menu3Item1.PerformClick()
            Assert.Equal(window.ContentRichTextBox.Text, Clipboard.GetText())
            Dim zoom As Single = window.ContentRichTextBox.ZoomFactor
            window.Menu4Item1.PerformClick()
            Assert.Equal(zoom + 1, window.ContentRichTextBox.ZoomFactor)
            ' Twice through the window's print handlers: each job starts at the top of the log.
            window.ContentRichTextBox.AppendText(String.Join(vbLf, Enumerable.Range(1, 150)))
            Dim counts As New List(Of Integer)
            For Each job As Integer In {1, 2}
                counts.Add(PreviewPageCount(window.LogPrintDocument))
            Next
            Assert.True(counts(0) > 1)
            Assert.Equal(counts(0), counts(1))
        End Using
    End Sub

    <Fact>
    Public Sub WithoutASelectionTheEditorOpensWithTheWholeLog()
        Using window As PingWindow = OpenLive("127.0.0.1", "1")
            WaitFor(Ended(window), 15)
            window.ContentRichTextBox.Select(0, 0)
            Dim others As EditorWindow() = Application.OpenForms.OfType(Of EditorWindow)().ToArray()
            window.Menu1Item2.PerformClick()
            WaitFor(Function() Application.OpenForms.OfType(Of EditorWindow)().Except(others).Any(), 5)
            Using editor As EditorWindow = Application.OpenForms.OfType(Of EditorWindow)().Except(others).Single()
                Assert.Equal(window.ContentRichTextBox.Text.TrimEnd(), editor.TextBox1.Text.TrimEnd())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub FindLooksForTheSelectionFurtherDownTheLog()
        Using window As PingWindow = OpenLive("127.0.0.1", "1")
            WaitFor(Ended(window), 15)
            Dim first As Integer = window.ContentRichTextBox.Text.IndexOf("127.0.0.1")
            window.ContentRichTextBox.Select(first, 9)
            window.Menu3Item3.PerformClick()
            Assert.Equal("127.0.0.1", My.Forms.FindDialog.TextBoxDescripcion.Text)
            My.Forms.FindDialog.ButtonSiguiente.PerformClick()
            Assert.Equal(window.ContentRichTextBox.Text.IndexOf("127.0.0.1", first + 1), window.ContentRichTextBox.SelectionStart)
            My.Forms.FindDialog.Close()
        End Using
    End Sub

End Class
