Imports System.Drawing.Printing
Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' The host name / address lookup window (LookupWindow) as the program opens it; lookups only of
''' 127.0.0.1 and of names that do not resolve.
''' </summary>
<Collection("Lookup windows")>
Public Class LookupWindowTests

    Private Shared ReadOnly LookupKey As String = StringLookup.GetString2(-118236904)

    <Fact>
    Public Sub LookupOpenedByTheLauncherResolvesAnAddressAndAName()
        ProcessLauncher.OpenWindow(LookupKey, "127.0.0.1")
        Using window As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().Last()
            ' 127.0.0.1 resolved to a name other than itself (localhost): message 520, not 519.
            Assert.Equal(ResourceStrings.Texts(520), LastLine(window))
            ' A name with a known ending that the resolver does not know: message 522.
            window.AddressBox.Text = "nohost.com"
            window.SearchButton.PerformClick()
            Assert.Equal(ResourceStrings.Texts(522), LastLine(window))
        End Using
    End Sub

    <Fact>
    Public Sub AnEntryIsAnAddressOrANameWithAKnownEndingOrNothing()
        ProcessLauncher.OpenWindow(LookupKey, "")
        Using window As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().Last()
            ' entry, then the address, name and ending LookupClicked finds in it
            For Each c As String() In {New String() {"127.0.0.1", "127.0.0.1", "", ""},
                                       New String() {"Example.COM", "", "example", "com"},
                                       New String() {"mail.example.com", "", "example", "com"},
                                       New String() {"www.example.co.uk", "", "example", "co.uk"},
                                       New String() {"localhost", "", "", ""},
                                       New String() {"127.0.0.256", "", "", ""}}
                window.AddressBox.Text = c(0)
                Assert.Equal({c(1), c(2), c(3)}, {window.IpAddressLabel.Text, window.DomainNameLabel.Text, window.DomainExtensionLabel.Text})
                ' UpdateButtonStates: searching only what was found.
                Assert.Equal(c(1) <> "" Or c(3) <> "", window.SearchButton.Enabled)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ToolsAndSavedCommandsActOnTheWordClickedInTheOutput()
        ProcessLauncher.OpenWindow(LookupKey, "")
        Dim mark As String = Path.Combine(Path.GetTempPath(), "t57-saved-" & Guid.NewGuid().ToString("N") & "-")
        SharedState2._itemsByName("t57") = New SavedItem With {.Arguments = "touch " & mark & StringLookup.GetString2(-118242994), .Kind = SavedItem.ItemKind.IpAddress}
        Try
            Using window As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().Last()
                window.TextEditor.Text = "host [127.0.0.1] up"
                window.TextEditor.Select(8, 0)
                Invoke(window, "OnOutputMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                Assert.Equal("127.0.0.1", window.TextEditor.SelectedText)
                Invoke(window, "OnOutputMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                ' Tools > Resolve opens a lookup window of the word.
                window.ResolveDomainItem.PerformClick()
                Using other As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().Last()
                    Assert.NotSame(window, other)
                    Assert.Equal("127.0.0.1", other.AddressBox.Text)
                End Using
                ' The saved command for addresses runs with the word in place of its placeholder.
                window.GetType().GetMethod("RefreshDropDownMenus", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(window, Nothing)
                Dim item As ToolStripItem = window.CustomItem.DropDownItems(SharedState2._itemsByName.Keys.ToList().IndexOf("t57"))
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
        ProcessLauncher.OpenWindow(LookupKey, "")
        Dim window As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().Last()
        window.TextEditor.Text = String.Join(" ", Enumerable.Range(1, 2000).Select(Function(i) "word" & i))
        window.SelectAllButton.PerformClick()
        Assert.Equal(window.TextEditor.Text, window.TextEditor.SelectedText)
        Clipboard.Clear()
        window.CopyButton.PerformClick()
        Assert.Equal(window.TextEditor.Text, Clipboard.GetText())
        Dim zoom As Single = window.TextEditor.ZoomFactor
        window.ExpandButton.PerformClick()
        Assert.Equal(zoom + 1, window.TextEditor.ZoomFactor)
        ' The preview's pages: 2000 words take more than one, and the run ends.
        Assert.True(PreviewPageCount(window.PrintDocument1) > 1)
        window.ExitButton.PerformClick()
        Assert.True(window.IsDisposed)
    End Sub

    Private Shared Function LastLine(ByVal window As LookupWindow) As String
        Return window.TextEditor.Lines.Last(Function(l) l.Trim() <> "").Trim()
    End Function

    Private Shared Sub Invoke(ByVal window As Form, ByVal handler As String, ByVal e As EventArgs)
        window.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(window, New Object() {window, e})
    End Sub

End Class
