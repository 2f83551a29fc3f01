Imports System.Reflection

''' <summary>
''' The address-range sweep window, opened as the program opens it (ProcessLauncher's port-scan key).
''' Targets are this machine only: 127.0.0.x answer, 0.0.0.0 gets no answer (timeout) and the
''' broadcast 127.255.255.255 cannot be pinged (unreachable).
''' </summary>
Public Class MainForm4Tests

    Private Shared Function Open(ByVal first As String, ByVal last As String) As MainForm4
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), first)
        Dim window As MainForm4 = Application.OpenForms.OfType(Of MainForm4)().Last()
        window.HostStatusTextBox.Text = last
        Return window
    End Function

    Private Shared Function Field(ByVal window As MainForm4, ByVal name As String) As Object
        Return GetType(MainForm4).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window)
    End Function

    Private Shared Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(control, New Object() {e})
    End Sub

    <Fact>
    Public Sub SweepFillsListReportCountersAndCharts()
        Using window As MainForm4 = Open("127.0.0.1", "127.0.0.3")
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
        Using window As MainForm4 = Open("127.255.255.254", "127.255.255.255")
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
    Public Sub StopEndsTheSweepAndFreesStart()
        Using window As MainForm4 = Open("127.0.0.1", "127.0.39.255")
            Dim stopper As New Timer With {.Interval = 300}
            AddHandler stopper.Tick, Sub()
                                         stopper.Stop()
                                         window.btnStop.PerformClick()
                                     End Sub
            stopper.Start()
            window.btnStart.PerformClick()
            Assert.True(CInt(window.ProcessedCountLabel.Text) < 10240)
            Assert.Equal(window.ItemList.Items.Count.ToString, window.PassedCountLabel.Text)
            Assert.True(window.btnStart.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub RelistSortAndRowFindItsReportLine()
        Using window As MainForm4 = Open("127.0.0.1", "127.0.0.3")
            window.btnStart.PerformClick()
            window.btnReset.PerformClick()
            Assert.StartsWith(StringLookup.GetString2(-118228699) & ResourceStrings.Texts(588), window.RichTextBoxResultados.Text)
            Assert.Equal(3, window.ItemList.Items.Count)
            Raise(window.ItemList, "OnColumnClick", New ColumnClickEventArgs(1))
            Raise(window.ItemList, "OnColumnClick", New ColumnClickEventArgs(1))
            Assert.Equal("127.0.0.3", window.ItemList.Items(0).SubItems(1).Text)
            window.ItemList.Items(0).Selected = True
            Raise(window.ItemList, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
            Assert.Contains("127.0.0.3", window.RichTextBoxResultados.SelectedText)
        End Using
    End Sub

End Class
