Partial Friend NotInheritable Class SettingsWindow
	Inherits System.Windows.Forms.Form

	Friend ActiveEntry As GeneratorOptions = New GeneratorOptions()
	Private _renderBuffer As PrintableRichTextBox = New PrintableRichTextBox()

	Private _isEnabled As Boolean = True
	Private _currentMode As EditMode = EditMode.GrowUp
	Private _hasSessionChanges As Boolean = True
	Private _currentMode2 As ViewMode = ViewMode.LiveView

	Private DefaultDay As Integer = 30

	''' <summary>
	''' Built once at construction. Month and day are padded to two digits, so 3 becomes "03".
	''' </summary>
	Private _customCommandText As String = DateTime.Now.Year.ToString() & StringLookup.GetString2(-118243149) & DateTime.Now.Month.ToString().PadLeft(2, "0"c) & StringLookup.GetString2(-118243149) & DateTime.Now.Day.ToString().PadLeft(2, "0"c)

	Public Sub New()
		InitializeComponent()
	End Sub

	<DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' The Finally makes base disposal run even if disposing the components throws.
		Try
			If disposing AndAlso _components IsNot Nothing Then
				_components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
End Class
