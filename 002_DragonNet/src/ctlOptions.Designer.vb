Partial Class ctlOptions
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panelInterface = New System.Windows.Forms.Panel()
        Me.cmbAnimationSpeed = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkAutoNewgame = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkPdnAsTable = New System.Windows.Forms.CheckBox()
        Me.cmbLanguage = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbComment = New System.Windows.Forms.ComboBox()
        Me.chkPDNShowAll = New System.Windows.Forms.CheckBox()
        Me.chkHighLight = New System.Windows.Forms.CheckBox()
        Me.chkStats = New System.Windows.Forms.CheckBox()
        Me.chkSound = New System.Windows.Forms.CheckBox()
        Me.cmbTutor = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblLanguage = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblTutor = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbFontsize = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.chkFieldNumbers = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.panelColors = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblColor6 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbBackground = New System.Windows.Forms.ComboBox()
        Me._Label4_5 = New System.Windows.Forms.Label()
        Me.lblColor5 = New System.Windows.Forms.Label()
        Me.lblColor4 = New System.Windows.Forms.Label()
        Me.lblColor3 = New System.Windows.Forms.Label()
        Me.lblColor2 = New System.Windows.Forms.Label()
        Me.lblColor1 = New System.Windows.Forms.Label()
        Me.lblColor0 = New System.Windows.Forms.Label()
        Me._Label4_4 = New System.Windows.Forms.Label()
        Me._Label4_3 = New System.Windows.Forms.Label()
        Me._Label4_2 = New System.Windows.Forms.Label()
        Me._Label4_1 = New System.Windows.Forms.Label()
        Me._Label4_0 = New System.Windows.Forms.Label()
        Me.panelAnalyses = New System.Windows.Forms.Panel()
        Me.cmbMaxPv = New System.Windows.Forms.ComboBox()
        Me.chkAnalysesCombi = New System.Windows.Forms.CheckBox()
        Me.chkAnalyseNewline = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.panelPDN = New System.Windows.Forms.Panel()
        Me.cmdClaimPDN = New System.Windows.Forms.Button()
        Me.chkExportUnicode = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.chkExportPDN3 = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.chkExportEngine = New System.Windows.Forms.CheckBox()
        Me.chkExportVar = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.panelEngineOptions = New System.Windows.Forms.Panel()
        Me.lblMemAvailable = New System.Windows.Forms.Label()
        Me.cmbOpt0 = New System.Windows.Forms.ComboBox()
        Me.lblTotMem = New System.Windows.Forms.Label()
        Me.lblOpt0 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.lblLuMemUsage = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkOpt0 = New System.Windows.Forms.CheckBox()
        Me.cmbEngine = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.panelEngineSelection = New System.Windows.Forms.Panel()
        Me.panelExternal = New System.Windows.Forms.Panel()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmdOpenExternal = New System.Windows.Forms.Button()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.txtParameters = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtExternalExe = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.panelDebug = New System.Windows.Forms.Panel()
        Me.chkAutoReconnect = New System.Windows.Forms.CheckBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chkInfTimeout = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.chkEngineVisible = New System.Windows.Forms.CheckBox()
        Me.txtStartupScript = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.panelEndgame = New System.Windows.Forms.Panel()
        Me.cmdGenerate = New System.Windows.Forms.Button()
        Me.chkDeleteDTW = New System.Windows.Forms.CheckBox()
        Me.chkUseDB = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.menu = New DragonNet.ctlOptionMenu()
        Me.panelInterface.SuspendLayout()
        Me.panelColors.SuspendLayout()
        Me.panelAnalyses.SuspendLayout()
        Me.panelPDN.SuspendLayout()
        Me.panelEngineOptions.SuspendLayout()
        Me.panelEngineSelection.SuspendLayout()
        Me.panelExternal.SuspendLayout()
        Me.panelDebug.SuspendLayout()
        Me.panelEndgame.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelInterface
        '
        Me.panelInterface.AutoScroll = True
        Me.panelInterface.AutoSize = True
        Me.panelInterface.BackColor = System.Drawing.Color.White
        Me.panelInterface.Controls.Add(Me.cmbAnimationSpeed)
        Me.panelInterface.Controls.Add(Me.Label12)
        Me.panelInterface.Controls.Add(Me.chkAutoNewgame)
        Me.panelInterface.Controls.Add(Me.Label10)
        Me.panelInterface.Controls.Add(Me.chkPdnAsTable)
        Me.panelInterface.Controls.Add(Me.cmbLanguage)
        Me.panelInterface.Controls.Add(Me.Label33)
        Me.panelInterface.Controls.Add(Me.cmbComment)
        Me.panelInterface.Controls.Add(Me.chkPDNShowAll)
        Me.panelInterface.Controls.Add(Me.chkHighLight)
        Me.panelInterface.Controls.Add(Me.chkStats)
        Me.panelInterface.Controls.Add(Me.chkSound)
        Me.panelInterface.Controls.Add(Me.cmbTutor)
        Me.panelInterface.Controls.Add(Me.Label3)
        Me.panelInterface.Controls.Add(Me.Label1)
        Me.panelInterface.Controls.Add(Me.Label7)
        Me.panelInterface.Controls.Add(Me.Label8)
        Me.panelInterface.Controls.Add(Me.lblLanguage)
        Me.panelInterface.Controls.Add(Me.Label16)
        Me.panelInterface.Controls.Add(Me.lblTutor)
        Me.panelInterface.Controls.Add(Me.Label15)
        Me.panelInterface.Location = New System.Drawing.Point(4, 176)
        Me.panelInterface.Margin = New System.Windows.Forms.Padding(4)
        Me.panelInterface.Name = "panelInterface"
        Me.panelInterface.Size = New System.Drawing.Size(433, 391)
        Me.panelInterface.TabIndex = 5
        Me.panelInterface.Visible = False
        '
        'cmbAnimationSpeed
        '
        Me.cmbAnimationSpeed.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAnimationSpeed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAnimationSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnimationSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAnimationSpeed.Location = New System.Drawing.Point(233, 284)
        Me.cmbAnimationSpeed.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbAnimationSpeed.Name = "cmbAnimationSpeed"
        Me.cmbAnimationSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAnimationSpeed.Size = New System.Drawing.Size(192, 24)
        Me.cmbAnimationSpeed.TabIndex = 93
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(9, 287)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(111, 17)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "Move animation:"
        '
        'chkAutoNewgame
        '
        Me.chkAutoNewgame.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoNewgame.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoNewgame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoNewgame.Location = New System.Drawing.Point(233, 257)
        Me.chkAutoNewgame.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoNewgame.Name = "chkAutoNewgame"
        Me.chkAutoNewgame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoNewgame.Size = New System.Drawing.Size(27, 21)
        Me.chkAutoNewgame.TabIndex = 90
        Me.chkAutoNewgame.Text = " "
        Me.chkAutoNewgame.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(9, 257)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(183, 17)
        Me.Label10.TabIndex = 91
        Me.Label10.Text = "Always start with new game:"
        '
        'chkPdnAsTable
        '
        Me.chkPdnAsTable.BackColor = System.Drawing.Color.Transparent
        Me.chkPdnAsTable.Checked = True
        Me.chkPdnAsTable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPdnAsTable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPdnAsTable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPdnAsTable.Location = New System.Drawing.Point(233, 230)
        Me.chkPdnAsTable.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPdnAsTable.Name = "chkPdnAsTable"
        Me.chkPdnAsTable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPdnAsTable.Size = New System.Drawing.Size(27, 21)
        Me.chkPdnAsTable.TabIndex = 39
        Me.chkPdnAsTable.Text = " "
        Me.chkPdnAsTable.UseVisualStyleBackColor = False
        '
        'cmbLanguage
        '
        Me.cmbLanguage.BackColor = System.Drawing.SystemColors.Window
        Me.cmbLanguage.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLanguage.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbLanguage.Location = New System.Drawing.Point(233, 18)
        Me.cmbLanguage.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbLanguage.Name = "cmbLanguage"
        Me.cmbLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbLanguage.Size = New System.Drawing.Size(192, 24)
        Me.cmbLanguage.TabIndex = 29
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(9, 229)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(139, 17)
        Me.Label33.TabIndex = 40
        Me.Label33.Text = "Show game as table:"
        '
        'cmbComment
        '
        Me.cmbComment.BackColor = System.Drawing.SystemColors.Window
        Me.cmbComment.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbComment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbComment.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbComment.Location = New System.Drawing.Point(233, 48)
        Me.cmbComment.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbComment.Name = "cmbComment"
        Me.cmbComment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbComment.Size = New System.Drawing.Size(192, 24)
        Me.cmbComment.TabIndex = 27
        '
        'chkPDNShowAll
        '
        Me.chkPDNShowAll.BackColor = System.Drawing.Color.Transparent
        Me.chkPDNShowAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPDNShowAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPDNShowAll.Location = New System.Drawing.Point(233, 202)
        Me.chkPDNShowAll.Margin = New System.Windows.Forms.Padding(4)
        Me.chkPDNShowAll.Name = "chkPDNShowAll"
        Me.chkPDNShowAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPDNShowAll.Size = New System.Drawing.Size(27, 21)
        Me.chkPDNShowAll.TabIndex = 26
        Me.chkPDNShowAll.Text = " "
        Me.chkPDNShowAll.UseVisualStyleBackColor = False
        '
        'chkHighLight
        '
        Me.chkHighLight.BackColor = System.Drawing.Color.Transparent
        Me.chkHighLight.Checked = True
        Me.chkHighLight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkHighLight.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHighLight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHighLight.Location = New System.Drawing.Point(233, 111)
        Me.chkHighLight.Margin = New System.Windows.Forms.Padding(4)
        Me.chkHighLight.Name = "chkHighLight"
        Me.chkHighLight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHighLight.Size = New System.Drawing.Size(87, 21)
        Me.chkHighLight.TabIndex = 25
        Me.chkHighLight.Text = " "
        Me.chkHighLight.UseVisualStyleBackColor = False
        '
        'chkStats
        '
        Me.chkStats.BackColor = System.Drawing.Color.Transparent
        Me.chkStats.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkStats.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStats.Location = New System.Drawing.Point(233, 140)
        Me.chkStats.Margin = New System.Windows.Forms.Padding(4)
        Me.chkStats.Name = "chkStats"
        Me.chkStats.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkStats.Size = New System.Drawing.Size(87, 21)
        Me.chkStats.TabIndex = 24
        Me.chkStats.Text = " "
        Me.chkStats.UseVisualStyleBackColor = False
        '
        'chkSound
        '
        Me.chkSound.BackColor = System.Drawing.Color.Transparent
        Me.chkSound.Checked = True
        Me.chkSound.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSound.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSound.Location = New System.Drawing.Point(233, 170)
        Me.chkSound.Margin = New System.Windows.Forms.Padding(4)
        Me.chkSound.Name = "chkSound"
        Me.chkSound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSound.Size = New System.Drawing.Size(27, 26)
        Me.chkSound.TabIndex = 23
        Me.chkSound.Text = " "
        Me.chkSound.UseVisualStyleBackColor = False
        '
        'cmbTutor
        '
        Me.cmbTutor.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTutor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTutor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTutor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTutor.Location = New System.Drawing.Point(233, 78)
        Me.cmbTutor.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbTutor.Name = "cmbTutor"
        Me.cmbTutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTutor.Size = New System.Drawing.Size(192, 24)
        Me.cmbTutor.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(9, 18)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(103, 17)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Language/taal:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 48)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(78, 17)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Comments:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(9, 202)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(124, 17)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Show all PDN info:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(9, 111)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(131, 17)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Highlight last move:"
        '
        'lblLanguage
        '
        Me.lblLanguage.BackColor = System.Drawing.Color.White
        Me.lblLanguage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLanguage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLanguage.ForeColor = System.Drawing.Color.Black
        Me.lblLanguage.Location = New System.Drawing.Point(4, 321)
        Me.lblLanguage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLanguage.Size = New System.Drawing.Size(391, 34)
        Me.lblLanguage.TabIndex = 33
        Me.lblLanguage.Text = "..."
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblLanguage.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(9, 140)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(122, 17)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Detailed statistics:"
        '
        'lblTutor
        '
        Me.lblTutor.AutoSize = True
        Me.lblTutor.BackColor = System.Drawing.Color.Transparent
        Me.lblTutor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTutor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTutor.Location = New System.Drawing.Point(9, 78)
        Me.lblTutor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTutor.Name = "lblTutor"
        Me.lblTutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTutor.Size = New System.Drawing.Size(85, 17)
        Me.lblTutor.TabIndex = 31
        Me.lblTutor.Text = "&Tutor mode:"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(9, 171)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(172, 21)
        Me.Label15.TabIndex = 30
        Me.Label15.Text = "&Sound"
        '
        'cmbFontsize
        '
        Me.cmbFontsize.BackColor = System.Drawing.SystemColors.Window
        Me.cmbFontsize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbFontsize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFontsize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbFontsize.Location = New System.Drawing.Point(281, 247)
        Me.cmbFontsize.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbFontsize.Name = "cmbFontsize"
        Me.cmbFontsize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbFontsize.Size = New System.Drawing.Size(143, 24)
        Me.cmbFontsize.TabIndex = 88
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(5, 251)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(69, 17)
        Me.Label34.TabIndex = 89
        Me.Label34.Text = "Font size:"
        '
        'chkFieldNumbers
        '
        Me.chkFieldNumbers.BackColor = System.Drawing.Color.Transparent
        Me.chkFieldNumbers.Checked = True
        Me.chkFieldNumbers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFieldNumbers.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFieldNumbers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFieldNumbers.Location = New System.Drawing.Point(281, 281)
        Me.chkFieldNumbers.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFieldNumbers.Name = "chkFieldNumbers"
        Me.chkFieldNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFieldNumbers.Size = New System.Drawing.Size(87, 21)
        Me.chkFieldNumbers.TabIndex = 28
        Me.chkFieldNumbers.Text = " "
        Me.chkFieldNumbers.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 281)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(101, 17)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Field numbers:"
        '
        'panelColors
        '
        Me.panelColors.AutoScroll = True
        Me.panelColors.Controls.Add(Me.Label9)
        Me.panelColors.Controls.Add(Me.lblColor6)
        Me.panelColors.Controls.Add(Me.cmbFontsize)
        Me.panelColors.Controls.Add(Me.Label6)
        Me.panelColors.Controls.Add(Me.Label34)
        Me.panelColors.Controls.Add(Me.cmbBackground)
        Me.panelColors.Controls.Add(Me._Label4_5)
        Me.panelColors.Controls.Add(Me.lblColor5)
        Me.panelColors.Controls.Add(Me.chkFieldNumbers)
        Me.panelColors.Controls.Add(Me.lblColor4)
        Me.panelColors.Controls.Add(Me.lblColor3)
        Me.panelColors.Controls.Add(Me.lblColor2)
        Me.panelColors.Controls.Add(Me.lblColor1)
        Me.panelColors.Controls.Add(Me.lblColor0)
        Me.panelColors.Controls.Add(Me._Label4_4)
        Me.panelColors.Controls.Add(Me._Label4_3)
        Me.panelColors.Controls.Add(Me._Label4_2)
        Me.panelColors.Controls.Add(Me.Label2)
        Me.panelColors.Controls.Add(Me._Label4_1)
        Me.panelColors.Controls.Add(Me._Label4_0)
        Me.panelColors.Location = New System.Drawing.Point(443, 176)
        Me.panelColors.Margin = New System.Windows.Forms.Padding(4)
        Me.panelColors.Name = "panelColors"
        Me.panelColors.Size = New System.Drawing.Size(433, 362)
        Me.panelColors.TabIndex = 6
        Me.panelColors.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(5, 106)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(79, 17)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "Dark fields:"
        Me.Label9.Visible = False
        '
        'lblColor6
        '
        Me.lblColor6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblColor6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor6.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor6.Location = New System.Drawing.Point(281, 101)
        Me.lblColor6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColor6.Name = "lblColor6"
        Me.lblColor6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor6.Size = New System.Drawing.Size(60, 26)
        Me.lblColor6.TabIndex = 90
        Me.lblColor6.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 21)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(130, 17)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Background image:"
        '
        'cmbBackground
        '
        Me.cmbBackground.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBackground.FormattingEnabled = True
        Me.cmbBackground.Location = New System.Drawing.Point(281, 14)
        Me.cmbBackground.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbBackground.Name = "cmbBackground"
        Me.cmbBackground.Size = New System.Drawing.Size(143, 24)
        Me.cmbBackground.TabIndex = 88
        '
        '_Label4_5
        '
        Me._Label4_5.AutoSize = True
        Me._Label4_5.BackColor = System.Drawing.Color.Transparent
        Me._Label4_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_5.Location = New System.Drawing.Point(5, 78)
        Me._Label4_5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._Label4_5.Name = "_Label4_5"
        Me._Label4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_5.Size = New System.Drawing.Size(80, 17)
        Me._Label4_5.TabIndex = 87
        Me._Label4_5.Text = "Light fields:"
        Me._Label4_5.Visible = False
        '
        'lblColor5
        '
        Me.lblColor5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblColor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor5.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor5.Location = New System.Drawing.Point(281, 73)
        Me.lblColor5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColor5.Name = "lblColor5"
        Me.lblColor5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor5.Size = New System.Drawing.Size(60, 26)
        Me.lblColor5.TabIndex = 86
        Me.lblColor5.Visible = False
        '
        'lblColor4
        '
        Me.lblColor4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblColor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor4.Location = New System.Drawing.Point(281, 219)
        Me.lblColor4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColor4.Name = "lblColor4"
        Me.lblColor4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor4.Size = New System.Drawing.Size(60, 26)
        Me.lblColor4.TabIndex = 85
        '
        'lblColor3
        '
        Me.lblColor3.BackColor = System.Drawing.Color.Black
        Me.lblColor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor3.Location = New System.Drawing.Point(281, 190)
        Me.lblColor3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColor3.Name = "lblColor3"
        Me.lblColor3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor3.Size = New System.Drawing.Size(60, 26)
        Me.lblColor3.TabIndex = 84
        '
        'lblColor2
        '
        Me.lblColor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor2.Location = New System.Drawing.Point(281, 160)
        Me.lblColor2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColor2.Name = "lblColor2"
        Me.lblColor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor2.Size = New System.Drawing.Size(60, 26)
        Me.lblColor2.TabIndex = 83
        '
        'lblColor1
        '
        Me.lblColor1.BackColor = System.Drawing.Color.White
        Me.lblColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor1.Location = New System.Drawing.Point(281, 130)
        Me.lblColor1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColor1.Name = "lblColor1"
        Me.lblColor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor1.Size = New System.Drawing.Size(60, 26)
        Me.lblColor1.TabIndex = 82
        '
        'lblColor0
        '
        Me.lblColor0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblColor0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor0.Location = New System.Drawing.Point(281, 46)
        Me.lblColor0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColor0.Name = "lblColor0"
        Me.lblColor0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor0.Size = New System.Drawing.Size(60, 26)
        Me.lblColor0.TabIndex = 81
        '
        '_Label4_4
        '
        Me._Label4_4.AutoSize = True
        Me._Label4_4.BackColor = System.Drawing.Color.Transparent
        Me._Label4_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_4.Location = New System.Drawing.Point(4, 224)
        Me._Label4_4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._Label4_4.Name = "_Label4_4"
        Me._Label4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_4.Size = New System.Drawing.Size(169, 17)
        Me._Label4_4.TabIndex = 80
        Me._Label4_4.Text = "Game variant: comments:"
        '
        '_Label4_3
        '
        Me._Label4_3.AutoSize = True
        Me._Label4_3.BackColor = System.Drawing.Color.Transparent
        Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_3.Location = New System.Drawing.Point(4, 194)
        Me._Label4_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._Label4_3.Name = "_Label4_3"
        Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_3.Size = New System.Drawing.Size(146, 17)
        Me._Label4_3.TabIndex = 79
        Me._Label4_3.Text = "Game variant: moves:"
        '
        '_Label4_2
        '
        Me._Label4_2.AutoSize = True
        Me._Label4_2.BackColor = System.Drawing.Color.Transparent
        Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_2.Location = New System.Drawing.Point(4, 165)
        Me._Label4_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._Label4_2.Name = "_Label4_2"
        Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_2.Size = New System.Drawing.Size(198, 17)
        Me._Label4_2.TabIndex = 78
        Me._Label4_2.Text = "Game variant: move numbers:"
        '
        '_Label4_1
        '
        Me._Label4_1.AutoSize = True
        Me._Label4_1.BackColor = System.Drawing.Color.Transparent
        Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_1.Location = New System.Drawing.Point(4, 135)
        Me._Label4_1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._Label4_1.Name = "_Label4_1"
        Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_1.Size = New System.Drawing.Size(180, 17)
        Me._Label4_1.TabIndex = 77
        Me._Label4_1.Text = "Game variant: background:"
        '
        '_Label4_0
        '
        Me._Label4_0.AutoSize = True
        Me._Label4_0.BackColor = System.Drawing.Color.Transparent
        Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label4_0.Location = New System.Drawing.Point(4, 50)
        Me._Label4_0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me._Label4_0.Name = "_Label4_0"
        Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label4_0.Size = New System.Drawing.Size(129, 17)
        Me._Label4_0.TabIndex = 76
        Me._Label4_0.Text = "Board background:"
        '
        'panelAnalyses
        '
        Me.panelAnalyses.Controls.Add(Me.cmbMaxPv)
        Me.panelAnalyses.Controls.Add(Me.chkAnalysesCombi)
        Me.panelAnalyses.Controls.Add(Me.chkAnalyseNewline)
        Me.panelAnalyses.Controls.Add(Me.Label23)
        Me.panelAnalyses.Controls.Add(Me.Label22)
        Me.panelAnalyses.Controls.Add(Me.Label20)
        Me.panelAnalyses.Location = New System.Drawing.Point(880, 176)
        Me.panelAnalyses.Margin = New System.Windows.Forms.Padding(4)
        Me.panelAnalyses.Name = "panelAnalyses"
        Me.panelAnalyses.Size = New System.Drawing.Size(433, 135)
        Me.panelAnalyses.TabIndex = 7
        '
        'cmbMaxPv
        '
        Me.cmbMaxPv.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMaxPv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMaxPv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaxPv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMaxPv.Location = New System.Drawing.Point(315, 41)
        Me.cmbMaxPv.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbMaxPv.Name = "cmbMaxPv"
        Me.cmbMaxPv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMaxPv.Size = New System.Drawing.Size(96, 24)
        Me.cmbMaxPv.TabIndex = 80
        '
        'chkAnalysesCombi
        '
        Me.chkAnalysesCombi.BackColor = System.Drawing.Color.Transparent
        Me.chkAnalysesCombi.Checked = True
        Me.chkAnalysesCombi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnalysesCombi.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAnalysesCombi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAnalysesCombi.Location = New System.Drawing.Point(315, 100)
        Me.chkAnalysesCombi.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAnalysesCombi.Name = "chkAnalysesCombi"
        Me.chkAnalysesCombi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAnalysesCombi.Size = New System.Drawing.Size(81, 21)
        Me.chkAnalysesCombi.TabIndex = 79
        Me.chkAnalysesCombi.Text = " "
        Me.chkAnalysesCombi.UseVisualStyleBackColor = False
        Me.chkAnalysesCombi.Visible = False
        '
        'chkAnalyseNewline
        '
        Me.chkAnalyseNewline.BackColor = System.Drawing.Color.Transparent
        Me.chkAnalyseNewline.Checked = True
        Me.chkAnalyseNewline.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAnalyseNewline.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAnalyseNewline.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAnalyseNewline.Location = New System.Drawing.Point(315, 16)
        Me.chkAnalyseNewline.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAnalyseNewline.Name = "chkAnalyseNewline"
        Me.chkAnalyseNewline.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAnalyseNewline.Size = New System.Drawing.Size(81, 21)
        Me.chkAnalyseNewline.TabIndex = 77
        Me.chkAnalyseNewline.Text = " "
        Me.chkAnalyseNewline.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(21, 46)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(257, 48)
        Me.Label23.TabIndex = 81
        Me.Label23.Text = "Maximum depth of principle variation:"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(21, 100)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(236, 21)
        Me.Label22.TabIndex = 78
        Me.Label22.Text = "Look for combinations in variants:"
        Me.Label22.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(21, 16)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(285, 21)
        Me.Label20.TabIndex = 76
        Me.Label20.Text = "Place analyses on new line:"
        '
        'panelPDN
        '
        Me.panelPDN.Controls.Add(Me.cmdClaimPDN)
        Me.panelPDN.Controls.Add(Me.chkExportUnicode)
        Me.panelPDN.Controls.Add(Me.Label36)
        Me.panelPDN.Controls.Add(Me.chkExportPDN3)
        Me.panelPDN.Controls.Add(Me.Label35)
        Me.panelPDN.Controls.Add(Me.chkExportEngine)
        Me.panelPDN.Controls.Add(Me.chkExportVar)
        Me.panelPDN.Controls.Add(Me.Label26)
        Me.panelPDN.Controls.Add(Me.Label25)
        Me.panelPDN.Controls.Add(Me.Label24)
        Me.panelPDN.Location = New System.Drawing.Point(880, 319)
        Me.panelPDN.Margin = New System.Windows.Forms.Padding(4)
        Me.panelPDN.Name = "panelPDN"
        Me.panelPDN.Size = New System.Drawing.Size(433, 249)
        Me.panelPDN.TabIndex = 8
        '
        'cmdClaimPDN
        '
        Me.cmdClaimPDN.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClaimPDN.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClaimPDN.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClaimPDN.Location = New System.Drawing.Point(21, 144)
        Me.cmdClaimPDN.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdClaimPDN.Name = "cmdClaimPDN"
        Me.cmdClaimPDN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClaimPDN.Size = New System.Drawing.Size(305, 31)
        Me.cmdClaimPDN.TabIndex = 95
        Me.cmdClaimPDN.Text = "Make Dragon your standard PDN viewer"
        Me.cmdClaimPDN.UseVisualStyleBackColor = False
        '
        'chkExportUnicode
        '
        Me.chkExportUnicode.BackColor = System.Drawing.Color.Transparent
        Me.chkExportUnicode.Checked = True
        Me.chkExportUnicode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExportUnicode.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkExportUnicode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExportUnicode.Location = New System.Drawing.Point(311, 110)
        Me.chkExportUnicode.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExportUnicode.Name = "chkExportUnicode"
        Me.chkExportUnicode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkExportUnicode.Size = New System.Drawing.Size(81, 21)
        Me.chkExportUnicode.TabIndex = 94
        Me.chkExportUnicode.Text = " "
        Me.chkExportUnicode.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(17, 110)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(257, 21)
        Me.Label36.TabIndex = 93
        Me.Label36.Text = "Export international names (unicode):"
        '
        'chkExportPDN3
        '
        Me.chkExportPDN3.BackColor = System.Drawing.Color.Transparent
        Me.chkExportPDN3.Checked = True
        Me.chkExportPDN3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExportPDN3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkExportPDN3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExportPDN3.Location = New System.Drawing.Point(311, 81)
        Me.chkExportPDN3.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExportPDN3.Name = "chkExportPDN3"
        Me.chkExportPDN3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkExportPDN3.Size = New System.Drawing.Size(81, 21)
        Me.chkExportPDN3.TabIndex = 92
        Me.chkExportPDN3.Text = " "
        Me.chkExportPDN3.UseVisualStyleBackColor = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(17, 81)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(257, 21)
        Me.Label35.TabIndex = 91
        Me.Label35.Text = "Export PDN 3.0:"
        '
        'chkExportEngine
        '
        Me.chkExportEngine.BackColor = System.Drawing.Color.Transparent
        Me.chkExportEngine.Checked = True
        Me.chkExportEngine.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExportEngine.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkExportEngine.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExportEngine.Location = New System.Drawing.Point(311, 53)
        Me.chkExportEngine.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExportEngine.Name = "chkExportEngine"
        Me.chkExportEngine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkExportEngine.Size = New System.Drawing.Size(81, 21)
        Me.chkExportEngine.TabIndex = 89
        Me.chkExportEngine.Text = " "
        Me.chkExportEngine.UseVisualStyleBackColor = False
        '
        'chkExportVar
        '
        Me.chkExportVar.BackColor = System.Drawing.Color.Transparent
        Me.chkExportVar.Checked = True
        Me.chkExportVar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExportVar.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkExportVar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkExportVar.Location = New System.Drawing.Point(311, 23)
        Me.chkExportVar.Margin = New System.Windows.Forms.Padding(4)
        Me.chkExportVar.Name = "chkExportVar"
        Me.chkExportVar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkExportVar.Size = New System.Drawing.Size(81, 21)
        Me.chkExportVar.TabIndex = 88
        Me.chkExportVar.Text = " "
        Me.chkExportVar.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(17, 188)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(348, 57)
        Me.Label26.TabIndex = 90
        Me.Label26.Text = "For increased compatibility with other programs, you can switch of one or more of" &
    " the above options."
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(17, 53)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(257, 21)
        Me.Label25.TabIndex = 87
        Me.Label25.Text = "Export engine comments:"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(17, 23)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(257, 21)
        Me.Label24.TabIndex = 86
        Me.Label24.Text = "Export with variants:"
        '
        'panelEngineOptions
        '
        Me.panelEngineOptions.AutoScroll = True
        Me.panelEngineOptions.Controls.Add(Me.lblMemAvailable)
        Me.panelEngineOptions.Controls.Add(Me.cmbOpt0)
        Me.panelEngineOptions.Controls.Add(Me.lblTotMem)
        Me.panelEngineOptions.Controls.Add(Me.lblOpt0)
        Me.panelEngineOptions.Controls.Add(Me.Label21)
        Me.panelEngineOptions.Controls.Add(Me.lblLuMemUsage)
        Me.panelEngineOptions.Controls.Add(Me.Label5)
        Me.panelEngineOptions.Controls.Add(Me.Label11)
        Me.panelEngineOptions.Controls.Add(Me.chkOpt0)
        Me.panelEngineOptions.Location = New System.Drawing.Point(1316, 176)
        Me.panelEngineOptions.Margin = New System.Windows.Forms.Padding(4)
        Me.panelEngineOptions.Name = "panelEngineOptions"
        Me.panelEngineOptions.Size = New System.Drawing.Size(433, 532)
        Me.panelEngineOptions.TabIndex = 9
        '
        'lblMemAvailable
        '
        Me.lblMemAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblMemAvailable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMemAvailable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemAvailable.Location = New System.Drawing.Point(213, 368)
        Me.lblMemAvailable.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMemAvailable.Name = "lblMemAvailable"
        Me.lblMemAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMemAvailable.Size = New System.Drawing.Size(99, 21)
        Me.lblMemAvailable.TabIndex = 68
        Me.lblMemAvailable.Text = "lblMemAvailable"
        '
        'cmbOpt0
        '
        Me.cmbOpt0.BackColor = System.Drawing.SystemColors.Window
        Me.cmbOpt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbOpt0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOpt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbOpt0.Location = New System.Drawing.Point(217, 4)
        Me.cmbOpt0.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbOpt0.Name = "cmbOpt0"
        Me.cmbOpt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbOpt0.Size = New System.Drawing.Size(208, 24)
        Me.cmbOpt0.TabIndex = 51
        Me.cmbOpt0.Visible = False
        '
        'lblTotMem
        '
        Me.lblTotMem.AutoSize = True
        Me.lblTotMem.BackColor = System.Drawing.Color.Transparent
        Me.lblTotMem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotMem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotMem.Location = New System.Drawing.Point(213, 229)
        Me.lblTotMem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTotMem.Name = "lblTotMem"
        Me.lblTotMem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotMem.Size = New System.Drawing.Size(48, 17)
        Me.lblTotMem.TabIndex = 67
        Me.lblTotMem.Text = "?? MB"
        '
        'lblOpt0
        '
        Me.lblOpt0.BackColor = System.Drawing.Color.Transparent
        Me.lblOpt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOpt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOpt0.Location = New System.Drawing.Point(11, 7)
        Me.lblOpt0.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOpt0.Name = "lblOpt0"
        Me.lblOpt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOpt0.Size = New System.Drawing.Size(199, 26)
        Me.lblOpt0.TabIndex = 53
        Me.lblOpt0.Text = "Hash table size:"
        Me.lblOpt0.Visible = False
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(11, 368)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(131, 21)
        Me.Label21.TabIndex = 69
        Me.Label21.Text = "Available memory:"
        '
        'lblLuMemUsage
        '
        Me.lblLuMemUsage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLuMemUsage.BackColor = System.Drawing.Color.Transparent
        Me.lblLuMemUsage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLuMemUsage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLuMemUsage.Location = New System.Drawing.Point(213, 251)
        Me.lblLuMemUsage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLuMemUsage.Name = "lblLuMemUsage"
        Me.lblLuMemUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLuMemUsage.Size = New System.Drawing.Size(217, 111)
        Me.lblLuMemUsage.TabIndex = 70
        Me.lblLuMemUsage.Text = "lblMemUsage"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(328, 368)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(56, 26)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "MB"
        Me.Label5.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 229)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(156, 17)
        Me.Label11.TabIndex = 71
        Me.Label11.Text = "Current memory usage:"
        '
        'chkOpt0
        '
        Me.chkOpt0.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpt0.Checked = True
        Me.chkOpt0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkOpt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpt0.Location = New System.Drawing.Point(217, 165)
        Me.chkOpt0.Margin = New System.Windows.Forms.Padding(4)
        Me.chkOpt0.Name = "chkOpt0"
        Me.chkOpt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkOpt0.Size = New System.Drawing.Size(87, 21)
        Me.chkOpt0.TabIndex = 50
        Me.chkOpt0.Text = " "
        Me.chkOpt0.UseVisualStyleBackColor = False
        Me.chkOpt0.Visible = False
        '
        'cmbEngine
        '
        Me.cmbEngine.BackColor = System.Drawing.SystemColors.Window
        Me.cmbEngine.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbEngine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEngine.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbEngine.Location = New System.Drawing.Point(192, 4)
        Me.cmbEngine.Margin = New System.Windows.Forms.Padding(4)
        Me.cmbEngine.Name = "cmbEngine"
        Me.cmbEngine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbEngine.Size = New System.Drawing.Size(208, 24)
        Me.cmbEngine.TabIndex = 49
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(12, 7)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(199, 21)
        Me.Label18.TabIndex = 52
        Me.Label18.Text = "Engine:"
        '
        'panelEngineSelection
        '
        Me.panelEngineSelection.Controls.Add(Me.panelExternal)
        Me.panelEngineSelection.Controls.Add(Me.cmbEngine)
        Me.panelEngineSelection.Controls.Add(Me.Label18)
        Me.panelEngineSelection.Location = New System.Drawing.Point(1755, 176)
        Me.panelEngineSelection.Margin = New System.Windows.Forms.Padding(4)
        Me.panelEngineSelection.Name = "panelEngineSelection"
        Me.panelEngineSelection.Size = New System.Drawing.Size(433, 532)
        Me.panelEngineSelection.TabIndex = 10
        '
        'panelExternal
        '
        Me.panelExternal.BackColor = System.Drawing.Color.White
        Me.panelExternal.Controls.Add(Me.txtIP)
        Me.panelExternal.Controls.Add(Me.Label29)
        Me.panelExternal.Controls.Add(Me.Label27)
        Me.panelExternal.Controls.Add(Me.cmdOpenExternal)
        Me.panelExternal.Controls.Add(Me.txtPort)
        Me.panelExternal.Controls.Add(Me.txtParameters)
        Me.panelExternal.Controls.Add(Me.Label28)
        Me.panelExternal.Controls.Add(Me.txtExternalExe)
        Me.panelExternal.Controls.Add(Me.Label19)
        Me.panelExternal.Location = New System.Drawing.Point(0, 37)
        Me.panelExternal.Margin = New System.Windows.Forms.Padding(4)
        Me.panelExternal.Name = "panelExternal"
        Me.panelExternal.Size = New System.Drawing.Size(419, 154)
        Me.panelExternal.TabIndex = 67
        '
        'txtIP
        '
        Me.txtIP.AcceptsReturn = True
        Me.txtIP.BackColor = System.Drawing.SystemColors.Window
        Me.txtIP.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtIP.Location = New System.Drawing.Point(192, 0)
        Me.txtIP.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIP.MaxLength = 0
        Me.txtIP.Name = "txtIP"
        Me.txtIP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIP.Size = New System.Drawing.Size(208, 22)
        Me.txtIP.TabIndex = 59
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(12, 98)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(85, 17)
        Me.Label29.TabIndex = 65
        Me.Label29.Text = "Parameters:"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(12, 36)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(52, 21)
        Me.Label27.TabIndex = 63
        Me.Label27.Text = "Port:"
        '
        'cmdOpenExternal
        '
        Me.cmdOpenExternal.Location = New System.Drawing.Point(371, 60)
        Me.cmdOpenExternal.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOpenExternal.Name = "cmdOpenExternal"
        Me.cmdOpenExternal.Size = New System.Drawing.Size(35, 26)
        Me.cmdOpenExternal.TabIndex = 62
        Me.cmdOpenExternal.Text = "..."
        Me.cmdOpenExternal.UseVisualStyleBackColor = True
        '
        'txtPort
        '
        Me.txtPort.AcceptsReturn = True
        Me.txtPort.BackColor = System.Drawing.SystemColors.Window
        Me.txtPort.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPort.Location = New System.Drawing.Point(192, 32)
        Me.txtPort.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPort.MaxLength = 0
        Me.txtPort.Name = "txtPort"
        Me.txtPort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPort.Size = New System.Drawing.Size(53, 22)
        Me.txtPort.TabIndex = 58
        Me.txtPort.Text = "27533"
        '
        'txtParameters
        '
        Me.txtParameters.AcceptsReturn = True
        Me.txtParameters.BackColor = System.Drawing.SystemColors.Window
        Me.txtParameters.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtParameters.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtParameters.Location = New System.Drawing.Point(192, 90)
        Me.txtParameters.Margin = New System.Windows.Forms.Padding(4)
        Me.txtParameters.MaxLength = 0
        Me.txtParameters.Name = "txtParameters"
        Me.txtParameters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtParameters.Size = New System.Drawing.Size(208, 22)
        Me.txtParameters.TabIndex = 66
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(12, 66)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(283, 21)
        Me.Label28.TabIndex = 64
        Me.Label28.Text = "Executable:"
        '
        'txtExternalExe
        '
        Me.txtExternalExe.AcceptsReturn = True
        Me.txtExternalExe.BackColor = System.Drawing.SystemColors.Window
        Me.txtExternalExe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExternalExe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtExternalExe.Location = New System.Drawing.Point(192, 62)
        Me.txtExternalExe.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExternalExe.MaxLength = 0
        Me.txtExternalExe.Name = "txtExternalExe"
        Me.txtExternalExe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExternalExe.Size = New System.Drawing.Size(168, 22)
        Me.txtExternalExe.TabIndex = 61
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(12, 4)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(103, 21)
        Me.Label19.TabIndex = 60
        Me.Label19.Text = "IP-address:"
        '
        'panelDebug
        '
        Me.panelDebug.Controls.Add(Me.chkAutoReconnect)
        Me.panelDebug.Controls.Add(Me.Label31)
        Me.panelDebug.Controls.Add(Me.chkInfTimeout)
        Me.panelDebug.Controls.Add(Me.Label30)
        Me.panelDebug.Controls.Add(Me.chkEngineVisible)
        Me.panelDebug.Controls.Add(Me.txtStartupScript)
        Me.panelDebug.Controls.Add(Me.Label4)
        Me.panelDebug.Controls.Add(Me.Label32)
        Me.panelDebug.Location = New System.Drawing.Point(2196, 176)
        Me.panelDebug.Margin = New System.Windows.Forms.Padding(4)
        Me.panelDebug.Name = "panelDebug"
        Me.panelDebug.Size = New System.Drawing.Size(433, 166)
        Me.panelDebug.TabIndex = 12
        '
        'chkAutoReconnect
        '
        Me.chkAutoReconnect.AutoSize = True
        Me.chkAutoReconnect.Location = New System.Drawing.Point(404, 78)
        Me.chkAutoReconnect.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoReconnect.Name = "chkAutoReconnect"
        Me.chkAutoReconnect.Size = New System.Drawing.Size(18, 17)
        Me.chkAutoReconnect.TabIndex = 63
        Me.chkAutoReconnect.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(17, 49)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(153, 17)
        Me.Label31.TabIndex = 62
        Me.Label31.Text = "No connection timeout:"
        '
        'chkInfTimeout
        '
        Me.chkInfTimeout.AutoSize = True
        Me.chkInfTimeout.Location = New System.Drawing.Point(404, 48)
        Me.chkInfTimeout.Margin = New System.Windows.Forms.Padding(4)
        Me.chkInfTimeout.Name = "chkInfTimeout"
        Me.chkInfTimeout.Size = New System.Drawing.Size(18, 17)
        Me.chkInfTimeout.TabIndex = 61
        Me.chkInfTimeout.UseVisualStyleBackColor = True
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(17, 22)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 17)
        Me.Label30.TabIndex = 60
        Me.Label30.Text = "Visible engine:"
        '
        'chkEngineVisible
        '
        Me.chkEngineVisible.AutoSize = True
        Me.chkEngineVisible.Location = New System.Drawing.Point(404, 21)
        Me.chkEngineVisible.Margin = New System.Windows.Forms.Padding(4)
        Me.chkEngineVisible.Name = "chkEngineVisible"
        Me.chkEngineVisible.Size = New System.Drawing.Size(18, 17)
        Me.chkEngineVisible.TabIndex = 59
        Me.chkEngineVisible.UseVisualStyleBackColor = True
        '
        'txtStartupScript
        '
        Me.txtStartupScript.Location = New System.Drawing.Point(267, 102)
        Me.txtStartupScript.Margin = New System.Windows.Forms.Padding(4)
        Me.txtStartupScript.Multiline = True
        Me.txtStartupScript.Name = "txtStartupScript"
        Me.txtStartupScript.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStartupScript.Size = New System.Drawing.Size(156, 29)
        Me.txtStartupScript.TabIndex = 58
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(17, 117)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(167, 21)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Startup script:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(17, 79)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(209, 17)
        Me.Label32.TabIndex = 64
        Me.Label32.Text = "Automatically reconnect engine:"
        '
        'panelEndgame
        '
        Me.panelEndgame.Controls.Add(Me.cmdGenerate)
        Me.panelEndgame.Controls.Add(Me.chkDeleteDTW)
        Me.panelEndgame.Controls.Add(Me.chkUseDB)
        Me.panelEndgame.Location = New System.Drawing.Point(443, 545)
        Me.panelEndgame.Margin = New System.Windows.Forms.Padding(4)
        Me.panelEndgame.Name = "panelEndgame"
        Me.panelEndgame.Size = New System.Drawing.Size(433, 122)
        Me.panelEndgame.TabIndex = 11
        '
        'cmdGenerate
        '
        Me.cmdGenerate.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGenerate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGenerate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGenerate.Location = New System.Drawing.Point(8, 80)
        Me.cmdGenerate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdGenerate.Name = "cmdGenerate"
        Me.cmdGenerate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGenerate.Size = New System.Drawing.Size(215, 31)
        Me.cmdGenerate.TabIndex = 33
        Me.cmdGenerate.Text = "Create endgame databases"
        Me.cmdGenerate.UseVisualStyleBackColor = False
        '
        'chkDeleteDTW
        '
        Me.chkDeleteDTW.BackColor = System.Drawing.Color.Transparent
        Me.chkDeleteDTW.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDeleteDTW.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDeleteDTW.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDeleteDTW.Location = New System.Drawing.Point(8, 44)
        Me.chkDeleteDTW.Margin = New System.Windows.Forms.Padding(4)
        Me.chkDeleteDTW.Name = "chkDeleteDTW"
        Me.chkDeleteDTW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDeleteDTW.Size = New System.Drawing.Size(356, 26)
        Me.chkDeleteDTW.TabIndex = 32
        Me.chkDeleteDTW.Text = "Clean up DTW temporary databases on exit"
        Me.chkDeleteDTW.UseVisualStyleBackColor = False
        Me.chkDeleteDTW.Visible = False
        '
        'chkUseDB
        '
        Me.chkUseDB.BackColor = System.Drawing.Color.Transparent
        Me.chkUseDB.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkUseDB.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseDB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseDB.Location = New System.Drawing.Point(8, 15)
        Me.chkUseDB.Margin = New System.Windows.Forms.Padding(4)
        Me.chkUseDB.Name = "chkUseDB"
        Me.chkUseDB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseDB.Size = New System.Drawing.Size(356, 26)
        Me.chkUseDB.TabIndex = 31
        Me.chkUseDB.Text = "Use endgame databases"
        Me.chkUseDB.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(131, 638)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(119, 36)
        Me.cmdCancel.TabIndex = 14
        Me.cmdCancel.Text = "&Restore"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(4, 638)
        Me.cmdClose.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(119, 36)
        Me.cmdClose.TabIndex = 13
        Me.cmdClose.Text = "&Hide"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblMessage
        '
        Me.lblMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(257, 641)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(145, 31)
        Me.lblMessage.TabIndex = 15
        Me.lblMessage.Text = "Label6"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessage.Visible = False
        '
        'menu
        '
        Me.menu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.menu.BackColor = System.Drawing.Color.White
        Me.menu.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.menu.Location = New System.Drawing.Point(0, 0)
        Me.menu.Margin = New System.Windows.Forms.Padding(9, 6, 9, 6)
        Me.menu.Name = "menu"
        Me.menu.Size = New System.Drawing.Size(2665, 166)
        Me.menu.TabIndex = 0
        '
        'ctlOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.panelDebug)
        Me.Controls.Add(Me.panelEndgame)
        Me.Controls.Add(Me.panelEngineSelection)
        Me.Controls.Add(Me.panelEngineOptions)
        Me.Controls.Add(Me.panelPDN)
        Me.Controls.Add(Me.panelAnalyses)
        Me.Controls.Add(Me.panelColors)
        Me.Controls.Add(Me.panelInterface)
        Me.Controls.Add(Me.menu)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlOptions"
        Me.Size = New System.Drawing.Size(2665, 690)
        Me.panelInterface.ResumeLayout(False)
        Me.panelInterface.PerformLayout()
        Me.panelColors.ResumeLayout(False)
        Me.panelColors.PerformLayout()
        Me.panelAnalyses.ResumeLayout(False)
        Me.panelPDN.ResumeLayout(False)
        Me.panelEngineOptions.ResumeLayout(False)
        Me.panelEngineOptions.PerformLayout()
        Me.panelEngineSelection.ResumeLayout(False)
        Me.panelExternal.ResumeLayout(False)
        Me.panelExternal.PerformLayout()
        Me.panelDebug.ResumeLayout(False)
        Me.panelDebug.PerformLayout()
        Me.panelEndgame.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
