''' <summary>
''' The endgame databases window: the engine loads or generates its databases ("loaddb",
''' "generate"); its progress ("dbprogress") shows in the bar and its memory ("memory") below it.
''' </summary>
Public Class frmDatabases
    Inherits Form

    Private WithEvents formBase As New clsFormBase(Me, True)
    Friend progress As New ctlProgressBar With {.Dock = DockStyle.Top, .Height = 40}
    Friend lblMemory As New Label With {.Dock = DockStyle.Top, .Height = 40, .TextAlign = ContentAlignment.MiddleLeft}
    Private WithEvents cmdGenerate As New Button With {.Text = "Create endgame databases", .AutoSize = True}
    Private WithEvents cmdLoad As New Button With {.Text = "Load endgame databases", .AutoSize = True}
    Private WithEvents cmdClose As New Button With {.Text = "Close", .AutoSize = True}

    Public Sub New()
        Text = "Endgame databases"
        ClientSize = New Size(480, 130)
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ShowInTaskbar = False
        Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 40}
        buttons.Controls.AddRange({cmdGenerate, cmdLoad, cmdClose})
        Controls.AddRange({lblMemory, progress, buttons})
        progress.showProgress("", 0)
        AddHandler frmMain.engineInterface.mainMemoryInfo, AddressOf engineInterface_mainMemoryInfo
        AddHandler frmMain.engineInterface.mainAllDatabasesLoaded, AddressOf engineInterface_mainAllDatabasesLoaded
    End Sub

    ''' <summary>The engine's "dbprogress|percent|text".</summary>
    Public Sub showProgress(percent As Double, text As String)
        progress.showProgress(text, percent)
    End Sub

    Private Sub frmDatabases_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then frmInterface.sendDragon("memory")
    End Sub

    Private Sub engineInterface_mainMemoryInfo(ByRef memfixed As String, ByRef memhash As String, ByRef memendgame As String, ByRef hashIsLargePage As String, ByRef hashInUse As String)
        lblMemory.Text = tr("Endgame databases in memory: %1 MB", Format(Val(memendgame) / 1000000, "0"))
    End Sub

    Private Sub engineInterface_mainAllDatabasesLoaded()
        showProgress(100, tr("All endgame databases are loaded"))
    End Sub

    Private Sub cmdGenerate_Click(sender As Object, e As EventArgs) Handles cmdGenerate.Click
        showProgress(0, tr("Creating endgame databases"))
        frmInterface.sendDragon("generate")
    End Sub

    Private Sub cmdLoad_Click(sender As Object, e As EventArgs) Handles cmdLoad.Click
        showProgress(0, tr("Loading endgame databases"))
        frmInterface.sendDragon("loaddb")
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    ''' <summary>
    ''' Closing by the user only hides the window, so it keeps its link to the engine's messages (a
    ''' modal window is hidden, not disposed, when it closes).
    ''' </summary>
    Private Sub frmDatabases_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And Not Modal Then e.Cancel = True : Hide()
    End Sub
End Class
