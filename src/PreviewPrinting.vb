''' <summary>
''' The print button of the print preview dialogs. Mono's dialog answers its print button only with
''' a console line, so the preview routines hand their dialog here before showing it.
''' </summary>
Friend Module PreviewPrinting

    ''' <summary>
    ''' Makes the print button (Tag 0) of Mono's preview toolbar print the dialog's document. The
    ''' .NET dialog has no ToolBar and prints by itself, so there this does nothing.
    ''' </summary>
    Friend Sub PrintFromToolBar(ByVal dialog As PrintPreviewDialog)
        For Each bar As ToolBar In dialog.Controls.OfType(Of ToolBar)()
            RemoveHandler bar.ButtonClick, AddressOf OnToolBarButtonClick
            AddHandler bar.ButtonClick, AddressOf OnToolBarButtonClick
        Next
    End Sub

    Private Sub OnToolBarButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        If Not Object.Equals(e.Button.Tag, 0) Then Return
        Dim document As Drawing.Printing.PrintDocument = CType(CType(sender, ToolBar).FindForm(), PrintPreviewDialog).Document
        ' Mono's preview leaves its own controller on the document; the standard one prints.
        document.PrintController = New Drawing.Printing.StandardPrintController
        document.Print()
    End Sub

End Module
