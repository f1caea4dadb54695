<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDamExchange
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblState = New System.Windows.Forms.Label
        Me.txtLog = New System.Windows.Forms.TextBox
        Me.txtChat = New System.Windows.Forms.TextBox
        Me.txtSay = New System.Windows.Forms.TextBox
        Me.cmdSay = New System.Windows.Forms.Button
        Me.cmdSettings = New System.Windows.Forms.Button
        Me.cmdBack = New System.Windows.Forms.Button
        Me.cmdStop = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(12, 9)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(400, 20)
        Me.lblState.TabIndex = 0
        '
        'txtLog
        '
        Me.txtLog.Location = New System.Drawing.Point(12, 32)
        Me.txtLog.Multiline = True
        Me.txtLog.Name = "txtLog"
        Me.txtLog.ReadOnly = True
        Me.txtLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLog.Size = New System.Drawing.Size(400, 200)
        Me.txtLog.TabIndex = 1
        '
        'txtChat
        '
        Me.txtChat.Location = New System.Drawing.Point(12, 240)
        Me.txtChat.Multiline = True
        Me.txtChat.Name = "txtChat"
        Me.txtChat.ReadOnly = True
        Me.txtChat.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtChat.Size = New System.Drawing.Size(400, 80)
        Me.txtChat.TabIndex = 2
        '
        'txtSay
        '
        Me.txtSay.Location = New System.Drawing.Point(12, 328)
        Me.txtSay.MaxLength = 126
        Me.txtSay.Name = "txtSay"
        Me.txtSay.Size = New System.Drawing.Size(310, 20)
        Me.txtSay.TabIndex = 3
        '
        'cmdSay
        '
        Me.cmdSay.Location = New System.Drawing.Point(328, 326)
        Me.cmdSay.Name = "cmdSay"
        Me.cmdSay.Size = New System.Drawing.Size(84, 23)
        Me.cmdSay.TabIndex = 4
        Me.cmdSay.Text = "Send"
        Me.cmdSay.UseVisualStyleBackColor = True
        '
        'cmdSettings
        '
        Me.cmdSettings.Location = New System.Drawing.Point(12, 360)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(128, 23)
        Me.cmdSettings.TabIndex = 5
        Me.cmdSettings.Text = "Settings"
        Me.cmdSettings.UseVisualStyleBackColor = True
        '
        'cmdBack
        '
        Me.cmdBack.Location = New System.Drawing.Point(148, 360)
        Me.cmdBack.Name = "cmdBack"
        Me.cmdBack.Size = New System.Drawing.Size(128, 23)
        Me.cmdBack.TabIndex = 6
        Me.cmdBack.Text = "Take back"
        Me.cmdBack.UseVisualStyleBackColor = True
        '
        'cmdStop
        '
        Me.cmdStop.Location = New System.Drawing.Point(284, 360)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(128, 23)
        Me.cmdStop.TabIndex = 7
        Me.cmdStop.Text = "Stop after this game"
        Me.cmdStop.UseVisualStyleBackColor = True
        '
        'frmDamExchange
        '
        Me.AcceptButton = Me.cmdSay
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 395)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.cmdBack)
        Me.Controls.Add(Me.cmdSettings)
        Me.Controls.Add(Me.cmdSay)
        Me.Controls.Add(Me.txtSay)
        Me.Controls.Add(Me.txtChat)
        Me.Controls.Add(Me.txtLog)
        Me.Controls.Add(Me.lblState)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDamExchange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Damexchange"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtLog As System.Windows.Forms.TextBox
    Friend WithEvents txtChat As System.Windows.Forms.TextBox
    Friend WithEvents txtSay As System.Windows.Forms.TextBox
    Friend WithEvents cmdSay As System.Windows.Forms.Button
    Friend WithEvents cmdSettings As System.Windows.Forms.Button
    Friend WithEvents cmdBack As System.Windows.Forms.Button
    Friend WithEvents cmdStop As System.Windows.Forms.Button
End Class
