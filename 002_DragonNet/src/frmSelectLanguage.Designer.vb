<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSelectLanguage
    Inherits System.Windows.Forms.Form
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
    Public WithEvents optLang4 As System.Windows.Forms.RadioButton
    Public WithEvents optLang3 As System.Windows.Forms.RadioButton
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents optLang2 As System.Windows.Forms.RadioButton
    Public WithEvents optLang1 As System.Windows.Forms.RadioButton
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectLanguage))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.optLang4 = New System.Windows.Forms.RadioButton()
		Me.optLang3 = New System.Windows.Forms.RadioButton()
		Me.cmdOK = New System.Windows.Forms.Button()
		Me.optLang2 = New System.Windows.Forms.RadioButton()
		Me.optLang1 = New System.Windows.Forms.RadioButton()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.optLang5 = New System.Windows.Forms.RadioButton()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.SuspendLayout()
		'
		'optLang4
		'
		Me.optLang4.BackColor = System.Drawing.SystemColors.Control
		Me.optLang4.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLang4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLang4.Location = New System.Drawing.Point(20, 152)
		Me.optLang4.Name = "optLang4"
		Me.optLang4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLang4.Size = New System.Drawing.Size(173, 17)
		Me.optLang4.TabIndex = 5
		Me.optLang4.TabStop = True
		Me.optLang4.Text = "Lietuviu (Lithuanian)"
		Me.optLang4.UseVisualStyleBackColor = False
		'
		'optLang3
		'
		Me.optLang3.BackColor = System.Drawing.SystemColors.Control
		Me.optLang3.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLang3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLang3.Location = New System.Drawing.Point(20, 116)
		Me.optLang3.Name = "optLang3"
		Me.optLang3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLang3.Size = New System.Drawing.Size(173, 17)
		Me.optLang3.TabIndex = 4
		Me.optLang3.TabStop = True
		Me.optLang3.Text = "Français"
		Me.optLang3.UseVisualStyleBackColor = False
		'
		'cmdOK
		'
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(186, 232)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(81, 25)
		Me.cmdOK.TabIndex = 2
		Me.cmdOK.Text = "&OK"
		Me.cmdOK.UseVisualStyleBackColor = False
		'
		'optLang2
		'
		Me.optLang2.BackColor = System.Drawing.SystemColors.Control
		Me.optLang2.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLang2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLang2.Location = New System.Drawing.Point(20, 80)
		Me.optLang2.Name = "optLang2"
		Me.optLang2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLang2.Size = New System.Drawing.Size(173, 17)
		Me.optLang2.TabIndex = 1
		Me.optLang2.TabStop = True
		Me.optLang2.Text = "Nederlands"
		Me.optLang2.UseVisualStyleBackColor = False
		'
		'optLang1
		'
		Me.optLang1.BackColor = System.Drawing.SystemColors.Control
		Me.optLang1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLang1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLang1.Location = New System.Drawing.Point(20, 44)
		Me.optLang1.Name = "optLang1"
		Me.optLang1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLang1.Size = New System.Drawing.Size(173, 17)
		Me.optLang1.TabIndex = 0
		Me.optLang1.TabStop = True
		Me.optLang1.Text = "English"
		Me.optLang1.UseVisualStyleBackColor = False
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label3.Location = New System.Drawing.Point(40, 132)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(245, 13)
		Me.Label3.TabIndex = 7
		Me.Label3.Text = "Traduction par Jean Martin"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label2.Location = New System.Drawing.Point(40, 168)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(245, 13)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "Translation by Jonas Petraitis"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(20, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(247, 21)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "Please select language/Selecteer taal:"
		'
		'optLang5
		'
		Me.optLang5.BackColor = System.Drawing.SystemColors.Control
		Me.optLang5.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLang5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLang5.Location = New System.Drawing.Point(20, 193)
		Me.optLang5.Name = "optLang5"
		Me.optLang5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLang5.Size = New System.Drawing.Size(173, 17)
		Me.optLang5.TabIndex = 8
		Me.optLang5.TabStop = True
		Me.optLang5.Text = "русский (russian)"
		Me.optLang5.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.Label4.Location = New System.Drawing.Point(40, 209)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(245, 31)
		Me.Label4.TabIndex = 9
		Me.Label4.Text = "Translation by Иван Петров (Ivan Petrov)"
		'
		'frmSelectLanguage
		'
		Me.AcceptButton = Me.cmdOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(279, 269)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.optLang5)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.optLang4)
		Me.Controls.Add(Me.optLang3)
		Me.Controls.Add(Me.optLang2)
		Me.Controls.Add(Me.optLang1)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "frmSelectLanguage"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Dragon draughts"
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents optLang5 As System.Windows.Forms.RadioButton
	Public WithEvents Label4 As System.Windows.Forms.Label
#End Region 
End Class
