<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmController
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmController))
        Me.cmdPause = New System.Windows.Forms.Button()
        Me.cmdTerminate = New System.Windows.Forms.Button()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txtThread = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRemoteServer1 = New System.Windows.Forms.TextBox()
        Me.txtRemoteThreads1 = New System.Windows.Forms.TextBox()
        Me.cmdConnect1 = New System.Windows.Forms.Button()
        Me.chkAutoConnect = New System.Windows.Forms.CheckBox()
        Me.lblDateTime = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.txtArg1 = New System.Windows.Forms.TextBox()
        Me.panelCPU = New System.Windows.Forms.Panel()
        Me.lblActive = New System.Windows.Forms.Label()
        Me.lblActiveLab = New System.Windows.Forms.Label()
        Me.lblAnchor = New System.Windows.Forms.Label()
        Me.lblDateEnd = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDateStart = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtExe = New System.Windows.Forms.TextBox()
        Me.txtExeDate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCPU.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdPause
        '
        Me.cmdPause.Location = New System.Drawing.Point(18, 66)
        Me.cmdPause.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdPause.Name = "cmdPause"
        Me.cmdPause.Size = New System.Drawing.Size(216, 32)
        Me.cmdPause.TabIndex = 1
        Me.cmdPause.Text = "Pause"
        Me.cmdPause.UseVisualStyleBackColor = True
        '
        'cmdTerminate
        '
        Me.cmdTerminate.Location = New System.Drawing.Point(18, 105)
        Me.cmdTerminate.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdTerminate.Name = "cmdTerminate"
        Me.cmdTerminate.Size = New System.Drawing.Size(216, 32)
        Me.cmdTerminate.TabIndex = 2
        Me.cmdTerminate.Text = "Terminate"
        Me.cmdTerminate.UseVisualStyleBackColor = True
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(18, 26)
        Me.cmdStart.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(216, 32)
        Me.cmdStart.TabIndex = 0
        Me.cmdStart.Text = "Start"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'txtThread
        '
        Me.txtThread.Location = New System.Drawing.Point(132, 177)
        Me.txtThread.Margin = New System.Windows.Forms.Padding(4)
        Me.txtThread.Name = "txtThread"
        Me.txtThread.Size = New System.Drawing.Size(120, 22)
        Me.txtThread.TabIndex = 3
        Me.txtThread.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 180)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Threads:"
        '
        'txtRemoteServer1
        '
        Me.txtRemoteServer1.Location = New System.Drawing.Point(27, 22)
        Me.txtRemoteServer1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRemoteServer1.Name = "txtRemoteServer1"
        Me.txtRemoteServer1.Size = New System.Drawing.Size(157, 22)
        Me.txtRemoteServer1.TabIndex = 5
        Me.txtRemoteServer1.Text = "192.168.178.24:27534"
        '
        'txtRemoteThreads1
        '
        Me.txtRemoteThreads1.Location = New System.Drawing.Point(192, 23)
        Me.txtRemoteThreads1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRemoteThreads1.Name = "txtRemoteThreads1"
        Me.txtRemoteThreads1.Size = New System.Drawing.Size(41, 22)
        Me.txtRemoteThreads1.TabIndex = 6
        Me.txtRemoteThreads1.Text = "8"
        '
        'cmdConnect1
        '
        Me.cmdConnect1.Location = New System.Drawing.Point(252, 22)
        Me.cmdConnect1.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdConnect1.Name = "cmdConnect1"
        Me.cmdConnect1.Size = New System.Drawing.Size(100, 25)
        Me.cmdConnect1.TabIndex = 7
        Me.cmdConnect1.Text = "Connect"
        Me.cmdConnect1.UseVisualStyleBackColor = True
        '
        'chkAutoConnect
        '
        Me.chkAutoConnect.AutoSize = True
        Me.chkAutoConnect.Location = New System.Drawing.Point(27, 54)
        Me.chkAutoConnect.Margin = New System.Windows.Forms.Padding(4)
        Me.chkAutoConnect.Name = "chkAutoConnect"
        Me.chkAutoConnect.Size = New System.Drawing.Size(100, 21)
        Me.chkAutoConnect.TabIndex = 8
        Me.chkAutoConnect.Text = "CheckBox1"
        Me.chkAutoConnect.UseVisualStyleBackColor = True
        '
        'lblDateTime
        '
        Me.lblDateTime.AutoSize = True
        Me.lblDateTime.Location = New System.Drawing.Point(217, 55)
        Me.lblDateTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDateTime.Name = "lblDateTime"
        Me.lblDateTime.Size = New System.Drawing.Size(20, 17)
        Me.lblDateTime.TabIndex = 9
        Me.lblDateTime.Text = "..."
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 2000
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'txtArg1
        '
        Me.txtArg1.Location = New System.Drawing.Point(132, 207)
        Me.txtArg1.Margin = New System.Windows.Forms.Padding(4)
        Me.txtArg1.Name = "txtArg1"
        Me.txtArg1.Size = New System.Drawing.Size(120, 22)
        Me.txtArg1.TabIndex = 15
        Me.txtArg1.Text = "1000"
        '
        'panelCPU
        '
        Me.panelCPU.BackColor = System.Drawing.Color.White
        Me.panelCPU.Controls.Add(Me.lblActive)
        Me.panelCPU.Controls.Add(Me.lblActiveLab)
        Me.panelCPU.Controls.Add(Me.lblAnchor)
        Me.panelCPU.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelCPU.Location = New System.Drawing.Point(605, 38)
        Me.panelCPU.Name = "panelCPU"
        Me.panelCPU.Size = New System.Drawing.Size(294, 587)
        Me.panelCPU.TabIndex = 16
        '
        'lblActive
        '
        Me.lblActive.AutoSize = True
        Me.lblActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActive.Location = New System.Drawing.Point(71, 559)
        Me.lblActive.Name = "lblActive"
        Me.lblActive.Size = New System.Drawing.Size(23, 17)
        Me.lblActive.TabIndex = 6
        Me.lblActive.Text = "..."
        '
        'lblActiveLab
        '
        Me.lblActiveLab.AutoSize = True
        Me.lblActiveLab.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActiveLab.Location = New System.Drawing.Point(15, 559)
        Me.lblActiveLab.Name = "lblActiveLab"
        Me.lblActiveLab.Size = New System.Drawing.Size(50, 17)
        Me.lblActiveLab.TabIndex = 5
        Me.lblActiveLab.Text = "Active:"
        '
        'lblAnchor
        '
        Me.lblAnchor.AutoSize = True
        Me.lblAnchor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnchor.Location = New System.Drawing.Point(15, 10)
        Me.lblAnchor.Name = "lblAnchor"
        Me.lblAnchor.Size = New System.Drawing.Size(16, 17)
        Me.lblAnchor.TabIndex = 4
        Me.lblAnchor.Text = "[]"
        Me.lblAnchor.Visible = False
        '
        'lblDateEnd
        '
        Me.lblDateEnd.AutoSize = True
        Me.lblDateEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateEnd.Location = New System.Drawing.Point(407, 113)
        Me.lblDateEnd.Name = "lblDateEnd"
        Me.lblDateEnd.Size = New System.Drawing.Size(23, 17)
        Me.lblDateEnd.TabIndex = 3
        Me.lblDateEnd.Text = "..."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(250, 113)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(138, 17)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Processes ended at:"
        '
        'lblDateStart
        '
        Me.lblDateStart.AutoSize = True
        Me.lblDateStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDateStart.Location = New System.Drawing.Point(407, 34)
        Me.lblDateStart.Name = "lblDateStart"
        Me.lblDateStart.Size = New System.Drawing.Size(23, 17)
        Me.lblDateStart.TabIndex = 1
        Me.lblDateStart.Text = "..."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(250, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(142, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Processes started at:"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(22, 27)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(77, 21)
        Me.RadioButton1.TabIndex = 17
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "-master"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(22, 54)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(177, 21)
        Me.RadioButton2.TabIndex = 18
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "-bt -playoutsamples %1"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(22, 81)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(157, 21)
        Me.RadioButton3.TabIndex = 19
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "-bt -evalsamples %1"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(22, 108)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(230, 21)
        Me.RadioButton4.TabIndex = 20
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "-dir ""c:\ssdCache\breakthrough"""
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 150)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 17)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Executable:"
        Me.Label3.Visible = False
        '
        'txtExe
        '
        Me.txtExe.Location = New System.Drawing.Point(132, 147)
        Me.txtExe.Margin = New System.Windows.Forms.Padding(4)
        Me.txtExe.Name = "txtExe"
        Me.txtExe.Size = New System.Drawing.Size(232, 22)
        Me.txtExe.TabIndex = 22
        Me.txtExe.Text = "dragon64r.exe"
        '
        'txtExeDate
        '
        Me.txtExeDate.AutoSize = True
        Me.txtExeDate.Location = New System.Drawing.Point(372, 150)
        Me.txtExeDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.txtExeDate.Name = "txtExeDate"
        Me.txtExeDate.Size = New System.Drawing.Size(20, 17)
        Me.txtExeDate.TabIndex = 23
        Me.txtExeDate.Text = "..."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 210)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(102, 17)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Parameter %1:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtRemoteServer1)
        Me.GroupBox1.Controls.Add(Me.txtRemoteThreads1)
        Me.GroupBox1.Controls.Add(Me.cmdConnect1)
        Me.GroupBox1.Controls.Add(Me.chkAutoConnect)
        Me.GroupBox1.Controls.Add(Me.lblDateTime)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 503)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(588, 122)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Remote connection"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdStart)
        Me.GroupBox2.Controls.Add(Me.lblDateEnd)
        Me.GroupBox2.Controls.Add(Me.cmdPause)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cmdTerminate)
        Me.GroupBox2.Controls.Add(Me.lblDateStart)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 350)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(578, 144)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Start/stop"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.txtThread)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.txtArg1)
        Me.GroupBox3.Controls.Add(Me.txtExeDate)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.txtExe)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 22)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(578, 325)
        Me.GroupBox3.TabIndex = 27
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parameters"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(285, 54)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(180, 21)
        Me.RadioButton5.TabIndex = 25
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "-int -playoutsamples %1"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'frmController
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 644)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.panelCPU)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmController"
        Me.Text = "Controller"
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCPU.ResumeLayout(False)
        Me.panelCPU.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdPause As System.Windows.Forms.Button
    Friend WithEvents cmdTerminate As System.Windows.Forms.Button
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txtThread As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtRemoteServer1 As System.Windows.Forms.TextBox
    Friend WithEvents txtRemoteThreads1 As System.Windows.Forms.TextBox
    Friend WithEvents cmdConnect1 As System.Windows.Forms.Button
    Friend WithEvents chkAutoConnect As System.Windows.Forms.CheckBox
    Friend WithEvents lblDateTime As Label
    Friend WithEvents Timer2 As Timer
    Friend WithEvents FileSystemWatcher1 As IO.FileSystemWatcher
    Friend WithEvents txtArg1 As TextBox
    Friend WithEvents panelCPU As Panel
    Friend WithEvents lblDateStart As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblAnchor As Label
    Friend WithEvents lblDateEnd As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtExeDate As Label
    Friend WithEvents txtExe As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblActive As Label
    Friend WithEvents lblActiveLab As Label
    Friend WithEvents RadioButton5 As RadioButton
End Class
