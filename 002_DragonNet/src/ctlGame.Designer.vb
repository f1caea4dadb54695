<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctlGame
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlGame))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdHor = New System.Windows.Forms.PictureBox()
        Me.cmdVert = New System.Windows.Forms.PictureBox()
        Me.lblFontLargeBold = New System.Windows.Forms.Label()
        Me.lblFontLarge = New System.Windows.Forms.Label()
        Me.menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShowDebugBoard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelVariant = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPromote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuComment = New System.Windows.Forms.ToolStripMenuItem()
        Me.picGame1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.cmdHor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdVert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menu.SuspendLayout()
        CType(Me.picGame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Khaki
        Me.Panel1.Controls.Add(Me.cmdHor)
        Me.Panel1.Controls.Add(Me.cmdVert)
        Me.Panel1.Controls.Add(Me.lblFontLargeBold)
        Me.Panel1.Controls.Add(Me.lblFontLarge)
        Me.Panel1.Controls.Add(Me.picGame1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(521, 364)
        Me.Panel1.TabIndex = 0
        '
        'cmdHor
        '
        Me.cmdHor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdHor.Image = CType(resources.GetObject("cmdHor.Image"), System.Drawing.Image)
        Me.cmdHor.Location = New System.Drawing.Point(497, 3)
        Me.cmdHor.Name = "cmdHor"
        Me.cmdHor.Size = New System.Drawing.Size(21, 17)
        Me.cmdHor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.cmdHor.TabIndex = 4
        Me.cmdHor.TabStop = False
        '
        'cmdVert
        '
        Me.cmdVert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVert.Image = CType(resources.GetObject("cmdVert.Image"), System.Drawing.Image)
        Me.cmdVert.Location = New System.Drawing.Point(474, 3)
        Me.cmdVert.Name = "cmdVert"
        Me.cmdVert.Size = New System.Drawing.Size(21, 17)
        Me.cmdVert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.cmdVert.TabIndex = 3
        Me.cmdVert.TabStop = False
        '
        'lblFontLargeBold
        '
        Me.lblFontLargeBold.AutoSize = True
        Me.lblFontLargeBold.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontLargeBold.Location = New System.Drawing.Point(303, 66)
        Me.lblFontLargeBold.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFontLargeBold.Name = "lblFontLargeBold"
        Me.lblFontLargeBold.Size = New System.Drawing.Size(192, 23)
        Me.lblFontLargeBold.TabIndex = 2
        Me.lblFontLargeBold.Text = "lblFontLargeBold"
        Me.lblFontLargeBold.Visible = False
        '
        'lblFontLarge
        '
        Me.lblFontLarge.AutoSize = True
        Me.lblFontLarge.ContextMenuStrip = Me.menu
        Me.lblFontLarge.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFontLarge.Location = New System.Drawing.Point(303, 26)
        Me.lblFontLarge.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFontLarge.Name = "lblFontLarge"
        Me.lblFontLarge.Size = New System.Drawing.Size(129, 23)
        Me.lblFontLarge.TabIndex = 1
        Me.lblFontLarge.Text = "lblFontLarge"
        Me.lblFontLarge.Visible = False
        '
        'menu
        '
        Me.menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowDebugBoard, Me.mnuDelVariant, Me.mnuPromote, Me.mnuComment})
        Me.menu.Name = "menu"
        Me.menu.Size = New System.Drawing.Size(179, 92)
        '
        'mnuShowDebugBoard
        '
        Me.mnuShowDebugBoard.Name = "mnuShowDebugBoard"
        Me.mnuShowDebugBoard.Size = New System.Drawing.Size(178, 22)
        Me.mnuShowDebugBoard.Text = "Show in help-board"
        '
        'mnuDelVariant
        '
        Me.mnuDelVariant.Name = "mnuDelVariant"
        Me.mnuDelVariant.Size = New System.Drawing.Size(178, 22)
        Me.mnuDelVariant.Text = "&Delete variant"
        '
        'mnuPromote
        '
        Me.mnuPromote.Name = "mnuPromote"
        Me.mnuPromote.Size = New System.Drawing.Size(178, 22)
        Me.mnuPromote.Text = "&Promote variant"
        '
        'mnuComment
        '
        Me.mnuComment.Name = "mnuComment"
        Me.mnuComment.Size = New System.Drawing.Size(178, 22)
        Me.mnuComment.Text = "&Edit comment"
        '
        'picGame1
        '
        Me.picGame1.BackColor = System.Drawing.Color.Moccasin
        Me.picGame1.Location = New System.Drawing.Point(0, 0)
        Me.picGame1.Margin = New System.Windows.Forms.Padding(4)
        Me.picGame1.Name = "picGame1"
        Me.picGame1.Size = New System.Drawing.Size(521, 241)
        Me.picGame1.TabIndex = 0
        Me.picGame1.TabStop = False
        '
        'ctlGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "ctlGame"
        Me.Size = New System.Drawing.Size(521, 364)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmdHor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdVert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menu.ResumeLayout(False)
        CType(Me.picGame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picGame1 As System.Windows.Forms.PictureBox
    Friend WithEvents menu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuShowDebugBoard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuComment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPromote As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelVariant As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFontLarge As Label
    Friend WithEvents lblFontLargeBold As Label
    Friend WithEvents cmdHor As PictureBox
    Friend WithEvents cmdVert As PictureBox
End Class
