#Region " Imports "

Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Drawing.Printing
Imports System.Collections.Specialized

#End Region

Partial Friend NotInheritable Class WhoisWindow
    Inherits Form

    ''' <summary>
    ''' Set on the first page of a run and reused for the header of every later page.
    ''' </summary>
    Private _headerStamp As String
    Private _printState As Integer
    ''' <summary>
    ''' Page number of the page being printed. PrintPage raises it by one per page and sets it back
    ''' to 0 after the last page, so the next preview or print starts again at page 1.
    ''' </summary>
    Private _fontSize As Integer

#Region " Menu forwarding "

    ''' <summary>
    ''' On Error Resume Next drops anything the forwarded handler throws, so a failure there shows
    ''' no message. Every handler below uses the same pattern.
    ''' </summary>
    Private Sub OnAlexaMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles AlexaMenuItem.Click
        On Error Resume Next
        OnAlexaClick(sender, e)
    End Sub

    Private Sub OnInternetArchiveMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles InternetArchiveMenuItem.Click
        On Error Resume Next
        OnInternetArchiveClick(sender, e)
    End Sub

    Private Sub OnSearchEngineMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles SearchEngineMenuItem.Click
        On Error Resume Next
        OnSearchEngineClick(sender, e)
    End Sub

    Private Sub OnSaveMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles SaveMenuItem.Click
        On Error Resume Next
        SaveText(sender, e)
    End Sub

    Private Sub OnPrintPreviewMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintPreviewMenuItem.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub

    Private Sub OnPrintMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintMenuItem.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub

    Private Sub OnExitMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles ExitMenuItem.Click
        On Error Resume Next
        CloseForm(sender, e)
    End Sub

    Private Sub OnCopyMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles CopyMenuItem.Click
        On Error Resume Next
        CopyText(sender, e)
    End Sub

    Private Sub OnSelectAllMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllMenuItem.Click
        On Error Resume Next
        SelectAllText(sender, e)
    End Sub

    Private Sub OnFindMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles FindMenuItem.Click
        On Error Resume Next
        ShowFindPanel(sender, e)
    End Sub

    Private Sub OnZoomInMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomInMenuItem.Click
        On Error Resume Next
        ZoomIn(sender, e)
    End Sub

    Private Sub OnZoomOutMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles ZoomOutMenuItem.Click
        On Error Resume Next
        ZoomOut(sender, e)
    End Sub

    Private Sub OnHelpSubMenuItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles HelpSubMenuItem.Click
        On Error Resume Next
        OnHelpRequested(sender, e)
    End Sub

    Private Sub OnInfoRequested(ByVal sender As Object, ByVal e As EventArgs) Handles AboutMenuItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237074), String.Empty)
    End Sub

    Private Sub OnHelpRequested(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolButton.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236806), String.Empty)
    End Sub

#End Region

#Region " Save Output Log "

    Private Sub SaveDocument()

        Try

            With TextSaveDialog

                ' Every stamp part uses the same format string. The same parts feed both the file
                ' name and the report title.
                Dim weekText As String = DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547))
                Dim monthText As String = Month(Now).ToString(StringLookup.GetString2(-118228547))
                Dim yearText As String = Year(Now).ToString(StringLookup.GetString2(-118228547))
                Dim hourText As String = Hour(Now).ToString(StringLookup.GetString2(-118228547))
                Dim minuteText As String = Minute(Now).ToString(StringLookup.GetString2(-118228547))
                Dim secondText As String = Second(Now).ToString(StringLookup.GetString2(-118228547))

                Dim stampBuilder As New StringBuilder()
                stampBuilder.Append(yearText)
                stampBuilder.Append("-"c)
                stampBuilder.Append(monthText)
                stampBuilder.Append("-"c)
                stampBuilder.Append(weekText)
                stampBuilder.Append(" "c)
                stampBuilder.Append(hourText)
                stampBuilder.Append(":"c)
                stampBuilder.Append(minuteText)
                stampBuilder.Append(":"c)
                stampBuilder.Append(secondText)
                Dim stamp As String = stampBuilder.ToString()

                ' gather the ip address to start naming the file
                Dim ip As String = AddressTextBox.Text.Replace(StringLookup.GetString2(-118228933), String.Empty)

                ' start building the log file name
                Dim fileName As StringBuilder = New StringBuilder(StringLookup.GetString2(-118298346))

                ' append to the file name
                fileName.Append(ip)
                ' The name is prefix, address, underscore, year-month-week, underscore, hour, a
                ' separator, then minute. Seconds appear only in the stamp, not in the file name.
                fileName.Append("_"c)
                fileName.Append(yearText)     ' year
                fileName.Append("-"c)
                fileName.Append(monthText)    ' month
                fileName.Append("-"c)
                fileName.Append(weekText)     ' week of year
                fileName.Append("_"c)
                fileName.Append(hourText)     ' hour
                fileName.Append(ResourceStrings.Texts(391))
                fileName.Append(minuteText)   ' minute

                Dim logName As String = fileName.ToString().Replace(StringLookup.GetString2(-118228972), ResourceStrings.Texts(189))              ' file name
                TextSaveDialog.FileName = logName

                .InitialDirectory = .FileName

                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' FilterIndex is one-based and follows the order of TextSaveDialog's filter
                    ' list. Index 3 saves the editor's contents as text with a text form of OLE
                    ' objects, index 2 writes the formatted report, and any other index writes
                    ' rich text.
                    If .FilterIndex = 3 Then
                        TextEditorBox.SaveFile(.FileName, RichTextBoxStreamType.TextTextOleObjs)
                    ElseIf .FilterIndex = 2 Then
                        Dim report As New StringBuilder()
                        ' RichTextBox text uses Lf line breaks, so splitting on Lf gives one entry
                        ' per line. A log ending in a line break yields a trailing empty entry,
                        ' which still gets the line suffix. For example, "a" Lf "b" Lf gives three
                        ' entries.
                        Dim lines As String() = TextEditorBox.Text.Split(ControlChars.Lf)

                        report.Append(StringLookup.GetString2(-118228767))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228828))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228845))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228834) + ResourceStrings.Texts(394) + StringLookup.GetString2(-118228158))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228147))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228190))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228014))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228033))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228088))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228375))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228395))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228228))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228288))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228275))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228291))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118228309))
                        report.Append(ResourceStrings.Texts(395))
                        report.Append(StringLookup.GetString2(-118228324))
                        report.Append(StringLookup.GetString2(-118243313))

                        ' build the log title
                        Dim vsLogHead As New StringBuilder()
                        ' Uses the same title text and substitution as the printed header in
                        ' PrintPage; change both together to keep the saved report and the
                        ' printout in step.
                        vsLogHead.Append(ResourceStrings.Texts(510).Replace(StringLookup.GetString2(-118242308), AddressTextBox.Text))
                        vsLogHead.Append(StringLookup.GetString2(-118243281))
                        vsLogHead.Append(stamp)
                        Dim vsLog As String = vsLogHead.ToString()

                        report.Append(StringLookup.GetString2(-118227630))
                        report.Append(vsLog)
                        report.Append(StringLookup.GetString2(-118227634))
                        report.Append(StringLookup.GetString2(-118243313))

                        report.Append(StringLookup.GetString2(-118227564))

                        For Each line As String In lines
                            report.Append(System.Net.WebUtility.HtmlEncode(line))
                            report.Append(StringLookup.GetString2(-118227571))
                            report.Append(ControlChars.Lf)
                        Next

                        report.Append(StringLookup.GetString2(-118227850))
                        report.Append(StringLookup.GetString2(-118243313))

                        vsLogHead = New StringBuilder()
                        vsLogHead.Append(ResourceStrings.Texts(193))
                        vsLogHead.Append(StringLookup.GetString2(-118237091))
                        vsLog = vsLogHead.ToString()

                        report.Append(StringLookup.GetString2(-118227860))
                        report.Append(vsLog)
                        report.Append(StringLookup.GetString2(-118227634))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118227891))
                        report.Append(StringLookup.GetString2(-118243313))
                        report.Append(StringLookup.GetString2(-118227909))

                        FileWriter.WriteText(.FileName, report.ToString())

                    Else

                        ' store clipboard text
                        ' check to see what data format exists in the clipboard
                        Dim rtnData As Object = Nothing, frmt As Integer = Nothing

                        ' Only one clipboard format is captured, in this priority: text, image,
                        ' audio, file drop list. Anything else on the clipboard is not captured,
                        ' and in that case the final branch empties the clipboard.
                        If Clipboard.ContainsText Then
                            rtnData = Clipboard.GetText()
                            frmt = 1
                        ElseIf Clipboard.ContainsImage Then
                            rtnData = Clipboard.GetImage()
                            frmt = 2
                        ElseIf Clipboard.ContainsAudio Then
                            rtnData = Clipboard.GetAudioStream()
                            frmt = 3
                        ElseIf Clipboard.ContainsFileDropList Then
                            rtnData = Clipboard.GetFileDropList()
                            frmt = 4
                        Else
                            frmt = 0
                        End If

                        ' rich text box
                        ' create temporarly control
                        Dim rtbtemp As New RichTextBox
                        ' The temporary box gets only the plain text and the font. The saved rich
                        ' text is therefore the whole log in one font, without the editor's
                        ' formatting.
                        With rtbtemp
                            .Font = TextEditorBox.Font
                            .Clear()
                            .AppendText(TextEditorBox.Text)
                            ' save the temp control
                            .SaveFile(TextSaveDialog.FileName, RichTextBoxStreamType.RichText)
                        End With
                        ' get rid of it
                        rtbtemp.Dispose()

                        ' restore clipboard text
                        If frmt = 1 Then
                            Clipboard.SetText(CStr(rtnData))
                        ElseIf frmt = 2 Then
                            Clipboard.SetImage(CType(rtnData, Image))
                        ElseIf frmt = 3 Then
                            Clipboard.SetAudio(CType(rtnData, Byte()))
                        ElseIf frmt = 4 Then
                            Clipboard.SetFileDropList(CType(rtnData, StringCollection))
                        Else
                            Clipboard.Clear()
                        End If

                    End If
                End If
            End With
        Catch ex As Exception
            ' Any failure in building the name, building the report or writing the file ends here
            ' with one message. Nothing is retried.
            MsgBox(ResourceStrings.Texts(194), MsgBoxStyle.Critical, ResourceStrings.Texts(195))
        End Try

    End Sub

#End Region

#Region " Preview Dialog "

    Private Sub ShowPrintPreview(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolButton.Click

        Try

            Dim ppd As New PrintPreviewDialog

            With ppd

                .Width = 900
                .Height = 700
                ' Assigning the document makes the preview run BeginPrint, PrintPage and EndPrint
                ' to render its pages. That is why those handlers reset their state at the start
                ' and end of every run.
                .Document = TextPrintDocument
                .Text = ResourceStrings.Texts(196)
                .PrintPreviewControl.Zoom = 1.0
                .FormBorderStyle = FormBorderStyle.Fixed3D
                PrintFromToolBar(ppd)
                .ShowDialog()

            End With

        Catch ex As Exception
            MsgBox(ResourceStrings.Texts(197), MsgBoxStyle.Critical, ResourceStrings.Texts(198))
        End Try

    End Sub

#End Region

#Region " Begin Printing "

#Region " begin print "

    ''' <summary>
    ''' Runs once per print or preview. It builds a fresh copy of the log, so later edits in
    ''' TextEditorBox do not change the pages of a run already started. EndPrint disposes the copy,
    ''' so each BeginPrint must be paired with an EndPrint.
    ''' </summary>
    Private Sub BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles TextPrintDocument.BeginPrint

        On Error Resume Next

        ' set the start position
        _lastValue = 0
        ' create instance of richtextbox
        _editor = New PrintableRichTextBox
        ' initialize print string
        With _editor
            .Font = TextEditorBox.Font
            ' With URL detection off, addresses print as plain text instead of link formatting.
            .DetectUrls = False
            ' Only the plain text and the font are copied, so formatting applied in TextEditorBox
            ' does not appear on the printed pages.
            .AppendText(TextEditorBox.Text)                                                ' place log output in temp window
            Application.DoEvents()
        End With

        ' load logo
        If Preferences.OptionEnabledD Then
            ' The logo is loaded only when the option is on and ImageSource reports an image.
            _imageSource = New ImageSource(Preferences.SecondaryHost)

            If _imageSource.HasImage() Then
                _logoImage = New Bitmap(_imageSource.GetImagePath())
            End If
        End If

    End Sub

