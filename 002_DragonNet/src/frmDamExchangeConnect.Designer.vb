<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDamExchangeConnect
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
        Me.cmdHost = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdClient = New System.Windows.Forms.Button
        Me.chkMinimal = New System.Windows.Forms.CheckBox
        Me.lblHlp1 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'cmdHost
        '
        Me.cmdHost.Location = New System.Drawing.Point(12, 62)
        Me.cmdHost.Name = "cmdHost"
        Me.cmdHost.Size = New System.Drawing.Size(300, 53)
        Me.cmdHost.TabIndex = 0
        Me.cmdHost.Text = "Wait for other program to connect"
        Me.cmdHost.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 37)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Damexchange is a protocol to let to programs play against eachother"
        '
        'cmdClient
        '
        Me.cmdClient.Location = New System.Drawing.Point(12, 130)
        Me.cmdClient.Name = "cmdClient"
        Me.cmdClient.Size = New System.Drawing.Size(300, 53)
        Me.cmdClient.TabIndex = 2
        Me.cmdClient.Text = "Connect to other program"
        Me.cmdClient.UseVisualStyleBackColor = True
        '
        'chkMinimal
        '
        Me.chkMinimal.AutoSize = True
        Me.chkMinimal.Location = New System.Drawing.Point(15, 190)
        Me.chkMinimal.Name = "chkMinimal"
        Me.chkMinimal.Size = New System.Drawing.Size(105, 17)
        Me.chkMinimal.TabIndex = 29
        Me.chkMinimal.Text = "Minimal interface"
        Me.chkMinimal.UseVisualStyleBackColor = True
        '
        'lblHlp1
        '
        Me.lblHlp1.AutoSize = True
        Me.lblHlp1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHlp1.Location = New System.Drawing.Point(31, 208)
        Me.lblHlp1.Name = "lblHlp1"
        Me.lblHlp1.Size = New System.Drawing.Size(157, 13)
        Me.lblHlp1.TabIndex = 30
        Me.lblHlp1.Text = "Recommended for fast matches"
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Location = New System.Drawing.Point(12, 225)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(16, 13)
        Me.lblStatus.TabIndex = 31
        Me.lblStatus.Text = "..."
        '
        'frmDamExchangeConnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 247)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblHlp1)
        Me.Controls.Add(Me.chkMinimal)
        Me.Controls.Add(Me.cmdClient)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdHost)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDamExchangeConnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Damexchange"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdHost As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClient As System.Windows.Forms.Button
    Friend WithEvents chkMinimal As System.Windows.Forms.CheckBox
    Friend WithEvents lblHlp1 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
