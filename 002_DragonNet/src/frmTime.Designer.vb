<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTime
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
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents t2 As System.Windows.Forms.TextBox
    Public WithEvents m2 As System.Windows.Forms.TextBox
    Public WithEvents t1 As System.Windows.Forms.TextBox
    Public WithEvents m1 As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        ToolTip1 = New System.Windows.Forms.ToolTip(components)
        cmdOK = New System.Windows.Forms.Button()
        t2 = New System.Windows.Forms.TextBox()
        m2 = New System.Windows.Forms.TextBox()
        t1 = New System.Windows.Forms.TextBox()
        m1 = New System.Windows.Forms.TextBox()
        Label8 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        SuspendLayout()
        ' 
        ' cmdOK
        ' 
        cmdOK.BackColor = System.Drawing.SystemColors.Control
        cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        cmdOK.Location = New System.Drawing.Point(228, 124)
        cmdOK.Name = "cmdOK"
        cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        cmdOK.Size = New System.Drawing.Size(109, 25)
        cmdOK.TabIndex = 12
        cmdOK.Text = "&OK"
        cmdOK.UseVisualStyleBackColor = False
        ' 
        ' t2
        ' 
        t2.AcceptsReturn = True
        t2.BackColor = System.Drawing.SystemColors.Window
        t2.Cursor = System.Windows.Forms.Cursors.IBeam
        t2.ForeColor = System.Drawing.SystemColors.WindowText
        t2.Location = New System.Drawing.Point(80, 76)
        t2.MaxLength = 0
        t2.Name = "t2"
        t2.RightToLeft = System.Windows.Forms.RightToLeft.No
        t2.Size = New System.Drawing.Size(45, 21)
        t2.TabIndex = 8
        t2.Text = "20"
        ' 
        ' m2
        ' 
        m2.AcceptsReturn = True
        m2.BackColor = System.Drawing.SystemColors.Window
        m2.Cursor = System.Windows.Forms.Cursors.IBeam
        m2.ForeColor = System.Drawing.SystemColors.WindowText
        m2.Location = New System.Drawing.Point(256, 80)
        m2.MaxLength = 0
        m2.Name = "m2"
        m2.RightToLeft = System.Windows.Forms.RightToLeft.No
        m2.Size = New System.Drawing.Size(45, 21)
        m2.TabIndex = 6
        m2.Text = "40"
        ' 
        ' t1
        ' 
        t1.AcceptsReturn = True
        t1.BackColor = System.Drawing.SystemColors.Window
        t1.Cursor = System.Windows.Forms.Cursors.IBeam
        t1.ForeColor = System.Drawing.SystemColors.WindowText
        t1.Location = New System.Drawing.Point(80, 24)
        t1.MaxLength = 0
        t1.Name = "t1"
        t1.RightToLeft = System.Windows.Forms.RightToLeft.No
        t1.Size = New System.Drawing.Size(45, 21)
        t1.TabIndex = 3
        t1.Text = "30"
        ' 
        ' m1
        ' 
        m1.AcceptsReturn = True
        m1.BackColor = System.Drawing.SystemColors.Window
        m1.Cursor = System.Windows.Forms.Cursors.IBeam
        m1.ForeColor = System.Drawing.SystemColors.WindowText
        m1.Location = New System.Drawing.Point(256, 24)
        m1.MaxLength = 0
        m1.Name = "m1"
        m1.RightToLeft = System.Windows.Forms.RightToLeft.No
        m1.Size = New System.Drawing.Size(45, 21)
        m1.TabIndex = 1
        m1.Text = "65"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.BackColor = System.Drawing.Color.Transparent
        Label8.Cursor = System.Windows.Forms.Cursors.Default
        Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Label8.Location = New System.Drawing.Point(28, 79)
        Label8.Name = "Label8"
        Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label8.Size = New System.Drawing.Size(27, 13)
        Label8.TabIndex = 11
        Label8.Text = "Play"
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.BackColor = System.Drawing.Color.Transparent
        Label7.Cursor = System.Windows.Forms.Cursors.Default
        Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Label7.Location = New System.Drawing.Point(28, 28)
        Label7.Name = "Label7"
        Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label7.Size = New System.Drawing.Size(27, 13)
        Label7.TabIndex = 10
        Label7.Text = "Play"
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.BackColor = System.Drawing.Color.Transparent
        Label6.Cursor = System.Windows.Forms.Cursors.Default
        Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Label6.Location = New System.Drawing.Point(304, 84)
        Label6.Name = "Label6"
        Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label6.Size = New System.Drawing.Size(38, 13)
        Label6.TabIndex = 9
        Label6.Text = "moves"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.BackColor = System.Drawing.Color.Transparent
        Label5.Cursor = System.Windows.Forms.Cursors.Default
        Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Label5.Location = New System.Drawing.Point(131, 83)
        Label5.Name = "Label5"
        Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label5.Size = New System.Drawing.Size(99, 13)
        Label5.TabIndex = 7
        Label5.Text = "minutes for the next"
        Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.BackColor = System.Drawing.Color.Transparent
        Label4.Cursor = System.Windows.Forms.Cursors.Default
        Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Label4.Location = New System.Drawing.Point(28, 60)
        Label4.Name = "Label4"
        Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label4.Size = New System.Drawing.Size(104, 13)
        Label4.TabIndex = 5
        Label4.Text = "Second time control:"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.BackColor = System.Drawing.Color.Transparent
        Label3.Cursor = System.Windows.Forms.Cursors.Default
        Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Label3.Location = New System.Drawing.Point(304, 28)
        Label3.Name = "Label3"
        Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label3.Size = New System.Drawing.Size(38, 13)
        Label3.TabIndex = 4
        Label3.Text = "moves"
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.BackColor = System.Drawing.Color.Transparent
        Label2.Cursor = System.Windows.Forms.Cursors.Default
        Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Label2.Location = New System.Drawing.Point(131, 27)
        Label2.Name = "Label2"
        Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label2.Size = New System.Drawing.Size(77, 13)
        Label2.TabIndex = 2
        Label2.Text = "minutes for first"
        Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.BackColor = System.Drawing.Color.Transparent
        Label1.Cursor = System.Windows.Forms.Cursors.Default
        Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Label1.Location = New System.Drawing.Point(28, 8)
        Label1.Name = "Label1"
        Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Label1.Size = New System.Drawing.Size(86, 13)
        Label1.TabIndex = 0
        Label1.Text = "First time control:"
        ' 
        ' frmTime
        ' 
        AcceptButton = cmdOK
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 13F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        BackColor = System.Drawing.SystemColors.Control
        ClientSize = New System.Drawing.Size(362, 169)
        Controls.Add(cmdOK)
        Controls.Add(t2)
        Controls.Add(m2)
        Controls.Add(t1)
        Controls.Add(m1)
        Controls.Add(Label8)
        Controls.Add(Label7)
        Controls.Add(Label6)
        Controls.Add(Label5)
        Controls.Add(Label4)
        Controls.Add(Label3)
        Controls.Add(Label2)
        Controls.Add(Label1)
        Cursor = System.Windows.Forms.Cursors.Default
        Location = New System.Drawing.Point(4, 30)
        Name = "frmTime"
        RightToLeft = System.Windows.Forms.RightToLeft.No
        Text = "Time settings"
        ResumeLayout(False)
        PerformLayout()
    End Sub
End Class
