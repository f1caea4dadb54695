Imports System.Runtime.InteropServices
Imports cSharpDragon
Imports Microsoft.Win32

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Form Elements"

#Region "Form Data"
    ''' <summary>
    ''' Main window that joins the board, the notation, an engine console and side panels, and
    ''' drives the engine only through text commands sent with frmInterface.sendDragon. The
    ''' constructor creates formBase before the designer code builds the controls. The Load handler
    ''' stores engineInterface and ctlPosition in the frmInterface and board variables and gives the
    ''' same engine link to the board and PV views. It then loads the options, runs the init
    ''' routines, lays out the side panel and starts the first default engine it finds. layoutPanels
    ''' places the controls in splitBoard.Panel2 on each resize of that panel once the loaded flag
    ''' is set, and again after the score graph is shown.
    ''' </summary>
    Friend WithEvents formBase As clsFormBase
    Private w

    Friend WithEvents opt As DragonNet.ctlOptions

    Dim userDefinedTimeControl As String
    Private animationSW As System.Diagnostics.Stopwatch
    Private animationDirection As Integer
    ''' <summary>
    ''' Stays False until frmMain_Load has finished its first layout. splitBoard_Panel2_Resize
    ''' checks it, so resizes raised while the designer code and the init routines run do not place
    ''' controls early.
    ''' </summary>
    Private loaded As Boolean
    Friend noInterface As Boolean
    Private floatingAnalyses As Boolean
    Private floatingAnalysesForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Set in frmMain_Load; not read by any code in this file.
    ''' </summary>
    Private panelLocationAnalyses As windowLocation
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The notation control. layoutPanels gives it whatever height is left between the top stack
    ''' and the score graph.
    ''' </summary>
    Friend WithEvents game As DragonNet.ctlGame
    Friend WithEvents splitDebug As System.Windows.Forms.SplitContainer
    Friend WithEvents splitBoard As System.Windows.Forms.SplitContainer
    Friend WithEvents Toolbar1 As System.Windows.Forms.ToolStrip
    Friend WithEvents mnuNewGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSaveGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveBoard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveApplet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRecent_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep43 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuStartPosition As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPasteGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep61 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuWhite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBlack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDelVariant As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPromote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuComment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameMode0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameMode1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameMode2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameMode3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuMoveNow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSelectMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSep6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBackAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForward As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLastMove As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLev1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLev2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLev3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLev4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLev5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLev6 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The engine link. frmMain_Load stores it in frmInterface and also gives it to ctlPosition and
    ''' showPV, so these three parts and the navigation handlers share one link.
    ''' </summary>
    Friend WithEvents engineInterface As ctlInterface
    Friend WithEvents ctlPosition As ctlPosition1
    Friend WithEvents toolNewGame As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolBackAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolForward As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolLastMove As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolClear As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolOrder As System.Windows.Forms.ToolStripButton
    Friend WithEvents saveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents toolProfile As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents toolEditProfile As System.Windows.Forms.ToolStripButton
    Friend WithEvents statusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents _status_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _status_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _status_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _status_Panel4 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' The only status panel this file writes to, through status().
    ''' </summary>
    Friend WithEvents _status_Panel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents showPV As ctlShowPv
    Friend WithEvents mnuDebug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRebootEngine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLoadAllDatabases As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPatternEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuAutoDamserver As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuReadDamServer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMouseSteering As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dialogOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dialogSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuRecent1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecent4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The score graph. While visible, layoutPanels pins it to the bottom of splitBoard.Panel2 at
    ''' its own height.
    ''' </summary>
    Friend WithEvents CtlGraph1 As ctlGraph
#End Region

    Friend WithEvents AnalyseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuShowAnalyse As ToolStripMenuItem
    Friend WithEvents mnuAnalyse As ToolStripMenuItem
    Friend WithEvents mnuRandomPlayout As ToolStripMenuItem
    Friend WithEvents mnuInfiniteAnalyse As ToolStripMenuItem
    Friend WithEvents mnuAnalyseGame As ToolStripMenuItem
    Friend WithEvents CtlPlayerInfo1 As ctlPlayerInfo
    Friend WithEvents toolMoveNow As ToolStripButton
    Friend WithEvents mnuClock As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents toolAnalyseAll As ToolStripButton
    Friend WithEvents toolAnalyseInfinite As ToolStripButton
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    ''' <summary>
    ''' This is a hosted ActiveX control. The Winsock COM control must be registered on the machine
    ''' and the form created on an STA thread, or creating the form fails. Its events arrive through
    ''' the AxMSWinsockLib wrapper.
    ''' </summary>
    Friend WithEvents AxWinsock1 As AxMSWinsockLib.AxWinsock
    Friend WithEvents CtlShowHelp1 As ctlShowHelp
    Friend WithEvents toolWhite As ToolStripButton
    Friend WithEvents toolBlack As ToolStripButton
    Friend WithEvents toolSetup As ToolStripButton
    Friend WithEvents mnuGameModeAnalyse As ToolStripMenuItem
    Friend WithEvents mnuUndoRegistration As ToolStripMenuItem
    Friend WithEvents mnuDatabases As ToolStripMenuItem
    Friend WithEvents mnuMoreFixed As ToolStripMenuItem
    Friend WithEvents mnuLev8 As ToolStripMenuItem
    Friend WithEvents mnuLev10 As ToolStripMenuItem
    Friend WithEvents mnuLev12 As ToolStripMenuItem
    Friend WithEvents mnuLev14 As ToolStripMenuItem
    Friend WithEvents mnuCaption1 As ToolStripMenuItem
    Friend WithEvents mnuCaption3 As ToolStripMenuItem
    Friend WithEvents mnuCaption2 As ToolStripMenuItem
    Friend WithEvents mnuLev16 As ToolStripMenuItem
    Friend WithEvents mnuLev7 As ToolStripMenuItem
    Friend WithEvents mnuLev9 As ToolStripMenuItem
    Friend WithEvents mnuLev11 As ToolStripMenuItem
    Friend WithEvents mnuLev13 As ToolStripMenuItem
    Friend WithEvents mnuLev15 As ToolStripMenuItem
    Friend WithEvents mnuPrint As ToolStripMenuItem
    Friend WithEvents mnuPrintGame As ToolStripMenuItem
    Friend WithEvents mnuBook As ToolStripMenuItem
    Friend WithEvents toolHelp As ToolStripButton
    Friend WithEvents mnuPDNStats As ToolStripMenuItem
    Friend WithEvents mnuEvaluationRate As ToolStripMenuItem
    Friend WithEvents mnuAllocatedTime As ToolStripMenuItem
    Friend WithEvents mnuBenchmarkGametree As ToolStripMenuItem
    Friend WithEvents mnuMakePattern As ToolStripMenuItem
    Friend WithEvents mnuPasteImage As ToolStripMenuItem
