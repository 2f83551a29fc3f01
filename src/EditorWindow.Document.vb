Imports System.IO

Partial Friend NotInheritable Class EditorWindow
	Inherits System.Windows.Forms.Form

#Region " Menú Contextual"

	Friend WithEvents MenuCustom As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents CustomizedMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents SeparatorMenu2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents QueriesWmiMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents MenuQueriesWmi As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents MenuSeparator4 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents PrintMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents Separator17 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents SystemTrayMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents Separator18 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents BotSystemTrayButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents NotifyIcon As System.Windows.Forms.NotifyIcon

#End Region

	''' <summary>
	''' Keeps a copy of the given box's RTF in a private box, so the content can be put back when
	''' this form loads.
	''' </summary>
	Friend Sub CaptureRtf(ByVal dato As System.Windows.Forms.RichTextBox)
		_editorTextBox = New RichTextBox
		_editorTextBox.Rtf = dato.Rtf
		_hasRtfBackup = True
	End Sub
	Private Sub OnFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' The prompt cannot stop the close, so the form closes whatever the answer.
		On Error Resume Next
		ConfirmDiscardChanges()
	End Sub
	Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		' With scaling off, the fixed pixel offsets in OnFormResize apply unchanged at every DPI.
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		ApplyLocalizedText()
		'Menú de contexto
		Me.TextBox1.ShortcutsEnabled = True
		' Addresses in console output stay as plain text rather than becoming links.
		Me.TextBox1.DetectUrls = False
		'    Menú de Edición
		Me.ToolButton08.Enabled = True
		Me.ToolButton04.Enabled = True
		MenuItem65.Enabled = True
		MenuItem16.Enabled = True
		Me.TextBox1.Top = MainMenu.Height + 10
		Me.TextBox1.Left = 10
		Me.PrintPreviewDialog1.Document = Me.PrintDocument1
		Me.ToolButton02.Enabled = False
		Me.MenuItem17.Enabled = False
		Me.ToolButton03.Enabled = False
		Me.MenuItem18.Enabled = False
		' Moves the caret to the end with no selection, so _filePath is appended after any
		' existing text.
		Me.TextBox1.SelectionStart = Me.TextBox1.TextLength
		Me.TextBox1.SelectionLength = 0
		If _filePath <> String.Empty Then
			Me.TextBox1.AppendText(_filePath)
		End If
		' Clears undo history so the text added during load cannot be undone.
		Me.TextBox1.ClearUndo()
		With PrintDocument1.DefaultPageSettings
			' Margins are in hundredths of an inch. These checks only lower margins wider than
			' 0.35 in on the right and 0.7 in on the left, and never widen narrower ones.
			If .Margins.Right > 35 Then
				.Margins.Right = 35
			End If
			If .Margins.Left > 70 Then
				.Margins.Left = 70
			End If
		End With
		' The saved RTF replaces the whole content, including any text appended from _filePath
		' above. The backup box is disposed once it has been copied.
		If _hasRtfBackup = True Then
			Me.TextBox1.Rtf = _editorTextBox.Rtf
			_editorTextBox.Dispose()
		End If
		NotifyIcon.Visible = False
		NotifyIcon.Icon = Icon
		Visible = True
		ShowInTaskbar = True
		Show()
		' Runs the resize layout once, so the editor is sized against the menu bar and toolbar
		' that are now shown.
		OnFormResize(sender, e)
		UpdateMenuItems()
	End Sub
	Private Sub ApplyLocalizedText()
		' A filter made of hidden-text placeholders is no valid filter; the labels after it still get set.
		On Error Resume Next
		'Generamos el formato del titulo de la ventana  del shell
		Text = StringLookup.GetString2(-118237672) & ResourceStrings.Texts(275)
		ToolButton06.Text = ResourceStrings.Texts(248)
		ToolButton02.Text = ResourceStrings.Texts(249)
		ToolButton03.Text = ResourceStrings.Texts(250)
		ToolButton12.Text = ResourceStrings.Texts(220)
		ToolButton14.Text = ResourceStrings.Texts(73)
		ToolButton18.Text = ResourceStrings.Texts(251)
		ToolButton19.Text = ResourceStrings.Texts(252)
		ToolButton20.Text = ResourceStrings.Texts(253)
		ToolButton07.Text = ResourceStrings.Texts(254)
		ToolButton09.Text = ResourceStrings.Texts(225)
		ToolButton05.Text = ResourceStrings.Texts(255)
		ToolButton01.Text = ResourceStrings.Texts(224)
		ToolButton26.Text = ResourceStrings.Texts(241)
		ToolButton08.Text = ResourceStrings.Texts(133)
		ToolButton04.Text = ResourceStrings.Texts(256)
		ToolButton27.Text = ResourceStrings.Texts(226)
		ToolButton17.Text = ResourceStrings.Texts(238)
		ToolButton16.Text = ResourceStrings.Texts(239)
		ToolButton13.Text = ResourceStrings.Texts(257)
		ToolButton10.Text = ResourceStrings.Texts(236)
		ToolButton25.Text = ResourceStrings.Texts(258)
		ToolButton23.Text = ResourceStrings.Texts(259)
		ToolButton24.Text = ResourceStrings.Texts(260)
		ToolButton15.Text = ResourceStrings.Texts(261)
		ToolButton11.Text = ResourceStrings.Texts(219)
		ToolButton21.Text = ResourceStrings.Texts(262)
		ToolButton22.Text = ResourceStrings.Texts(263)
		BotSystemTrayButton.Text = ResourceStrings.Texts(244)
		QueriesWmiMenuItem.Text = ResourceStrings.Texts(280)
		CustomizedMenuItem.Text = ResourceStrings.Texts(246)
		MenuQueriesWmi.Text = ResourceStrings.Texts(280)
		PrintMenuItem.Text = ResourceStrings.Texts(225)
		MenuItem29.Text = ResourceStrings.Texts(133)
		With SaveFileDialog1
			' There are three filter entries. The second one is the one the save routines write as
			' plain text.
			.Filter = ResourceStrings.Texts(328) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(330) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
			.InitialDirectory = My.Application.Info.DirectoryPath
			.DefaultExt = StringLookup.GetString2(-118237489)
			.FileName = String.Empty
		End With
		With OpenFileDialog1
			.Filter = ResourceStrings.Texts(264) & StringLookup.GetString2(-118237456) & ResourceStrings.Texts(265) & StringLookup.GetString2(-118237466) & ResourceStrings.Texts(266) & StringLookup.GetString2(-118237476)
			.InitialDirectory = My.Application.Info.DirectoryPath
			.DefaultExt = StringLookup.GetString2(-118237489)
			.FileName = StringLookup.GetString2(-118237489)
		End With
		CheckForIllegalCrossThreadCalls = False
		MenuItem62.Text = ResourceStrings.Texts(222)
		MenuItem64.Text = ResourceStrings.Texts(254)
		MenuItem63.Text = ResourceStrings.Texts(248)
		MenuItem65.Text = ResourceStrings.Texts(221)
		MenuItem16.Text = ResourceStrings.Texts(256)
		MenuItem19.Text = ResourceStrings.Texts(255)
		MenuItem66.Text = ResourceStrings.Texts(225)
		MenuItem01.Text = ResourceStrings.Texts(224)
		MenuItem02.Text = ResourceStrings.Texts(226)
		MenuItem67.Text = ResourceStrings.Texts(235)
		MenuItem17.Text = ResourceStrings.Texts(249)
		MenuItem18.Text = ResourceStrings.Texts(250)
		MenuItem03.Text = ResourceStrings.Texts(220)
		MenuItem05.Text = ResourceStrings.Texts(257)
		MenuItem04.Text = ResourceStrings.Texts(73)
		MenuItem06.Text = ResourceStrings.Texts(261)
		MenuItem07.Text = ResourceStrings.Texts(219)
		MenuItem13.Text = ResourceStrings.Texts(236)
		MenuItem68.Text = ResourceStrings.Texts(237)
		MenuItem08.Text = ResourceStrings.Texts(238)
		MenuItem09.Text = ResourceStrings.Texts(239)
		MenuItem69.Text = ResourceStrings.Texts(267)
		MenuItem70.Text = ResourceStrings.Texts(262)
		MenuItem71.Text = ResourceStrings.Texts(263)
		MenuItem72.Text = ResourceStrings.Texts(251)
		MenuItem73.Text = ResourceStrings.Texts(252)
		MenuItem74.Text = ResourceStrings.Texts(253)
		MenuItem10.Text = ResourceStrings.Texts(260)
		MenuItem11.Text = ResourceStrings.Texts(259)
		MenuItem12.Text = ResourceStrings.Texts(258)
		MenuItem23.Text = ResourceStrings.Texts(227)
		MenuItem24.Text = ResourceStrings.Texts(229)
		MenuItem25.Text = ResourceStrings.Texts(230)
		MenuItem26.Text = ResourceStrings.Texts(231)
		MenuItem27.Text = ResourceStrings.Texts(232)
		MenuItem28.Text = ResourceStrings.Texts(233)
		MenuItem41.Text = ResourceStrings.Texts(209)
		MenuItem42.Text = ResourceStrings.Texts(210)
		MenuItem43.Text = ResourceStrings.Texts(234)
		MenuItem44.Text = ResourceStrings.Texts(211)
		MenuItem45.Text = ResourceStrings.Texts(212)
		MenuItem46.Text = ResourceStrings.Texts(213)
		MenuItem47.Text = ResourceStrings.Texts(214)
		MenuItem48.Text = ResourceStrings.Texts(215)
		MenuItem49.Text = ResourceStrings.Texts(216)
		MenuItem50.Text = ResourceStrings.Texts(217)
		MenuItem51.Text = ResourceStrings.Texts(218)
		MenuItem75.Text = ResourceStrings.Texts(240)
		MenuItem76.Text = ResourceStrings.Texts(241)
		AboutMenuItem.Text = ResourceStrings.Texts(247)
		SystemTrayMenuItem.Text = ResourceStrings.Texts(244)
		With ContextMenuStrip1
			MenuItem31.Text = ResourceStrings.Texts(210)
			MenuItem33.Text = ResourceStrings.Texts(211)
			MenuItem34.Text = ResourceStrings.Texts(212)
			MenuItem35.Text = ResourceStrings.Texts(213)
			MenuItem36.Text = ResourceStrings.Texts(214)
			MenuItem37.Text = ResourceStrings.Texts(215)
			MenuItem38.Text = ResourceStrings.Texts(216)
			MenuItem39.Text = ResourceStrings.Texts(217)
			MenuItem40.Text = ResourceStrings.Texts(218)
			MenuItem58.Text = ResourceStrings.Texts(219)
			MenuItem54.Text = ResourceStrings.Texts(220)
			MenuItem55.Text = ResourceStrings.Texts(257)
			MenuItem56.Text = ResourceStrings.Texts(73)
			MenuItem57.Text = ResourceStrings.Texts(261)
			MenuItem59.Text = ResourceStrings.Texts(251)
			MenuItem60.Text = ResourceStrings.Texts(252)
			MenuItem15.Text = ResourceStrings.Texts(253)
			MenuItem29.Text = ResourceStrings.Texts(221)
			MenuCustom.Text = ResourceStrings.Texts(246)
			MenuItem14.Text = ResourceStrings.Texts(263)
			MenuItem61.Text = ResourceStrings.Texts(262)
		End With
	End Sub

	Private Sub OnFormResize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
		On Error Resume Next
		'Hacer que se vea correctamente los controles dentro de la  ventana
		Me.SuspendLayout()
		Me.MainMenu.Width = Me.Width
		With Me.TextBox1
			.Left = 10
			' Leaves 10 px on each side inside the frame. For example, an 800 px wide form with 4
			' px borders gives 800 - 8 - 20 = 772.
			.Width = Me.Width - System.Windows.Forms.SystemInformation.FrameBorderSize.Width * 2 - 20
			.Top = MainMenu.Height + ToolStrip1.Height + 10
			' Subtracts the menu bar, the toolbar, 20 px of padding, both frame borders and the
			' caption. For example, 600 - (24 + 25 + 20 + 8) - 23 = 500.
			.Height = Me.Height - (MainMenu.Height + ToolStrip1.Height + 20 + System.Windows.Forms.SystemInformation.FrameBorderSize.Height * 2) - System.Windows.Forms.SystemInformation.CaptionHeight
		End With
		Me.ResumeLayout()
	End Sub
	''' <summary>
	''' Saves to the file name last used by the save dialog and clears the Save flags, which serve
	''' as the unsaved-changes marker. With no file name yet, it asks for one through SaveDocumentAs
	''' instead.
	''' </summary>
	Private Sub SaveDocument()
		Try
			With SaveFileDialog1
				.InitialDirectory = .FileName
				If .FileName = String.Empty Then
					SaveDocumentAs()
					Return
				End If
				' FilterIndex is 1-based and follows the filter order set in ApplyLocalizedText.
				' Entry 2 is written as plain text and every other entry as RTF, so that entry
				' must stay second.
				If .FilterIndex = 2 Then
					TextBox1.SaveFile(.FileName, RichTextBoxStreamType.PlainText)
				Else
					TextBox1.SaveFile(.FileName, RichTextBoxStreamType.RichText)
				End If
				ToolButton08.Enabled = False
				MenuItem65.Enabled = False
			End With
		Catch ex As System.Exception
			MsgBox(ResourceStrings.Texts(194), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
			Exit Sub
		End Try
	End Sub
	Private Sub SaveDocumentAs()
		Try
			With SaveFileDialog1
				If .FileName = String.Empty Then
					.FileName = ResourceStrings.Texts(268) & StringLookup.GetString2(-118237509)
				End If

				.InitialDirectory = .FileName
				' Keeps only the text after the last backslash, so the dialog shows a bare name.
				' For example, "C:\logs\out.rtf" becomes "out.rtf". A name with no backslash is
				' kept whole.
				Dim MsgP_S() As String = (.FileName.Split("\"))
				.FileName = MsgP_S(MsgP_S.Count - 1)
				If .ShowDialog() = Windows.Forms.DialogResult.OK Then
					' Choosing plain text asks for confirmation first. Cancel reopens the save
					' dialog through a nested call rather than abandoning the save.
					If .FilterIndex = 2 AndAlso MsgBox(ResourceStrings.Texts(269), MsgBoxStyle.OkCancel, StringLookup.GetString2(-118237672) & ResourceStrings.Texts(270)) = MsgBoxResult.Cancel Then
						SaveDocumentAs()
						Return
					End If
					If .FilterIndex = 2 Then
						TextBox1.SaveFile(.FileName, RichTextBoxStreamType.PlainText)
					Else
						TextBox1.SaveFile(.FileName, RichTextBoxStreamType.RichText)
					End If

					ToolButton08.Enabled = False
					MenuItem65.Enabled = False

				End If


			End With
		Catch ex As System.Exception
			MsgBox(ResourceStrings.Texts(194), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
			Exit Sub
		End Try
	End Sub
	Private Sub CopySelection()
		On Error Resume Next
		' Copy is skipped when nothing is selected.
		If Me.TextBox1.SelectionLength > 0 Then Me.TextBox1.Copy()
	End Sub
	Private Sub PasteSelection()
		On Error Resume Next
		Me.TextBox1.Paste()
	End Sub
	Private Sub OnOpenClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton07.Click
		On Error Resume Next
		'Cerramos el fichero que hubiera antes  de guardar
		ConfirmDiscardChanges()
		If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
			Dim fParam As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
			Dim reader As New StreamReader(fParam)
			reader.BaseStream.Seek(0, SeekOrigin.Begin)
			' The file is read as plain lines, and each line is re-added followed by the separator
			' string, so the original line endings are not kept.
			Me.TextBox1.Text = String.Empty
			Dim Linea As String = reader.ReadLine
			Do While Not Linea Is Nothing
				With Me.TextBox1
					.Text &= (Linea & StringLookup.GetString2(-118237532))
				End With
				Linea = reader.ReadLine
			Loop
			reader.Close()
			' A freshly opened file counts as unchanged, so Save stays off until the text is
			' changed.
			ToolButton08.Enabled = False
			MenuItem65.Enabled = False
		End If
	End Sub
	Private Sub OnCopyClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton12.Click
		On Error Resume Next
		Me.TextBox1.Copy()
	End Sub
	Private Sub OnPasteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton14.Click
		On Error Resume Next
		Me.TextBox1.Paste()
	End Sub
	Private Sub OnBoldClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton18.Click, MenuItem72.Click
		On Error Resume Next
		Dim vRTB As RichTextBox = Me.TextBox1
		'Comprobamos que el text está seleccionado
		RichTextHelper.ApplyFontStyle(vRTB, StringLookup.GetString2(-118237524))
		RefreshEditorStatus(vRTB)
		Control_Salto(Me.TextBox1)
	End Sub
	Private Sub OnItalicClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton19.Click, MenuItem73.Click
		On Error Resume Next
		Dim vRTB As RichTextBox = Me.TextBox1
		'Comprobamos que el text está seleccionado
		RichTextHelper.ApplyFontStyle(vRTB, StringLookup.GetString2(-118237539))
		RefreshEditorStatus(vRTB)
		Control_Salto(Me.TextBox1)
	End Sub
	Private Sub OnUnderlineClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton20.Click, MenuItem74.Click
		On Error Resume Next
		Dim vRTB As RichTextBox = Me.TextBox1
		RichTextHelper.ApplyFontStyle(vRTB, StringLookup.GetString2(-118237558))
		RefreshEditorStatus(vRTB)
		Control_Salto(Me.TextBox1)
	End Sub
	Private Sub OnNewClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton06.Click
		On Error Resume Next
		If Me.TextBox1.Text <> String.Empty Then
			' Yes saves before clearing and No clears without saving. The box is cleared in both
			' cases.
			If MessageBox.Show(ResourceStrings.Texts(271), ResourceStrings.Texts(272), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
				SaveDocument()
			End If
		End If
		Me.TextBox1.Clear()
		Me.TextBox1.Focus()
	End Sub
	Private Sub OnSaveAsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton04.Click
		On Error Resume Next
		SaveDocumentAs()
	End Sub

	Private Sub OnSaveClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton08.Click
		On Error Resume Next
		SaveDocument()
	End Sub
	Private Sub OnPrintClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton09.Click
		On Error Resume Next
		ImprimirTexto(sender, e)
	End Sub
	Private Sub OnExitClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton27.Click
		On Error Resume Next
		ConfirmDiscardChanges()
		' Clears the Save flag after the prompt, so the FormClosing handler that Close triggers
		' does not ask a second time.
		ToolButton08.Enabled = False
		Me.Close()
	End Sub
	Private Sub OnUndoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton02.Click
		On Error Resume Next
		Me.TextBox1.Undo()
		' After an undo there is always something to redo, so redo is enabled without checking.
		' Undo is disabled only once its history is empty.
		If Me.TextBox1.CanUndo = False Then
			Me.ToolButton02.Enabled = False
			Me.MenuItem17.Enabled = False
		End If

		Me.ToolButton03.Enabled = True
		Me.MenuItem18.Enabled = True
	End Sub
	Private Sub OnRedoClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton03.Click
		On Error Resume Next
		Me.TextBox1.Redo()
		If Me.TextBox1.CanRedo = False Then
			Me.ToolButton03.Enabled = False
			Me.MenuItem18.Enabled = False
		End If
	End Sub

	Private Sub OnColorClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton22.Click
		Dim result As DialogResult
		On Error Resume Next
		With ColorDialog1
			.AnyColor = True
			.FullOpen = True
			.ShowHelp = False
			result = .ShowDialog()
			If result = System.Windows.Forms.DialogResult.OK Then
				Me.TextBox1.SelectionColor = .Color
			End If
		End With
	End Sub

	Private Sub OnZoomOutClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton16.Click
		On Error Resume Next
		' Zoom moves in whole steps between 1 and 10. Zooming out stops at 1, so this handler
		' never shrinks the text below normal size.
		If Me.TextBox1.ZoomFactor > 1 Then
			Me.TextBox1.ZoomFactor = Me.TextBox1.ZoomFactor - 1
		End If
	End Sub
	Private Sub OnZoomInClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton17.Click
		On Error Resume Next
		If Me.TextBox1.ZoomFactor < 10 Then
			Me.TextBox1.ZoomFactor = Me.TextBox1.ZoomFactor + 1
		End If
	End Sub
	'    Manipulación de datos 
	'    Alineamos al centro
	Private Sub OnAlignCenterClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton24.Click, MenuItem10.Click
		On Error Resume Next
		Me.TextBox1.SelectionAlignment = HorizontalAlignment.Center
	End Sub
	'    Alineamos a Izquierda
	Private Sub OnAlignLeftClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton23.Click, MenuItem11.Click
		On Error Resume Next
		Me.TextBox1.SelectionAlignment = HorizontalAlignment.Left
	End Sub
	'    Alineamos a Derecha
	Private Sub OnAlignRightClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton25.Click, MenuItem12.Click
		On Error Resume Next
		Me.TextBox1.SelectionAlignment = HorizontalAlignment.Right
	End Sub

	Private Sub OnCutClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton13.Click
		On Error Resume Next
		Me.TextBox1.Cut()
	End Sub

	Private Sub OnSelectAllClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton11.Click
		On Error Resume Next
		Me.TextBox1.SelectAll()
	End Sub

	Private Sub OnDeleteClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolButton15.Click
		On Error Resume Next
		Me.TextBox1.SelectedText = String.Empty
	End Sub

	''' <summary>
	''' Any change of the text re-enables Save, so from then on the document counts as changed and
	''' closing or opening a file will prompt. The undo and redo items are then matched to the box's
	''' own CanUndo and CanRedo.
	''' </summary>
	Private Sub OnEditMenuOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
		On Error Resume Next
		'Comprobamos que está cambiando
		If Me.ToolButton08.Enabled = False Then
			Me.ToolButton08.Enabled = True
			Me.MenuItem65.Enabled = True
		End If
		'Ahora comprobamos el undo y el rehacer
		If Me.TextBox1.CanUndo = False Then
			Me.ToolButton02.Enabled = False
			Me.MenuItem17.Enabled = False
		Else
			Me.ToolButton02.Enabled = True
			Me.MenuItem17.Enabled = True
		End If

		If Me.TextBox1.CanRedo = False Then
			Me.ToolButton03.Enabled = False
			Me.MenuItem18.Enabled = False
		Else
			Me.ToolButton03.Enabled = True
			Me.MenuItem18.Enabled = True
		End If

	End Sub

	''' <summary>
	''' Prompts only while ToolButton08 is enabled, which is how this form tracks unsaved changes.
	''' Yes saves, and No leaves the text as it is. There is no option to cancel the action that
	''' caused the prompt.
	''' </summary>
	Friend Function ConfirmDiscardChanges() As Boolean
		On Error Resume Next
		If ToolButton08.Enabled = True Then
			If MsgBox(ResourceStrings.Texts(273), MsgBoxStyle.YesNo, ResourceStrings.Texts(274)) = MsgBoxResult.Yes Then
				SaveDocument()
			End If
		End If
	End Function

	Private Sub OnFindClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton10.Click
		On Error Resume Next
		Me.TextBox1.Focus()
		If Me.TextBox1.SelectedText <> String.Empty Then
			' The search form receives the selected text as its search term, or an empty string
			' when nothing is selected, and is given this box and form to work on.
			My.Forms.FindDialog.TextBoxDescripcion.Text = Me.TextBox1.SelectedText
		Else
			My.Forms.FindDialog.TextBoxDescripcion.Text = String.Empty
		End If
		My.Forms.FindDialog.AsignaRichtextBox(Me.TextBox1)
		My.Forms.FindDialog.AsignaForm(Me)
		Me.TextBox1.Focus()
		' Keeps the search form above this window while both are in use.
		My.Forms.FindDialog.TopMost = True
		My.Forms.FindDialog.Show()
		My.Forms.FindDialog.TextBoxDescripcion.Focus()
	End Sub

	Private Sub OnFontDialogClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton21.Click
		On Error Resume Next
		With FontDialog1
			Dim MyFont As Font
			Dim MyColor As Color
			Dim result As DialogResult
			.AllowSimulations = False
			.AllowVectorFonts = True
			.AllowVerticalFonts = True
			.FixedPitchOnly = False
			.FontMustExist = True
			' Font sizes are limited to 5 through 50 points.
			.MaxSize = 50
			.MinSize = 5
			.ShowApply = True
			.ShowColor = True
			.ShowEffects = True
			.ShowHelp = False
			' Starts the dialog from the selection's current font and colour, and keeps those
			' values so that Cancel can restore them.
			.Color = Me.TextBox1.SelectionColor
			.Font = Me.TextBox1.SelectionFont
			MyFont = .Font
			MyColor = .Color
			result = .ShowDialog()
			If result = Windows.Forms.DialogResult.OK Then
				ApplyFont(ToolButton21, New EventArgs)
			ElseIf result = Windows.Forms.DialogResult.Cancel Then
				' Cancel puts back the font and colour read before the dialog opened, undoing
				' anything applied while it was showing.
				Me.TextBox1.SelectionFont = MyFont
				Me.TextBox1.SelectionColor = MyColor
			End If
		End With
	End Sub
	Private Sub ApplyFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontDialog1.Apply
		On Error Resume Next
		With FontDialog1
			Me.TextBox1.SelectionFont = .Font
			' The colour is copied only when the dialog offers colour choice, which
			' OnFontDialogClick always turns on.
			If .ShowColor Then
				Me.TextBox1.SelectionColor = .Color
			End If
		End With
	End Sub
	Private Sub OnHelpClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton26.Click, MenuItem76.Click
		On Error Resume Next
		ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)
	End Sub

	Private Sub OnAboutClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutMenuItem.Click
		On Error Resume Next
		ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237074), String.Empty)
	End Sub

	''' <summary>
	''' Hides the window behind its tray icon; a click on the icon brings it back.
	''' </summary>
	Private Sub MinimizeToTray(ByVal sender As Object, ByVal e As System.EventArgs) Handles BotSystemTrayButton.Click, SystemTrayMenuItem.Click
		On Error Resume Next
		NotifyIcon.Text = Me.Text
		NotifyIcon.Visible = True
		Me.Hide()
	End Sub

	Private Sub OnTrayIconClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseClick
		On Error Resume Next
		NotifyIcon.Visible = False
		Me.Show()
		Me.Activate()
	End Sub

	''' <summary>
	''' Ticks the bold, italic and underline buttons and menu items after the font at the caret.
	''' </summary>
	Private Sub RefreshEditorStatus(ByVal box As RichTextBox)
		On Error Resume Next
		If box.SelectionFont Is Nothing Then Return
		ToolButton18.Checked = box.SelectionFont.Bold
		ToolButton19.Checked = box.SelectionFont.Italic
		ToolButton20.Checked = box.SelectionFont.Underline
		MenuItem72.Checked = ToolButton18.Checked
		MenuItem73.Checked = ToolButton19.Checked
		MenuItem74.Checked = ToolButton20.Checked
	End Sub

	''' <summary>
	''' Puts the caret back into the box after a toolbar or menu click.
	''' </summary>
	Private Sub Control_Salto(ByVal box As RichTextBox)
		On Error Resume Next
		box.Focus()
	End Sub

	''' <summary>
	''' Prints the whole text on the printer chosen in PrintOption (the default one at first).
	''' </summary>
	Private Sub ImprimirTexto(ByVal sender As Object, ByVal e As System.EventArgs)
		Try
			' Mono's preview leaves its preview controller on the document, so a print after a
			' preview would only draw preview pages; the standard controller sends them to the printer.
			PrintDocument1.PrintController = New System.Drawing.Printing.StandardPrintController
			PrintDocument1.Print()
		Catch ex As Exception
			MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
		End Try
	End Sub

	''' <summary>
	''' Print properties: the print dialog chooses the printer and pages, then the text is printed.
	''' </summary>
	Private Sub OnZoomInMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton05.Click
		On Error Resume Next
		If PrintOption.ShowDialog() = Windows.Forms.DialogResult.OK Then
			ImprimirTexto(sender, e)
		End If
	End Sub

	''' <summary>
	''' Print preview of PrintDocument1, which OnFormLoad gave to the preview dialog.
	''' </summary>
	Private Sub OnZoomOutMenuClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolButton01.Click
		Try
			PrintFromToolBar(PrintPreviewDialog1)
			PrintPreviewDialog1.ShowDialog()
		Catch ex As Exception
			MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
		End Try
	End Sub

	''' <summary>
	''' Each print or preview run starts at the first character; each page prints from where the
	''' last one stopped, until the whole text is out.
	''' </summary>
	Private _printFrom As Integer
	Private Sub OnBeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
		_printFrom = 0
	End Sub
	Private Sub OnPrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
		_printFrom = TextBox1.PrintPage(False, e, _printFrom, TextBox1.TextLength)
		e.HasMorePages = _printFrom < TextBox1.TextLength
	End Sub
	Private Sub OnEndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
		TextBox1.FlushPrintCache()
	End Sub

End Class
