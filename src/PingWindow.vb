#Region "Imports"
Imports System.Management
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
#End Region

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class PingWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This holds the non-visual components created by the designer. Everything in it is disposed
    ''' together in Dispose.
    ''' </summary>
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field carries its Handles clauses with it. If the field is assigned a new
    ''' control, the handlers move to the new object and the old one stops raising them.
    ''' </summary>
    Friend WithEvents OpenButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents EnableCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FirstRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents SecondRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ThirdRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents FourthRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents ShowHiddenCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ReadOnlyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents PreviewPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents HeaderPanel As System.Windows.Forms.Panel
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents DetailLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents SearchTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FilterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CommentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ErrorLabel As System.Windows.Forms.Label
    Friend WithEvents WarningLabel As System.Windows.Forms.Label
    Friend WithEvents InputLabel As System.Windows.Forms.Label
    Friend WithEvents OutputLabel As System.Windows.Forms.Label
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents TotalLabel As System.Windows.Forms.Label
    Friend WithEvents FooterPanel As System.Windows.Forms.Panel
    Friend WithEvents ItemsFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ButtonsFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents SidePanel As System.Windows.Forms.Panel
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents DetailsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NotesTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ModeLabel As System.Windows.Forms.Label
    Friend WithEvents LevelLabel As System.Windows.Forms.Label
    Friend WithEvents TagsFlowPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents NewToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents UndoToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RedoToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CutToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SettingsToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FifthToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SixthToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeventhToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TenthToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThemeToolButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContentRichTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend Shadows WithEvents ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents TopMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents TopMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu1Item3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu1Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu1Item7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu1Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu1Item9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu3Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu3Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu3Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu3Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu3Item3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu4Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu4Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu5Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogPrintPreviewDialog As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents TopMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Item3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Menu1Item4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu1Item5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu1Separator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GreenPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents Menu1Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu1Item6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EighthToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NinthToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Menu1Separator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu2Item8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Item5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Item6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Item7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Item4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ContextItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup1Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup1Item3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup1Item5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup1Item4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup2Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup2Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextGroup2Item3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextGroup1Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThirdToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FourthToolSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu2Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu2Item10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group1Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group1Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group1Item3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group1Item4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group1Item5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group2Item1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group2Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Group2Item3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Separator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu1Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Menu2Item9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu2Item11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoLogCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SaveLogsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Menu5Separator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Menu5Item2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeedTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarPanel As System.Windows.Forms.Panel
    Friend WithEvents Menu1Item8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Menu1Separator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TrayNotifyIcon As System.Windows.Forms.NotifyIcon

