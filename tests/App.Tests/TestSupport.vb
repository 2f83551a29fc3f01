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

End Module
