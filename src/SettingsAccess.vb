''' <summary>
''' Gives callers the project's shared default settings object through one module-level function.
''' </summary>
<Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Module SettingsAccess
	
	Friend Function GetSettings() As Global.My.MySettings
		Return Global.My.MySettings.Default
	End Function
End Module
