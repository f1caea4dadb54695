<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalyseGame
	Inherits System.Windows.Forms.Form
	
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
		MyBase.Dispose(Disposing)
	End Sub
	
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdOut As System.Windows.Forms.Button
    Public WithEvents cmdIn As System.Windows.Forms.Button
    Public WithEvents chkBatchMode As System.Windows.Forms.CheckBox
    Public WithEvents cmbTime As System.Windows.Forms.ComboBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdStart As System.Windows.Forms.Button
    Public WithEvents cmbThreshold As System.Windows.Forms.ComboBox
    Public WithEvents _chkPlayer_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkPlayer_0 As System.Windows.Forms.CheckBox
    Public WithEvents lblOutfile As System.Windows.Forms.Label
    Public WithEvents lblOut As System.Windows.Forms.Label
    Public WithEvents lblInFile As System.Windows.Forms.Label
    Public WithEvents lblIn As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _Label1_1 As System.Windows.Forms.Label
    Public WithEvents _Label1_0 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOut = New System.Windows.Forms.Button()
        Me.cmdIn = New System.Windows.Forms.Button()
        Me.chkBatchMode = New System.Windows.Forms.CheckBox()
        Me.cmbTime = New System.Windows.Forms.ComboBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmbThreshold = New System.Windows.Forms.ComboBox()
        Me._chkPlayer_1 = New System.Windows.Forms.CheckBox()
        Me._chkPlayer_0 = New System.Windows.Forms.CheckBox()
        Me.lblOutfile = New System.Windows.Forms.Label()
        Me.lblOut = New System.Windows.Forms.Label()
        Me.lblInFile = New System.Windows.Forms.Label()
        Me.lblIn = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdOut
        '
        Me.cmdOut.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOut.Location = New System.Drawing.Point(152, 192)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOut.Size = New System.Drawing.Size(74, 25)
        Me.cmdOut.TabIndex = 18
        Me.cmdOut.Text = "&Select"
        Me.cmdOut.UseVisualStyleBackColor = False
        Me.cmdOut.Visible = False
        '
        'cmdIn
        '
        Me.cmdIn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIn.Location = New System.Drawing.Point(152, 160)
        Me.cmdIn.Name = "cmdIn"
        Me.cmdIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIn.Size = New System.Drawing.Size(74, 25)
        Me.cmdIn.TabIndex = 15
        Me.cmdIn.Text = "&Select"
        Me.cmdIn.UseVisualStyleBackColor = False
        Me.cmdIn.Visible = False
        '
        'chkBatchMode
        '
        Me.chkBatchMode.BackColor = System.Drawing.Color.Transparent
        Me.chkBatchMode.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBatchMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBatchMode.Location = New System.Drawing.Point(156, 131)
        Me.chkBatchMode.Name = "chkBatchMode"
        Me.chkBatchMode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBatchMode.Size = New System.Drawing.Size(113, 17)
        Me.chkBatchMode.TabIndex = 11
        Me.chkBatchMode.Text = " "
        Me.chkBatchMode.UseVisualStyleBackColor = False
        Me.chkBatchMode.Visible = False
        '
        'cmbTime
        '
        Me.cmbTime.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTime.Location = New System.Drawing.Point(156, 100)
        Me.cmbTime.Name = "cmbTime"
        Me.cmbTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTime.Size = New System.Drawing.Size(105, 21)
        Me.cmbTime.TabIndex = 10
        Me.cmbTime.Text = "Combo1"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(459, 140)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 7
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdStart
        '
        Me.cmdStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStart.Location = New System.Drawing.Point(371, 140)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStart.Size = New System.Drawing.Size(81, 25)
        Me.cmdStart.TabIndex = 6
        Me.cmdStart.Text = "&Start"
        Me.cmdStart.UseVisualStyleBackColor = False
        '
        'cmbThreshold
        '
        Me.cmbThreshold.BackColor = System.Drawing.SystemColors.Window
        Me.cmbThreshold.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbThreshold.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbThreshold.Location = New System.Drawing.Point(156, 72)
        Me.cmbThreshold.Name = "cmbThreshold"
        Me.cmbThreshold.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbThreshold.Size = New System.Drawing.Size(105, 21)
        Me.cmbThreshold.TabIndex = 5
        Me.cmbThreshold.Text = "Combo1"
        '
        '_chkPlayer_1
        '
        Me._chkPlayer_1.BackColor = System.Drawing.Color.Transparent
        Me._chkPlayer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPlayer_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkPlayer_1.Location = New System.Drawing.Point(156, 48)
        Me._chkPlayer_1.Name = "_chkPlayer_1"
        Me._chkPlayer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPlayer_1.Size = New System.Drawing.Size(45, 17)
        Me._chkPlayer_1.TabIndex = 3
        Me._chkPlayer_1.Text = " "
        Me._chkPlayer_1.UseVisualStyleBackColor = False
        '
        '_chkPlayer_0
        '
        Me._chkPlayer_0.BackColor = System.Drawing.Color.Transparent
        Me._chkPlayer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkPlayer_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkPlayer_0.Location = New System.Drawing.Point(156, 20)
        Me._chkPlayer_0.Name = "_chkPlayer_0"
        Me._chkPlayer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkPlayer_0.Size = New System.Drawing.Size(45, 17)
        Me._chkPlayer_0.TabIndex = 1
        Me._chkPlayer_0.Text = " "
        Me._chkPlayer_0.UseVisualStyleBackColor = False
        '
        'lblOutfile
        '
        Me.lblOutfile.BackColor = System.Drawing.Color.Transparent
        Me.lblOutfile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOutfile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOutfile.Location = New System.Drawing.Point(232, 196)
        Me.lblOutfile.Name = "lblOutfile"
        Me.lblOutfile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOutfile.Size = New System.Drawing.Size(312, 25)
        Me.lblOutfile.TabIndex = 17
        Me.lblOutfile.Text = "..."
        Me.lblOutfile.Visible = False
        '
        'lblOut
        '
        Me.lblOut.AutoSize = True
        Me.lblOut.BackColor = System.Drawing.Color.Transparent
        Me.lblOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOut.Location = New System.Drawing.Point(20, 192)
        Me.lblOut.Name = "lblOut"
        Me.lblOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOut.Size = New System.Drawing.Size(58, 13)
        Me.lblOut.TabIndex = 16
        Me.lblOut.Text = "Output file:"
        Me.lblOut.Visible = False
        '
        'lblInFile
        '
        Me.lblInFile.BackColor = System.Drawing.Color.Transparent
        Me.lblInFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInFile.Location = New System.Drawing.Point(232, 164)
        Me.lblInFile.Name = "lblInFile"
        Me.lblInFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInFile.Size = New System.Drawing.Size(312, 25)
        Me.lblInFile.TabIndex = 14
        Me.lblInFile.Text = "..."
        Me.lblInFile.Visible = False
        '
        'lblIn
        '
        Me.lblIn.AutoSize = True
        Me.lblIn.BackColor = System.Drawing.Color.Transparent
        Me.lblIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIn.Location = New System.Drawing.Point(20, 163)
        Me.lblIn.Name = "lblIn"
        Me.lblIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblIn.Size = New System.Drawing.Size(50, 13)
        Me.lblIn.TabIndex = 13
        Me.lblIn.Text = "Input file:"
        Me.lblIn.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(20, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Batch mode:"
        Me.Label5.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(20, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Analyse time:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(284, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(133, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Value of checker = 1.000"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(20, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Threshold:"
        '
        '_Label1_1
        '
        Me._Label1_1.AutoSize = True
        Me._Label1_1.BackColor = System.Drawing.Color.Transparent
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(20, 48)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(110, 13)
        Me._Label1_1.TabIndex = 2
        Me._Label1_1.Text = "Analyse black moves:"
        '
        '_Label1_0
        '
        Me._Label1_0.AutoSize = True
        Me._Label1_0.BackColor = System.Drawing.Color.Transparent
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(20, 20)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(109, 13)
        Me._Label1_0.TabIndex = 0
        Me._Label1_0.Text = "Analyse white moves:"
        '
        'frmAnalyseGame
        '
        Me.AcceptButton = Me.cmdStart
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(552, 174)
        Me.Controls.Add(Me.cmdOut)
        Me.Controls.Add(Me.cmdIn)
        Me.Controls.Add(Me.chkBatchMode)
        Me.Controls.Add(Me.cmbTime)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.cmbThreshold)
        Me.Controls.Add(Me._chkPlayer_1)
        Me.Controls.Add(Me._chkPlayer_0)
        Me.Controls.Add(Me.lblOutfile)
        Me.Controls.Add(Me.lblOut)
        Me.Controls.Add(Me.lblInFile)
        Me.Controls.Add(Me.lblIn)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmAnalyseGame"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Analyse game"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
