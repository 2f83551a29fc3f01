''' <summary>
''' Shows a form as a thread's entry point: the forms create the window (the text editor with a
''' report), put it in _dialog and start a new STA thread on OpenDialog, so their own window stays
''' responsive.
''' </summary>
Friend Class PublishWorker

    Friend _dialog As Form

    ''' <summary>The context of the thread that makes the worker: the UI thread's, where it has one.</summary>
    Private ReadOnly _uiContext As Threading.SynchronizationContext = Threading.SynchronizationContext.Current

    ''' <summary>
    ''' Takes over the dialog of another worker; the callers pass Nothing and set _dialog next.
    ''' </summary>
    Friend Sub New(ByVal source As PublishWorker)
        If source IsNot Nothing Then _dialog = source._dialog
    End Sub

    ''' <summary>
    ''' The dialog was created on the program's UI thread, so it is shown there: a window whose
    ''' controls belong to one thread while its messages run on another crashes under Mono.
    ''' </summary>
    Friend Sub OpenDialog()
        If Not TypeOf _uiContext Is WindowsFormsSynchronizationContext Then
            _dialog.ShowDialog()
        Else
            _uiContext.Post(Sub(state) _dialog.Show(), Nothing)
        End If
    End Sub

End Class
