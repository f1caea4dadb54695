<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmPDNStats
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.txtCom = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'txtCom
        '
        Me.txtCom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCom.Location = New System.Drawing.Point(0, 0)
        Me.txtCom.Name = "txtCom"
        Me.txtCom.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.txtCom.Size = New System.Drawing.Size(737, 504)
        Me.txtCom.TabIndex = 15
        Me.txtCom.Text = ""
        '
        'frmPDNStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(737, 504)
        Me.Controls.Add(Me.txtCom)
        Me.Name = "frmPDNStats"
        Me.Text = "frmPDNStats"
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents txtCom As RichTextBox
End Class
