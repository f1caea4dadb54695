Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuTime05 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuTime1 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuTime2 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuTime3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTime4 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuTime5 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuTime8 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTime10 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnutime15 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTime30 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuTime60 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTime120 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTimeUnlimited As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTimeUser As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuTimeGame0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTimeGame1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTimeGame2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTimeGame3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSep5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuLevel As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnuReverse As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu2d As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents mnu3d As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFullScreen3D As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReset As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuZoomOut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuZoomIn As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFullScreen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScoreGraphScore As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScoreGraphDepth As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScoreGraphThinkTime As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScoreGraphTimeLeft As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScoreGraph As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSep65 As System.Windows.Forms.ToolStripSeparator

    Public WithEvents mnuFrameRate As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSep4 As System.Windows.Forms.ToolStripSeparator

    Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConsole As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDamExchange As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGame As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuScoreGraf As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOrder As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuInfo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
