''' <summary>
''' Shows a window modally on the thread that runs Run, so MainForm9 can open the editor with its
''' text on a thread of its own.
''' </summary>
Friend Class ReportExportWorker

    Friend Target As Form

    Friend Sub Run()
        Target.ShowDialog()
    End Sub

End Class
