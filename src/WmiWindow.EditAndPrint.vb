Imports System.Text

Partial Friend NotInheritable Class WmiWindow
    Inherits Form

    ''' <summary>
    ''' Time text shown in the header. It is set on page 1 and reused for the rest of the job.
    ''' </summary>
    Private _headerStamp As String
    Private _printPass As Integer
    ''' <summary>
    ''' Current page number within a print job. It returns to 0 after the last page.
    ''' </summary>
    Private _counter As Integer

    ''' <summary>
    ''' The menu handlers from here on only forward to another action. On Error Resume Next makes
    ''' any failure in them silent, and execution carries on.
    ''' </summary>
    Private Sub OnCopyClick(ByVal sender As Object, ByVal e As EventArgs) Handles _pingMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextClick(sender, e)
    End Sub

    Private Sub OnPasteClick(ByVal sender As Object, ByVal e As EventArgs) Handles _tracerouteMenuItem.Click
        On Error Resume Next
        Call OnSaveRequested(sender, e)
    End Sub

    Private Sub OnCutClick(ByVal sender As Object, ByVal e As EventArgs) Handles _resolveDnsMenuItem.Click
        On Error Resume Next
        Call OnExportRequested(sender, e)
    End Sub

    Private Sub OnUndoClick(ByVal sender As Object, ByVal e As EventArgs) Handles _whoisMenuItem.Click
        On Error Resume Next
        Call OnPrintRequested(sender, e)
    End Sub

    Private Sub OnRedoClick(ByVal sender As Object, ByVal e As EventArgs) Handles _portScanMenuItem.Click
        On Error Resume Next
        Call OnPreviewRequested(sender, e)
    End Sub

    Private Sub OnFindClick(ByVal sender As Object, ByVal e As EventArgs) Handles _editTextToolButton.Click
        On Error Resume Next
        Call PrintDocumentAsync(sender, e)
    End Sub

    Private Sub OnReplaceClick(ByVal sender As Object, ByVal e As EventArgs) Handles _queriesMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextEClick(sender, e)
    End Sub

    Private Sub OnBoldClick(ByVal sender As Object, ByVal e As EventArgs) Handles _browserMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextFClick(sender, e)
    End Sub

    Private Sub OnItalicClick(ByVal sender As Object, ByVal e As EventArgs) Handles _remoteDesktopMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextGClick(sender, e)
    End Sub

    Private Sub OnUnderlineClick(ByVal sender As Object, ByVal e As EventArgs) Handles _sshMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextHClick(sender, e)
    End Sub

    Private Sub OnAlignLeftClick(ByVal sender As Object, ByVal e As EventArgs) Handles _telnetMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextIClick(sender, e)
    End Sub

    Private Sub OnAlignCenterClick(ByVal sender As Object, ByVal e As EventArgs) Handles _rloginMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextJClick(sender, e)
    End Sub

    Private Sub OnAlignRightClick(ByVal sender As Object, ByVal e As EventArgs) Handles _rawMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextKClick(sender, e)
    End Sub

    Private Sub OnBulletClick(ByVal sender As Object, ByVal e As EventArgs) Handles _alexaMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextLClick(sender, e)
    End Sub

    Private Sub OnFontClick(ByVal sender As Object, ByVal e As EventArgs) Handles _internetArchiveMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextMClick(sender, e)
    End Sub

    Private Sub OnColorClick(ByVal sender As Object, ByVal e As EventArgs) Handles _searchEngineMenuItem.Click
        On Error Resume Next
        Call OnSendSelectedTextNClick(sender, e)
    End Sub

    Private Sub OnTimeDateClick(ByVal sender As Object, ByVal e As EventArgs) Handles _saveToolButton.Click
        On Error Resume Next
        Call ReloadDocument(sender, e)
    End Sub

    Private Sub OnPrintPreviewClick(ByVal sender As Object, ByVal e As EventArgs) Handles _printMenuItem.Click
        On Error Resume Next
        Call OnPrintPreviewShow(sender, e)
    End Sub

    Private Sub OnPrintPreviewMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles _previewMenuItem.Click
        On Error Resume Next
        Call OnPrintPreviewShow(sender, e)
    End Sub

    Private Sub OnPrintPreviewToolClick(ByVal sender As Object, ByVal e As EventArgs) Handles _printToolButton.Click
        On Error Resume Next
        Call OnPrintPreviewShow(sender, e)
    End Sub

    Private Sub OnSaveAsClick(ByVal sender As Object, ByVal e As EventArgs) Handles _exitToolButton.Click
        On Error Resume Next
        Call CloseForm(sender, e)
    End Sub

    Private Sub OnOpenClick(ByVal sender As Object, ByVal e As EventArgs) Handles _copyMenuItem.Click
        On Error Resume Next
        Call CopyText(sender, e)
    End Sub

    Private Sub OnNewClick(ByVal sender As Object, ByVal e As EventArgs) Handles _selectAllMenuItem.Click
        On Error Resume Next
        Call SelectAll2(sender, e)
    End Sub

    Private Sub OnCloseClick(ByVal sender As Object, ByVal e As EventArgs) Handles _findToolButton.Click
        On Error Resume Next
        Call ShowFindDialog(sender, e)
    End Sub

    Private Sub OnExitClick(ByVal sender As Object, ByVal e As EventArgs) Handles _maximizeToolButton.Click
        On Error Resume Next
        Call ZoomIn(sender, e)
    End Sub

    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As EventArgs) Handles _minimizeToolButton.Click
        On Error Resume Next
        Call ZoomOut(sender, e)
    End Sub

    Private Sub OnPrintClick(ByVal sender As Object, ByVal e As EventArgs) Handles _helpToolButton.Click
        On Error Resume Next
        Call OpenHelp(sender, e)
    End Sub

    Private Sub OnHelpClick(ByVal sender As Object, ByVal e As EventArgs) Handles _aboutMenuItem.Click
        On Error Resume Next
        ' Opens the help window with an empty argument.
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237074), String.Empty)
    End Sub

    Private Sub SaveImage(ByVal picture As PictureBox, ByVal label As String, ByVal suffix As String)

        Try
            Dim dialog As SaveFileDialog = New SaveFileDialog
            Dim builder As StringBuilder

            builder = New StringBuilder
            ' File name layout is Texts(482)_label_trimmed AppName_year-month-day_hour, then
            ' Texts(391) and minute. Each part comes from its own read of Now.
            builder.Append(ResourceStrings.Texts(482))
            builder.Append(ChrW(95))
            builder.Append(label)
            builder.Append(ChrW(95))
            builder.Append(AppName.Replace(StringLookup.GetString2(-118228933), String.Empty))
            builder.Append(ChrW(95))
            builder.Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
            builder.Append(ChrW(45))
            builder.Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
            builder.Append(ChrW(45))
            builder.Append(DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
            builder.Append(ChrW(95))
            builder.Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
            builder.Append(ResourceStrings.Texts(391))
            builder.Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))

            dialog.FileName = builder.ToString
            dialog.InitialDirectory = dialog.FileName
            If dialog.ShowDialog = DialogResult.OK Then

                ' Confirming with an empty name opens the dialog again, through a nested call with
                ' the same picture and label.
                If dialog.FileName = String.Empty Then
                    SaveImage(picture, label, String.Empty)

                Else : picture.Image.Save(dialog.FileName)
                End If
            End If

            dialog.FileName = String.Empty
            dialog = Nothing

        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(390), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try

    End Sub

    Private Sub ExportDocument()

        Try
            Dim dialog As SaveFileDialog = _saveFileDialog
            Dim dayText As String = DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547))
            Dim monthText As String = Month(Now).ToString(StringLookup.GetString2(-118228547))
            Dim yearText As String = Year(Now).ToString(StringLookup.GetString2(-118228547))
            Dim hourText As String = Hour(Now).ToString(StringLookup.GetString2(-118228547))
            Dim minuteText As String = Minute(Now).ToString(StringLookup.GetString2(-118228547))
            Dim secondText As String = Second(Now).ToString(StringLookup.GetString2(-118228547))
            Dim builder As StringBuilder = New StringBuilder
            builder.Append(yearText)
            builder.Append(ChrW(45))
            builder.Append(monthText)
            builder.Append(ChrW(45))
            builder.Append(dayText)
            builder.Append(ChrW(32))
            builder.Append(hourText)
            builder.Append(ChrW(58))
            builder.Append(minuteText)
            builder.Append(ChrW(58))
            builder.Append(secondText)
            ' Stamp layout is year-month-day hour:minute:second. It appears in the web page title
            ' and matches the printed header text.
            Dim stamp As String = builder.ToString
            Dim shortName As String = AppName.Replace(StringLookup.GetString2(-118228933), String.Empty)
            builder = New StringBuilder
            ' Base name layout is Texts(482), a looked-up separator, the trimmed AppName, then
            ' _year-month-day_hour, Texts(391) and minute.
            builder.Append(ResourceStrings.Texts(482))
            builder.Append(StringLookup.GetString2(-118299259))
            builder.Append(shortName)
            builder.Append(ChrW(95))
            builder.Append(yearText)
            builder.Append(ChrW(45))
            builder.Append(monthText)
            builder.Append(ChrW(45))
            builder.Append(dayText)
            builder.Append(ChrW(95))
            builder.Append(hourText)
            builder.Append(ResourceStrings.Texts(391))
            builder.Append(minuteText)
            Dim baseName As String = builder.ToString.Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(189))
            _saveFileDialog.FileName = baseName
            Dim txtfile As String = builder.ToString.Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(190)) & StringLookup.GetString2(-118228748)
            Dim rtffile As String = builder.ToString.Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(191)) & StringLookup.GetString2(-118228748)
            dialog.InitialDirectory = dialog.FileName

            If dialog.ShowDialog = DialogResult.OK Then

                If dialog.FilterIndex = 3 Then
                    ' Choosing Cancel reopens the export dialog from the start. Exit Sub then ends
                    ' this call once the nested one returns, so nothing is written for the
                    ' cancelled choice.
                    If MsgBox(ResourceStrings.Texts(269), MsgBoxStyle.OkCancel, StringLookup.GetString2(-118237672) & ResourceStrings.Texts(270)) = MsgBoxResult.Cancel Then ExportDocument() : Exit Sub
                End If

                If dialog.FilterIndex = 3 Then
                    ' Filter 3 saves plain text, with any embedded OLE objects written as their
                    ' text form.
                    _textEditorBox.SaveFile(dialog.FileName, RichTextBoxStreamType.TextTextOleObjs)

                ElseIf dialog.FilterIndex = 2 Then
                    Dim sbc As StringBuilder = New StringBuilder
                    With sbc
                        ' RichTextBox text separates lines with LF alone, so this gives one entry
                        ' per line. An empty editor gives a single empty entry.
                        Dim txt() As String = _textEditorBox.Text.Split(ChrW(10))
                        .Append(StringLookup.GetString2(-118228767))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228828))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228845))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228834) & ResourceStrings.Texts(394) & StringLookup.GetString2(-118228158))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228147))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228190))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228014))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228033))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228088))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228375))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228395))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228228))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228288))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228275))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228291))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118228309))
                        .Append(ResourceStrings.Texts(395))
                        .Append(StringLookup.GetString2(-118228324))
                        .Append(StringLookup.GetString2(-118243313))
                        Dim titleBuilder As StringBuilder = New StringBuilder
                        titleBuilder.Append(ResourceStrings.Texts(483))
                        titleBuilder.Append(StringLookup.GetString2(-118299534))
                        titleBuilder.Append(AppName)
                        titleBuilder.Append(StringLookup.GetString2(-118299523))
                        titleBuilder.Append(stamp)
                        Dim rtftitle As String = titleBuilder.ToString
                        .Append(StringLookup.GetString2(-118227630))
                        .Append(rtftitle)
                        .Append(StringLookup.GetString2(-118227634))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118227564))
                        ' Each text line is written followed by the same fixed fragment and an LF.
                        ' The page keeps the editor's line breaks one for one.
                        For Each ln In txt
                            .Append(System.Net.WebUtility.HtmlEncode(ln))
                            .Append(StringLookup.GetString2(-118227571))
                            .Append(ChrW(10))
                        Next
                        .Append(StringLookup.GetString2(-118227850))
                        .Append(StringLookup.GetString2(-118243313))

                        titleBuilder = New StringBuilder
                        titleBuilder.Append(ResourceStrings.Texts(193))
                        titleBuilder.Append(StringLookup.GetString2(-118237091))
                        rtftitle = titleBuilder.ToString
                        .Append(StringLookup.GetString2(-118227860))
                        .Append(rtftitle)
                        .Append(StringLookup.GetString2(-118227634))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118227891))
                        .Append(StringLookup.GetString2(-118243313))
                        .Append(StringLookup.GetString2(-118227909))

                    End With
                    FileWriter.WriteText(dialog.FileName, sbc.ToString)

                    Dim funame As String = dialog.FileName.Replace(baseName & StringLookup.GetString2(-118228989), String.Empty)

                Else

                    ' Snapshot the clipboard before the temporary box is used, so it can be put
                    ' back afterwards. Only the first matching format is kept, checked in this
                    ' order: text, image, audio, file drop list. Any other content leaves mode 0,
                    ' and the clipboard is cleared at the end.
                    Dim paste As [Object] = Nothing
                    Dim mode As Integer
                    If Clipboard.ContainsText Then
                        paste = Clipboard.GetText()
                        mode = 1
                    ElseIf Clipboard.ContainsImage Then
                        paste = Clipboard.GetImage()
                        mode = 2
                    ElseIf Clipboard.ContainsAudio Then
                        paste = Clipboard.GetAudioStream()
                        mode = 3
                    ElseIf Clipboard.ContainsFileDropList Then
                        paste = Clipboard.GetFileDropList()
                        mode = 4
                    Else : mode = 0

                    End If

                    ' The temporary box takes only the editor's plain text and font. The rich text
                    ' file therefore has the whole text in one font, without any other formatting
                    ' from the editor.
                    Dim box As New RichTextBox
                    With box

                        .Font = _textEditorBox.Font

                        .Clear()
                        .AppendText(_textEditorBox.Text)
                        .SaveFile(_saveFileDialog.FileName, RichTextBoxStreamType.RichText)

                    End With
                    box.Dispose()
                    ' Put back the snapshot taken before the save. For mode 0 the clipboard is
                    ' emptied rather than left as it was, so formats other than the four checked
                    ' are lost.
                    If mode = 1 Then

                        Clipboard.SetText(CStr(paste))

                    ElseIf mode = 2 Then
                        Clipboard.SetImage(CType(paste, Image))

                    ElseIf mode = 3 Then

                        Clipboard.SetAudio(CType(paste, IO.Stream))

                    ElseIf mode = 4 Then

                        Clipboard.SetFileDropList(CType(paste, Specialized.StringCollection))

                    Else : Clipboard.Clear()
                    End If

                End If

            End If

            dialog = Nothing

        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(194), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try

    End Sub

    Private Sub OnPrintPreviewShow(ByVal sender As Object, ByVal e As EventArgs)

        Try

            Dim preview As PrintPreviewDialog
            preview = New PrintPreviewDialog
            With preview

                ' The preview always uses _printDocument, so it runs the same BeginPrint,
                ' PrintPage and EndPrint handlers as real printing.
                .Width = 900
                .Height = 700
                .Document = _printDocument
                .Text = ResourceStrings.Texts(196)
                ' A zoom of 1 shows the page at 100 percent.
                .PrintPreviewControl.Zoom = 1
                .FormBorderStyle = FormBorderStyle.Fixed3D

                PrintFromToolBar(preview)
                .ShowDialog()
            End With
        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
        End Try
    End Sub

    ''' <summary>
    ''' Runs once per print job, for a preview as well as a real print. It starts the text at
    ''' character 0 and works on a fresh copy of the editor text. EndPrint disposes that copy, so
    ''' the two must stay paired.
    ''' </summary>
    Private Sub BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles _printDocument.BeginPrint
        On Error Resume Next
        _charOffset = 0
        _options = New PrintableRichTextBox
        With _options

            .Font = _textEditorBox.Font
            ' With URL detection off, link-like text prints as ordinary text.
            .DetectUrls = False
            .AppendText(_textEditorBox.Text)
            Application.DoEvents()
        End With
        ' A logo is loaded only when the option is on and the loader reports a valid source.
        If Preferences.OptionEnabledD Then
            _imageLoader = New ImageSource(Preferences.SecondaryHost)
            If _imageLoader.HasImage Then
                _logoImage = New Bitmap(_imageLoader.GetImagePath)
            End If
        End If
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles _printDocument.PrintPage
        On Error Resume Next
        Dim areaHeight As Integer
        Dim printFont As Font
        Dim lineFormat As StringFormat = New StringFormat(StringFormatFlags.LineLimit)
        Dim areaWidth As Integer
        ' _counter is the 1-based number of the page being printed. It is shown in the page footer
        ' and decides when the header stamp is taken.
        _counter += 1
        ' The header stamp is taken only on the first page, so every page of one job shows the
        ' same time.
        If _counter = 1 Then
            Dim stampBuilder As StringBuilder
            stampBuilder = New StringBuilder
            With stampBuilder
                .Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(ChrW(45))
                .Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(ChrW(45))
                .Append(DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(ChrW(32))
                .Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(ChrW(58))
                .Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(ChrW(58))
                .Append(Second(Now).ToString(StringLookup.GetString2(-118228547)))
                _headerStamp = .ToString
                ' The header shows Date.Now in the current culture's default format. The string
                ' built just above is replaced by this value.
                _headerStamp = Date.Now.ToString
            End With
        End If
        _printDocument.DefaultPageSettings.Landscape = False
        Dim titleBuilder As StringBuilder
        Dim title As String
        titleBuilder = New StringBuilder
        titleBuilder.Append(ResourceStrings.Texts(483))
        titleBuilder.Append(StringLookup.GetString2(-118299534))
        titleBuilder.Append(AppName)
        titleBuilder.Append(StringLookup.GetString2(-118299523))
        titleBuilder.Append(_headerStamp)
        title = titleBuilder.ToString

        _printDocument.DocumentName = title
        Dim textSize As SizeF

        printFont = New Font(StringLookup.GetString2(-118237614), 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        textSize = e.Graphics.MeasureString(title, printFont, New SizeF(CType(areaWidth, Single), CType(areaHeight, Single)), lineFormat, title.Length, 1)
        ' Centre the header across the paper width. For Letter paper (850 hundredths of an inch
        ' wide) and text 200 wide, x = 425 - 100 = 325. It is drawn 10 from the top edge.
        e.Graphics.DrawString(title, printFont, Brushes.Black, CInt(_printDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(textSize.Width * 0.5), 10, lineFormat)
        titleBuilder = New StringBuilder
        titleBuilder.Append(ResourceStrings.Texts(193))
        titleBuilder.Append(StringLookup.GetString2(-118237091))
        title = titleBuilder.ToString
        textSize = e.Graphics.MeasureString(title, printFont, New SizeF(CType(areaWidth, Single), CType(areaHeight, Single)), lineFormat, title.Length, 1)
        ' The footer is centred the same way and sits 55 above the bottom edge. With Letter height
        ' 1100 and text 13 high, y = 1100 - 13 - 55 = 1032.
        e.Graphics.DrawString(title, printFont, Brushes.Black, CInt(_printDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(textSize.Width * 0.5), _printDocument.DefaultPageSettings.PaperSize.Height - textSize.Height - 55, lineFormat)
        titleBuilder = New StringBuilder
        titleBuilder.Append(ResourceStrings.Texts(199))
        titleBuilder.Append(ChrW(32))
        titleBuilder.Append(_counter.ToString)
        title = titleBuilder.ToString
        printFont.Dispose()
        printFont = New Font(StringLookup.GetString2(-118237614), 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        textSize = e.Graphics.MeasureString(title, printFont, New SizeF(CType(areaWidth, Single), CType(areaHeight, Single)), lineFormat, title.Length, 1)
        ' The page number is right-aligned 65 from the right edge, on the same line as the footer.
        e.Graphics.DrawString(title, printFont, Brushes.Black, _printDocument.DefaultPageSettings.PaperSize.Width - textSize.Width - 65, _printDocument.DefaultPageSettings.PaperSize.Height - textSize.Height - 55, lineFormat)
        printFont.Dispose()
        lineFormat.Dispose()
        ' The returned offset is where the next page starts. Pages keep being requested until it
        ' reaches TextLength.
        _charOffset = _options.PrintPage(False, e, _charOffset, _options.TextLength)
        If _charOffset < _options.TextLength Then
            e.HasMorePages = True

        Else
            ' Reset the page counter when the last page is done, so the next job starts again at
            ' page 1. A preview followed by a real print runs two jobs, and each needs its
            ' numbering to begin at 1.
            _printPass = 0
            _counter = 0
            e.HasMorePages = False

        End If

        ' The logo is drawn after the text, at 70,10, and overlaps the header area.
        If Preferences.OptionEnabledD And _imageLoader.HasImage Then

            Dim logoHeight As Integer
            Dim logoWidth As Integer

            ' Width and height are capped separately, by LogoMaxWidth and LogoMaxHeight. An image
            ' larger in only one direction is squeezed in that direction, not scaled evenly.
            If _logoImage.Width <= SharedState2.LogoMaxWidth Then
                logoWidth = _logoImage.Width
            Else
                logoWidth = SharedState2.LogoMaxWidth
            End If
            If _logoImage.Height <= SharedState2.LogoMaxHeight Then
                logoHeight = _logoImage.Height
            Else
                logoHeight = SharedState2.LogoMaxHeight
            End If
            e.Graphics.DrawImage(_logoImage, 70, 10, logoWidth, logoHeight)
        End If

    End Sub

    ''' <summary>
    ''' Releases the per-job copy created in BeginPrint. The next job gets a new one there.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles _printDocument.EndPrint
        On Error Resume Next
        With _options
            .FlushPrintCache()
            .Clear()
            .Dispose()
        End With

    End Sub

    Private Sub OnCopySelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles _copyToolButton.Click
        On Error Resume Next
        ' With nothing selected the clipboard is left unchanged.
        If _textEditorBox.SelectionLength > 0 Then _textEditorBox.Copy()

    End Sub

    Private Sub OnSelectAllClick(ByVal sender As Object, ByVal e As EventArgs) Handles _selectAllToolButton.Click
        On Error Resume Next
        _textEditorBox.SelectAll()

    End Sub

    Private Sub OnPasteSelectionClick(ByVal sender As Object, ByVal e As EventArgs) Handles _saveContextMenuItem.Click
        On Error Resume Next
        Call ReloadDocument(sender, e)

    End Sub

    ''' <summary>
    ''' The selected text is passed as it is, and may be empty when nothing is selected.
    ''' </summary>
    Private Sub OnSendSelectedTextClick(ByVal sender As Object, ByVal e As EventArgs) Handles _pingHostToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), _textEditorBox.SelectedText)

    End Sub

    Private Sub OnSendSelectedTextAltClick(ByVal sender As Object, ByVal e As EventArgs) Handles _traceRouteToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextBClick(ByVal sender As Object, ByVal e As EventArgs) Handles _resolveDnsToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextCClick(ByVal sender As Object, ByVal e As EventArgs) Handles _whoisToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextDClick(ByVal sender As Object, ByVal e As EventArgs) Handles _portScannerToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextEClick(ByVal sender As Object, ByVal e As EventArgs) Handles _queryButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), _textEditorBox.SelectedText)
    End Sub

    ''' <summary>
    ''' With a selection, it goes to a tool window. Without one, this command prints instead.
    ''' </summary>
    Private Sub OnCutOrPasteClick(ByVal sender As Object, ByVal e As EventArgs) Handles _textEditorMenu.Click
        On Error Resume Next
        With _textEditorBox
            If .SelectedText <> String.Empty Then
                ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), _textEditorBox.SelectedText)
            Else
                PrintDocumentAsync(sender, e)

            End If
        End With
    End Sub

    Private Sub OnPrintPreviewAltClick(ByVal sender As Object, ByVal e As EventArgs) Handles _printEditorMenuItem.Click
        On Error Resume Next
        Me.OnPrintPreviewShow(sender, e)
    End Sub

    Private Sub OnSendSelectedTextFClick(ByVal sender As Object, ByVal e As EventArgs) Handles _browseToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextGClick(ByVal sender As Object, ByVal e As EventArgs) Handles _remoteDesktopToolButton.Click
        On Error Resume Next
        ' This group uses LaunchTool rather than OpenWindow, again passing the selected text
        ' unchanged.
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextHClick(ByVal sender As Object, ByVal e As EventArgs) Handles _sshToolButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextIClick(ByVal sender As Object, ByVal e As EventArgs) Handles _telnetToolButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextJClick(ByVal sender As Object, ByVal e As EventArgs) Handles _rloginToolButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextKClick(ByVal sender As Object, ByVal e As EventArgs) Handles _rawToolButton.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextLClick(ByVal sender As Object, ByVal e As EventArgs) Handles _alexaToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextMClick(ByVal sender As Object, ByVal e As EventArgs) Handles _internetArchiveToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSendSelectedTextNClick(ByVal sender As Object, ByVal e As EventArgs) Handles _searchEngineToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), _textEditorBox.SelectedText)
    End Sub

    Private Sub OnSaveImageClick(ByVal sender As Object, ByVal e As EventArgs) Handles _portScanToolButton.Click
        On Error Resume Next
        Call ToggleScan(sender, e)
    End Sub

End Class
