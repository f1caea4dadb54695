<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmTutor
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents lblMessage As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdUndo As System.Windows.Forms.Button
	Public WithEvents cmdContinue As System.Windows.Forms.Button
	Public WithEvents cmdHint As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTutor))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.cmdUndo = New System.Windows.Forms.Button()
        Me.cmdContinue = New System.Windows.Forms.Button()
        Me.cmdHint = New System.Windows.Forms.Button()
        Me.lnkSettings = New System.Windows.Forms.LinkLabel()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.lblMessage)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(253, 69)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Location = New System.Drawing.Point(4, 12)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMessage.Size = New System.Drawing.Size(245, 53)
        Me.lblMessage.TabIndex = 5
        Me.lblMessage.Text = "Are you sure about that?"
        '
        'cmdUndo
        '
        Me.cmdUndo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdUndo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUndo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUndo.Location = New System.Drawing.Point(16, 156)
        Me.cmdUndo.Name = "cmdUndo"
        Me.cmdUndo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUndo.Size = New System.Drawing.Size(253, 25)
        Me.cmdUndo.TabIndex = 2
        Me.cmdUndo.Text = "OK, I'll take that back"
        Me.cmdUndo.UseVisualStyleBackColor = False
        '
        'cmdContinue
        '
        Me.cmdContinue.BackColor = System.Drawing.SystemColors.Control
        Me.cmdContinue.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdContinue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdContinue.Location = New System.Drawing.Point(16, 120)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdContinue.Size = New System.Drawing.Size(253, 25)
        Me.cmdContinue.TabIndex = 1
        Me.cmdContinue.Text = "I do not believe you, game on ..."
        Me.cmdContinue.UseVisualStyleBackColor = False
        '
        'cmdHint
        '
        Me.cmdHint.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHint.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHint.Location = New System.Drawing.Point(16, 84)
        Me.cmdHint.Name = "cmdHint"
        Me.cmdHint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHint.Size = New System.Drawing.Size(253, 25)
        Me.cmdHint.TabIndex = 0
        Me.cmdHint.Text = "Give me a hint"
        Me.cmdHint.UseVisualStyleBackColor = False
        '
        'lnkSettings
        '
        Me.lnkSettings.AutoSize = True
        Me.lnkSettings.BackColor = System.Drawing.Color.Transparent
        Me.lnkSettings.Location = New System.Drawing.Point(9, 185)
        Me.lnkSettings.Name = "lnkSettings"
        Me.lnkSettings.Size = New System.Drawing.Size(45, 13)
        Me.lnkSettings.TabIndex = 5
        Me.lnkSettings.TabStop = True
        Me.lnkSettings.Text = "Settings"
        '
        'frmTutor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(286, 200)
        Me.Controls.Add(Me.lnkSettings)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdUndo)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.cmdHint)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(400, 400)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTutor"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tutor"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lnkSettings As LinkLabel
#End Region
End Class
