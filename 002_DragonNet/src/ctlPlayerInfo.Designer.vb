<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctlPlayerInfo
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctlPlayerInfo))
        Me.picName1 = New System.Windows.Forms.PictureBox()
        Me.picName0 = New System.Windows.Forms.PictureBox()
        Me.pictureToMove = New System.Windows.Forms.PictureBox()
        Me.pictureNotToMove = New System.Windows.Forms.PictureBox()
        CType(Me.picName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picName0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureToMove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureNotToMove, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picName1
        '
        Me.picName1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picName1.BackColor = System.Drawing.Color.Maroon
        Me.picName1.Cursor = System.Windows.Forms.Cursors.Default
        Me.picName1.Location = New System.Drawing.Point(174, 6)
        Me.picName1.Name = "picName1"
        Me.picName1.Size = New System.Drawing.Size(144, 59)
        Me.picName1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picName1.TabIndex = 27
        Me.picName1.TabStop = False
        '
        'picName0
        '
        Me.picName0.BackColor = System.Drawing.Color.Khaki
        Me.picName0.Cursor = System.Windows.Forms.Cursors.Default
        Me.picName0.Location = New System.Drawing.Point(0, 6)
        Me.picName0.Name = "picName0"
        Me.picName0.Size = New System.Drawing.Size(144, 59)
        Me.picName0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picName0.TabIndex = 28
        Me.picName0.TabStop = False
        '
        'pictureToMove
        '
        Me.pictureToMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.pictureToMove.Image = CType(resources.GetObject("pictureToMove.Image"), System.Drawing.Image)
        Me.pictureToMove.Location = New System.Drawing.Point(17, 171)
        Me.pictureToMove.Name = "pictureToMove"
        Me.pictureToMove.Size = New System.Drawing.Size(309, 24)
        Me.pictureToMove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureToMove.TabIndex = 32
        Me.pictureToMove.TabStop = False
        Me.pictureToMove.Visible = False
        '
        'pictureNotToMove
        '
        Me.pictureNotToMove.Cursor = System.Windows.Forms.Cursors.Default
        Me.pictureNotToMove.Image = CType(resources.GetObject("pictureNotToMove.Image"), System.Drawing.Image)
        Me.pictureNotToMove.Location = New System.Drawing.Point(17, 141)
        Me.pictureNotToMove.Name = "pictureNotToMove"
        Me.pictureNotToMove.Size = New System.Drawing.Size(309, 24)
        Me.pictureNotToMove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pictureNotToMove.TabIndex = 31
        Me.pictureNotToMove.TabStop = False
        Me.pictureNotToMove.Visible = False
        '
        'ctlPlayerInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pictureToMove)
        Me.Controls.Add(Me.pictureNotToMove)
        Me.Controls.Add(Me.picName0)
        Me.Controls.Add(Me.picName1)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ctlPlayerInfo"
        Me.Size = New System.Drawing.Size(361, 73)
        CType(Me.picName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picName0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureToMove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureNotToMove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents picName1 As PictureBox
    Public WithEvents picName0 As PictureBox
    Public WithEvents pictureToMove As PictureBox
    Public WithEvents pictureNotToMove As PictureBox
End Class
