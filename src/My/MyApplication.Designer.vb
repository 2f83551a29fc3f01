Namespace My
	
	Partial Friend Class MyApplication
		
		Public Sub New()
			MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
			Me.IsSingleInstance = false
			Me.EnableVisualStyles = true
			Me.SaveMySettingsOnExit = true
			Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterAllFormsClose
		End Sub
		
		Protected Overrides Sub OnCreateMainForm()
			' The settings window does the start-up work in its Load (configuration, update check, tray).
			Global.SettingsWindow.Show()
			Me.MainForm = Global.MainWindow
		End Sub
	End Class
End Namespace
