Imports System.Diagnostics
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Text
Imports System.Threading

''' <summary>
''' The whois window (WhoisWindow) as the program opens it, against whois servers on this machine: the
''' stand-in of stubs/whois (started here on a free port) or a listener of the test's own.
''' </summary>
<Collection("Lookup windows")>
Public Class WhoisWindowTests

    Private Shared ReadOnly WhoisKey As String = StringLookup.GetString2(-118236688)

    <Fact>
    Public Sub LookupOpenedByTheLauncherShowsTheStandInsReply()
        Dim stub As Process = StartStandIn()
        Try
            ProcessLauncher.OpenWindow(WhoisKey, "127.0.0.1")
            Using window As WhoisWindow = Application.OpenForms.OfType(Of WhoisWindow)().Last()
                ' Load looked the address up through WhoisClient and the WhoisServer/WhoisPort settings.
                Assert.Contains("LOOPBACK", window.TextEditorBox.Text)
            End Using
        Finally
            stub.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub OnlyAValidAddressIsTakenAndAnInvalidEntryIsRefused()
        ProcessLauncher.OpenWindow(WhoisKey, "")
        Using window As WhoisWindow = Application.OpenForms.OfType(Of WhoisWindow)().Last()
            ' The empty entry of the launcher: IsValidQuery refuses it at Load.
            Assert.Contains(ResourceStrings.Texts(508), window.TextEditorBox.Text)
            ' IsValidTarget: a dotted address is taken whole, one out of range is not an address.
            window.AddressTextBox.Text = "127.0.0.1"
            Assert.Equal("127.0.0.1", window.StatusLabel3.Text)
            Assert.True(window.SearchButton.Enabled)
            For Each entry As String In {"127.0.0.256", "no host here"}
                window.AddressTextBox.Text = entry
                Assert.Equal("", window.StatusLabel3.Text)
                Assert.False(window.SearchButton.Enabled)
                window.TextEditorBox.Clear()
                Invoke(window, "LookupClick", EventArgs.Empty)
                Assert.Contains(ResourceStrings.Texts(508), window.TextEditorBox.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CollectWhoisResultsAsksTheNextServerUntilOneAnswers()
        ' The first server's not-found marker sends the query on; the second server's reply is kept.
        Assert.Equal("record", Collect(StringLookup.GetString2(-118061823), "record"))
        ' Each of the five answers with its own not-found marker: the not-found message.
        Assert.Equal(StringLookup.GetString2(-118061220) & StringLookup.GetString2(-118298691),
                     Collect(StringLookup.GetString2(-118061823), StringLookup.GetString2(-118061605), StringLookup.GetString2(-118061654),
                             StringLookup.GetString2(-118062011), StringLookup.GetString2(-118062056)))
        ' None answers: the no-answer message.
        Assert.Equal(StringLookup.GetString2(-118061936) & StringLookup.GetString2(-118243313) & StringLookup.GetString2(-118062409),
                     Collect())
    End Sub

    <Fact>
    Public Sub ToolsAndSavedCommandsActOnTheSelectedWord()
        PointWhoisAt(FreePort())
        ProcessLauncher.OpenWindow(WhoisKey, "")
        Dim mark As String = Path.Combine(Path.GetTempPath(), "t57-saved-" & Guid.NewGuid().ToString("N") & "-")
        SharedState2._itemsByName("t57") = New SavedItem With {.Arguments = "touch " & mark & StringLookup.GetString2(-118242994), .Kind = SavedItem.ItemKind.IpAddress}
        Try
            Using window As WhoisWindow = Application.OpenForms.OfType(Of WhoisWindow)().Last()
                window.TextEditorBox.Text = "inetnum: 127.0.0.1 -"
                window.TextEditorBox.Select(9, 9)
                Invoke(window, "MouseUpSelect", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                ' Tools > Whois opens a whois window of the word.
                window.WhoisDomainMenuItem.PerformClick()
                Using other As WhoisWindow = Application.OpenForms.OfType(Of WhoisWindow)().Last()
                    Assert.NotSame(window, other)
                    Assert.Equal("127.0.0.1", other.AddressTextBox.Text)
                End Using
                ' The saved command for addresses runs with the word in place of its placeholder.
                Invoke(window, "MenuOpeningHandler", EventArgs.Empty)
                Dim item As ToolStripItem = window.CustomItemsMenuItem.DropDownItems(SharedState2._itemsByName.Keys.ToList().IndexOf("t57"))
                Assert.True(item.Enabled)
                item.PerformClick()
                WaitFor(Function() File.Exists(mark & "127.0.0.1"), 5)
                Assert.True(File.Exists(mark & "127.0.0.1"))
            End Using
        Finally
            SharedState2._itemsByName.Remove("t57")
            File.Delete(mark & "127.0.0.1")
        End Try
    End Sub

    <Fact>
    Public Sub OutputIsSelectedCopiedZoomedPrintedAndTheWindowCloses()
        ProcessLauncher.OpenWindow(WhoisKey, "")
        Dim window As WhoisWindow = Application.OpenForms.OfType(Of WhoisWindow)().Last()
        window.TextEditorBox.Text = String.Join(" ", Enumerable.Range(1, 2000).Select(Function(i) "word" & i))
        window.SelectAllToolButton.PerformClick()
        Assert.Equal(window.TextEditorBox.Text, window.TextEditorBox.SelectedText)
        Clipboard.Clear()
        window.CopyToolButton.PerformClick()
        Assert.Equal(window.TextEditorBox.Text, Clipboard.GetText())
        Dim zoom As Single = window.TextEditorBox.ZoomFactor
        window.ZoomInToolButton.PerformClick()
        Assert.Equal(zoom + 1, window.TextEditorBox.ZoomFactor)
        ' The preview's pages: 2000 words take more than one, and the run ends.
        Assert.True(PreviewPageCount(window.TextPrintDocument) > 1)
        window.ExitToolButton.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

    <Fact>
    Public Sub PreviewsPrintButtonSendsThePageToThePrinter()
        ProcessLauncher.OpenWindow(WhoisKey, "")
        Using window As WhoisWindow = Application.OpenForms.OfType(Of WhoisWindow)().Last()
            Dim printed As Integer
            AddHandler window.TextPrintDocument.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                                               If Not window.TextPrintDocument.PrintController.IsPreview Then printed += 1
                                                           End Sub
            ' Once the preview shows: its toolbar's print button (Tag 0), then close it.
            Dim press As New Windows.Forms.Timer With {.Interval = 500}
            AddHandler press.Tick, Sub()
                                       Dim preview As PrintPreviewDialog = Application.OpenForms.OfType(Of PrintPreviewDialog)().LastOrDefault()
                                       If preview Is Nothing Then Return
                                       press.Dispose()
                                       Dim bar As ToolBar = preview.Controls.OfType(Of ToolBar)().Single()
                                       Dim print As ToolBarButton = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) Object.Equals(b.Tag, 0))
                                       GetType(ToolBar).GetMethod("OnButtonClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(bar, New Object() {New ToolBarButtonClickEventArgs(print)})
                                       preview.Close()
                                   End Sub
            press.Start()
            window.PrintToolButton.PerformClick()
            Assert.Equal(1, printed)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingMidLookupEndsTheWait()
        ' A server that takes the query and says nothing until it is stopped after 6 s.
        Dim silent As New TcpListener(IPAddress.Loopback, 0)
        silent.Start()
        PointWhoisAt(CType(silent.LocalEndpoint, IPEndPoint).Port)
        Dim closer As New Windows.Forms.Timer With {.Interval = 500}
        AddHandler closer.Tick, Sub()
                                    closer.Stop()
                                    Application.OpenForms.OfType(Of WhoisWindow)().Last().Close()
                                End Sub
        closer.Start()
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Using stopper As New Threading.Timer(Sub(state) silent.Stop(), Nothing, 6000, Timeout.Infinite)
            ProcessLauncher.OpenWindow(WhoisKey, "127.0.0.1")
        End Using
        silent.Stop()
        closer.Dispose()
        Assert.True(watch.ElapsedMilliseconds < 5000)
        ' The abandoned lookup asks its remaining servers on the stopped port, not a later test's.
        Thread.Sleep(1000)
    End Sub

    ''' <summary>Runs WhoisClient.CollectWhoisResults against a listener that gives these replies in turn.</summary>
    Private Shared Function Collect(ParamArray replies() As String) As String
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        PointWhoisAt(CType(listener.LocalEndpoint, IPEndPoint).Port)
        If replies.Length = 0 Then listener.Stop()
        Dim server As New Thread(Sub()
                                     For Each reply As String In replies
                                         Using client As TcpClient = listener.AcceptTcpClient()
                                             client.GetStream().Read(New Byte(1023) {}, 0, 1024)
                                             client.GetStream().Write(Encoding.ASCII.GetBytes(reply), 0, reply.Length)
                                         End Using
                                     Next
                                     listener.Stop()
                                 End Sub) With {.IsBackground = True}
        server.Start()
        Dim whois As New WhoisClient
        whois.SetTarget("127.0.0.1")
        whois.CollectWhoisResults()
        Return whois.GetResult()
    End Function

    Private Shared Sub PointWhoisAt(ByVal port As Integer)
        Global.My.MySettings.Default("WhoisServer") = "127.0.0.1"
        Global.My.MySettings.Default("WhoisPort") = port
    End Sub

    Private Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>Starts stubs/whois/whois_server.py on a free port and points the program at it.</summary>
    Private Shared Function StartStandIn() As Process
        Dim dir As DirectoryInfo = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(dir.FullName, "stubs", "whois", "whois_server.py"))
            dir = dir.Parent
        Loop
        Dim port As Integer = FreePort()
        Dim info As New ProcessStartInfo("python3", String.Format("""{0}"" --port {1}", Path.Combine(dir.FullName, "stubs", "whois", "whois_server.py"), port)) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Dim stub As Process = Process.Start(info)
        stub.StandardOutput.ReadLine()   ' the stand-in's "listening" line
        PointWhoisAt(port)
        Return stub
    End Function

    Private Shared Sub Invoke(ByVal window As Form, ByVal handler As String, ByVal e As EventArgs)
        window.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(window, New Object() {window, e})
    End Sub

End Class