#End Region

    ''' <summary>
    ''' Bound by entry point name with no CharSet given, so strings are marshalled as ANSI and the
    ''' ANSI export of ShellExecute is the one called. It is Shared, so callers need no form
    ''' instance. Under Win32 the returned value is not a usable handle: above 32 means success, and
    ''' 32 or below is an error code. Test it with ToInt64 rather than passing it on as a window.
    ''' </summary>
    <DllImport("shell32", EntryPoint:="ShellExecute")> _
    Public Shared Function ShellExecute(ByVal hWnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As IntPtr
    End Function
    Public Sub New()
        ' Runs before InitializeComponent, so formBase already exists while the designer code
        ' creates and configures the controls.
        formBase = New clsFormBase(Me, True)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Joins the parts (engine link, board, analyses), loads the options and starts the default
    ''' engine of the options while frmConnect shows.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These shared variables are set first. mnuBack_Click, mnuForward_Click and
        ' activateScoreGraph all send through frmInterface, so it must be assigned before any of
        ' them can run.
        frmInterface = engineInterface
        board = ctlPosition
        ctlPosition.engineInterface = engineInterface
        showPV.engineInterface = engineInterface
        panelLocationAnalyses = New windowLocation("analyses")
        ' The help panel starts hidden, so the first layoutPanels call leaves no space for it.
        CtlShowHelp1.Visible = False
        ' Runs before the engine scan at the end of this handler, which reads the items of
        ' frmOptions.cmbEngine.
        frmOptions.loadSettings()
        initPlay()
        initFiles()
        initLevels()
        initView()
        layoutPanels()
        ' Set only after the first layoutPanels call. From here on, each resize of Panel2 lays the
        ' panel out again.
        loaded = True
        ' Only the first engine with isDefault set is started, because Exit For ends the scan. If
        ' no item is marked as default, no engine is started here.
        For Each en As engine In frmOptions.cmbEngine.Items
            If en.isDefault Then startEngine(en, True) : Exit For
        Next
    End Sub

    ''' <summary>A line of text in the status bar.</summary>
    Public Sub status(text As String)
        _status_Panel5.Text = text
    End Sub

    ''' <summary>
    ''' Stacks the visible parts beside the board: clocks, setup legend and console at the top, the
    ''' score graph at the bottom, the notation in between.
    ''' </summary>
    Private Sub layoutPanels()
        ' Controls are placed top-down in a fixed order, each at the panel's full client width and
        ' its own height, and hidden ones are skipped. Example: a 300 by 600 panel, player info 80
        ' high, help hidden, console 120 high. Then y goes 0, 80, 200, and the notation starts at
        ' 200.
        Dim p As SplitterPanel = splitBoard.Panel2
        Dim y As Integer = 0
        For Each c As Control In {CtlPlayerInfo1, CtlShowHelp1, engineInterface}
            If c.Visible Then c.SetBounds(0, y, p.ClientSize.Width, c.Height) : y += c.Height
        Next
        ' Continuing the example: a visible graph 150 high moves bottom from 600 to 450, and the
        ' graph is placed at y 450. The notation then gets 450 minus 200, which is 250.
        Dim bottom As Integer = p.ClientSize.Height
        If CtlGraph1.Visible Then bottom -= CtlGraph1.Height : CtlGraph1.SetBounds(0, bottom, p.ClientSize.Width, CtlGraph1.Height)
        ' When the top stack and the graph leave less than 20 pixels, the notation still gets a
        ' height of 20 and overlaps the graph. This also covers a negative bottom - y, for example
        ' a 250 high panel with the stack above.
        game.SetBounds(0, y, p.ClientSize.Width, Math.Max(bottom - y, 20))
    End Sub

    ''' <summary>
    ''' Panel2 changes size when the splitter moves or the form resizes. Each time, the stack is
    ''' rebuilt from the current visibility of its controls.
    ''' </summary>
    Private Sub splitBoard_Panel2_Resize(sender As Object, e As EventArgs) Handles splitBoard.Panel2.Resize
        If loaded Then layoutPanels()
    End Sub

    ''' <summary>
    ''' Both the menu item and the toolbar button step back one move. This is done by sending a
    ''' negative count with the same forward command the engine side uses. The form itself does not
    ''' change the position here.
    ''' </summary>
    Public Sub mnuBack_Click(sender As Object, e As EventArgs) Handles mnuBack.Click, toolBack.Click
        frmInterface.sendDragon("forward -1")
    End Sub

    ''' <summary>
    ''' Menu item and toolbar button both send a count of 1. The step is carried out by the engine
    ''' side, not by this form.
    ''' </summary>
    Public Sub mnuForward_Click(sender As Object, e As EventArgs) Handles mnuForward.Click, toolForward.Click
        frmInterface.sendDragon("forward 1")
    End Sub

    ''' <summary>Opens the options on the given tab; modal when the caller is a dialog itself.</summary>
    Public Sub showOptions(page As Integer, modal As Boolean)
        ' A page outside the tab range leaves the current tab selected. For example, -1 or a value
        ' equal to TabPages.Count keeps the tab that was last shown.
        If page >= 0 And page < frmOptions.SSTab1.TabPages.Count Then frmOptions.SSTab1.SelectedIndex = page
        ' A dialog under it disabled the options too when they were shown before.
        If modal Then frmOptions.Enabled = True : frmOptions.ShowDialog() Else frmOptions.Show(Me)
    End Sub

    ''' <summary>Shows the score graph below the notation.</summary>
    Public Sub activateScoreGraph()
        ' The menu check mark follows the graph's visibility. This method only sets it to True.
        mnuScoreGraf.Checked = True
        CtlGraph1.Visible = True
        ' The layout is rebuilt right after the graph becomes visible, so the notation shrinks to
        ' make room at the bottom.
        layoutPanels()
        ' The game tree is requested through the engine link only after the graph is visible and
        ' laid out.
        frmInterface.sendDragon("requestgametree")
    End Sub
End Class
