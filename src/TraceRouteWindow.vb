<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class TraceRouteWindow
    Inherits System.Windows.Forms.Form

    'Requerido pelo Windows Form Designer
    Private _components As System.ComponentModel.IContainer

#Region "Declarações de objectos, variaveis e constantes globais"
    ''' <summary>
    ''' WithEvents makes Handles clauses follow the field. Assigning another control here moves the
    ''' handlers from the old object to the new one, and while the field is Nothing none of its
    ''' handlers fire.
    ''' </summary>
    Friend WithEvents MenuSeparador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuSeleccionarTudo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents pnlApplicationMenuContainer As System.Windows.Forms.MenuStrip
    Friend WithEvents FicheiroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GravarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SairToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeleccionarTudoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LocalizarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmpliarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReduzirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AjudaSubToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents FerramentasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnPlayStartHideTraceroute As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondButtonMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstButtonMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FourthPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents GravarGrafLinhasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GravarGrafQueijoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImageSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ThirdPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents btnHideTraceroutePlayStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFSeparador8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFSeparador9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopupMenuItem2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupMenuItem1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuGravar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FourthCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OptionsLastControl As System.Windows.Forms.CheckBox
    Friend WithEvents ResultsView As BufferedListView
    Friend WithEvents MenuSeparador1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemGroup1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemGroup2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BFSeparador2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopupMenuItem7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopupMenuItem8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BFSeparador4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PopupMenuItem13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PopupMenuItem15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItemGroup1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItemGroup2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditorDeTextoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuImprimir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsContextItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PopupMenuItem6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparador4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AcercaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrackBarPanel As System.Windows.Forms.Panel
    Friend WithEvents MainTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents SystemTrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BFBotSystemTray As System.Windows.Forms.ToolStripButton
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon

    'O painel das estatisticas é actualizado com a seguinte frequência (em milisegundos) 
    Dim FirstCounter As Integer = 10
    'O painel dos graficos é actualizado com a seguinte frequência (em numero de pings)
    Dim BatchSize As Integer = 3
    'Número de elementos no gráfico das linhas (em número de pings)
    Dim RangeEnd As Integer = 40
    'Delay do gráfico do queijo (em milisegundos)
    Dim RangeCount As Integer = 500
    'Variavel que controla se o gráfico do queijo está com uma animação por executar
    Dim FourthCounter As Integer = 1

    ''' <summary>
    ''' A class-level Dim declares a Private field. Only the Friend fields, such as DocumentName,
    ''' LowLimit and EndIndex, are visible to the rest of the assembly. DocumentName starts as an
    ''' empty string rather than Nothing.
    ''' </summary>
    Friend DocumentName As String = String.Empty
    ''' <summary>
    ''' Both target strings are Nothing until assigned.
    ''' </summary>
    Dim ResolvedTarget As String
    Dim OriginalTarget As String
    ''' <summary>
    ''' Created empty together with the form. Add throws on a key that is already present, while
    ''' assigning through the indexer replaces the existing entry.
    ''' </summary>
    Dim Entries As New Dictionary(Of Integer, ProfileData)
    ''' <summary>
    ''' Unlike Entries, this list is not created here, so it is Nothing until some code assigns it.
    ''' </summary>
    Dim EntryKeys As List(Of Integer)
    Dim IsComplete As Boolean
    ''' <summary>
    ''' Both tick fields start at zero when the form is created.
    ''' </summary>
    Dim PausedTicks As Long
    Dim LastTickMark As Long
    Dim _messageIndex As Integer = 0
    ''' <summary>
    ''' Visual Basic ignores case in names, but the leading underscore keeps _isPaused distinct from
    ''' the IsPaused field declared further down, so the two are separate flags.
    ''' </summary>
    Dim _isPaused As Boolean
    ''' <summary>
    ''' Field initializers run once when the form is constructed, before InitializeComponent.
    ''' LowLimit therefore keeps the value Preferences.LowThreshold had at that moment, and later
    ''' changes to Preferences reach an open form only if this field is reassigned.
    ''' </summary>
    Friend LowLimit As Integer = Preferences.LowThreshold
    ''' <summary>
    ''' EndIndex is likewise a copy of Preferences.HighThreshold taken at construction time.
    ''' </summary>
    Friend EndIndex As Integer = Preferences.HighThreshold
    Dim _isStatsVisible As Boolean
    ''' <summary>
    ''' The running sums start at 0.0 and the counters below them at 0. These initial values are
    ''' applied only once, when the form is created.
    ''' </summary>
    Dim SumFirst As Double
    Dim SumSecond As Double
    Dim SumThird As Double
    Dim SumFourth As Double
    Dim ProcessedCount As Long
    Dim SkippedCount As Long
    Dim RetryCount As Long
    Dim ErrorCount As Long
    Dim _totalCount As Long
    Dim IsRunning As Boolean
    Dim IsPaused As Boolean
    Dim IsBusy As Boolean
    ''' <summary>
    ''' Both lists exist from construction and start empty, so reading Count gives 0 instead of
    ''' failing on a null reference before any data arrives.
    ''' </summary>
    Dim Values As New List(Of Double)
    Dim Labels As New List(Of String)
    Dim PeakIndex As Integer
    Dim IsChartReady As Boolean
    Dim BandWidth As Integer = 10
    ''' <summary>
    ''' In Visual Basic the number in parentheses is the upper index, so this array has four
    ''' elements, Weights(0) to Weights(3), all starting at zero.
    ''' </summary>
    Dim Weights(3) As Double
    Dim _chartRenderer As ChartRenderer
    Dim IsDirty As Boolean
    Dim PrintOffset As Integer
    Dim _logoSource As ImageSource
    Dim LogoImage As System.Drawing.Image
    ''' <summary>
    ''' One printable text box and one column sorter are created for each form instance and live as
    ''' long as the form.
    ''' </summary>
    Dim _dataStore As New PrintableRichTextBox
    Dim _listSorter As New HopListSorter
    Dim IsSorting As Boolean
    Dim IsWaitingForTray As Boolean
#End Region

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs, so nothing in this
    ''' constructor may touch a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Marks the method as non-user code so the debugger steps over it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already have been finalized, so the container is only disposed on an
            ' explicit Dispose. The Nothing check covers a form whose container was never created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
