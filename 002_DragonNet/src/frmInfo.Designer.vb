<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmInfo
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
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents lblVersion As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfo))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.lblVersion = New System.Windows.Forms.Label
		Me.linkWebsite = New System.Windows.Forms.LinkLabel
		Me.linkClose = New System.Windows.Forms.LinkLabel
		Me.SuspendLayout()
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 1
		Me.lblVersion.BackColor = System.Drawing.Color.Transparent
		Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVersion.ForeColor = System.Drawing.Color.FromARGB(255, 180, 0)
		Me.lblVersion.Location = New System.Drawing.Point(2, 89)
		Me.lblVersion.Name = "lblVersion"
		Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVersion.Size = New System.Drawing.Size(501, 39)
		Me.lblVersion.TabIndex = 0
		Me.lblVersion.Text = "Version x.y.z"
		Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.linkWebsite.AutoSize = True
		Me.linkWebsite.BackColor = System.Drawing.Color.Transparent
		Me.linkWebsite.LinkColor = System.Drawing.Color.FromARGB(255, 180, 0)
		Me.linkWebsite.Location = New System.Drawing.Point(12, 180)
		Me.linkWebsite.Name = "linkWebsite"
		Me.linkWebsite.Size = New System.Drawing.Size(46, 13)
		Me.linkWebsite.TabIndex = 4
		Me.linkWebsite.TabStop = True
		Me.linkWebsite.Text = "Website"
		Me.linkClose.AutoSize = True
		Me.linkClose.BackColor = System.Drawing.Color.Transparent
		Me.linkClose.LinkColor = System.Drawing.Color.FromARGB(255, 180, 0)
		Me.linkClose.Location = New System.Drawing.Point(451, 180)
		Me.linkClose.Name = "linkClose"
		Me.linkClose.Size = New System.Drawing.Size(33, 13)
		Me.linkClose.TabIndex = 5
		Me.linkClose.TabStop = True
		Me.linkClose.Text = "Close"
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
		Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.ClientSize = New System.Drawing.Size(506, 226)
		Me.ControlBox = False
		Me.Controls.Add(linkClose)
		Me.Controls.Add(linkWebsite)
		Me.Controls.Add(lblVersion)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 3)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmInfo"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
	Friend WithEvents linkWebsite As System.Windows.Forms.LinkLabel
	Friend WithEvents linkClose As System.Windows.Forms.LinkLabel
#End Region 
End Class
