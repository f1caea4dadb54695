<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrorSituation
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.linkErrorReport = New System.Windows.Forms.LinkLabel()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(466, 65)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        '
        'linkErrorReport
        '
        Me.linkErrorReport.AutoSize = True
        Me.linkErrorReport.Location = New System.Drawing.Point(14, 96)
        Me.linkErrorReport.Name = "linkErrorReport"
        Me.linkErrorReport.Size = New System.Drawing.Size(92, 13)
        Me.linkErrorReport.TabIndex = 3
        Me.linkErrorReport.TabStop = True
        Me.linkErrorReport.Text = "Create error report"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(182, 86)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(148, 32)
        Me.cmdOK.TabIndex = 4
        Me.cmdOK.Text = "Restart the engine"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(336, 86)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(148, 32)
        Me.cmdEnd.TabIndex = 5
        Me.cmdEnd.Text = "End program"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'frmErrorSituation
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 131)
        Me.Controls.Add(Me.cmdEnd)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.linkErrorReport)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmErrorSituation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents linkErrorReport As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
End Class
