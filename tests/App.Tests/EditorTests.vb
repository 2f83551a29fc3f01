Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Reflection

''' <summary>
''' The text editor (EditorWindow) as the program opens it, its Find dialog (FindDialog) and printing
''' through PrintableRichTextBox; the editor's own buttons and menu items do the work.
''' </summary>
Public Class EditorTests

    ''' <summary>
    ''' Opens the editor the way the tool windows hand it a selection: by its key.
    ''' </summary>
    Private Shared Function OpenEditor(ByVal text As String) As EditorWindow
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), text)
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of EditorWindow)().Last()
    End Function

    <Fact>
    Public Sub EditorShowsTheTextOrTheReportItIsHanded()
        Using editor As EditorWindow = OpenEditor("127.0.0.1 replied")
            Assert.Equal("127.0.0.1 replied", editor.TextBox1.Text)
        End Using
        ' A whole report: the window keeps a copy of its RTF, which replaces the box on load.
        Using report As New RichTextBox, editor As New EditorWindow
            report.Text = "report line"
            report.SelectAll()
            report.SelectionFont = New Font(report.Font, FontStyle.Bold)
            editor.CaptureRtf(report)
            report.Clear()
            editor.Show()
            editor.TextBox1.SelectAll()
            Assert.Equal("report line", editor.TextBox1.Text.TrimEnd())
            Assert.True(editor.TextBox1.SelectionFont.Bold)
        End Using
    End Sub

    <Fact>
    Public Sub SavedAsTextAndOpenedTheTextComesBack()
        Dim file As String = IO.Path.GetTempFileName()
        Dim separator As String = StringLookup.GetString2(-118237532)
        Using editor As EditorWindow = OpenEditor("first line" & vbLf & "second line")
            ' Save writes RTF for every file type but the second, and then counts as unchanged.
            editor.SaveFileDialog1.FileName = file
            editor.ToolButton08.PerformClick()
            Assert.StartsWith("{\rtf", IO.File.ReadAllText(file))
            Assert.False(editor.ToolButton08.Enabled)
            ' Any change makes Save available again; the second file type is plain text.
            editor.TextBox1.AppendText("!")
            Assert.True(editor.ToolButton08.Enabled)
            editor.SaveFileDialog1.FilterIndex = 2
            editor.ToolButton08.PerformClick()
            Assert.Equal("first line" & vbLf & "second line!", IO.File.ReadAllText(file))
            ' Open reads the file back line by line, each line followed by the separator.
            AnswerNextDialog(file)
            editor.ToolButton07.PerformClick()
            Assert.Equal("first line" & separator & "second line!" & separator, editor.TextBox1.Text)
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub ExitAsksToSaveAndCloses()
        Dim file As String = IO.Path.GetTempFileName()
        Dim editor As EditorWindow = OpenEditor("unsaved")
        editor.SaveFileDialog1.FileName = file
        ' The prompt's default answer, Yes, saves before the window closes.
        AnswerNextDialog(String.Empty)
        editor.ToolButton27.PerformClick()
        Assert.True(editor.IsDisposed)
        Assert.StartsWith("{\rtf", IO.File.ReadAllText(file))
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub FindSelectsTheNextAndThePreviousMatch()
        Using editor As EditorWindow = OpenEditor("Hello one, hello two")
            editor.TextBox1.Select(0, 5)
            editor.ToolButton10.PerformClick()
            Dim find As FindDialog = Global.My.MyProject.Forms.FindDialog
            Assert.Equal("Hello", find.TextBoxDescripcion.Text)
            ' Forward from the selection, in any case; with no match after it the selection stays.
            find.ButtonSiguiente.PerformClick()
            Assert.Equal(11, editor.TextBox1.SelectionStart)
            ' The dialog keeps the focus (a second Enter finds again) and the match stays shown.
            Assert.False(editor.TextBox1.Focused)
            Assert.False(editor.TextBox1.HideSelection)
            find.ButtonSiguiente.PerformClick()
            Assert.Equal(11, editor.TextBox1.SelectionStart)
            find.ButtonAnterior.PerformClick()
            Assert.Equal(0, editor.TextBox1.SelectionStart)
            Assert.Equal(5, editor.TextBox1.SelectionLength)
            find.Close()
        End Using
    End Sub

    <Fact>
    Public Sub PreviewShowsEveryPageAndPrintThenGoesToThePrinter()
        Using editor As EditorWindow = OpenEditor(String.Join(vbLf, Enumerable.Range(1, 150).Select(Function(i) "line " & i)))
            Dim pages As Integer
            AddHandler editor.PrintDocument1.BeginPrint, Sub() pages = 0
            AddHandler editor.PrintDocument1.PrintPage, Sub(s As Object, e As PrintPageEventArgs)
                                                           pages += 1
                                                           ' A page loop that never ends is cut off here, so it fails instead of hanging.
                                                           If pages = 20 Then e.HasMorePages = False
                                                       End Sub
            AnswerNextDialog(Nothing)
            editor.ToolButton01.PerformClick()
            Assert.InRange(pages, 2, 5)
            ' Printing after a preview sends the pages to the printer, not to the preview.
            editor.ToolButton09.PerformClick()
            Assert.False(editor.PrintDocument1.PrintController.IsPreview)
            Assert.InRange(pages, 2, 5)
        End Using
    End Sub

    <Fact>
    Public Sub EditAndZoomCommands()
        Using editor As EditorWindow = OpenEditor("alpha beta")
            With editor.TextBox1
                .Select(0, 6)
                editor.ToolButton13.PerformClick()
                Assert.Equal("beta", .Text)
                .Select(.TextLength, 0)
                editor.ToolButton14.PerformClick()
                Assert.Equal("betaalpha", .Text.TrimEnd())
                editor.ToolButton24.PerformClick()
                Assert.Equal(HorizontalAlignment.Center, .SelectionAlignment)
                editor.ToolButton11.PerformClick()
                Assert.Equal(.TextLength, .SelectionLength)
                editor.ToolButton15.PerformClick()
                Assert.Equal(String.Empty, .Text)
                ' Zoom moves in whole steps between 1 and 10.
                For i As Integer = 1 To 12
                    editor.ToolButton17.PerformClick()
                Next
                Assert.Equal(10.0F, .ZoomFactor)
                For i As Integer = 1 To 12
                    editor.ToolButton16.PerformClick()
                Next
                Assert.Equal(1.0F, .ZoomFactor)
            End With
        End Using
    End Sub

    <Fact>
    Public Sub ToolsActOnTheSelectedAddress()
        Using editor As EditorWindow = OpenEditor("host 127.0.0.1 up")
            editor.TextBox1.Select(5, 9)
            ' The mouse-up over an address enables the address tools.
            GetType(EditorWindow).GetMethod("HandleSelectionMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(editor, {editor.TextBox1, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
            Assert.True(editor.MenuItem26.Enabled)
            editor.MenuItem26.PerformClick()
            Using lookup As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().Last()
                Assert.Equal("127.0.0.1", lookup.AddressBox.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub APageEndsAfterTheLastWholeLineThatFits()
        Using box As New PrintableRichTextBox, page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(page)
            box.Text = "one" & vbLf & "two" & vbLf & "three"
            Dim margins As New Rectangle(0, 0, 400, CInt(box.Font.GetHeight(100) * 2.5))
            Dim e As New PrintPageEventArgs(g, margins, New Rectangle(0, 0, 850, 1100), Nothing)
            Assert.Equal(8, box.PrintPage(False, e, 0, box.TextLength))
            Assert.Equal(box.TextLength, box.PrintPage(False, e, 8, box.TextLength))
        End Using
    End Sub

End Class
