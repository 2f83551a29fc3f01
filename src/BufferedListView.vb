''' <summary>
''' A ListView that paints through a back buffer, so tables that are refreshed while pinging do
''' not flicker.
''' </summary>
Friend Class BufferedListView
    Inherits System.Windows.Forms.ListView

    Friend Sub New()
        Me.DoubleBuffered = True
    End Sub
End Class
