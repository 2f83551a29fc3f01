' Runs an update check behind a small dialog. Loaded shows the window, starts GetAvailableUpdates
' on a background STA thread and pumps messages until that worker clears
' _downloadingAvailableUpdates, while cancel and FormClosing set _cancelled. The worker downloads
' a reply, splits it into a version and change notes, and compares that version with the running
' one. Depending on the result it may show messages, open a downloads page and write an encrypted
' settings report to a file. Callers set the Set* values before showing the form and read
' GetDateStamp afterwards.
Imports System.Threading
Imports System.Net
Imports System.IO

Friend Class UpdateCheckForm

    ''' <summary>
    ''' When True, the worker shows a message for every outcome; when False, only a found update is
    ''' announced, and a reply with no newer version writes the report silently.
    ''' </summary>
    Dim _sendreports As Boolean
    Dim _reportID As String
    Dim _versionID As Integer
    ''' <summary>
    ''' Built from three parts, and replaced by My.Settings.UpdateServerUrl when that setting is not
    ''' empty.
    ''' </summary>
    Dim _availableUpdatesURL As String = StringLookup.GetString2(-118243011) & ResourceStrings.Texts(640) & StringLookup.GetString2(-118242823)
    Dim _availableUpdatesFileSave As String = StringLookup.GetString2(-118242847)
    ''' <summary>
    ''' Number of one-second pauses the dialog lingers after a check that showed nothing, so 3 keeps
    ''' it open for about three seconds.
    ''' </summary>
    Dim _attemptsMax As Integer = 3
    Dim _thread As Thread
    ''' <summary>
    ''' Polled by the wait loops in Loaded and Cerrando; the worker clears it at its end whether or
    ''' not the request failed.
    ''' </summary>
    Dim _downloadingAvailableUpdates As Boolean
    Dim _cancelled As Boolean
    ''' <summary>
    ''' Set whenever the worker showed a message box, so Loaded skips the lingering pause.
    ''' </summary>
    Dim _thereIsAnUpdate As Boolean


    Public Sub New()
        ' Chamada necessária pelo Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend Sub SetShowDialogs(ByVal value As Boolean)
        _sendreports = value
    End Sub

    ''' <summary>
    ''' This stamp is passed into the settings report.
    ''' </summary>
    Friend Sub SetDateStamp(ByVal value As String)
        _reportID = value
    End Sub

    Friend Sub SetKeyNumber(ByVal value As Integer)
        _versionID = value
    End Sub

    ''' <summary>
    ''' The stamp after the check: today once a reply was read, otherwise the one given.
    ''' </summary>
    Friend Function GetDateStamp() As String
        Return _reportID
    End Function

    ''' <summary>
    ''' Setting DialogResult closes a dialog shown modally, and _cancelled cuts short the lingering
    ''' loop in Loaded, but the worker still runs to its end.
    ''' </summary>
    Private Sub cancel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BotCancelar.Click
        On Error Resume Next
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        _cancelled = True
    End Sub

    ''' <summary>
    ''' Waits for the worker to finish before aborting it, so Abort hits a thread that is already
    ''' done; On Error Resume Next lets the close go on even if _thread was never created.
    ''' </summary>
    Private Sub Cerrando(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        _cancelled = True
        While _downloadingAvailableUpdates
            Thread.Sleep(50)
            Application.DoEvents()
        End While
        _thread.Abort()
    End Sub

    Private Sub Loaded(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        On Error Resume Next

        ' Hidden while its texts are filled, then shown; TopMost is switched on and back off after
        ' DoEvents, which brings the window to the front without pinning it there.
        Me.Visible = False
        Me.TopMost = True
        With Me
            .BotCancelar.Text = ResourceStrings.Texts(34)
            .Text = ResourceStrings.Texts(653) & StringLookup.GetString2(-118243281) & ResourceStrings.Texts(649)
            .LabProcurarActualizacoes.Text = ResourceStrings.Texts(650)
        End With
        Me.Visible = True
        Me.TopLevel = True
        Me.TopMost = True
        Application.DoEvents()
        Me.TopMost = False
        ' The flag must be set before Start, or the wait loop below could see False and exit at
        ' once.
        _downloadingAvailableUpdates = True
        _thread = New Thread(AddressOf GetAvailableUpdates)
        _thread.Priority = ThreadPriority.Normal
        _thread.IsBackground = True
        ' The apartment state can only be set before Start.
        _thread.SetApartmentState(ApartmentState.STA)
        _thread.Start()
        ' DoEvents keeps the dialog responsive during the check, which also lets SettingsReport's
        ' Invoke calls from the worker run.
        While _downloadingAvailableUpdates
            Thread.Sleep(50)
            Application.DoEvents()
        End While

        ' Lingers only when the user did not cancel and no message was shown, checking _cancelled
        ' after each second.
        If (Not _cancelled And Not _thereIsAnUpdate) Then
            Me.TopLevel = True
            Me.TopMost = True
            Application.DoEvents()
            Me.TopMost = False
            Dim i As Integer
            For i = 1 To _attemptsMax
                System.Threading.Thread.Sleep(1000)
                Application.DoEvents()
                If (_cancelled) Then
                    Exit For
                End If
            Next
        End If
        Me.Close()
    End Sub

    ' Chamada à thread pedindo as actualizações disponiveis num servidor
    Private Sub GetAvailableUpdates()

        Dim version As Object = New [Object]
        Dim e As EventArgs = New EventArgs
        Dim _availableUpdatesWebs As WebRequest
        Dim _versionAsString As String
        Dim _changes As String

        Dim sender As TripleDesCipher = New TripleDesCipher
        Try
            ' An empty setting keeps the built-in URL.
            If My.Settings.UpdateServerUrl <> String.Empty Then _availableUpdatesURL = My.Settings.UpdateServerUrl
            _availableUpdatesWebs = HttpWebRequest.Create(_availableUpdatesURL)

            Dim content As String
            Using responseStream As WebResponse = _availableUpdatesWebs.GetResponse()
                Using reader As New StreamReader(responseStream.GetResponseStream())
                    content = reader.ReadToEnd
                End Using
            End Using
            ' A reply shorter than 18 characters or lacking the separator counts as unusable and
            ' goes to the Else branch.
            If (content.Length >= 18 And content.Contains(StringLookup.GetString2(-118243303))) Then
                ' The version is the text before the separator; the change notes start one
                ' character after it. For example, with a 20-character reply and the separator at
                ' index 7, the version is characters 0 to 6 and the notes are the 12 characters
                ' from index 8.
                _versionAsString = content.Substring(0, content.IndexOf(StringLookup.GetString2(-118243303)))
                _changes = content.Substring(content.IndexOf(StringLookup.GetString2(-118243303)) + 1, content.Length - content.IndexOf(StringLookup.GetString2(-118243303)) - 1)
                Dim version_actual As String = My.Application.Info.Version.ToString
                If (VersionComparer.IsNewerVersion(_versionAsString, version_actual)) Then

                    ' The message template's tokens are replaced with the running version, the
                    ' server version and the change notes.
                    MessageBox.Show(ResourceStrings.Texts(647).Replace(StringLookup.GetString2(-118243327), StringLookup.GetString2(-118243313)).Replace(StringLookup.GetString2(-118243082), version_actual).Replace(StringLookup.GetString2(-118243089), _versionAsString).Replace(StringLookup.GetString2(-118243136), _changes), ResourceStrings.Texts(648), MessageBoxButtons.OK, MessageBoxIcon.Information)
                    _thereIsAnUpdate = True
                    ' iniciando o browser
                    Me.GoToDownloadsPage()
                    If (Not _sendreports) Then
                        sender = New TripleDesCipher
                        FileWriter.WriteText(_availableUpdatesFileSave, sender.Encrypt(SettingsReport()))
                    End If
                Else
                    If (_sendreports) Then
                        MessageBox.Show(ResourceStrings.Texts(645).Replace(StringLookup.GetString2(-118243327), StringLookup.GetString2(-118243313)).Replace(StringLookup.GetString2(-118243082), version_actual).Replace(StringLookup.GetString2(-118243089), _versionAsString).Replace(StringLookup.GetString2(-118243136), _changes), ResourceStrings.Texts(646), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        _thereIsAnUpdate = True
                    Else
                        sender = New TripleDesCipher
                        FileWriter.WriteText(_availableUpdatesFileSave, sender.Encrypt(SettingsReport()))
                    End If
                End If
                ' The stamp becomes today's date as year, month and day joined by a looked-up
                ' separator, with month and day padded to two digits, so month 3 and day 7 become
                ' 03 and 07.
                _reportID = Date.Now.Year.ToString & StringLookup.GetString2(-118243149) & _
                             Date.Now.Month.ToString.PadLeft(2, "0"c) & StringLookup.GetString2(-118243149) & _
                             Date.Now.Day.ToString.PadLeft(2, "0"c)

                ' Reached whenever a usable reply was parsed, so the saved report always carries
                ' the new stamp.
                sender = New TripleDesCipher
                FileWriter.WriteText(_availableUpdatesFileSave, sender.Encrypt(SettingsReport()))
            Else
                If (_sendreports) Then
                    MessageBox.Show(ResourceStrings.Texts(643), ResourceStrings.Texts(644), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    _thereIsAnUpdate = True
                End If
            End If
            _downloadingAvailableUpdates = False
        Catch
            If (_sendreports) Then
                MessageBox.Show(ResourceStrings.Texts(641), ResourceStrings.Texts(642), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                _thereIsAnUpdate = True
            End If
            _downloadingAvailableUpdates = False
        End Try

        _downloadingAvailableUpdates = False

    End Sub

    ''' <summary>
    ''' BuildSettingsReport reads the settings window through My.Forms, whose forms belong to the
    ''' thread that asks, so the report is built on this dialog's own thread.
    ''' </summary>
    Private Function SettingsReport() As String
        ' Invoke blocks the worker until the UI thread runs the call, which happens because Loaded
        ' keeps pumping messages meanwhile.
        Return CStr(Me.Invoke(New Func(Of String)(Function() Preferences.BuildSettingsReport(_versionID, _reportID))))
    End Function

    'Arrancando a pagina de actualizacoes para que o utilizador a possa visitar
    Private Sub GoToDownloadsPage()
        On Error Resume Next
        ' On Error Resume Next hides a failure to launch the page.
        System.Diagnostics.Process.Start(StringLookup.GetString2(-118243141) & ResourceStrings.Texts(652) & ResourceStrings.Texts(651))
    End Sub

    ''' <summary>
    ''' Runs on every title change and reapplies the same localized texts that Loaded sets.
    ''' </summary>
    Private Sub Reload(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.TextChanged
        On Error Resume Next

        With Me
            .BotCancelar.Text = ResourceStrings.Texts(34)
            .Text = ResourceStrings.Texts(653) & StringLookup.GetString2(-118243281) & ResourceStrings.Texts(649)
            .LabProcurarActualizacoes.Text = ResourceStrings.Texts(650)
        End With
    End Sub
End Class
