Public Class MainWindowTests

    <Fact>
    Public Sub MainWindowIsCreatedAndLaidOut()
        Using window As MainForm8 = Global.My.MyProject.Forms.MainForm8
            window.Show()
            Application.DoEvents()
            Assert.True(window.Controls.Count > 0)
            Assert.True(window.Width >= 1200)
        End Using
    End Sub

End Class
