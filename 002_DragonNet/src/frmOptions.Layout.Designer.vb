Partial Friend Class frmOptions
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.chkExportUnicode = New System.Windows.Forms.CheckBox
		Me.Label36 = New System.Windows.Forms.Label
		Me.chkExportPDN3 = New System.Windows.Forms.CheckBox
		Me.Label35 = New System.Windows.Forms.Label
		Me.chkExportEngine = New System.Windows.Forms.CheckBox
		Me.chkExportVar = New System.Windows.Forms.CheckBox
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me.cmbMaxPv = New System.Windows.Forms.ComboBox
		Me.chkAnalysesCombi = New System.Windows.Forms.CheckBox
		Me.chkAnalyseNewline = New System.Windows.Forms.CheckBox
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.cmbFontsize = New System.Windows.Forms.ComboBox
		Me.Label34 = New System.Windows.Forms.Label
		Me._Label4_5 = New System.Windows.Forms.Label
		Me.lblColor5 = New System.Windows.Forms.Label
		Me.lblColor4 = New System.Windows.Forms.Label
		Me.lblColor3 = New System.Windows.Forms.Label
		Me.lblColor2 = New System.Windows.Forms.Label
		Me.lblColor1 = New System.Windows.Forms.Label
		Me.lblColor0 = New System.Windows.Forms.Label
		Me._Label4_4 = New System.Windows.Forms.Label
		Me._Label4_3 = New System.Windows.Forms.Label
		Me._Label4_2 = New System.Windows.Forms.Label
		Me._Label4_1 = New System.Windows.Forms.Label
		Me._Label4_0 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.chkPdnAsTable = New System.Windows.Forms.CheckBox
		Me.Label33 = New System.Windows.Forms.Label
		Me.cmbLanguage = New System.Windows.Forms.ComboBox
		Me.chkFieldNumbers = New System.Windows.Forms.CheckBox
		Me.cmbComment = New System.Windows.Forms.ComboBox
		Me.chkPDNShowAll = New System.Windows.Forms.CheckBox
		Me.chkHighLight = New System.Windows.Forms.CheckBox
		Me.chkStats = New System.Windows.Forms.CheckBox
		Me.chkSound = New System.Windows.Forms.CheckBox
		Me.cmbTutor = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label8 = New System.Windows.Forms.Label
		Me.lblLanguage = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.lblTutor = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.lstBoard = New System.Windows.Forms.ListBox
		Me.lstWhite = New System.Windows.Forms.ListBox
		Me.lstBlack = New System.Windows.Forms.ListBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.chkGraphicsTrans = New System.Windows.Forms.CheckBox
		Me.cmbGraphicsAA = New System.Windows.Forms.ComboBox
		Me.chkGraphicsShadows = New System.Windows.Forms.CheckBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.lblMemAvailable = New System.Windows.Forms.Label
		Me.lblTotMem = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.lblLuMemUsage = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.cmbOpt0 = New System.Windows.Forms.ComboBox
		Me.cmbEngine = New System.Windows.Forms.ComboBox
		Me.lblOpt0 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.frameExternal = New System.Windows.Forms.GroupBox
		Me.Label29 = New System.Windows.Forms.Label
		Me.txtParameters = New System.Windows.Forms.TextBox
		Me.Label19 = New System.Windows.Forms.Label
		Me.txtExternalExe = New System.Windows.Forms.TextBox
		Me.Label28 = New System.Windows.Forms.Label
		Me.cmdOpenExternal = New System.Windows.Forms.Button
		Me.txtIP = New System.Windows.Forms.TextBox
		Me.txtPort = New System.Windows.Forms.TextBox
		Me.Label27 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.chkOpt0 = New System.Windows.Forms.CheckBox
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.chkDeleteDTW = New System.Windows.Forms.CheckBox
		Me.chkUseDB = New System.Windows.Forms.CheckBox
		Me.cmdGenerate = New System.Windows.Forms.Button
		Me.Label17 = New System.Windows.Forms.Label
		Me.TabDebug = New System.Windows.Forms.TabPage
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.chkAutoReconnect = New System.Windows.Forms.CheckBox
		Me.Label31 = New System.Windows.Forms.Label
		Me.chkInfTimeout = New System.Windows.Forms.CheckBox
		Me.Label30 = New System.Windows.Forms.Label
		Me.chkEngineVisible = New System.Windows.Forms.CheckBox
		Me.txtStartupScript = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.cmdClose = New System.Windows.Forms.Button
		Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.frameExternal.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.TabDebug.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me.TabDebug)
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(8, 8)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 1
		Me.SSTab1.Size = New System.Drawing.Size(797, 495)
		Me.SSTab1.TabIndex = 1
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame8)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame7)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame4)
		Me._SSTab1_TabPage0.Controls.Add(Me.Frame1)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(789, 469)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Interface"
		'
		'Frame8
		'
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(Me.chkExportUnicode)
		Me.Frame8.Controls.Add(Me.Label36)
		Me.Frame8.Controls.Add(Me.chkExportPDN3)
		Me.Frame8.Controls.Add(Me.Label35)
		Me.Frame8.Controls.Add(Me.chkExportEngine)
		Me.Frame8.Controls.Add(Me.chkExportVar)
		Me.Frame8.Controls.Add(Me.Label26)
		Me.Frame8.Controls.Add(Me.Label25)
		Me.Frame8.Controls.Add(Me.Label24)
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(436, 241)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(301, 197)
		Me.Frame8.TabIndex = 76
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "PDN-export"
		'
		'chkExportUnicode
		'
		Me.chkExportUnicode.BackColor = System.Drawing.Color.Transparent
		Me.chkExportUnicode.Checked = True
		Me.chkExportUnicode.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkExportUnicode.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkExportUnicode.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkExportUnicode.Location = New System.Drawing.Point(216, 98)
		Me.chkExportUnicode.Name = "chkExportUnicode"
		Me.chkExportUnicode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkExportUnicode.Size = New System.Drawing.Size(61, 17)
		Me.chkExportUnicode.TabIndex = 85
		Me.chkExportUnicode.Text = " "
		Me.chkExportUnicode.UseVisualStyleBackColor = False
		'
		'Label36
		'
		Me.Label36.BackColor = System.Drawing.Color.Transparent
		Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(16, 98)
		Me.Label36.Name = "Label36"
		Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label36.Size = New System.Drawing.Size(193, 17)
		Me.Label36.TabIndex = 84
		Me.Label36.Text = "Export international names (unicode):"
		'
		'chkExportPDN3
		'
		Me.chkExportPDN3.BackColor = System.Drawing.Color.Transparent
		Me.chkExportPDN3.Checked = True
		Me.chkExportPDN3.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkExportPDN3.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkExportPDN3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkExportPDN3.Location = New System.Drawing.Point(216, 75)
		Me.chkExportPDN3.Name = "chkExportPDN3"
		Me.chkExportPDN3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkExportPDN3.Size = New System.Drawing.Size(61, 17)
		Me.chkExportPDN3.TabIndex = 83
		Me.chkExportPDN3.Text = " "
		Me.chkExportPDN3.UseVisualStyleBackColor = False
		'
		'Label35
		'
		Me.Label35.BackColor = System.Drawing.Color.Transparent
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(16, 75)
		Me.Label35.Name = "Label35"
		Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label35.Size = New System.Drawing.Size(193, 17)
		Me.Label35.TabIndex = 82
		Me.Label35.Text = "Export PDN 3.0:"
		'
		'chkExportEngine
		'
		Me.chkExportEngine.BackColor = System.Drawing.Color.Transparent
		Me.chkExportEngine.Checked = True
		Me.chkExportEngine.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkExportEngine.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkExportEngine.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkExportEngine.Location = New System.Drawing.Point(216, 52)
		Me.chkExportEngine.Name = "chkExportEngine"
		Me.chkExportEngine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkExportEngine.Size = New System.Drawing.Size(61, 17)
		Me.chkExportEngine.TabIndex = 80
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
		Me.chkExportVar.Location = New System.Drawing.Point(216, 28)
		Me.chkExportVar.Name = "chkExportVar"
		Me.chkExportVar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkExportVar.Size = New System.Drawing.Size(61, 17)
		Me.chkExportVar.TabIndex = 79
		Me.chkExportVar.Text = " "
		Me.chkExportVar.UseVisualStyleBackColor = False
		'
		'Label26
		'
		Me.Label26.BackColor = System.Drawing.Color.Transparent
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label26.Location = New System.Drawing.Point(16, 144)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(261, 37)
		Me.Label26.TabIndex = 81
		Me.Label26.Text = "For increased compatibility with other programs, you can switch of one or more of "& _
			"the above options."
		'
		'Label25
		'
		Me.Label25.BackColor = System.Drawing.Color.Transparent
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(16, 52)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(193, 17)
		Me.Label25.TabIndex = 78
		Me.Label25.Text = "Export engine comments:"
		'
		'Label24
		'
		Me.Label24.BackColor = System.Drawing.Color.Transparent
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(16, 28)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(193, 17)
		Me.Label24.TabIndex = 77
		Me.Label24.Text = "Export with variants:"
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me.cmbMaxPv)
		Me.Frame7.Controls.Add(Me.chkAnalysesCombi)
		Me.Frame7.Controls.Add(Me.chkAnalyseNewline)
		Me.Frame7.Controls.Add(Me.Label23)
		Me.Frame7.Controls.Add(Me.Label22)
		Me.Frame7.Controls.Add(Me.Label20)
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(436, 28)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(305, 173)
		Me.Frame7.TabIndex = 67
		Me.Frame7.TabStop = False
		Me.Frame7.Text = "Analyses"
		'
		'cmbMaxPv
		'
		Me.cmbMaxPv.BackColor = System.Drawing.SystemColors.Window
		Me.cmbMaxPv.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbMaxPv.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMaxPv.Location = New System.Drawing.Point(216, 52)
		Me.cmbMaxPv.Name = "cmbMaxPv"
		Me.cmbMaxPv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbMaxPv.Size = New System.Drawing.Size(73, 21)
		Me.cmbMaxPv.TabIndex = 74
		'
		'chkAnalysesCombi
		'
		Me.chkAnalysesCombi.BackColor = System.Drawing.Color.Transparent
		Me.chkAnalysesCombi.Checked = True
		Me.chkAnalysesCombi.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkAnalysesCombi.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAnalysesCombi.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAnalysesCombi.Location = New System.Drawing.Point(216, 100)
		Me.chkAnalysesCombi.Name = "chkAnalysesCombi"
		Me.chkAnalysesCombi.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAnalysesCombi.Size = New System.Drawing.Size(61, 17)
		Me.chkAnalysesCombi.TabIndex = 71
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
		Me.chkAnalyseNewline.Location = New System.Drawing.Point(216, 32)
		Me.chkAnalyseNewline.Name = "chkAnalyseNewline"
		Me.chkAnalyseNewline.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAnalyseNewline.Size = New System.Drawing.Size(61, 17)
		Me.chkAnalyseNewline.TabIndex = 69
		Me.chkAnalyseNewline.Text = " "
		Me.chkAnalyseNewline.UseVisualStyleBackColor = False
		'
		'Label23
		'
		Me.Label23.BackColor = System.Drawing.Color.Transparent
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(16, 56)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(193, 21)
		Me.Label23.TabIndex = 75
		Me.Label23.Text = "Maximum depth of principle variation:"
		'
		'Label22
		'
		Me.Label22.BackColor = System.Drawing.Color.Transparent
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(16, 100)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(177, 17)
		Me.Label22.TabIndex = 70
		Me.Label22.Text = "Look for combinations in variants:"
		Me.Label22.Visible = False
		'
		'Label20
		'
		Me.Label20.BackColor = System.Drawing.Color.Transparent
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(16, 32)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(177, 17)
		Me.Label20.TabIndex = 68
		Me.Label20.Text = "Place analyses on new line:"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.cmbFontsize)
		Me.Frame4.Controls.Add(Me.Label34)
		Me.Frame4.Controls.Add(Me._Label4_5)
		Me.Frame4.Controls.Add(Me.lblColor5)
		Me.Frame4.Controls.Add(Me.lblColor4)
		Me.Frame4.Controls.Add(Me.lblColor3)
		Me.Frame4.Controls.Add(Me.lblColor2)
		Me.Frame4.Controls.Add(Me.lblColor1)
		Me.Frame4.Controls.Add(Me.lblColor0)
		Me.Frame4.Controls.Add(Me._Label4_4)
		Me.Frame4.Controls.Add(Me._Label4_3)
		Me.Frame4.Controls.Add(Me._Label4_2)
		Me.Frame4.Controls.Add(Me._Label4_1)
		Me.Frame4.Controls.Add(Me._Label4_0)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(16, 241)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(413, 197)
		Me.Frame4.TabIndex = 56
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Colors"
		'
		'cmbFontsize
		'
		Me.cmbFontsize.BackColor = System.Drawing.SystemColors.Window
		Me.cmbFontsize.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbFontsize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbFontsize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbFontsize.Location = New System.Drawing.Point(212, 168)
		Me.cmbFontsize.Name = "cmbFontsize"
		Me.cmbFontsize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbFontsize.Size = New System.Drawing.Size(145, 21)
		Me.cmbFontsize.TabIndex = 74
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.BackColor = System.Drawing.Color.Transparent
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(24, 171)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(52, 13)
		Me.Label34.TabIndex = 75
		Me.Label34.Text = "Font size:"
		'
		'_Label4_5
		'
		Me._Label4_5.AutoSize = True
		Me._Label4_5.BackColor = System.Drawing.Color.Transparent
		Me._Label4_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_5.Location = New System.Drawing.Point(24, 52)
		Me._Label4_5.Name = "_Label4_5"
		Me._Label4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_5.Size = New System.Drawing.Size(76, 13)
		Me._Label4_5.TabIndex = 73
		Me._Label4_5.Text = "Board borders:"
		'
		'lblColor5
		'
		Me.lblColor5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblColor5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblColor5.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor5.Location = New System.Drawing.Point(212, 48)
		Me.lblColor5.Name = "lblColor5"
		Me.lblColor5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor5.Size = New System.Drawing.Size(45, 21)
		Me.lblColor5.TabIndex = 72
		'
		'lblColor4
		'
		Me.lblColor4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblColor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblColor4.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor4.Location = New System.Drawing.Point(212, 144)
		Me.lblColor4.Name = "lblColor4"
		Me.lblColor4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor4.Size = New System.Drawing.Size(45, 21)
		Me.lblColor4.TabIndex = 66
		'
		'lblColor3
		'
		Me.lblColor3.BackColor = System.Drawing.Color.Black
		Me.lblColor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblColor3.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor3.Location = New System.Drawing.Point(212, 120)
		Me.lblColor3.Name = "lblColor3"
		Me.lblColor3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor3.Size = New System.Drawing.Size(45, 21)
		Me.lblColor3.TabIndex = 65
		'
		'lblColor2
		'
		Me.lblColor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.lblColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblColor2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor2.Location = New System.Drawing.Point(212, 96)
		Me.lblColor2.Name = "lblColor2"
		Me.lblColor2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor2.Size = New System.Drawing.Size(45, 21)
		Me.lblColor2.TabIndex = 64
		'
		'lblColor1
		'
		Me.lblColor1.BackColor = System.Drawing.Color.White
		Me.lblColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblColor1.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor1.Location = New System.Drawing.Point(212, 72)
		Me.lblColor1.Name = "lblColor1"
		Me.lblColor1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor1.Size = New System.Drawing.Size(45, 21)
		Me.lblColor1.TabIndex = 63
		'
		'lblColor0
		'
		Me.lblColor0.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblColor0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblColor0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor0.Location = New System.Drawing.Point(212, 24)
		Me.lblColor0.Name = "lblColor0"
		Me.lblColor0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor0.Size = New System.Drawing.Size(45, 21)
		Me.lblColor0.TabIndex = 62
		'
		'_Label4_4
		'
		Me._Label4_4.AutoSize = True
		Me._Label4_4.BackColor = System.Drawing.Color.Transparent
		Me._Label4_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_4.Location = New System.Drawing.Point(24, 148)
		Me._Label4_4.Name = "_Label4_4"
		Me._Label4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_4.Size = New System.Drawing.Size(127, 13)
		Me._Label4_4.TabIndex = 61
		Me._Label4_4.Text = "Game variant: comments:"
		'
		'_Label4_3
		'
		Me._Label4_3.AutoSize = True
		Me._Label4_3.BackColor = System.Drawing.Color.Transparent
		Me._Label4_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_3.Location = New System.Drawing.Point(24, 124)
		Me._Label4_3.Name = "_Label4_3"
		Me._Label4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_3.Size = New System.Drawing.Size(110, 13)
		Me._Label4_3.TabIndex = 60
		Me._Label4_3.Text = "Game variant: moves:"
		'
		'_Label4_2
		'
		Me._Label4_2.AutoSize = True
		Me._Label4_2.BackColor = System.Drawing.Color.Transparent
		Me._Label4_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_2.Location = New System.Drawing.Point(24, 100)
		Me._Label4_2.Name = "_Label4_2"
		Me._Label4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_2.Size = New System.Drawing.Size(148, 13)
		Me._Label4_2.TabIndex = 59
		Me._Label4_2.Text = "Game variant: move numbers:"
		'
		'_Label4_1
		'
		Me._Label4_1.AutoSize = True
		Me._Label4_1.BackColor = System.Drawing.Color.Transparent
		Me._Label4_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_1.Location = New System.Drawing.Point(24, 76)
		Me._Label4_1.Name = "_Label4_1"
		Me._Label4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_1.Size = New System.Drawing.Size(136, 13)
		Me._Label4_1.TabIndex = 58
		Me._Label4_1.Text = "Game variant: background:"
		'
		'_Label4_0
		'
		Me._Label4_0.AutoSize = True
		Me._Label4_0.BackColor = System.Drawing.Color.Transparent
		Me._Label4_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label4_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label4_0.Location = New System.Drawing.Point(24, 28)
		Me._Label4_0.Name = "_Label4_0"
		Me._Label4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label4_0.Size = New System.Drawing.Size(98, 13)
		Me._Label4_0.TabIndex = 57
		Me._Label4_0.Text = "Board background:"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.Color.Transparent
		Me.Frame1.Controls.Add(Me.chkPdnAsTable)
		Me.Frame1.Controls.Add(Me.Label33)
		Me.Frame1.Controls.Add(Me.cmbLanguage)
		Me.Frame1.Controls.Add(Me.chkFieldNumbers)
		Me.Frame1.Controls.Add(Me.cmbComment)
		Me.Frame1.Controls.Add(Me.chkPDNShowAll)
		Me.Frame1.Controls.Add(Me.chkHighLight)
		Me.Frame1.Controls.Add(Me.chkStats)
		Me.Frame1.Controls.Add(Me.chkSound)
		Me.Frame1.Controls.Add(Me.cmbTutor)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.Label1)
		Me.Frame1.Controls.Add(Me.Label7)
		Me.Frame1.Controls.Add(Me.Label8)
		Me.Frame1.Controls.Add(Me.lblLanguage)
		Me.Frame1.Controls.Add(Me.Label16)
		Me.Frame1.Controls.Add(Me.lblTutor)
		Me.Frame1.Controls.Add(Me.Label15)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(16, 28)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(413, 207)
		Me.Frame1.TabIndex = 2
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Interface"
		'
		'chkPdnAsTable
		'
		Me.chkPdnAsTable.BackColor = System.Drawing.Color.Transparent
		Me.chkPdnAsTable.Checked = True
		Me.chkPdnAsTable.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkPdnAsTable.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPdnAsTable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPdnAsTable.Location = New System.Drawing.Point(380, 145)
		Me.chkPdnAsTable.Name = "chkPdnAsTable"
		Me.chkPdnAsTable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPdnAsTable.Size = New System.Drawing.Size(20, 17)
		Me.chkPdnAsTable.TabIndex = 20
		Me.chkPdnAsTable.Text = " "
		Me.chkPdnAsTable.UseVisualStyleBackColor = False
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.BackColor = System.Drawing.Color.Transparent
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(232, 147)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(106, 13)
		Me.Label33.TabIndex = 21
		Me.Label33.Text = "Show game as table:"
		'
		'cmbLanguage
		'
		Me.cmbLanguage.BackColor = System.Drawing.SystemColors.Window
		Me.cmbLanguage.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbLanguage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbLanguage.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbLanguage.Location = New System.Drawing.Point(168, 24)
		Me.cmbLanguage.Name = "cmbLanguage"
		Me.cmbLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbLanguage.Size = New System.Drawing.Size(145, 21)
		Me.cmbLanguage.TabIndex = 10
		'
		'chkFieldNumbers
		'
		Me.chkFieldNumbers.BackColor = System.Drawing.Color.Transparent
		Me.chkFieldNumbers.Checked = True
		Me.chkFieldNumbers.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkFieldNumbers.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkFieldNumbers.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFieldNumbers.Location = New System.Drawing.Point(168, 99)
		Me.chkFieldNumbers.Name = "chkFieldNumbers"
		Me.chkFieldNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkFieldNumbers.Size = New System.Drawing.Size(65, 17)
		Me.chkFieldNumbers.TabIndex = 9
		Me.chkFieldNumbers.Text = " "
		Me.chkFieldNumbers.UseVisualStyleBackColor = False
		'
		'cmbComment
		'
		Me.cmbComment.BackColor = System.Drawing.SystemColors.Window
		Me.cmbComment.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbComment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbComment.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbComment.Location = New System.Drawing.Point(168, 48)
		Me.cmbComment.Name = "cmbComment"
		Me.cmbComment.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbComment.Size = New System.Drawing.Size(145, 21)
		Me.cmbComment.TabIndex = 8
		'
		'chkPDNShowAll
		'
		Me.chkPDNShowAll.BackColor = System.Drawing.Color.Transparent
		Me.chkPDNShowAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPDNShowAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPDNShowAll.Location = New System.Drawing.Point(380, 122)
		Me.chkPDNShowAll.Name = "chkPDNShowAll"
		Me.chkPDNShowAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPDNShowAll.Size = New System.Drawing.Size(20, 17)
		Me.chkPDNShowAll.TabIndex = 7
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
		Me.chkHighLight.Location = New System.Drawing.Point(168, 123)
		Me.chkHighLight.Name = "chkHighLight"
		Me.chkHighLight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkHighLight.Size = New System.Drawing.Size(65, 17)
		Me.chkHighLight.TabIndex = 6
		Me.chkHighLight.Text = " "
		Me.chkHighLight.UseVisualStyleBackColor = False
		'
		'chkStats
		'
		Me.chkStats.BackColor = System.Drawing.Color.Transparent
		Me.chkStats.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkStats.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkStats.Location = New System.Drawing.Point(168, 147)
		Me.chkStats.Name = "chkStats"
		Me.chkStats.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkStats.Size = New System.Drawing.Size(65, 17)
		Me.chkStats.TabIndex = 5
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
		Me.chkSound.Location = New System.Drawing.Point(380, 96)
		Me.chkSound.Name = "chkSound"
		Me.chkSound.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSound.Size = New System.Drawing.Size(20, 21)
		Me.chkSound.TabIndex = 4
		Me.chkSound.Text = " "
		Me.chkSound.UseVisualStyleBackColor = False
		'
		'cmbTutor
		'
		Me.cmbTutor.BackColor = System.Drawing.SystemColors.Window
		Me.cmbTutor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbTutor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbTutor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTutor.Location = New System.Drawing.Point(168, 72)
		Me.cmbTutor.Name = "cmbTutor"
		Me.cmbTutor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbTutor.Size = New System.Drawing.Size(145, 21)
		Me.cmbTutor.TabIndex = 3
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(20, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(80, 13)
		Me.Label3.TabIndex = 19
		Me.Label3.Text = "Language/taal:"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(20, 99)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(75, 13)
		Me.Label2.TabIndex = 18
		Me.Label2.Text = "Field numbers:"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(20, 48)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(59, 13)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "Comments:"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.Color.Transparent
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(232, 124)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(96, 13)
		Me.Label7.TabIndex = 16
		Me.Label7.Text = "Show all PDN info:"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.Color.Transparent
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(20, 123)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(99, 13)
		Me.Label8.TabIndex = 15
		Me.Label8.Text = "Highlight last move:"
		'
		'lblLanguage
		'
		Me.lblLanguage.BackColor = System.Drawing.Color.Transparent
		Me.lblLanguage.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLanguage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.lblLanguage.Location = New System.Drawing.Point(312, 24)
		Me.lblLanguage.Name = "lblLanguage"
		Me.lblLanguage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLanguage.Size = New System.Drawing.Size(97, 57)
		Me.lblLanguage.TabIndex = 14
		Me.lblLanguage.Visible = False
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(20, 147)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(92, 13)
		Me.Label16.TabIndex = 13
		Me.Label16.Text = "Detailed statistics:"
		'
		'lblTutor
		'
		Me.lblTutor.AutoSize = True
		Me.lblTutor.BackColor = System.Drawing.Color.Transparent
		Me.lblTutor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTutor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTutor.Location = New System.Drawing.Point(20, 72)
		Me.lblTutor.Name = "lblTutor"
		Me.lblTutor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTutor.Size = New System.Drawing.Size(64, 13)
		Me.lblTutor.TabIndex = 12
		Me.lblTutor.Text = "&Tutor mode:"
		'
		'Label15
		'
		Me.Label15.BackColor = System.Drawing.Color.Transparent
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(232, 99)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(129, 17)
		Me.Label15.TabIndex = 11
		Me.Label15.Text = "&Sound"
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.Controls.Add(Me.Frame3)
		Me._SSTab1_TabPage1.Controls.Add(Me.Frame6)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(789, 469)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "3D-Board"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.lstBoard)
		Me.Frame3.Controls.Add(Me.lstWhite)
		Me.Frame3.Controls.Add(Me.lstBlack)
		Me.Frame3.Controls.Add(Me.Label12)
		Me.Frame3.Controls.Add(Me.Label13)
		Me.Frame3.Controls.Add(Me.Label14)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(16, 28)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(329, 361)
		Me.Frame3.TabIndex = 20
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "3D Board"
		'
		'lstBoard
		'
		Me.lstBoard.BackColor = System.Drawing.SystemColors.Window
		Me.lstBoard.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstBoard.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstBoard.Location = New System.Drawing.Point(12, 36)
		Me.lstBoard.Name = "lstBoard"
		Me.lstBoard.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstBoard.Size = New System.Drawing.Size(149, 264)
		Me.lstBoard.Sorted = True
		Me.lstBoard.TabIndex = 23
		'
		'lstWhite
		'
		Me.lstWhite.BackColor = System.Drawing.SystemColors.Window
		Me.lstWhite.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstWhite.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstWhite.Location = New System.Drawing.Point(168, 36)
		Me.lstWhite.Name = "lstWhite"
		Me.lstWhite.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstWhite.Size = New System.Drawing.Size(149, 108)
		Me.lstWhite.Sorted = True
		Me.lstWhite.TabIndex = 22
		'
		'lstBlack
		'
		Me.lstBlack.BackColor = System.Drawing.SystemColors.Window
		Me.lstBlack.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstBlack.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstBlack.Location = New System.Drawing.Point(168, 192)
		Me.lstBlack.Name = "lstBlack"
		Me.lstBlack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstBlack.Size = New System.Drawing.Size(149, 108)
		Me.lstBlack.Sorted = True
		Me.lstBlack.TabIndex = 21
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(12, 20)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(113, 17)
		Me.Label12.TabIndex = 26
		Me.Label12.Text = "Board"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(164, 20)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(113, 17)
		Me.Label13.TabIndex = 25
		Me.Label13.Text = "White pieces:"
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(168, 172)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(113, 17)
		Me.Label14.TabIndex = 24
		Me.Label14.Text = "Black pieces:"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.chkGraphicsTrans)
		Me.Frame6.Controls.Add(Me.cmbGraphicsAA)
		Me.Frame6.Controls.Add(Me.chkGraphicsShadows)
		Me.Frame6.Controls.Add(Me.Label6)
		Me.Frame6.Controls.Add(Me.Label9)
		Me.Frame6.Controls.Add(Me.Label10)
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(356, 28)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(385, 365)
		Me.Frame6.TabIndex = 49
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Graphics quality"
		'
		'chkGraphicsTrans
		'
		Me.chkGraphicsTrans.BackColor = System.Drawing.Color.Transparent
		Me.chkGraphicsTrans.Checked = True
		Me.chkGraphicsTrans.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkGraphicsTrans.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGraphicsTrans.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGraphicsTrans.Location = New System.Drawing.Point(168, 28)
		Me.chkGraphicsTrans.Name = "chkGraphicsTrans"
		Me.chkGraphicsTrans.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGraphicsTrans.Size = New System.Drawing.Size(89, 17)
		Me.chkGraphicsTrans.TabIndex = 52
		Me.chkGraphicsTrans.UseVisualStyleBackColor = False
		'
		'cmbGraphicsAA
		'
		Me.cmbGraphicsAA.BackColor = System.Drawing.SystemColors.Window
		Me.cmbGraphicsAA.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbGraphicsAA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbGraphicsAA.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbGraphicsAA.Location = New System.Drawing.Point(168, 48)
		Me.cmbGraphicsAA.Name = "cmbGraphicsAA"
		Me.cmbGraphicsAA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbGraphicsAA.Size = New System.Drawing.Size(81, 21)
		Me.cmbGraphicsAA.TabIndex = 51
		'
		'chkGraphicsShadows
		'
		Me.chkGraphicsShadows.BackColor = System.Drawing.Color.Transparent
		Me.chkGraphicsShadows.Checked = True
		Me.chkGraphicsShadows.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkGraphicsShadows.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGraphicsShadows.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGraphicsShadows.Location = New System.Drawing.Point(168, 76)
		Me.chkGraphicsShadows.Name = "chkGraphicsShadows"
		Me.chkGraphicsShadows.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGraphicsShadows.Size = New System.Drawing.Size(89, 17)
		Me.chkGraphicsShadows.TabIndex = 50
		Me.chkGraphicsShadows.UseVisualStyleBackColor = False
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(16, 52)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(145, 17)
		Me.Label6.TabIndex = 55
		Me.Label6.Text = "Use multi-sampling:"
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.Color.Transparent
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(16, 28)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(133, 17)
		Me.Label9.TabIndex = 54
		Me.Label9.Text = "Use transparancy:"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.Color.Transparent
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(16, 76)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(133, 17)
		Me.Label10.TabIndex = 53
		Me.Label10.Text = "Show shadows:"
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage2.Controls.Add(Me.Frame2)
		Me._SSTab1_TabPage2.Controls.Add(Me.Frame5)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(789, 469)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Engine"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.Color.Transparent
		Me.Frame2.Controls.Add(Me.GroupBox2)
		Me.Frame2.Controls.Add(Me.cmbOpt0)
		Me.Frame2.Controls.Add(Me.cmbEngine)
		Me.Frame2.Controls.Add(Me.lblOpt0)
		Me.Frame2.Controls.Add(Me.Label18)
		Me.Frame2.Controls.Add(Me.frameExternal)
		Me.Frame2.Controls.Add(Me.Label5)
		Me.Frame2.Controls.Add(Me.chkOpt0)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(16, 28)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(758, 332)
		Me.Frame2.TabIndex = 32
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Engine"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.lblMemAvailable)
		Me.GroupBox2.Controls.Add(Me.lblTotMem)
		Me.GroupBox2.Controls.Add(Me.Label21)
		Me.GroupBox2.Controls.Add(Me.lblLuMemUsage)
		Me.GroupBox2.Controls.Add(Me.Label11)
		Me.GroupBox2.Location = New System.Drawing.Point(402, 24)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(340, 162)
		Me.GroupBox2.TabIndex = 58
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Engine info"
		'
		'lblMemAvailable
		'
		Me.lblMemAvailable.BackColor = System.Drawing.Color.Transparent
		Me.lblMemAvailable.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMemAvailable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMemAvailable.Location = New System.Drawing.Point(174, 99)
		Me.lblMemAvailable.Name = "lblMemAvailable"
		Me.lblMemAvailable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMemAvailable.Size = New System.Drawing.Size(160, 17)
		Me.lblMemAvailable.TabIndex = 41
		Me.lblMemAvailable.Text = "lblMemAvailable"
		'
		'lblTotMem
		'
		Me.lblTotMem.AutoSize = True
		Me.lblTotMem.BackColor = System.Drawing.Color.Transparent
		Me.lblTotMem.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTotMem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTotMem.Location = New System.Drawing.Point(174, 32)
		Me.lblTotMem.Name = "lblTotMem"
		Me.lblTotMem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTotMem.Size = New System.Drawing.Size(38, 13)
		Me.lblTotMem.TabIndex = 40
		Me.lblTotMem.Text = "?? MB"
		'
		'Label21
		'
		Me.Label21.BackColor = System.Drawing.Color.Transparent
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(18, 99)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(125, 17)
		Me.Label21.TabIndex = 42
		Me.Label21.Text = "Available memory:"
		'
		'lblLuMemUsage
		'
		Me.lblLuMemUsage.BackColor = System.Drawing.Color.Transparent
		Me.lblLuMemUsage.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLuMemUsage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
		Me.lblLuMemUsage.Location = New System.Drawing.Point(174, 49)
		Me.lblLuMemUsage.Name = "lblLuMemUsage"
		Me.lblLuMemUsage.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLuMemUsage.Size = New System.Drawing.Size(149, 42)
		Me.lblLuMemUsage.TabIndex = 43
		Me.lblLuMemUsage.Text = "lblMemUsage"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(18, 32)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(115, 13)
		Me.Label11.TabIndex = 44
		Me.Label11.Text = "Current memory usage:"
		'
		'cmbOpt0
		'
		Me.cmbOpt0.BackColor = System.Drawing.SystemColors.Window
		Me.cmbOpt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbOpt0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbOpt0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbOpt0.Location = New System.Drawing.Point(215, 53)
		Me.cmbOpt0.Name = "cmbOpt0"
		Me.cmbOpt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbOpt0.Size = New System.Drawing.Size(157, 21)
		Me.cmbOpt0.TabIndex = 39
		Me.cmbOpt0.Visible = False
		'
		'cmbEngine
		'
		Me.cmbEngine.BackColor = System.Drawing.SystemColors.Window
		Me.cmbEngine.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbEngine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbEngine.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbEngine.Location = New System.Drawing.Point(215, 29)
		Me.cmbEngine.Name = "cmbEngine"
		Me.cmbEngine.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbEngine.Size = New System.Drawing.Size(157, 21)
		Me.cmbEngine.TabIndex = 35
		'
		'lblOpt0
		'
		Me.lblOpt0.BackColor = System.Drawing.Color.Transparent
		Me.lblOpt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOpt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOpt0.Location = New System.Drawing.Point(20, 56)
		Me.lblOpt0.Name = "lblOpt0"
		Me.lblOpt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOpt0.Size = New System.Drawing.Size(149, 21)
		Me.lblOpt0.TabIndex = 47
		Me.lblOpt0.Text = "Hash table size:"
		Me.lblOpt0.Visible = False
		'
		'Label18
		'
		Me.Label18.BackColor = System.Drawing.Color.Transparent
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(20, 32)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(149, 17)
		Me.Label18.TabIndex = 46
		Me.Label18.Text = "Engine:"
		'
		'frameExternal
		'
		Me.frameExternal.Controls.Add(Me.Label29)
		Me.frameExternal.Controls.Add(Me.txtParameters)
		Me.frameExternal.Controls.Add(Me.Label19)
		Me.frameExternal.Controls.Add(Me.txtExternalExe)
		Me.frameExternal.Controls.Add(Me.Label28)
		Me.frameExternal.Controls.Add(Me.cmdOpenExternal)
		Me.frameExternal.Controls.Add(Me.txtIP)
		Me.frameExternal.Controls.Add(Me.txtPort)
		Me.frameExternal.Controls.Add(Me.Label27)
		Me.frameExternal.Location = New System.Drawing.Point(402, 192)
		Me.frameExternal.Name = "frameExternal"
		Me.frameExternal.Size = New System.Drawing.Size(340, 123)
		Me.frameExternal.TabIndex = 57
		Me.frameExternal.TabStop = False
		Me.frameExternal.Text = "External engine"
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.BackColor = System.Drawing.Color.Transparent
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(212, 67)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(63, 13)
		Me.Label29.TabIndex = 56
		Me.Label29.Text = "Parameters:"
		'
		'txtParameters
		'
		Me.txtParameters.AcceptsReturn = True
		Me.txtParameters.BackColor = System.Drawing.SystemColors.Window
		Me.txtParameters.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtParameters.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtParameters.Location = New System.Drawing.Point(215, 87)
		Me.txtParameters.MaxLength = 0
		Me.txtParameters.Name = "txtParameters"
		Me.txtParameters.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtParameters.Size = New System.Drawing.Size(108, 20)
		Me.txtParameters.TabIndex = 57
		'
		'Label19
		'
		Me.Label19.BackColor = System.Drawing.Color.Transparent
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(13, 21)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(77, 17)
		Me.Label19.TabIndex = 45
		Me.Label19.Text = "IP-address:"
		'
		'txtExternalExe
		'
		Me.txtExternalExe.AcceptsReturn = True
		Me.txtExternalExe.BackColor = System.Drawing.SystemColors.Window
		Me.txtExternalExe.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtExternalExe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtExternalExe.Location = New System.Drawing.Point(14, 87)
		Me.txtExternalExe.MaxLength = 0
		Me.txtExternalExe.Name = "txtExternalExe"
		Me.txtExternalExe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtExternalExe.Size = New System.Drawing.Size(163, 20)
		Me.txtExternalExe.TabIndex = 52
		'
		'Label28
		'
		Me.Label28.BackColor = System.Drawing.Color.Transparent
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(13, 67)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(212, 17)
		Me.Label28.TabIndex = 55
		Me.Label28.Text = "Executable:"
		'
		'cmdOpenExternal
		'
		Me.cmdOpenExternal.Location = New System.Drawing.Point(183, 86)
		Me.cmdOpenExternal.Name = "cmdOpenExternal"
		Me.cmdOpenExternal.Size = New System.Drawing.Size(26, 21)
		Me.cmdOpenExternal.TabIndex = 53
		Me.cmdOpenExternal.Text = "..."
		Me.cmdOpenExternal.UseVisualStyleBackColor = True
		'
		'txtIP
		'
		Me.txtIP.AcceptsReturn = True
		Me.txtIP.BackColor = System.Drawing.SystemColors.Window
		Me.txtIP.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIP.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIP.Location = New System.Drawing.Point(13, 38)
		Me.txtIP.MaxLength = 0
		Me.txtIP.Name = "txtIP"
		Me.txtIP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIP.Size = New System.Drawing.Size(91, 20)
		Me.txtIP.TabIndex = 34
		'
		'txtPort
		'
		Me.txtPort.AcceptsReturn = True
		Me.txtPort.BackColor = System.Drawing.SystemColors.Window
		Me.txtPort.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPort.Location = New System.Drawing.Point(107, 38)
		Me.txtPort.MaxLength = 0
		Me.txtPort.Name = "txtPort"
		Me.txtPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPort.Size = New System.Drawing.Size(41, 20)
		Me.txtPort.TabIndex = 33
		Me.txtPort.Text = "27533"
		'
		'Label27
		'
		Me.Label27.BackColor = System.Drawing.Color.Transparent
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(104, 21)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(39, 17)
		Me.Label27.TabIndex = 54
		Me.Label27.Text = "Port:"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.Color.Transparent
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label5.Location = New System.Drawing.Point(375, 57)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(69, 21)
		Me.Label5.TabIndex = 48
		Me.Label5.Text = "MB"
		'
		'chkOpt0
		'
		Me.chkOpt0.BackColor = System.Drawing.SystemColors.Control
		Me.chkOpt0.Checked = True
		Me.chkOpt0.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkOpt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkOpt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkOpt0.Location = New System.Drawing.Point(379, 81)
		Me.chkOpt0.Name = "chkOpt0"
		Me.chkOpt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkOpt0.Size = New System.Drawing.Size(65, 17)
		Me.chkOpt0.TabIndex = 38
		Me.chkOpt0.Text = " "
		Me.chkOpt0.UseVisualStyleBackColor = False
		Me.chkOpt0.Visible = False
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.Color.Transparent
		Me.Frame5.Controls.Add(Me.chkDeleteDTW)
		Me.Frame5.Controls.Add(Me.chkUseDB)
		Me.Frame5.Controls.Add(Me.cmdGenerate)
		Me.Frame5.Controls.Add(Me.Label17)
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(16, 366)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(712, 90)
		Me.Frame5.TabIndex = 27
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Endgame databases"
		'
		'chkDeleteDTW
		'
		Me.chkDeleteDTW.BackColor = System.Drawing.Color.Transparent
		Me.chkDeleteDTW.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.chkDeleteDTW.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDeleteDTW.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDeleteDTW.Location = New System.Drawing.Point(20, 44)
		Me.chkDeleteDTW.Name = "chkDeleteDTW"
		Me.chkDeleteDTW.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDeleteDTW.Size = New System.Drawing.Size(247, 21)
		Me.chkDeleteDTW.TabIndex = 30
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
		Me.chkUseDB.Location = New System.Drawing.Point(20, 20)
		Me.chkUseDB.Name = "chkUseDB"
		Me.chkUseDB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUseDB.Size = New System.Drawing.Size(247, 21)
		Me.chkUseDB.TabIndex = 29
		Me.chkUseDB.Text = "Use endgame databases"
		Me.chkUseDB.UseVisualStyleBackColor = False
		'
		'cmdGenerate
		'
		Me.cmdGenerate.BackColor = System.Drawing.SystemColors.Control
		Me.cmdGenerate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGenerate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGenerate.Location = New System.Drawing.Point(332, 17)
		Me.cmdGenerate.Name = "cmdGenerate"
		Me.cmdGenerate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGenerate.Size = New System.Drawing.Size(161, 25)
		Me.cmdGenerate.TabIndex = 28
		Me.cmdGenerate.Text = "Create endgame databases"
		Me.cmdGenerate.UseVisualStyleBackColor = False
		'
		'Label17
		'
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.Label17.Location = New System.Drawing.Point(328, 48)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(177, 36)
		Me.Label17.TabIndex = 31
		Me.Label17.Text = "Click button to create the databases"
		'
		'TabDebug
		'
		Me.TabDebug.Controls.Add(Me.GroupBox1)
		Me.TabDebug.Location = New System.Drawing.Point(4, 22)
		Me.TabDebug.Name = "TabDebug"
		Me.TabDebug.Size = New System.Drawing.Size(789, 469)
		Me.TabDebug.TabIndex = 3
		Me.TabDebug.Text = "Debug"
		Me.TabDebug.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.chkAutoReconnect)
		Me.GroupBox1.Controls.Add(Me.Label31)
		Me.GroupBox1.Controls.Add(Me.chkInfTimeout)
		Me.GroupBox1.Controls.Add(Me.Label30)
		Me.GroupBox1.Controls.Add(Me.chkEngineVisible)
		Me.GroupBox1.Controls.Add(Me.txtStartupScript)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.Label32)
		Me.GroupBox1.Location = New System.Drawing.Point(16, 28)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(709, 424)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Debug"
		'
		'chkAutoReconnect
		'
		Me.chkAutoReconnect.AutoSize = True
		Me.chkAutoReconnect.Location = New System.Drawing.Point(289, 83)
		Me.chkAutoReconnect.Name = "chkAutoReconnect"
		Me.chkAutoReconnect.Size = New System.Drawing.Size(15, 14)
		Me.chkAutoReconnect.TabIndex = 55
		Me.chkAutoReconnect.UseVisualStyleBackColor = True
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.Location = New System.Drawing.Point(33, 60)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(117, 13)
		Me.Label31.TabIndex = 54
		Me.Label31.Text = "No connection timeout:"
		'
		'chkInfTimeout
		'
		Me.chkInfTimeout.AutoSize = True
		Me.chkInfTimeout.Location = New System.Drawing.Point(289, 59)
		Me.chkInfTimeout.Name = "chkInfTimeout"
		Me.chkInfTimeout.Size = New System.Drawing.Size(15, 14)
		Me.chkInfTimeout.TabIndex = 53
		Me.chkInfTimeout.UseVisualStyleBackColor = True
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.Location = New System.Drawing.Point(33, 38)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(75, 13)
		Me.Label30.TabIndex = 52
		Me.Label30.Text = "Visible engine:"
		'
		'chkEngineVisible
		'
		Me.chkEngineVisible.AutoSize = True
		Me.chkEngineVisible.Location = New System.Drawing.Point(289, 37)
		Me.chkEngineVisible.Name = "chkEngineVisible"
		Me.chkEngineVisible.Size = New System.Drawing.Size(15, 14)
		Me.chkEngineVisible.TabIndex = 51
		Me.chkEngineVisible.UseVisualStyleBackColor = True
		'
		'txtStartupScript
		'
		Me.txtStartupScript.Location = New System.Drawing.Point(289, 115)
		Me.txtStartupScript.Multiline = True
		Me.txtStartupScript.Name = "txtStartupScript"
		Me.txtStartupScript.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtStartupScript.Size = New System.Drawing.Size(371, 116)
		Me.txtStartupScript.TabIndex = 50
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(33, 115)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(125, 17)
		Me.Label4.TabIndex = 49
		Me.Label4.Text = "Startup script:"
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.Location = New System.Drawing.Point(33, 84)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(158, 13)
		Me.Label32.TabIndex = 56
		Me.Label32.Text = "Automatically reconnect engine:"
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(621, 509)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(89, 29)
		Me.cmdClose.TabIndex = 0
		Me.cmdClose.Text = "&Save"
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(716, 509)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(89, 29)
		Me.cmdCancel.TabIndex = 2
		Me.cmdCancel.Text = "&Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'OpenFileDialog1
		'
		Me.OpenFileDialog1.FileName = "OpenFileDialog1"
		'
		'frmOptions
		'
		Me.AcceptButton = Me.cmdClose
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.cmdClose
		Me.ClientSize = New System.Drawing.Size(821, 550)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.cmdClose)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Location = New System.Drawing.Point(3, 29)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmOptions"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Options"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me.Frame8.ResumeLayout(False)
		Me.Frame7.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.frameExternal.ResumeLayout(False)
		Me.frameExternal.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.TabDebug.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
