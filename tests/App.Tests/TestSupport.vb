Imports System.Drawing.Printing

''' <summary>
''' What the window tests share: waiting for a job that runs on its own, and counting the pages a
''' print document draws.
''' </summary>
Friend Module TestSupport

    ''' <summary>Pumps the windows' messages until done returns True, at most seconds long.</summary>
    Friend Sub WaitFor(ByVal done As Func(Of Boolean), ByVal seconds As Double)
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until done() OrElse Now > limit
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Prints document to a preview and gives the number of pages it drew.</summary>
    Friend Function PreviewPageCount(ByVal document As PrintDocument) As Integer
        Dim preview As New PreviewPrintController
        document.PrintController = preview
        document.Print()
        Return preview.GetPreviewPageInfo().Length
    End Function

    ''' <summary>
    ''' Answers the next modal dialog once its message loop runs: types fileName, if not empty,
    ''' into a file dialog's name box and presses the default button, or, with Nothing, closes it.
    ''' </summary>
    Friend Sub AnswerNextDialog(ByVal fileName As String)
        ' A file dialog whose last folder is gone opens the desktop folder, and without one it
        ' stops on a notice that this helper cannot reach.
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        Dim timer As New Timer With {.Interval = 500}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   timer.Dispose()
                                   If fileName Is Nothing Then
                                       dialog.Close()
                                       Return
                                   End If
                                   Dim accept As Control = CType(dialog.AcceptButton, Control)
                                   If fileName <> String.Empty Then dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.Top = accept.Top).Text = fileName
                                   dialog.AcceptButton.PerformClick()
                               End Sub
        timer.Start()
    End Sub

End Module