#End Region

#Region " print page "

    Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles TextPrintDocument.PrintPage

        On Error Resume Next

        Dim height As Integer = Nothing
        Dim sf As Font
        Dim trim As New StringFormat(StringFormatFlags.LineLimit)

        ' increment page num
        _fontSize += 1

        ' length and height stay 0 and form the layout size for every MeasureString call on the
        ' page, so no box bounds the measured text.
        Dim length As Integer = Nothing
        Dim siz As SizeF

        ' create the date stamp on the first page
        If _fontSize = 1 Then

            Dim sb As New StringBuilder()
            With sb
                .Append(Year(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append("-"c)
                .Append(Month(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append("-"c)
                .Append(DatePart(StringLookup.GetString2(-118228572), Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(" "c)
                .Append(Hour(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(":"c)
                .Append(Minute(Now).ToString(StringLookup.GetString2(-118228547)))
                .Append(":"c)
                .Append(Second(Now).ToString(StringLookup.GetString2(-118228547)))
                _headerStamp = .ToString()
                _headerStamp = DateTime.Now.ToString()
            End With

        End If

        ' set paper property
        With TextPrintDocument.DefaultPageSettings
            .Landscape = False
        End With

        ' header with the address and the print date
        Dim sHeader As New StringBuilder()
        ' The header is centered at half the paper width minus half the text width. With a paper
        ' width of 850 and a text width of 300, x = 425 - 150 = 275. The top is fixed at 10.
        sHeader.Append(ResourceStrings.Texts(510).Replace(StringLookup.GetString2(-118242308), AddressTextBox.Text))
        sHeader.Append(StringLookup.GetString2(-118243281))
        sHeader.Append(_headerStamp)
        Dim sFoo As String = sHeader.ToString()

        ' set the document name and the print date
        TextPrintDocument.DocumentName = sFoo

        ' set the font
        sf = New Font(StringLookup.GetString2(-118237614), 8.25F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        ' measure the length and height of the string according to its font
        siz = e.Graphics.MeasureString(sFoo, sf, New SizeF(length, height), trim, sFoo.Length, 1)

        ' print the text
        e.Graphics.DrawString(sFoo, sf, Brushes.Black, CInt(TextPrintDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(siz.Width * 0.5), 10, trim)

        ' footer text
        Dim sbMid As New StringBuilder()
        ' The footer is centered the same way and sits 55 units above the bottom edge, less its
        ' own height. With a paper height of 1100 and a text height of 13, y = 1100 - 13 - 55 =
        ' 1032.
        sbMid.Append(ResourceStrings.Texts(193))
        sbMid.Append(StringLookup.GetString2(-118237091))
        Dim sMid As String = sbMid.ToString()

        ' measure the length and height of the string according to its font
        siz = e.Graphics.MeasureString(sMid, sf, New SizeF(length, height), trim, sMid.Length, 1)

        ' print the text
        e.Graphics.DrawString(sMid, sf, Brushes.Black, CInt(TextPrintDocument.DefaultPageSettings.PaperSize.Width * 0.5) - CInt(siz.Width * 0.5), CType(TextPrintDocument.DefaultPageSettings.PaperSize.Height - siz.Height - 55.0F, Single), trim)

        ' page number
        sHeader = New StringBuilder()
        ' The page number shares the footer's offset from the bottom and ends 65 units in from the
        ' right edge, less its own width.
        sHeader.Append(ResourceStrings.Texts(199))
        sHeader.Append(" "c)
        sHeader.Append(_fontSize.ToString())
        sFoo = sHeader.ToString()

        ' set the font
        sf.Dispose()
        sf = New Font(StringLookup.GetString2(-118237614), 8.25F, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

        ' measure the length and height of the string according to its font
        siz = e.Graphics.MeasureString(sFoo, sf, New SizeF(length, height), trim, sFoo.Length, 1)

        ' print the text
        e.Graphics.DrawString(sFoo, sf, Brushes.Black, CType(TextPrintDocument.DefaultPageSettings.PaperSize.Width - siz.Width - 65.0F, Single), CType(TextPrintDocument.DefaultPageSettings.PaperSize.Height - siz.Height - 55.0F, Single), trim)
        sf.Dispose()
        trim.Dispose()

        ' print the document
        _lastValue = _editor.PrintPage(False, e, _lastValue, _editor.TextLength)

        ' if we have more work on the current page then add another page to the process and loop
        If _lastValue < _editor.TextLength Then
            ' Setting HasMorePages makes PrintDocument raise PrintPage again. The header, footer,
            ' page number and logo are drawn again on every page.
            e.HasMorePages = True
        Else
            ' reset the print state
            _printState = 0

            ' reset the page count
            _fontSize = 0

            ' there are no more pages to be printed
            e.HasMorePages = False
        End If

        ' output page image
        If Preferences.OptionEnabledD And _imageSource.HasImage() Then

            ' image sizes
            Dim imX As Integer, imY As Integer

            ' Width and height are clamped separately against SharedState2.LogoMaxWidth and
            ' SharedState2.LogoMaxHeight. A logo that is too large on only one side is squeezed on
            ' that side, not scaled in proportion. It is drawn at 70, 10 after the page text, so
            ' it covers anything already drawn there.
            If _logoImage.Width <= SharedState2.LogoMaxWidth Then
                imX = _logoImage.Width
            Else
                imX = SharedState2.LogoMaxWidth
            End If

            If _logoImage.Height <= SharedState2.LogoMaxHeight Then
                imY = _logoImage.Height
            Else
                imY = SharedState2.LogoMaxHeight
            End If

            ' print image
            e.Graphics.DrawImage(_logoImage, 70, 10, imX, imY)

        End If

    End Sub

#End Region

#Region " completed printing page "

    ''' <summary>
    ''' Frees the copy made in BeginPrint. The next run creates a new one.
    ''' </summary>
    Private Sub EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles TextPrintDocument.EndPrint

        On Error Resume Next

        ' text box
        With _editor

            ' flush the print cache
            .FlushPrintCache()
            ' clear
            .Clear()
            ' release the control
            .Dispose()
        End With

    End Sub

#End Region

#End Region

#Region " Begin editing menu context options "

#Region " copy "

    ''' <summary>
    ''' Copy is called only when text is selected, so with no selection the clipboard keeps its
    ''' previous contents.
    ''' </summary>
    Private Sub CopySelectionIfAny(ByVal sender As Object, ByVal e As EventArgs) Handles CopyContextItem.Click

        On Error Resume Next

        ' make sure that we do not copy nothing
        If TextEditorBox.SelectionLength > 0 Then
            ' perform task
            TextEditorBox.Copy()
        End If

    End Sub

#End Region

#Region " select all "

    Private Sub SelectAllText2(ByVal sender As Object, ByVal e As EventArgs) Handles SelectAllContextItem.Click

        On Error Resume Next

        TextEditorBox.SelectAll()

    End Sub

#End Region

#End Region

#Region " Begin output location context menu options "

    Private Sub OnSaveContextItemClick(ByVal sender As Object, ByVal e As EventArgs) Handles SaveContextItem.Click
        On Error Resume Next
        SaveText(sender, e)
    End Sub

    ''' <summary>
    ''' Selection handlers pass TextEditorBox.SelectedText as it is, which is empty when nothing is
    ''' selected.
    ''' </summary>
    Private Sub OnPingHostClick(ByVal sender As Object, ByVal e As EventArgs) Handles PingHostContextItem.Click, PingHostMenuItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236858), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnTraceRouteClick(ByVal sender As Object, ByVal e As EventArgs) Handles TraceRouteContextItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236895), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnResolveDomainClick(ByVal sender As Object, ByVal e As EventArgs) Handles ResolveDomainContextItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnWhoisDomainClick(ByVal sender As Object, ByVal e As EventArgs) Handles WhoisDomainContextItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236688), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnPortScannerClick(ByVal sender As Object, ByVal e As EventArgs) Handles PortScannerContextItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236700), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnWmiQueriesClick(ByVal sender As Object, ByVal e As EventArgs) Handles WmiQueriesMenu.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236707), TextEditorBox.SelectedText)
    End Sub

    ''' <summary>
    ''' With selected text this opens a window for it. With no selection it starts the background
    ''' export instead.
    ''' </summary>
    Private Sub OnTextEditorClick(ByVal sender As Object, ByVal e As EventArgs) Handles TextEditorMenu.Click

        On Error Resume Next

        With TextEditorBox
            If .SelectedText <> String.Empty Then
                ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237660), TextEditorBox.SelectedText)
            Else
                StartBackgroundExport(sender, e)
            End If
        End With

    End Sub

    Private Sub OnPrintMenuClick(ByVal sender As Object, ByVal e As EventArgs) Handles PrintMenu.Click
        On Error Resume Next
        ShowPrintPreview(sender, e)
    End Sub

    Private Sub OnBrowseClick(ByVal sender As Object, ByVal e As EventArgs) Handles BrowseContextItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118242681), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnRemoteDesktopClick(ByVal sender As Object, ByVal e As EventArgs) Handles RemoteDesktopContextItem.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118236724), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnSshClick(ByVal sender As Object, ByVal e As EventArgs) Handles SshContextItem.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241806), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnTelnetClick(ByVal sender As Object, ByVal e As EventArgs) Handles TelnetContextItem.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241809), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnRloginClick(ByVal sender As Object, ByVal e As EventArgs) Handles RloginContextItem.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241843), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnRawClick(ByVal sender As Object, ByVal e As EventArgs) Handles RawContextItem.Click
        On Error Resume Next
        ProcessLauncher.LaunchTool(StringLookup.GetString2(-118241882), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnAlexaClick(ByVal sender As Object, ByVal e As EventArgs) Handles AlexaContextItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236768), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnInternetArchiveClick(ByVal sender As Object, ByVal e As EventArgs) Handles InternetArchiveContextItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236777), TextEditorBox.SelectedText)
    End Sub

    Private Sub OnSearchEngineClick(ByVal sender As Object, ByVal e As EventArgs) Handles SearchEngineContextItem.Click
        On Error Resume Next
        ProcessLauncher.OpenWindow(StringLookup.GetString2(-118237068), TextEditorBox.SelectedText)
    End Sub

#End Region

#Region " Begin lookup info context menu options "

#Region " select all "

    ''' <summary>
    ''' Selects the whole address only when nothing is selected, so an existing partial selection is
    ''' kept.
    ''' </summary>
    Private Sub SelectAllIfEmpty(ByVal sender As Object, ByVal e As EventArgs) Handles AddressTextBox.Click

        On Error Resume Next

        If AddressTextBox.SelectionLength = 0 Then
            AddressTextBox.SelectionStart = 0
            AddressTextBox.SelectionLength = AddressTextBox.TextLength
        End If

    End Sub

#End Region

#End Region

#Region " Begin lookup context menu options "

#Region " lookup "

    Private Sub ResolveDottedName(ByVal sender As Object, ByVal e As EventArgs) Handles AddressTextBox.TextChanged

        On Error Resume Next

        Dim parts As String()

        ' Suffix matching uses the normalized name. The validity check, both regex fallbacks and
        ' the box that echoes a valid target use the raw AddressTextBox text.
        Dim nTLD As String = NormalizeName(AddressTextBox.Text)

        ' clear all of the previous information
        StatusLabel2.Text = String.Empty
        StatusLabel1.Text = String.Empty
        StatusLabel4.Text = String.Empty
        StatusLabel3.Text = String.Empty

        ' check the entered target
        If IsValidTarget(AddressTextBox.Text) Then
            ' if valid then place it in the results
            StatusLabel3.Text = AddressTextBox.Text
            ' A valid target skips all suffix matching. The whole input goes into the sub-TLD box
            ' and the other three stay empty. The row is laid out here because this path returns
            ' before the layout call at the end.
            LayoutInputRow()
            Exit Sub
        End If

        Dim key As String

        ' split contents by dot to extract the tld's
        parts = nTLD.Split("."c)

        ' ex google.com
        If parts.Count < 2 Then
            ' display domain,sub-domain , tlds and subtlds from parts array

            ' domain
            StatusLabel2.Text = String.Empty

            ' sub
            StatusLabel1.Text = String.Empty

            'tld
            StatusLabel4.Text = String.Empty

            'subtld
            StatusLabel3.Text = String.Empty

        ElseIf parts.Count = 2 Then

            ' 0 no such domain; 1 tld
            key = parts(1)

            ' With exactly two labels, only the last one is a candidate. For example.com the key
            ' is com, and a hit puts com in the domain box and example in the subdomain box. The
            ' domain box holds the matched suffix, not the full name.
            If HashtableCache._entries.ContainsKey(key) Then
                'domain
                StatusLabel2.Text = key

                ' sub
                StatusLabel1.Text = parts(0)

                'tld
                StatusLabel4.Text = StringLookup.GetString2(-118237023)

                'subtld
                StatusLabel3.Text = String.Empty
            Else
                ' not a valid domain

                'domain
                StatusLabel2.Text = String.Empty

                ' sub
                StatusLabel1.Text = String.Empty

                'tld
                StatusLabel4.Text = String.Empty

                'subtld
                StatusLabel3.Text = String.Empty

            End If

        ElseIf parts.Count = 3 Then

            ' valid domain or delegation misunderstanding
            Dim sb1 As New StringBuilder()
            sb1.Append(parts(1))        ' domain.tld
            sb1.Append("."c)
            sb1.Append(parts(2))        ' domain.[tld | subtld]
            key = sb1.ToString()

            ' The two-label suffix is checked before the last label alone. For a.co.uk the key
            ' co.uk is tried first. Only if it is absent is uk tried, and a hit there makes co the
            ' subdomain. If neither key is known, all four boxes stay empty from the clearing
            ' above.
            If HashtableCache._entries.ContainsKey(key) Then
                ' domain
                StatusLabel2.Text = key

                ' sub
                StatusLabel1.Text = parts(0)

                'tld
                StatusLabel4.Text = StringLookup.GetString2(-118237023)

                'subtld
                StatusLabel3.Text = String.Empty
            Else

                key = parts(2)

                If HashtableCache._entries.ContainsKey(key) Then
                    ' domain
                    StatusLabel2.Text = key

                    ' sub
                    StatusLabel1.Text = parts(1)

                    'tld
                    StatusLabel4.Text = StringLookup.GetString2(-118237023)

                    'subtld
                    StatusLabel3.Text = String.Empty
                End If

            End If

        Else

            ' 0 no such domain; 1 tld 2 no such domain 3 tld; 2 no such domain 3no such domain 4 tld
            Dim index As Integer, sbz As New StringBuilder
            ' Walks from the right end of the name toward the left and stops at the first hit. At
            ' each position it tries the two-label key before the single label. For a.b.c.d the
            ' keys tried are c.d, d, b.c, c. A hit on d puts d in the domain box and c in the
            ' subdomain box. The loop ends at index 2, so index - 2 never drops below zero.
            For index = parts.Count - 1 To 2 Step -1

                sbz = New StringBuilder()
                sbz.Append(parts(index - 1))
                sbz.Append("."c)
                sbz.Append(parts(index))
                key = sbz.ToString()

                ' end the loop when we find a valid domain or a valid sub domain
                If HashtableCache._entries.ContainsKey(key) Then
                    ' domain
                    StatusLabel2.Text = key

                    ' sub
                    StatusLabel1.Text = parts(index - 2)

                    'tld
                    StatusLabel4.Text = StringLookup.GetString2(-118237023)

                    'subtld
                    StatusLabel3.Text = String.Empty

                    Exit For
                Else
                    key = parts(index)
                    If HashtableCache._entries.ContainsKey(key) Then
                        ' domain
                        StatusLabel2.Text = key

                        ' sub
                        StatusLabel1.Text = parts(index - 1)

                        'tld
                        StatusLabel4.Text = StringLookup.GetString2(-118237023)

                        'subtld
                        StatusLabel3.Text = String.Empty

                        Exit For

                    End If

                End If

            Next

        End If

        ' check for valid domain
        If StatusLabel2.Text = String.Empty Then

            ' This fallback runs only when the dotted-name pass filled nothing. Each non-empty
            ' match is lowercased and split. Only matches with more than two parts change the
            ' boxes, and only their last element is checked. Each such match overwrites the one
            ' before it, so the last qualifying match in the input decides the result.
            Dim match As Match

            ' domain
            For Each match In TextPatterns.HostNamePattern.Matches(AddressTextBox.Text)
                If Not match.Value = String.Empty Then
                    nTLD = LCase(match.Value)
                    parts = Split(nTLD, StringLookup.GetString2(-118237023))

                    If parts.Count > 2 Then
                        ' because we are checking on the last element query
                        key = parts(parts.Count - 1)
                        ' we got one!
                        If HashtableCache._entries.ContainsKey(key) Then
                            ' domain
                            StatusLabel2.Text = key

                            ' sub
                            StatusLabel1.Text = parts(parts.Count - 2)

                            'tld
                            StatusLabel4.Text = StringLookup.GetString2(-118237023)

                            'subtld
                            StatusLabel3.Text = String.Empty

                        Else

                            'domain
                            StatusLabel2.Text = String.Empty

                            ' sub
                            StatusLabel1.Text = String.Empty

                            'tld
                            StatusLabel4.Text = String.Empty

                            'subtld
                            StatusLabel3.Text = String.Empty

                        End If

                    End If

                End If
            Next

        End If

        ' if the above regex didnt find anything try for an ip address
        If StatusLabel2.Text = String.Empty Then
            ' Reached only when neither pass found a domain. The last non-empty IP match is the
            ' one left in the sub-TLD box. The domain, subdomain and TLD boxes stay empty.
            Dim match As Match
            For Each match In TextPatterns.IpAddressPattern.Matches(AddressTextBox.Text)
                If Not match.Value = String.Empty Then
                    'subtld
                    StatusLabel3.Text = match.Value
                End If
            Next
        End If

        ' lay out the input row
        LayoutInputRow()

    End Sub

#End Region

#End Region

End Class
