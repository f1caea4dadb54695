<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSandbox
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ElementHost1 = New System.Windows.Forms.Integration.ElementHost()
        Me.CtlAskTime1 = New DragonNet.ctlAskTime()
        Me.CtlInterface1 = New DragonNet.ctlInterface()
        Me.CtlOptions1 = New DragonNet.ctlOptions()
        Me.CtlGame1 = New DragonNet.ctlGame()
        Me.SuspendLayout()
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Red
        Me.Splitter1.Location = New System.Drawing.Point(0, 24)
        Me.Splitter1.Margin = New System.Windows.Forms.Padding(4)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(13, 883)
        Me.Splitter1.TabIndex = 0
        Me.Splitter1.TabStop = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(840, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(416, 295)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(4)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(239, 234)
        Me.TreeView1.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(560, 399)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(157, 41)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ElementHost1
        '
        Me.ElementHost1.AutoSize = True
        Me.ElementHost1.Location = New System.Drawing.Point(120, 308)
        Me.ElementHost1.Margin = New System.Windows.Forms.Padding(4)
        Me.ElementHost1.Name = "ElementHost1"
        Me.ElementHost1.Size = New System.Drawing.Size(591, 207)
        Me.ElementHost1.TabIndex = 7
        Me.ElementHost1.Text = "ElementHost1"
        Me.ElementHost1.Child = Me.CtlAskTime1
        '
        'CtlInterface1
        '
        Me.CtlInterface1.AxWinsock1 = Nothing
        Me.CtlInterface1.Location = New System.Drawing.Point(503, 62)
        Me.CtlInterface1.Margin = New System.Windows.Forms.Padding(5)
        Me.CtlInterface1.Name = "CtlInterface1"
        Me.CtlInterface1.Size = New System.Drawing.Size(308, 236)
        Me.CtlInterface1.TabIndex = 6
        '
        'CtlOptions1
        '
        Me.CtlOptions1.Location = New System.Drawing.Point(21, 11)
        Me.CtlOptions1.Margin = New System.Windows.Forms.Padding(5)
        Me.CtlOptions1.Name = "CtlOptions1"
        Me.CtlOptions1.Size = New System.Drawing.Size(431, 695)
        Me.CtlOptions1.TabIndex = 2
        '
        'CtlGame1
        '
        Me.CtlGame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CtlGame1.Location = New System.Drawing.Point(547, 0)
        Me.CtlGame1.Margin = New System.Windows.Forms.Padding(5)
        Me.CtlGame1.Name = "CtlGame1"
        Me.CtlGame1.Size = New System.Drawing.Size(296, 299)
        Me.CtlGame1.TabIndex = 1
        '
        'frmSandbox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 907)
        Me.Controls.Add(Me.ElementHost1)
        Me.Controls.Add(Me.CtlInterface1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.CtlOptions1)
        Me.Controls.Add(Me.CtlGame1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmSandbox"
        Me.Text = "frmSandbox"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents CtlGame1 As ctlGame
    Friend WithEvents CtlOptions1 As ctlOptions
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Button1 As Button
    Friend WithEvents CtlInterface1 As ctlInterface
    Friend WithEvents ElementHost1 As Integration.ElementHost
    Friend CtlAskTime1 As ctlAskTime
#End Region
End Class
