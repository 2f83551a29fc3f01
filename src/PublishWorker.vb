''' <summary>
''' Shows a form modally as a thread's entry point: the forms create the window (the text editor
''' with a report), put it in _dialog and start a new STA thread on OpenDialog, so their own
''' window stays responsive.
''' </summary>
Friend Class PublishWorker

    Friend _dialog As Form

    ''' <summary>
    ''' Takes over the dialog of another worker; the callers pass Nothing and set _dialog next.
    ''' </summary>
    Friend Sub New(ByVal source As PublishWorker)
        If source IsNot Nothing Then _dialog = source._dialog
    End Sub

    Friend Sub OpenDialog()
        _dialog.ShowDialog()
    End Sub

End Class
