<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowIsCreatedAndLaidOut()
        Using window As MainForm8 = Global.My.MyProject.Forms.MainForm8
            window.Show()
            Application.DoEvents()
            ' InitializeLayout sizes the window and puts the tables, menus and charts in place.
            Assert.Equal(1200, window.Width)
            Assert.True(window._menuStrip.Items.Count > 0 AndAlso window._toolBar.Items.Count > 0)
            Assert.Equal(14, window._mainTable.Columns.Count)
            Assert.NotNull(window._pieChartBox.Image)
        End Using
    End Sub

End Class