#Region "Variáveis Globais"

    ''' <summary>
    ''' Field initializers run when the form is constructed, before InitializeComponent, so these
    ''' two copy the Preferences thresholds at that moment. A later change to Preferences does not
    ''' reach an open form unless these fields are assigned again.
    ''' </summary>
    Friend LowerBound As Integer = Preferences.LowThreshold
    Friend UpperBound As Integer = Preferences.HighThreshold
    ''' <summary>
    ''' This is Nothing until assigned. String concatenation treats it as empty, but members called
    ''' on it, such as Length, throw.
    ''' </summary>
    Friend DocumentTitle As String
    Private Offset As Integer = 128
    Private Rounds As Integer = 1
    Private Seed As Integer = 1000
    Private DelayMs As Long = 1000
    Private MaxIterations As Integer = 0
    ''' <summary>
    ''' This field is separate from IsRunning further down, even though Visual Basic ignores case.
    ''' Both start as False.
    ''' </summary>
    Private _isRunning As Boolean
    ''' <summary>
    ''' These percentages start at 0.0 and keep that value until they are computed. Code that reads
    ''' them before any reply arrives sees zero, not an error.
    ''' </summary>
    Private LowerPercent As Double
    Private MidPercent As Double
    Private UpperPercent As Double
    Private FailedPercent As Double
    ''' <summary>
    ''' These counters are Long, so they have a 64-bit range and cannot overflow during a long ping
    ''' run the way a 32-bit Integer could. Each starts at 0.
    ''' </summary>
    Private LowerCount As Long
    Private MidCount As Long
    Private UpperCount As Long
    Private FailedCount As Long
    ''' <summary>
    ''' Like the other counters, it starts at 0. Any percentage derived by dividing by it must
    ''' handle the zero case, or Double division will yield NaN or Infinity.
    ''' </summary>
    Private TotalCount As Long
    ''' <summary>
    ''' This is a Double, while _elapsedTicks is a Long. Comparing the two converts the Long to
    ''' Double.
    ''' </summary>
    Private NextRefreshTicks As Double
    Private RefreshInterval As Integer = 1000000
    ''' <summary>
    ''' It is declared without New, so it stays Nothing until assigned. Any append before that point
    ''' raises a NullReferenceException.
    ''' </summary>
    Private PendingOutput As System.Text.StringBuilder
    Private IsClosing As Boolean
    ''' <summary>
    ''' This field is distinct from _isRunning above, because the leading underscore makes a
    ''' different name. Setting one leaves the other unchanged.
    ''' </summary>
    Private IsRunning As Boolean
    Private IsPaused As Boolean
    Private IsStarting As Boolean
    ''' <summary>
    ''' This is Nothing until a target is set, so code that reads it before then must handle the
    ''' null.
    ''' </summary>
    Private _targetHost As String
    Private _gridSpacing As Integer
    Private _elapsedTicks As Long
    ''' <summary>
    ''' Both lists are created once per form instance and start empty. Clearing them keeps the same
    ''' list objects, while assigning new ones replaces them.
    ''' </summary>
    Private Scores As List(Of Double) = New List(Of Double)
    Private Timestamps As List(Of String) = New List(Of String)
    ''' <summary>
    ''' It starts at 0, which is also the first valid index, so "nothing selected" cannot be told
    ''' apart from "first slice selected" by the default value alone.
    ''' </summary>
    Private _selectedSlice As Integer
    Private _autoRefresh As Boolean
    Private _bandWidth As Integer = 10
    ''' <summary>
    ''' Visual Basic takes the upper index here, not the length, so this array has four elements
    ''' (indices 0 to 3). All of them start at 0.0.
    ''' </summary>
    Private PercentBuckets() As Double = New Double(3) {}
    Private _canvas As ChartRenderer
    ''' <summary>
    ''' This starts as False, so chart drawing stays off until it is set explicitly.
    ''' </summary>
    Private _chartsEnabled As Boolean
    ''' <summary>
    ''' This starts at 0, the first character of the text.
    ''' </summary>
    Private _printCharIndex As Integer
    Private _logoSource As ImageSource
    Private _logoImage As Image
    ''' <summary>
    ''' One editor instance is created with the form and lives for the form's lifetime. It is not
    ''' created from the designer.
    ''' </summary>
    Private _editor As PrintableRichTextBox = New PrintableRichTextBox
    ''' <summary>
    ''' This starts as False and stays False during construction. Handlers that fire while controls
    ''' are still being set up can check it.
    ''' </summary>
    Private _isLoaded As Boolean

#End Region

#Region "Construtor"
    ''' <summary>
    ''' The field initializers above have already run by the time this body starts. Every WithEvents
    ''' control field is still Nothing until InitializeComponent returns, so no control may be
    ''' touched before this call.
    ''' </summary>
    Public Sub New()
        ' Chamada necessária pelo designer.
        InitializeComponent()
        ' Adicione quaisquer inicializações depois da chamada InitializeComponent().
    End Sub
#End Region

#Region "Destruidor"
    'O Form substitui o método Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Finally makes sure the base Form releases its window handle and child controls even
        ' if disposing the component container throws.
        Try
            ' The flag is True when called through Dispose() and False when called from the
            ' finalizer. Managed components are released only in the first case. The null check
            ' covers a form whose container was never assigned.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' This must run last so the base class can clean up after the components it may still
            ' reference.
            MyBase.Dispose(e)
        End Try
    End Sub
#End Region

End Class
