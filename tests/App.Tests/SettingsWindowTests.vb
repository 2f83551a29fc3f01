Imports System.Net
Imports System.Threading

''' <summary>
''' The settings and sessions window (SettingsWindow), its settings file and the update check.
''' </summary>
Public Class SettingsWindowTests

    ''' <summary>
    ''' A settings file with the automatic check off, so showing the window does not start one.
    ''' </summary>
    Private Shared Sub WriteQuietSettingsFile()
        SharedState2._handlersByName.Clear()
        FileWriter.WriteText(SettingsFilePath(), New TripleDesCipher().Encrypt(Preferences.BuildSettingsReport(0, String.Empty)))
    End Sub

    Private Shared Function SettingsFilePath() As String
        Return IO.Path.Combine(IO.Path.GetDirectoryName(GetType(SettingsWindow).Assembly.Location), StringLookup.GetString2(-118242847))
    End Function

    ''' <summary>
    ''' Shows the application's default instance of the window, the one the Preferences module
    ''' reads through My.Forms.
    ''' </summary>
    Private Shared Function ShowWindow() As SettingsWindow
        Dim window As SettingsWindow = Global.My.MyProject.Forms.SettingsWindow
        window.Show()
        Application.DoEvents()
        Return window
    End Function

    <Fact>
    Public Sub VersionComparison()
        Assert.True(VersionComparer.IsNewerVersion("1.2.10.0", "1.2.9.0"))
        Assert.False(VersionComparer.IsNewerVersion("1.2.9.0", "1.2.9.0"))
        Assert.False(VersionComparer.IsNewerVersion("0.9", "1.0.0.0"))
        Assert.ThrowsAny(Of Exception)(Function() VersionComparer.IsNewerVersion("not a version", "1.0"))
    End Sub

    <Fact>
    Public Sub SettingsFileIsEncrypted()
        Dim cipher As New TripleDesCipher
        Dim text As String = "line one" & vbCrLf & "value 55"
        Dim encrypted As String = cipher.Encrypt(text)
        Assert.DoesNotContain("55", encrypted)
        Assert.Equal(text, New TripleDesCipher().Decrypt(encrypted))
    End Sub

    <Fact>
    Public Sub OptionsAreSavedAndReadBack()
        WriteQuietSettingsFile()
        Using window As SettingsWindow = ShowWindow()
            window.BoxTempoLaranjaQueijo.Text = "55"
            window.BoxNumMaxThreads.Text = "123"
            window.CheckTabMostrarAlertasAmarelos.Checked = True
            window.BotGuardarConfiguracao.PerformClick()
            window.Close()
        End Using
        Preferences.LowThreshold = 0
        Preferences.BatchSize = 0
        Preferences.OptionEnabledB = False
        Using window As SettingsWindow = ShowWindow()
            Assert.Equal(55, Preferences.LowThreshold)
            Assert.Equal(123, Preferences.BatchSize)
            Assert.True(Preferences.OptionEnabledB)
            Assert.Equal("55", window.BoxTempoLaranjaQueijo.Text)
            window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SessionSaveRules()
        WriteQuietSettingsFile()
        Using window As SettingsWindow = ShowWindow()
            window.Tabs.SelectedTab = window.PaginaTabSessoes
            window.BotSessoesNovaSessao.PerformClick()
            window.BoxSessoesDadosComunsNumeroPings.Text = "4"
            window.BoxSessoesIPInicial.Text = "127.0.0.1"
            window.BoxSessoesIPFinal.Text = "127.0.0.9"
            Assert.False(window.BotSessoesGuardarSessao.Enabled)      ' no name
            window.BoxSessoesDadosComunsNomeSessao.Text = "rules"
            Assert.True(window.BotSessoesGuardarSessao.Enabled)
            window.BoxSessoesDadosComunsNumeroPings.Text = "-1"
            Assert.False(window.BotSessoesGuardarSessao.Enabled)      ' negative ping count
            window.BoxSessoesDadosComunsNumeroPings.Text = "4"
            window.BoxSessoesIPFinal.Text = "127.0.0"
            Assert.False(window.BotSessoesGuardarSessao.Enabled)      ' end is no address
            window.BoxSessoesIPFinal.Text = "127.0.0.9"
            window.RadioSessoesAutoBrowsing.Checked = True
            window.BoxSessoesEndereco.Text = String.Empty
            Assert.False(window.BotSessoesGuardarSessao.Enabled)      ' browsing needs a page
            window.BotSessoesCancelar.PerformClick()
            window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SessionIsMadeEditedAndKept()
        WriteQuietSettingsFile()
        Using window As SettingsWindow = ShowWindow()
            window.Tabs.SelectedTab = window.PaginaTabSessoes
            window.BotSessoesNovaSessao.PerformClick()
            window.BoxSessoesDadosComunsNomeSessao.Text = "lab"
            window.BoxSessoesDadosComunsNumeroPings.Text = "4"
            window.BoxSessoesIPInicial.Text = "127.0.0.1"
            window.BoxSessoesIPFinal.Text = "127.0.0.5"
            window.BotSessoesGuardarSessao.PerformClick()
            Assert.Contains("lab", window.ListBoxSitesConfig.Items.Cast(Of String)())
            Assert.True(window.BotSessoesApagarSessao.Enabled)

            window.BotSessoesModificarSessao.PerformClick()
            window.BoxSessoesDadosComunsNumeroPings.Text = "6"
            Assert.True(window.BotSessoesGuardarSessao.Enabled)      ' its own name is allowed
            window.BotSessoesGuardarSessao.PerformClick()
            Assert.Equal(6, SharedState2._handlersByName("lab").Padding)
            window.Close()
        End Using
        SharedState2._handlersByName.Clear()
        Using window As SettingsWindow = ShowWindow()
            Assert.Equal("127.0.0.5", SharedState2._handlersByName("lab").Body)
            Assert.Equal("6", window.BoxSessoesDadosComunsNumeroPings.Text)
            window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MaskGivesTheRangeAndHostCount()
        WriteQuietSettingsFile()
        Using window As SettingsWindow = ShowWindow()
            window.Tabs.SelectedTab = window.PaginaTabSessoes
            window.BotSessoesNovaSessao.PerformClick()
            window.BoxSessoesEnderecoIPMascara.Text = "10.0.1.77"
            window.ComboSessoesMascaraMascara.SelectedItem = "23"
            Assert.Equal("10.0.0.1", window.BoxSessoesIPInicial.Text)
            Assert.Equal("10.0.1.254", window.BoxSessoesIPFinal.Text)
            Assert.Equal("510", window.LabSessoesNumeroDeHosts.Text)
            window.BotSessoesCancelar.PerformClick()
            window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub CloseToolWindowsKeepsThisAndTheMainWindow()
        WriteQuietSettingsFile()
        Using main As New MainWindow, window As SettingsWindow = ShowWindow()
            main.Show()
            ProcessLauncher.OpenWindow(StringLookup.GetString2(-118236904), "127.0.0.1")
            Dim tool As LookupWindow = Application.OpenForms.OfType(Of LookupWindow)().Last()
            window.BotFecharJanelas.PerformClick()
            Assert.True(tool.IsDisposed)
            Assert.False(main.IsDisposed OrElse window.IsDisposed)
            window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SavedCommandsReadFromTheFileFollowTheHostSelectedInTheMainWindow()
        Dim placeholder As String = StringLookup.GetString2(-118242994)
        SharedState2._itemsByName.Clear()
        SharedState2._itemsByName.Add("ip or host", New SavedItem With {.Arguments = "ping " & placeholder, .Kind = SavedItem.ItemKind.IpOrHost})
        SharedState2._itemsByName.Add("host", New SavedItem With {.Arguments = "host " & placeholder, .Kind = SavedItem.ItemKind.HostName})
        WriteQuietSettingsFile()
        SharedState2._itemsByName.Clear()
        Using window As SettingsWindow = ShowWindow(), main As New MainWindow
            main.Show()
            main._mainTable.Items.Add("127.0.0.1")
            main._mainTable.Items.Add("example.com")
            Dim states As Func(Of Boolean()) = Function() (From item As ToolStripItem In main._customContextItem.DropDownItems Select item.Enabled).ToArray()
            For Each row As Integer In {0, 1}
                main._mainTable.Items(row).Selected = True
                main._mainTable.Items(1 - row).Selected = False
                GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main._mainTable, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
                Assert.Equal({True, row = 1}, states())
                Assert.Equal("ping " & main._mainTable.Items(row).Text, main._customContextItem.DropDownItems(0).Text)
            Next
            window.Close()
        End Using
        SharedState2._itemsByName.Clear()
    End Sub

    <Fact>
    Public Sub TextAreaToolsFollowTheSelection()
        WriteQuietSettingsFile()
        Using window As SettingsWindow = ShowWindow()
            window.Tabs.SelectedTab = window.PaginaTabIPCalculator
            window.BoxEditorDeTexto.Text = "host 127.0.0.1 up"
            window.BoxEditorDeTexto.Select(5, 9)
            window.FerramentasToolStripMenuItem.ShowDropDown()
            Application.DoEvents()
            Assert.True(window.PingarHostToolStripMenuItem.Enabled)
            Assert.True(window.MenuPingar.Enabled)
            Assert.False(window.MenuAlexa.Enabled)
            window.FerramentasToolStripMenuItem.HideDropDown()
            window.BFBotAmpliar.PerformClick()
            Assert.Equal(2.0F, window.BoxEditorDeTexto.ZoomFactor)
            window.BFBotSeleccionarTudo.PerformClick()
            Assert.Equal(window.BoxEditorDeTexto.TextLength, window.BoxEditorDeTexto.SelectionLength)
            window.Close()
        End Using
    End Sub

    ''' <summary>
    ''' The check against a server on this machine that announces the running version: "not
    ''' newer", shown only with dialogs on, so here it closes by itself with the stamp set to today.
    ''' </summary>
    <Fact>
    Public Sub UpdateCheckNotNewerResetsTheStamp()
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:18766/")
        listener.Start()
        Dim server As New Thread(Sub()
                                     Dim context As HttpListenerContext = listener.GetContext()
                                     Dim body() As Byte = Text.Encoding.UTF8.GetBytes("0.0.0.0" & StringLookup.GetString2(-118243303) & "same version as running")
                                     context.Response.OutputStream.Write(body, 0, body.Length)
                                     context.Response.Close()
                                 End Sub)
        server.Start()
        Global.My.MySettings.Default.Item("UpdateServerUrl") = "http://127.0.0.1:18766/"
        WriteQuietSettingsFile()
        Using window As SettingsWindow = ShowWindow()
            Using check As New UpdateCheckForm
                check.SetShowDialogs(False)
                check.SetDateStamp(String.Empty)
                check.ShowDialog()
                Dim today As String = Date.Now.Year.ToString & StringLookup.GetString2(-118243149) & Date.Now.Month.ToString.PadLeft(2, "0"c) & StringLookup.GetString2(-118243149) & Date.Now.Day.ToString.PadLeft(2, "0"c)
                Assert.Equal(today, check.GetDateStamp())
            End Using
            window.Close()
        End Using
        server.Join(5000)
        listener.Stop()
        Global.My.MySettings.Default.Item("UpdateServerUrl") = String.Empty
    End Sub

End Class
