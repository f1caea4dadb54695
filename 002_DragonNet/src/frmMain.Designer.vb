Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.splitDebug = New System.Windows.Forms.SplitContainer()
        Me.splitBoard = New System.Windows.Forms.SplitContainer()
        Me.AxWinsock1 = New AxMSWinsockLib.AxWinsock()
        Me.Toolbar1 = New System.Windows.Forms.ToolStrip()
        Me.toolNewGame = New System.Windows.Forms.ToolStripButton()
        Me.toolOpen = New System.Windows.Forms.ToolStripButton()
        Me.toolSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolMoveNow = New System.Windows.Forms.ToolStripButton()
        Me.toolStop = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolBackAll = New System.Windows.Forms.ToolStripButton()
        Me.toolBack = New System.Windows.Forms.ToolStripButton()
        Me.toolForward = New System.Windows.Forms.ToolStripButton()
        Me.toolLastMove = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolEdit = New System.Windows.Forms.ToolStripButton()
        Me.toolClear = New System.Windows.Forms.ToolStripButton()
        Me.toolWhite = New System.Windows.Forms.ToolStripButton()
        Me.toolBlack = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolAnalyseAll = New System.Windows.Forms.ToolStripButton()
        Me.toolAnalyseInfinite = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolSetup = New System.Windows.Forms.ToolStripButton()
        Me.toolOrder = New System.Windows.Forms.ToolStripButton()
        Me.toolHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.toolProfile = New System.Windows.Forms.ToolStripComboBox()
        Me.toolEditProfile = New System.Windows.Forms.ToolStripButton()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSaveGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveBoard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrintGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveApplet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRecent_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecent1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecent2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecent3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRecent4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep43 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStartPosition = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSetTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPasteGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPasteImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep61 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuWhite = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBlack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelVariant = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPromote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuComment = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDebug = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRebootEngine = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLoadAllDatabases = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPing = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPDNStats = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPatternEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuAutoDamserver = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReadDamServer = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMouseSteering = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUndoRegistration = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBenchmarkGametree = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMakePattern = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameMode0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameMode1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameMode2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameMode3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep14 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMoveNow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSelectMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBackAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForward = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLastMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnalyseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnalyse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfiniteAnalyse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAnalyseGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRandomPlayout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameModeAnalyse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLevel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCaption1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMoreFixed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuLev16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCaption2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime05 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnutime15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime30 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime60 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTime120 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimeUnlimited = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCaption3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimeUser = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimeGame0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimeGame1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimeGame2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimeGame3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu2d = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnu3d = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFullScreen3D = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZoomOut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuZoomIn = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFullScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScoreGraph = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScoreGraphScore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScoreGraphDepth = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScoreGraphThinkTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScoreGraphTimeLeft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEvaluationRate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAllocatedTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBook = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep65 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFrameRate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSep4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClock = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuConsole = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDamExchange = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuScoreGraf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuShowAnalyse = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDatabases = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOrder = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.saveDialog = New System.Windows.Forms.SaveFileDialog()
        Me.statusBar = New System.Windows.Forms.StatusStrip()
        Me._status_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._status_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._status_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._status_Panel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._status_Panel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dialogOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dialogSave = New System.Windows.Forms.SaveFileDialog()
        Me.ctlPosition = New DragonNet.ctlPosition1()
        Me.CtlShowHelp1 = New DragonNet.ctlShowHelp()
        Me.CtlPlayerInfo1 = New DragonNet.ctlPlayerInfo()
        Me.engineInterface = New DragonNet.ctlInterface()
        Me.CtlGraph1 = New DragonNet.ctlGraph()
        Me.game = New DragonNet.ctlGame()
        Me.showPV = New DragonNet.ctlShowPv()
        CType(Me.splitDebug, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitDebug.Panel1.SuspendLayout()
        Me.splitDebug.Panel2.SuspendLayout()
        Me.splitDebug.SuspendLayout()
        CType(Me.splitBoard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitBoard.Panel1.SuspendLayout()
        Me.splitBoard.Panel2.SuspendLayout()
        Me.splitBoard.SuspendLayout()
        CType(Me.AxWinsock1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Toolbar1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.statusBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'splitDebug
        '
        Me.splitDebug.Location = New System.Drawing.Point(0, 70)
        Me.splitDebug.Name = "splitDebug"
        Me.splitDebug.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'splitDebug.Panel1
        '
        Me.splitDebug.Panel1.Controls.Add(Me.splitBoard)
        '
        'splitDebug.Panel2
        '
        Me.splitDebug.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.splitDebug.Panel2.Controls.Add(Me.showPV)
        Me.splitDebug.Size = New System.Drawing.Size(1434, 595)
        Me.splitDebug.SplitterDistance = 464
        Me.splitDebug.TabIndex = 0
        '
        'splitBoard
        '
        Me.splitBoard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splitBoard.Location = New System.Drawing.Point(0, 0)
        Me.splitBoard.Name = "splitBoard"
        '
        'splitBoard.Panel1
        '
        Me.splitBoard.Panel1.Controls.Add(Me.AxWinsock1)
        Me.splitBoard.Panel1.Controls.Add(Me.ctlPosition)
        '
        'splitBoard.Panel2
        '
        Me.splitBoard.Panel2.Controls.Add(Me.CtlShowHelp1)
        Me.splitBoard.Panel2.Controls.Add(Me.CtlPlayerInfo1)
        Me.splitBoard.Panel2.Controls.Add(Me.engineInterface)
        Me.splitBoard.Panel2.Controls.Add(Me.CtlGraph1)
        Me.splitBoard.Panel2.Controls.Add(Me.game)
        Me.splitBoard.Size = New System.Drawing.Size(1434, 464)
        Me.splitBoard.SplitterDistance = 1024
        Me.splitBoard.TabIndex = 0
        Me.splitBoard.TabStop = False
        '
        'AxWinsock1
        '
        Me.AxWinsock1.Enabled = True
        Me.AxWinsock1.Location = New System.Drawing.Point(38, 19)
        Me.AxWinsock1.Name = "AxWinsock1"
        Me.AxWinsock1.OcxState = CType(resources.GetObject("AxWinsock1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWinsock1.Size = New System.Drawing.Size(28, 28)
        Me.AxWinsock1.TabIndex = 12
        '
        'Toolbar1
        '
        Me.Toolbar1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Toolbar1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.Toolbar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolNewGame, Me.toolOpen, Me.toolSave, Me.ToolStripSeparator1, Me.toolMoveNow, Me.toolStop, Me.ToolStripSeparator6, Me.toolBackAll, Me.toolBack, Me.toolForward, Me.toolLastMove, Me.ToolStripSeparator2, Me.toolEdit, Me.toolClear, Me.toolWhite, Me.toolBlack, Me.ToolStripSeparator7, Me.toolAnalyseAll, Me.toolAnalyseInfinite, Me.ToolStripSeparator3, Me.toolSetup, Me.toolOrder, Me.toolHelp, Me.ToolStripSeparator4, Me.toolProfile, Me.toolEditProfile})
        Me.Toolbar1.Location = New System.Drawing.Point(0, 24)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.Size = New System.Drawing.Size(1434, 46)
        Me.Toolbar1.TabIndex = 0
        '
        'toolNewGame
        '
        Me.toolNewGame.Image = Global.DragonNet.My.Resources.Resources._new
        Me.toolNewGame.Name = "toolNewGame"
        Me.toolNewGame.Size = New System.Drawing.Size(68, 43)
        Me.toolNewGame.Text = "New game"
        Me.toolNewGame.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolOpen
        '
        Me.toolOpen.Image = Global.DragonNet.My.Resources.Resources.open
        Me.toolOpen.Name = "toolOpen"
        Me.toolOpen.Size = New System.Drawing.Size(59, 43)
        Me.toolOpen.Text = "Open file"
        Me.toolOpen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolSave
        '
        Me.toolSave.Image = Global.DragonNet.My.Resources.Resources.save
        Me.toolSave.Name = "toolSave"
        Me.toolSave.Size = New System.Drawing.Size(35, 43)
        Me.toolSave.Text = "Save"
        Me.toolSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 46)
        '
        'toolMoveNow
        '
        Me.toolMoveNow.Image = Global.DragonNet.My.Resources.Resources.pijl
        Me.toolMoveNow.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolMoveNow.Name = "toolMoveNow"
        Me.toolMoveNow.Size = New System.Drawing.Size(67, 43)
        Me.toolMoveNow.Text = "Move now"
        Me.toolMoveNow.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolStop
        '
        Me.toolStop.Enabled = False
        Me.toolStop.Image = Global.DragonNet.My.Resources.Resources.Button_Stop
        Me.toolStop.Name = "toolStop"
        Me.toolStop.Size = New System.Drawing.Size(35, 43)
        Me.toolStop.Text = "Stop"
        Me.toolStop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 46)
        '
        'toolBackAll
        '
        Me.toolBackAll.Image = Global.DragonNet.My.Resources.Resources.Button_First
        Me.toolBackAll.Name = "toolBackAll"
        Me.toolBackAll.Size = New System.Drawing.Size(66, 43)
        Me.toolBackAll.Text = "First move"
        Me.toolBackAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolBack
        '
        Me.toolBack.Image = Global.DragonNet.My.Resources.Resources.Button_back
        Me.toolBack.Name = "toolBack"
        Me.toolBack.Size = New System.Drawing.Size(36, 43)
        Me.toolBack.Text = "Back"
        Me.toolBack.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolForward
        '
        Me.toolForward.Image = Global.DragonNet.My.Resources.Resources.Button_Play1
        Me.toolForward.Name = "toolForward"
        Me.toolForward.Size = New System.Drawing.Size(54, 43)
        Me.toolForward.Text = "Forward"
        Me.toolForward.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolLastMove
        '
        Me.toolLastMove.Image = Global.DragonNet.My.Resources.Resources.Button_Last
        Me.toolLastMove.Name = "toolLastMove"
        Me.toolLastMove.Size = New System.Drawing.Size(65, 43)
        Me.toolLastMove.Text = "Last move"
        Me.toolLastMove.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 46)
        '
        'toolEdit
        '
        Me.toolEdit.Image = Global.DragonNet.My.Resources.Resources._public
        Me.toolEdit.Name = "toolEdit"
        Me.toolEdit.Size = New System.Drawing.Size(77, 43)
        Me.toolEdit.Text = "Edit position"
        Me.toolEdit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolClear
        '
        Me.toolClear.Enabled = False
        Me.toolClear.Image = Global.DragonNet.My.Resources.Resources.exclamation
        Me.toolClear.Name = "toolClear"
        Me.toolClear.Size = New System.Drawing.Size(72, 43)
        Me.toolClear.Text = "Clear board"
        Me.toolClear.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolWhite
        '
        Me.toolWhite.Image = Global.DragonNet.My.Resources.Resources.white
        Me.toolWhite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolWhite.Name = "toolWhite"
        Me.toolWhite.Size = New System.Drawing.Size(89, 43)
        Me.toolWhite.Text = "White to move"
        Me.toolWhite.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolBlack
        '
        Me.toolBlack.Image = Global.DragonNet.My.Resources.Resources.black
        Me.toolBlack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolBlack.Name = "toolBlack"
        Me.toolBlack.Size = New System.Drawing.Size(86, 43)
        Me.toolBlack.Text = "Black to move"
        Me.toolBlack.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 46)
        '
        'toolAnalyseAll
        '
        Me.toolAnalyseAll.Image = Global.DragonNet.My.Resources.Resources.analyseall
        Me.toolAnalyseAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAnalyseAll.Name = "toolAnalyseAll"
        Me.toolAnalyseAll.Size = New System.Drawing.Size(105, 43)
        Me.toolAnalyseAll.Text = "&Analyse all moves"
        Me.toolAnalyseAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolAnalyseInfinite
        '
        Me.toolAnalyseInfinite.Image = Global.DragonNet.My.Resources.Resources.analyse
        Me.toolAnalyseInfinite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAnalyseInfinite.Name = "toolAnalyseInfinite"
        Me.toolAnalyseInfinite.Size = New System.Drawing.Size(95, 43)
        Me.toolAnalyseInfinite.Text = "Infinite analyses"
        Me.toolAnalyseInfinite.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 46)
        '
        'toolSetup
        '
        Me.toolSetup.Image = Global.DragonNet.My.Resources.Resources.options
        Me.toolSetup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolSetup.Name = "toolSetup"
        Me.toolSetup.Size = New System.Drawing.Size(53, 43)
        Me.toolSetup.Text = "Options"
        Me.toolSetup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolOrder
        '
        Me.toolOrder.Image = Global.DragonNet.My.Resources.Resources.Button_upgrade
        Me.toolOrder.Name = "toolOrder"
        Me.toolOrder.Size = New System.Drawing.Size(56, 43)
        Me.toolOrder.Text = "&Upgrade"
        Me.toolOrder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolHelp
        '
        Me.toolHelp.Image = Global.DragonNet.My.Resources.Resources.Button_Help
        Me.toolHelp.Name = "toolHelp"
        Me.toolHelp.Size = New System.Drawing.Size(36, 43)
        Me.toolHelp.Text = "Help"
        Me.toolHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 46)
        '
        'toolProfile
        '
        Me.toolProfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.toolProfile.Name = "toolProfile"
        Me.toolProfile.Size = New System.Drawing.Size(75, 46)
        Me.toolProfile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'toolEditProfile
        '
        Me.toolEditProfile.Image = Global.DragonNet.My.Resources.Resources.Burn_copy
        Me.toolEditProfile.Name = "toolEditProfile"
        Me.toolEditProfile.Size = New System.Drawing.Size(68, 43)
        Me.toolEditProfile.Text = "Edit profile"
        Me.toolEditProfile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MainMenu1
        '
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuDebug, Me.mnuGameMenu, Me.AnalyseToolStripMenuItem, Me.mnuLevel, Me.mnuView, Me.mnuWindow, Me.mnuHelp1})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(1434, 24)
        Me.MainMenu1.TabIndex = 1
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNewGame, Me.mnuImport, Me.mnuSep8, Me.mnuSaveGame, Me.mnuSaveBoard, Me.mnuSaveImage, Me.mnuPrintGame, Me.mnuPrint, Me.mnuSaveApplet, Me.mnuSep9, Me.mnuRecent_0, Me.mnuRecent1, Me.mnuRecent2, Me.mnuRecent3, Me.mnuRecent4, Me.mnuSep43, Me.mnuExit})
        Me.mnuFile.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuNewGame
        '
        Me.mnuNewGame.Image = Global.DragonNet.My.Resources.Resources._new
        Me.mnuNewGame.Name = "mnuNewGame"
        Me.mnuNewGame.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuNewGame.Size = New System.Drawing.Size(239, 22)
        Me.mnuNewGame.Text = "&New game"
        '
        'mnuImport
        '
        Me.mnuImport.Image = Global.DragonNet.My.Resources.Resources.open
        Me.mnuImport.Name = "mnuImport"
        Me.mnuImport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuImport.Size = New System.Drawing.Size(239, 22)
        Me.mnuImport.Text = "&Open game or position"
        '
        'mnuSep8
        '
        Me.mnuSep8.Name = "mnuSep8"
        Me.mnuSep8.Size = New System.Drawing.Size(236, 6)
        '
        'mnuSaveGame
        '
        Me.mnuSaveGame.Name = "mnuSaveGame"
        Me.mnuSaveGame.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuSaveGame.Size = New System.Drawing.Size(239, 22)
        Me.mnuSaveGame.Text = "&Save game"
        '
        'mnuSaveBoard
        '
        Me.mnuSaveBoard.Name = "mnuSaveBoard"
        Me.mnuSaveBoard.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnuSaveBoard.Size = New System.Drawing.Size(239, 22)
        Me.mnuSaveBoard.Text = "Save &position"
        '
        'mnuSaveImage
        '
        Me.mnuSaveImage.Name = "mnuSaveImage"
        Me.mnuSaveImage.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuSaveImage.Size = New System.Drawing.Size(239, 22)
        Me.mnuSaveImage.Text = "Save board as &image"
        '
        'mnuPrintGame
        '
        Me.mnuPrintGame.Name = "mnuPrintGame"
        Me.mnuPrintGame.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPrintGame.Size = New System.Drawing.Size(239, 22)
        Me.mnuPrintGame.Text = "&Print game"
        '
        'mnuPrint
        '
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(239, 22)
        Me.mnuPrint.Text = "Print position"
        '
        'mnuSaveApplet
        '
        Me.mnuSaveApplet.Name = "mnuSaveApplet"
        Me.mnuSaveApplet.Size = New System.Drawing.Size(239, 22)
        Me.mnuSaveApplet.Text = "E&xport as applet"
        '
        'mnuSep9
        '
        Me.mnuSep9.Name = "mnuSep9"
        Me.mnuSep9.Size = New System.Drawing.Size(236, 6)
        '
        'mnuRecent_0
        '
        Me.mnuRecent_0.Name = "mnuRecent_0"
        Me.mnuRecent_0.Size = New System.Drawing.Size(239, 22)
        Me.mnuRecent_0.Text = "recent"
        '
        'mnuRecent1
        '
        Me.mnuRecent1.Name = "mnuRecent1"
        Me.mnuRecent1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.mnuRecent1.Size = New System.Drawing.Size(239, 22)
        Me.mnuRecent1.Text = "recent1"
        '
        'mnuRecent2
        '
        Me.mnuRecent2.Name = "mnuRecent2"
        Me.mnuRecent2.Size = New System.Drawing.Size(239, 22)
        Me.mnuRecent2.Text = "recent2"
        '
        'mnuRecent3
        '
        Me.mnuRecent3.Name = "mnuRecent3"
        Me.mnuRecent3.Size = New System.Drawing.Size(239, 22)
        Me.mnuRecent3.Text = "recent3"
        '
        'mnuRecent4
        '
        Me.mnuRecent4.Name = "mnuRecent4"
        Me.mnuRecent4.Size = New System.Drawing.Size(239, 22)
        Me.mnuRecent4.Text = "recent4"
        '
        'mnuSep43
        '
        Me.mnuSep43.Name = "mnuSep43"
        Me.mnuSep43.Size = New System.Drawing.Size(236, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(239, 22)
        Me.mnuExit.Text = "&Exit"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetup, Me.mnuStartPosition, Me.mnuClear, Me.mnuSetTime, Me.mnuPasteGame, Me.mnuPasteImage, Me.mnuSep61, Me.mnuWhite, Me.mnuBlack, Me.mnuSep, Me.mnuDelVariant, Me.mnuPromote, Me.mnuComment})
        Me.mnuEdit.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuSetup
        '
        Me.mnuSetup.Image = Global.DragonNet.My.Resources.Resources._public
        Me.mnuSetup.Name = "mnuSetup"
        Me.mnuSetup.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.mnuSetup.Size = New System.Drawing.Size(223, 22)
        Me.mnuSetup.Text = "&Setup mode"
        '
        'mnuStartPosition
        '
        Me.mnuStartPosition.Name = "mnuStartPosition"
        Me.mnuStartPosition.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuStartPosition.Size = New System.Drawing.Size(223, 22)
        Me.mnuStartPosition.Text = "&Starting position"
        '
        'mnuClear
        '
        Me.mnuClear.Name = "mnuClear"
        Me.mnuClear.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.mnuClear.Size = New System.Drawing.Size(223, 22)
        Me.mnuClear.Text = "&Clear board"
        '
        'mnuSetTime
        '
        Me.mnuSetTime.Name = "mnuSetTime"
        Me.mnuSetTime.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.mnuSetTime.Size = New System.Drawing.Size(223, 22)
        Me.mnuSetTime.Text = "&Set clock"
        '
        'mnuPasteGame
        '
        Me.mnuPasteGame.Name = "mnuPasteGame"
        Me.mnuPasteGame.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuPasteGame.Size = New System.Drawing.Size(223, 22)
        Me.mnuPasteGame.Text = "Manual game entry"
        '
        'mnuPasteImage
        '
        Me.mnuPasteImage.Name = "mnuPasteImage"
        Me.mnuPasteImage.ShortcutKeys = System.Windows.Forms.Keys.F8
        Me.mnuPasteImage.Size = New System.Drawing.Size(223, 22)
        Me.mnuPasteImage.Text = "Paste image"
        '
        'mnuSep61
        '
        Me.mnuSep61.Name = "mnuSep61"
        Me.mnuSep61.Size = New System.Drawing.Size(220, 6)
        '
        'mnuWhite
        '
        Me.mnuWhite.Image = Global.DragonNet.My.Resources.Resources.white
        Me.mnuWhite.Name = "mnuWhite"
        Me.mnuWhite.Size = New System.Drawing.Size(223, 22)
        Me.mnuWhite.Text = "&White to move"
        '
        'mnuBlack
        '
        Me.mnuBlack.Image = Global.DragonNet.My.Resources.Resources.black
        Me.mnuBlack.Name = "mnuBlack"
        Me.mnuBlack.Size = New System.Drawing.Size(223, 22)
        Me.mnuBlack.Text = "&Black to move"
        '
        'mnuSep
        '
        Me.mnuSep.Name = "mnuSep"
        Me.mnuSep.Size = New System.Drawing.Size(220, 6)
        '
        'mnuDelVariant
        '
        Me.mnuDelVariant.Name = "mnuDelVariant"
        Me.mnuDelVariant.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuDelVariant.Size = New System.Drawing.Size(223, 22)
        Me.mnuDelVariant.Text = "&Delete variant"
        '
        'mnuPromote
        '
        Me.mnuPromote.Name = "mnuPromote"
        Me.mnuPromote.Size = New System.Drawing.Size(223, 22)
        Me.mnuPromote.Text = "&Promote variant"
        '
        'mnuComment
        '
        Me.mnuComment.Name = "mnuComment"
        Me.mnuComment.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.mnuComment.Size = New System.Drawing.Size(223, 22)
        Me.mnuComment.Text = "&Insert comment"
        '
        'mnuDebug
        '
        Me.mnuDebug.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRebootEngine, Me.mnuLoadAllDatabases, Me.mnuPing, Me.mnuPDNStats, Me.mnuPatternEdit, Me.ToolStripSeparator5, Me.mnuAutoDamserver, Me.mnuReadDamServer, Me.mnuMouseSteering, Me.mnuUndoRegistration, Me.mnuBenchmarkGametree, Me.mnuMakePattern})
        Me.mnuDebug.Name = "mnuDebug"
        Me.mnuDebug.Size = New System.Drawing.Size(54, 20)
        Me.mnuDebug.Text = "Debug"
        '
        'mnuRebootEngine
        '
        Me.mnuRebootEngine.Name = "mnuRebootEngine"
        Me.mnuRebootEngine.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.mnuRebootEngine.Size = New System.Drawing.Size(264, 22)
        Me.mnuRebootEngine.Text = "&Reboot engine"
        '
        'mnuLoadAllDatabases
        '
        Me.mnuLoadAllDatabases.Name = "mnuLoadAllDatabases"
        Me.mnuLoadAllDatabases.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuLoadAllDatabases.Size = New System.Drawing.Size(264, 22)
        Me.mnuLoadAllDatabases.Text = "&Preload endgame databases"
        '
        'mnuPing
        '
        Me.mnuPing.Name = "mnuPing"
        Me.mnuPing.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuPing.Size = New System.Drawing.Size(264, 22)
        Me.mnuPing.Text = "&Ping"
        '
        'mnuPDNStats
        '
        Me.mnuPDNStats.Name = "mnuPDNStats"
        Me.mnuPDNStats.Size = New System.Drawing.Size(264, 22)
        Me.mnuPDNStats.Text = "PDN statistics"
        '
        'mnuPatternEdit
        '
        Me.mnuPatternEdit.Name = "mnuPatternEdit"
        Me.mnuPatternEdit.Size = New System.Drawing.Size(264, 22)
        Me.mnuPatternEdit.Text = "Patronen editor"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(261, 6)
        '
        'mnuAutoDamserver
        '
        Me.mnuAutoDamserver.Name = "mnuAutoDamserver"
        Me.mnuAutoDamserver.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F5), System.Windows.Forms.Keys)
        Me.mnuAutoDamserver.Size = New System.Drawing.Size(264, 22)
        Me.mnuAutoDamserver.Text = "&Auto damserver"
        '
        'mnuReadDamServer
        '
        Me.mnuReadDamServer.Name = "mnuReadDamServer"
        Me.mnuReadDamServer.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuReadDamServer.Size = New System.Drawing.Size(264, 22)
        Me.mnuReadDamServer.Text = "Read damserver"
        '
        'mnuMouseSteering
        '
        Me.mnuMouseSteering.Name = "mnuMouseSteering"
        Me.mnuMouseSteering.Size = New System.Drawing.Size(264, 22)
        Me.mnuMouseSteering.Text = "Auto Mouse steering"
        '
        'mnuUndoRegistration
        '
        Me.mnuUndoRegistration.Name = "mnuUndoRegistration"
        Me.mnuUndoRegistration.Size = New System.Drawing.Size(264, 22)
        Me.mnuUndoRegistration.Text = "Undo registration"
        '
        'mnuBenchmarkGametree
        '
        Me.mnuBenchmarkGametree.Name = "mnuBenchmarkGametree"
        Me.mnuBenchmarkGametree.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F6), System.Windows.Forms.Keys)
        Me.mnuBenchmarkGametree.Size = New System.Drawing.Size(264, 22)
        Me.mnuBenchmarkGametree.Text = "Gametree speed test"
        '
        'mnuMakePattern
        '
        Me.mnuMakePattern.Name = "mnuMakePattern"
        Me.mnuMakePattern.Size = New System.Drawing.Size(264, 22)
        Me.mnuMakePattern.Text = "Makepattern"
        '
        'mnuGameMenu
        '
        Me.mnuGameMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGameMode0, Me.mnuGameMode1, Me.mnuGameMode2, Me.mnuGameMode3, Me.mnuSep14, Me.mnuMoveNow, Me.mnuSelectMove, Me.mnuSep6, Me.mnuBackAll, Me.mnuBack, Me.mnuForward, Me.mnuLastMove})
        Me.mnuGameMenu.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuGameMenu.Name = "mnuGameMenu"
        Me.mnuGameMenu.Size = New System.Drawing.Size(50, 20)
        Me.mnuGameMenu.Text = "&Game"
        '
        'mnuGameMode0
        '
        Me.mnuGameMode0.Checked = True
        Me.mnuGameMode0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuGameMode0.Name = "mnuGameMode0"
        Me.mnuGameMode0.Size = New System.Drawing.Size(256, 22)
        Me.mnuGameMode0.Text = "Computer vs Human"
        '
        'mnuGameMode1
        '
        Me.mnuGameMode1.Name = "mnuGameMode1"
        Me.mnuGameMode1.Size = New System.Drawing.Size(256, 22)
        Me.mnuGameMode1.Text = "Human vs Human"
        '
        'mnuGameMode2
        '
        Me.mnuGameMode2.Name = "mnuGameMode2"
        Me.mnuGameMode2.Size = New System.Drawing.Size(256, 22)
        Me.mnuGameMode2.Text = "&Analyse mode"
        '
        'mnuGameMode3
        '
        Me.mnuGameMode3.Name = "mnuGameMode3"
        Me.mnuGameMode3.Size = New System.Drawing.Size(256, 22)
        Me.mnuGameMode3.Text = "Computer vs Computer (autoplay)"
        '
        'mnuSep14
        '
        Me.mnuSep14.Name = "mnuSep14"
        Me.mnuSep14.Size = New System.Drawing.Size(253, 6)
        '
        'mnuMoveNow
        '
        Me.mnuMoveNow.Name = "mnuMoveNow"
        Me.mnuMoveNow.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.mnuMoveNow.Size = New System.Drawing.Size(256, 22)
        Me.mnuMoveNow.Text = "&Computer move"
        '
        'mnuSelectMove
        '
        Me.mnuSelectMove.Name = "mnuSelectMove"
        Me.mnuSelectMove.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.mnuSelectMove.Size = New System.Drawing.Size(256, 22)
        Me.mnuSelectMove.Text = "&Select move"
        '
        'mnuSep6
        '
        Me.mnuSep6.Name = "mnuSep6"
        Me.mnuSep6.Size = New System.Drawing.Size(253, 6)
        '
        'mnuBackAll
        '
        Me.mnuBackAll.Image = Global.DragonNet.My.Resources.Resources.Button_First
        Me.mnuBackAll.Name = "mnuBackAll"
        Me.mnuBackAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuBackAll.Size = New System.Drawing.Size(256, 22)
        Me.mnuBackAll.Text = "&First move"
        '
        'mnuBack
        '
        Me.mnuBack.Image = Global.DragonNet.My.Resources.Resources.Button_back
        Me.mnuBack.Name = "mnuBack"
        Me.mnuBack.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.mnuBack.Size = New System.Drawing.Size(256, 22)
        Me.mnuBack.Text = "&Back"
        '
        'mnuForward
        '
        Me.mnuForward.Image = Global.DragonNet.My.Resources.Resources.Button_Play
        Me.mnuForward.Name = "mnuForward"
        Me.mnuForward.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me.mnuForward.Size = New System.Drawing.Size(256, 22)
        Me.mnuForward.Text = "Redo move"
        '
        'mnuLastMove
        '
        Me.mnuLastMove.Image = Global.DragonNet.My.Resources.Resources.Button_Last
        Me.mnuLastMove.Name = "mnuLastMove"
        Me.mnuLastMove.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F12), System.Windows.Forms.Keys)
        Me.mnuLastMove.Size = New System.Drawing.Size(256, 22)
        Me.mnuLastMove.Text = "&Last move"
        '
        'AnalyseToolStripMenuItem
        '
        Me.AnalyseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAnalyse, Me.mnuInfiniteAnalyse, Me.mnuAnalyseGame, Me.mnuRandomPlayout, Me.mnuGameModeAnalyse})
        Me.AnalyseToolStripMenuItem.Name = "AnalyseToolStripMenuItem"
        Me.AnalyseToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.AnalyseToolStripMenuItem.Text = "&Analyse"
        '
        'mnuAnalyse
        '
        Me.mnuAnalyse.Image = Global.DragonNet.My.Resources.Resources.analyseall
        Me.mnuAnalyse.Name = "mnuAnalyse"
        Me.mnuAnalyse.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuAnalyse.Size = New System.Drawing.Size(228, 22)
        Me.mnuAnalyse.Text = "&Analyse all moves"
        '
        'mnuInfiniteAnalyse
        '
        Me.mnuInfiniteAnalyse.Image = Global.DragonNet.My.Resources.Resources.analyse
        Me.mnuInfiniteAnalyse.Name = "mnuInfiniteAnalyse"
        Me.mnuInfiniteAnalyse.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.mnuInfiniteAnalyse.Size = New System.Drawing.Size(228, 22)
        Me.mnuInfiniteAnalyse.Text = "&Infinite analyses"
        '
        'mnuAnalyseGame
        '
        Me.mnuAnalyseGame.Name = "mnuAnalyseGame"
        Me.mnuAnalyseGame.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.mnuAnalyseGame.Size = New System.Drawing.Size(228, 22)
        Me.mnuAnalyseGame.Text = "Analyse &game"
        '
        'mnuRandomPlayout
        '
        Me.mnuRandomPlayout.Name = "mnuRandomPlayout"
        Me.mnuRandomPlayout.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuRandomPlayout.Size = New System.Drawing.Size(228, 22)
        Me.mnuRandomPlayout.Text = "Randomized playout"
        '
        'mnuGameModeAnalyse
        '
        Me.mnuGameModeAnalyse.Name = "mnuGameModeAnalyse"
        Me.mnuGameModeAnalyse.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuGameModeAnalyse.Size = New System.Drawing.Size(228, 22)
        Me.mnuGameModeAnalyse.Text = "Analyse mode"
        '
        'mnuLevel
        '
        Me.mnuLevel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCaption1, Me.mnuLev1, Me.mnuLev2, Me.mnuLev3, Me.mnuLev4, Me.mnuLev5, Me.mnuLev6, Me.mnuMoreFixed, Me.mnuCaption2, Me.mnuTime05, Me.mnuTime1, Me.mnuTime2, Me.mnuTime3, Me.mnuTime4, Me.mnuTime5, Me.mnuTime8, Me.mnuTime10, Me.mnutime15, Me.mnuTime30, Me.mnuTime60, Me.mnuTime120, Me.mnuTimeUnlimited, Me.mnuCaption3, Me.mnuTimeUser, Me.mnuTimeGame0, Me.mnuTimeGame1, Me.mnuTimeGame2, Me.mnuTimeGame3, Me.mnuSep5})
        Me.mnuLevel.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuLevel.Name = "mnuLevel"
        Me.mnuLevel.Size = New System.Drawing.Size(46, 20)
        Me.mnuLevel.Text = "&Level"
        '
        'mnuCaption1
        '
        Me.mnuCaption1.BackColor = System.Drawing.Color.Gold
        Me.mnuCaption1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCaption1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.mnuCaption1.Name = "mnuCaption1"
        Me.mnuCaption1.Size = New System.Drawing.Size(229, 22)
        Me.mnuCaption1.Tag = "CAPTION"
        Me.mnuCaption1.Text = "Fixed depth levels"
        '
        'mnuLev1
        '
        Me.mnuLev1.Name = "mnuLev1"
        Me.mnuLev1.Size = New System.Drawing.Size(229, 22)
        Me.mnuLev1.Text = "Practice level 1"
        '
        'mnuLev2
        '
        Me.mnuLev2.Name = "mnuLev2"
        Me.mnuLev2.Size = New System.Drawing.Size(229, 22)
        Me.mnuLev2.Text = "Practice level 2"
        '
        'mnuLev3
        '
        Me.mnuLev3.Name = "mnuLev3"
        Me.mnuLev3.Size = New System.Drawing.Size(229, 22)
        Me.mnuLev3.Text = "Practice level 3"
        '
        'mnuLev4
        '
        Me.mnuLev4.Name = "mnuLev4"
        Me.mnuLev4.Size = New System.Drawing.Size(229, 22)
        Me.mnuLev4.Text = "Practice level 4"
        '
        'mnuLev5
        '
        Me.mnuLev5.Name = "mnuLev5"
        Me.mnuLev5.Size = New System.Drawing.Size(229, 22)
        Me.mnuLev5.Text = "Practice level 5"
        '
        'mnuLev6
        '
        Me.mnuLev6.Name = "mnuLev6"
        Me.mnuLev6.Size = New System.Drawing.Size(229, 22)
        Me.mnuLev6.Text = "Practice level 6"
        '
        'mnuMoreFixed
        '
        Me.mnuMoreFixed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuLev7, Me.mnuLev8, Me.mnuLev9, Me.mnuLev10, Me.mnuLev11, Me.mnuLev12, Me.mnuLev13, Me.mnuLev14, Me.mnuLev15, Me.mnuLev16})
        Me.mnuMoreFixed.Name = "mnuMoreFixed"
        Me.mnuMoreFixed.Size = New System.Drawing.Size(229, 22)
        Me.mnuMoreFixed.Text = "More fixed depth levels"
        '
        'mnuLev7
        '
        Me.mnuLev7.Name = "mnuLev7"
        Me.mnuLev7.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev7.Text = "Fixed level 7"
        '
        'mnuLev8
        '
        Me.mnuLev8.Name = "mnuLev8"
        Me.mnuLev8.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev8.Text = "Fixed level 8"
        '
        'mnuLev9
        '
        Me.mnuLev9.Name = "mnuLev9"
        Me.mnuLev9.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev9.Text = "Fixed level 9"
        '
        'mnuLev10
        '
        Me.mnuLev10.Name = "mnuLev10"
        Me.mnuLev10.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev10.Text = "Fixed level 10"
        '
        'mnuLev11
        '
        Me.mnuLev11.Name = "mnuLev11"
        Me.mnuLev11.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev11.Text = "Fixed level 11"
        '
        'mnuLev12
        '
        Me.mnuLev12.Name = "mnuLev12"
        Me.mnuLev12.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev12.Text = "Fixed level 12"
        '
        'mnuLev13
        '
        Me.mnuLev13.Name = "mnuLev13"
        Me.mnuLev13.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev13.Text = "Fixed level 13"
        '
        'mnuLev14
        '
        Me.mnuLev14.Name = "mnuLev14"
        Me.mnuLev14.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev14.Text = "Fixed level 14"
        '
        'mnuLev15
        '
        Me.mnuLev15.Name = "mnuLev15"
        Me.mnuLev15.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev15.Text = "Fixed level 15"
        '
        'mnuLev16
        '
        Me.mnuLev16.Name = "mnuLev16"
        Me.mnuLev16.Size = New System.Drawing.Size(144, 22)
        Me.mnuLev16.Text = "Fixed level 16"
        '
        'mnuCaption2
        '
        Me.mnuCaption2.BackColor = System.Drawing.Color.Gold
        Me.mnuCaption2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCaption2.Name = "mnuCaption2"
        Me.mnuCaption2.Size = New System.Drawing.Size(229, 22)
        Me.mnuCaption2.Tag = "CAPTION"
        Me.mnuCaption2.Text = "Time per move based levels"
        '
        'mnuTime05
        '
        Me.mnuTime05.Name = "mnuTime05"
        Me.mnuTime05.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime05.Text = "1/2 second / move"
        '
        'mnuTime1
        '
        Me.mnuTime1.Name = "mnuTime1"
        Me.mnuTime1.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime1.Text = "1 second / move"
        '
        'mnuTime2
        '
        Me.mnuTime2.Name = "mnuTime2"
        Me.mnuTime2.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime2.Text = "2 seconds / move"
        '
        'mnuTime3
        '
        Me.mnuTime3.Name = "mnuTime3"
        Me.mnuTime3.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime3.Text = "3 seconds / move"
        '
        'mnuTime4
        '
        Me.mnuTime4.Name = "mnuTime4"
        Me.mnuTime4.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime4.Text = "4 seconds / move"
        '
        'mnuTime5
        '
        Me.mnuTime5.Name = "mnuTime5"
        Me.mnuTime5.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime5.Text = "5 seconds / move"
        '
        'mnuTime8
        '
        Me.mnuTime8.Name = "mnuTime8"
        Me.mnuTime8.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime8.Text = "8 seconds / move"
        '
        'mnuTime10
        '
        Me.mnuTime10.Name = "mnuTime10"
        Me.mnuTime10.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime10.Text = "10 seconds / move"
        '
        'mnutime15
        '
        Me.mnutime15.Name = "mnutime15"
        Me.mnutime15.Size = New System.Drawing.Size(229, 22)
        Me.mnutime15.Text = "15 seconds / move"
        '
        'mnuTime30
        '
        Me.mnuTime30.Name = "mnuTime30"
        Me.mnuTime30.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime30.Text = "30 seconds / move"
        '
        'mnuTime60
        '
        Me.mnuTime60.Name = "mnuTime60"
        Me.mnuTime60.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime60.Text = "60 seconds / move"
        '
        'mnuTime120
        '
        Me.mnuTime120.Name = "mnuTime120"
        Me.mnuTime120.Size = New System.Drawing.Size(229, 22)
        Me.mnuTime120.Text = "120 seconds / move"
        '
        'mnuTimeUnlimited
        '
        Me.mnuTimeUnlimited.Name = "mnuTimeUnlimited"
        Me.mnuTimeUnlimited.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.mnuTimeUnlimited.Size = New System.Drawing.Size(229, 22)
        Me.mnuTimeUnlimited.Text = "&Unlimited time"
        '
        'mnuCaption3
        '
        Me.mnuCaption3.BackColor = System.Drawing.Color.Gold
        Me.mnuCaption3.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuCaption3.Name = "mnuCaption3"
        Me.mnuCaption3.Size = New System.Drawing.Size(229, 22)
        Me.mnuCaption3.Tag = "CAPTION"
        Me.mnuCaption3.Text = "Time per game based levels"
        '
        'mnuTimeUser
        '
        Me.mnuTimeUser.Name = "mnuTimeUser"
        Me.mnuTimeUser.Size = New System.Drawing.Size(229, 22)
        Me.mnuTimeUser.Text = "Edit time settings"
        '
        'mnuTimeGame0
        '
        Me.mnuTimeGame0.Name = "mnuTimeGame0"
        Me.mnuTimeGame0.Size = New System.Drawing.Size(229, 22)
        Me.mnuTimeGame0.Text = "xx minutes for yy moves"
        '
        'mnuTimeGame1
        '
        Me.mnuTimeGame1.Name = "mnuTimeGame1"
        Me.mnuTimeGame1.Size = New System.Drawing.Size(229, 22)
        Me.mnuTimeGame1.Text = "xx minutes for yy moves"
        '
        'mnuTimeGame2
        '
        Me.mnuTimeGame2.Name = "mnuTimeGame2"
        Me.mnuTimeGame2.Size = New System.Drawing.Size(229, 22)
        Me.mnuTimeGame2.Text = "xx minutes for yy moves"
        '
        'mnuTimeGame3
        '
        Me.mnuTimeGame3.Name = "mnuTimeGame3"
        Me.mnuTimeGame3.Size = New System.Drawing.Size(229, 22)
        Me.mnuTimeGame3.Text = "xx minutes for yy moves"
        '
        'mnuSep5
        '
        Me.mnuSep5.Name = "mnuSep5"
        Me.mnuSep5.Size = New System.Drawing.Size(226, 6)
        '
        'mnuView
        '
        Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReverse, Me.mnu2d, Me.mnu3d, Me.mnuFullScreen3D, Me.mnuReset, Me.mnuZoomOut, Me.mnuZoomIn, Me.mnuFullScreen, Me.mnuScoreGraph, Me.mnuBook, Me.mnuSep65, Me.mnuFrameRate, Me.mnuSep4, Me.mnuOptions})
        Me.mnuView.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Size = New System.Drawing.Size(44, 20)
        Me.mnuView.Text = "&View"
        '
        'mnuReverse
        '
        Me.mnuReverse.Name = "mnuReverse"
        Me.mnuReverse.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuReverse.Size = New System.Drawing.Size(215, 22)
        Me.mnuReverse.Text = "&Reverse board"
        '
        'mnu2d
        '
        Me.mnu2d.Name = "mnu2d"
        Me.mnu2d.Size = New System.Drawing.Size(215, 22)
        Me.mnu2d.Text = "&2d-board"
        Me.mnu2d.Visible = False
        '
        'mnu3d
        '
        Me.mnu3d.Name = "mnu3d"
        Me.mnu3d.Size = New System.Drawing.Size(215, 22)
        Me.mnu3d.Text = "&3D-board"
        Me.mnu3d.Visible = False
        '
        'mnuFullScreen3D
        '
        Me.mnuFullScreen3D.Name = "mnuFullScreen3D"
        Me.mnuFullScreen3D.Size = New System.Drawing.Size(215, 22)
        Me.mnuFullScreen3D.Text = "Full-screen 3D"
        Me.mnuFullScreen3D.Visible = False
        '
        'mnuReset
        '
        Me.mnuReset.Name = "mnuReset"
        Me.mnuReset.Size = New System.Drawing.Size(215, 22)
        Me.mnuReset.Text = "Reset 3d board"
        Me.mnuReset.Visible = False
        '
        'mnuZoomOut
        '
        Me.mnuZoomOut.Name = "mnuZoomOut"
        Me.mnuZoomOut.Size = New System.Drawing.Size(215, 22)
        Me.mnuZoomOut.Text = "Zoom &out"
        Me.mnuZoomOut.Visible = False
        '
        'mnuZoomIn
        '
        Me.mnuZoomIn.Name = "mnuZoomIn"
        Me.mnuZoomIn.Size = New System.Drawing.Size(215, 22)
        Me.mnuZoomIn.Text = "Zoom in"
        Me.mnuZoomIn.Visible = False
        '
        'mnuFullScreen
        '
        Me.mnuFullScreen.Name = "mnuFullScreen"
        Me.mnuFullScreen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F11), System.Windows.Forms.Keys)
        Me.mnuFullScreen.Size = New System.Drawing.Size(215, 22)
        Me.mnuFullScreen.Text = "Full screen"
        '
        'mnuScoreGraph
        '
        Me.mnuScoreGraph.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuScoreGraphScore, Me.mnuScoreGraphDepth, Me.mnuScoreGraphThinkTime, Me.mnuScoreGraphTimeLeft, Me.mnuEvaluationRate, Me.mnuAllocatedTime})
        Me.mnuScoreGraph.Name = "mnuScoreGraph"
        Me.mnuScoreGraph.Size = New System.Drawing.Size(215, 22)
        Me.mnuScoreGraph.Text = "Score graph"
        '
        'mnuScoreGraphScore
        '
        Me.mnuScoreGraphScore.Name = "mnuScoreGraphScore"
        Me.mnuScoreGraphScore.Size = New System.Drawing.Size(204, 22)
        Me.mnuScoreGraphScore.Text = "Show score"
        '
        'mnuScoreGraphDepth
        '
        Me.mnuScoreGraphDepth.Name = "mnuScoreGraphDepth"
        Me.mnuScoreGraphDepth.Size = New System.Drawing.Size(204, 22)
        Me.mnuScoreGraphDepth.Text = "Search depth"
        '
        'mnuScoreGraphThinkTime
        '
        Me.mnuScoreGraphThinkTime.Name = "mnuScoreGraphThinkTime"
        Me.mnuScoreGraphThinkTime.Size = New System.Drawing.Size(204, 22)
        Me.mnuScoreGraphThinkTime.Text = "Time per move"
        '
        'mnuScoreGraphTimeLeft
        '
        Me.mnuScoreGraphTimeLeft.Name = "mnuScoreGraphTimeLeft"
        Me.mnuScoreGraphTimeLeft.Size = New System.Drawing.Size(204, 22)
        Me.mnuScoreGraphTimeLeft.Text = "Total time used"
        '
        'mnuEvaluationRate
        '
        Me.mnuEvaluationRate.Name = "mnuEvaluationRate"
        Me.mnuEvaluationRate.Size = New System.Drawing.Size(204, 22)
        Me.mnuEvaluationRate.Text = "Evaluation rate"
        '
        'mnuAllocatedTime
        '
        Me.mnuAllocatedTime.Name = "mnuAllocatedTime"
        Me.mnuAllocatedTime.Size = New System.Drawing.Size(204, 22)
        Me.mnuAllocatedTime.Text = "Allocated time per move"
        '
        'mnuBook
        '
        Me.mnuBook.Name = "mnuBook"
        Me.mnuBook.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.mnuBook.Size = New System.Drawing.Size(215, 22)
        Me.mnuBook.Text = "Book moves"
        '
        'mnuSep65
        '
        Me.mnuSep65.Name = "mnuSep65"
        Me.mnuSep65.Size = New System.Drawing.Size(212, 6)
        '
        'mnuFrameRate
        '
        Me.mnuFrameRate.Name = "mnuFrameRate"
        Me.mnuFrameRate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuFrameRate.Size = New System.Drawing.Size(215, 22)
        Me.mnuFrameRate.Text = "&Measure framerate"
        '
        'mnuSep4
        '
        Me.mnuSep4.Name = "mnuSep4"
        Me.mnuSep4.Size = New System.Drawing.Size(212, 6)
        '
        'mnuOptions
        '
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.mnuOptions.Size = New System.Drawing.Size(215, 22)
        Me.mnuOptions.Text = "&Options"
        '
        'mnuWindow
        '
        Me.mnuWindow.Checked = True
        Me.mnuWindow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuClock, Me.mnuConsole, Me.mnuDamExchange, Me.mnuGame, Me.mnuScoreGraf, Me.mnuShowAnalyse, Me.mnuDatabases})
        Me.mnuWindow.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuWindow.Name = "mnuWindow"
        Me.mnuWindow.Size = New System.Drawing.Size(63, 20)
        Me.mnuWindow.Text = "&Window"
        '
        'mnuClock
        '
        Me.mnuClock.Checked = True
        Me.mnuClock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuClock.Name = "mnuClock"
        Me.mnuClock.Size = New System.Drawing.Size(195, 22)
        Me.mnuClock.Text = "C&lock"
        '
        'mnuConsole
        '
        Me.mnuConsole.Checked = True
        Me.mnuConsole.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuConsole.Name = "mnuConsole"
        Me.mnuConsole.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.mnuConsole.Size = New System.Drawing.Size(195, 22)
        Me.mnuConsole.Text = "&Console"
        '
        'mnuDamExchange
        '
        Me.mnuDamExchange.Name = "mnuDamExchange"
        Me.mnuDamExchange.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.W), System.Windows.Forms.Keys)
        Me.mnuDamExchange.Size = New System.Drawing.Size(195, 22)
        Me.mnuDamExchange.Text = "&DamExchange"
        '
        'mnuGame
        '
        Me.mnuGame.Checked = True
        Me.mnuGame.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuGame.Name = "mnuGame"
        Me.mnuGame.Size = New System.Drawing.Size(195, 22)
        Me.mnuGame.Text = "&Game"
        '
        'mnuScoreGraf
        '
        Me.mnuScoreGraf.Checked = True
        Me.mnuScoreGraf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuScoreGraf.Name = "mnuScoreGraf"
        Me.mnuScoreGraf.Size = New System.Drawing.Size(195, 22)
        Me.mnuScoreGraf.Text = "&Score graph"
        '
        'mnuShowAnalyse
        '
        Me.mnuShowAnalyse.Name = "mnuShowAnalyse"
        Me.mnuShowAnalyse.Size = New System.Drawing.Size(195, 22)
        Me.mnuShowAnalyse.Text = "&Analyses"
        '
        'mnuDatabases
        '
        Me.mnuDatabases.Name = "mnuDatabases"
        Me.mnuDatabases.Size = New System.Drawing.Size(195, 22)
        Me.mnuDatabases.Text = "Endgame databases"
        '
        'mnuHelp1
        '
        Me.mnuHelp1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelp, Me.mnuOrder, Me.mnuInfo})
        Me.mnuHelp1.MergeAction = System.Windows.Forms.MergeAction.Remove
        Me.mnuHelp1.Name = "mnuHelp1"
        Me.mnuHelp1.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp1.Text = "&Help"
        '
        'mnuHelp
        '
        Me.mnuHelp.Image = Global.DragonNet.My.Resources.Resources.Button_Help
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.mnuHelp.Size = New System.Drawing.Size(184, 22)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuOrder
        '
        Me.mnuOrder.Name = "mnuOrder"
        Me.mnuOrder.Size = New System.Drawing.Size(184, 22)
        Me.mnuOrder.Text = "&Register Dragon PRO"
        '
        'mnuInfo
        '
        Me.mnuInfo.Name = "mnuInfo"
        Me.mnuInfo.Size = New System.Drawing.Size(184, 22)
        Me.mnuInfo.Text = "&About"
        '
        'statusBar
        '
        Me.statusBar.BackColor = System.Drawing.SystemColors.Control
        Me.statusBar.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.statusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._status_Panel1, Me._status_Panel2, Me._status_Panel3, Me._status_Panel4, Me._status_Panel5})
        Me.statusBar.Location = New System.Drawing.Point(0, 640)
        Me.statusBar.Name = "statusBar"
        Me.statusBar.Size = New System.Drawing.Size(1434, 25)
        Me.statusBar.TabIndex = 2
        '
        '_status_Panel1
        '
        Me._status_Panel1.AutoSize = False
        Me._status_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._status_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._status_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._status_Panel1.Name = "_status_Panel1"
        Me._status_Panel1.Size = New System.Drawing.Size(200, 25)
        Me._status_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_status_Panel2
        '
        Me._status_Panel2.AutoSize = False
        Me._status_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._status_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._status_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._status_Panel2.Name = "_status_Panel2"
        Me._status_Panel2.Size = New System.Drawing.Size(400, 25)
        Me._status_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_status_Panel3
        '
        Me._status_Panel3.AutoSize = False
        Me._status_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._status_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._status_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._status_Panel3.Name = "_status_Panel3"
        Me._status_Panel3.Size = New System.Drawing.Size(380, 25)
        Me._status_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_status_Panel4
        '
        Me._status_Panel4.AutoSize = False
        Me._status_Panel4.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._status_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._status_Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me._status_Panel4.Name = "_status_Panel4"
        Me._status_Panel4.Size = New System.Drawing.Size(70, 25)
        Me._status_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_status_Panel5
        '
        Me._status_Panel5.AutoSize = False
        Me._status_Panel5.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._status_Panel5.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._status_Panel5.Margin = New System.Windows.Forms.Padding(0)
        Me._status_Panel5.Name = "_status_Panel5"
        Me._status_Panel5.Size = New System.Drawing.Size(369, 25)
        Me._status_Panel5.Spring = True
        Me._status_Panel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctlPosition
        '
        Me.ctlPosition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlPosition.engineInterface = Nothing
        Me.ctlPosition.fullScreenMode = False
        Me.ctlPosition.Location = New System.Drawing.Point(0, 0)
        Me.ctlPosition.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ctlPosition.Name = "ctlPosition"
        Me.ctlPosition.setupMode = False
        Me.ctlPosition.Size = New System.Drawing.Size(1024, 464)
        Me.ctlPosition.TabIndex = 2
        '
        'CtlShowHelp1
        '
        Me.CtlShowHelp1.BackColor = System.Drawing.Color.White
        Me.CtlShowHelp1.Location = New System.Drawing.Point(0, 76)
        Me.CtlShowHelp1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CtlShowHelp1.Name = "CtlShowHelp1"
        Me.CtlShowHelp1.Size = New System.Drawing.Size(350, 83)
        Me.CtlShowHelp1.TabIndex = 2
        '
        'CtlPlayerInfo1
        '
        Me.CtlPlayerInfo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlPlayerInfo1.BackColor = System.Drawing.Color.White
        Me.CtlPlayerInfo1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlPlayerInfo1.Location = New System.Drawing.Point(0, 0)
        Me.CtlPlayerInfo1.Name = "CtlPlayerInfo1"
        Me.CtlPlayerInfo1.Size = New System.Drawing.Size(400, 70)
        Me.CtlPlayerInfo1.TabIndex = 1
        '
        'engineInterface
        '
        Me.engineInterface.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.engineInterface.AxWinsock1 = Nothing
        Me.engineInterface.Location = New System.Drawing.Point(0, 158)
        Me.engineInterface.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.engineInterface.Name = "engineInterface"
        Me.engineInterface.Size = New System.Drawing.Size(400, 90)
        Me.engineInterface.TabIndex = 0
        Me.engineInterface.Visible = False
        '
        'CtlGraph1
        '
        Me.CtlGraph1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtlGraph1.BackColor = System.Drawing.Color.LightCyan
        Me.CtlGraph1.Location = New System.Drawing.Point(0, 351)
        Me.CtlGraph1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CtlGraph1.Name = "CtlGraph1"
        Me.CtlGraph1.Size = New System.Drawing.Size(400, 60)
        Me.CtlGraph1.TabIndex = 0
        Me.CtlGraph1.tsiAlloctime = Nothing
        Me.CtlGraph1.tsiDepth = Nothing
        Me.CtlGraph1.tsiEvalrate = Nothing
        Me.CtlGraph1.tsiScore = Nothing
        Me.CtlGraph1.tsiThinkTime = Nothing
        Me.CtlGraph1.tsiTimeUsed = Nothing
        Me.CtlGraph1.Visible = False
        '
        'game
        '
        Me.game.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.game.Location = New System.Drawing.Point(0, 0)
        Me.game.Margin = New System.Windows.Forms.Padding(4)
        Me.game.Name = "game"
        Me.game.Size = New System.Drawing.Size(521, 364)
        Me.game.TabIndex = 0
        '
        'showPV
        '
        Me.showPV.engineInterface = Nothing
        Me.showPV.Location = New System.Drawing.Point(0, 0)
        Me.showPV.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.showPV.Name = "showPV"
        Me.showPV.Size = New System.Drawing.Size(1431, 38)
        Me.showPV.TabIndex = 0
        '
        'frmMain
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1434, 665)
        Me.Controls.Add(Me.statusBar)
        Me.Controls.Add(Me.splitDebug)
        Me.Controls.Add(Me.Toolbar1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "Dragon"
        Me.splitDebug.Panel1.ResumeLayout(False)
        Me.splitDebug.Panel2.ResumeLayout(False)
        CType(Me.splitDebug, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitDebug.ResumeLayout(False)
        Me.splitBoard.Panel1.ResumeLayout(False)
        Me.splitBoard.Panel2.ResumeLayout(False)
        CType(Me.splitBoard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitBoard.ResumeLayout(False)
        CType(Me.AxWinsock1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Toolbar1.ResumeLayout(False)
        Me.Toolbar1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.statusBar.ResumeLayout(False)
        Me.statusBar.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
