''' <summary>
''' Lets the user either host a DamExchange game or join one, and saves both the chosen role and the
''' minimal-interface preference to settings. Hosting sets up frmDamExchange to wait for a
''' connection and shows it. Joining passes control to frmDamExchangeAskIP, which reads the same
''' minimalinterface setting. Both buttons stay disabled until the engine, through handlers attached
''' in the constructor, reports that all endgame databases are loaded.
''' </summary>
Public Class frmDamExchangeConnect
    Private WithEvents formbase As New clsFormBase(Me, False)
    Public fDXP As frmDamExchange

    Private Sub cmdClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClient.Click
        Me.Hide()
        ' Mono ends ShowDialog only on a DialogResult, not on Hide.
        Me.DialogResult = DialogResult.OK
        SaveSetting(My.Application.Info.Title, "damexchange", "serverclient", "client")
        ' CShort(True) is -1, so negating it stores "1" when checked and "0" when not;
        ' frmDamExchangeAskIP compares this value with 1.
        SaveSetting(My.Application.Info.Title, "damexchange", "minimalinterface", CStr(-CShort(chkMinimal.Checked)))

        frmDamExchangeAskIP.ShowDialog()
    End Sub

    Private Sub cmdHost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHost.Click
        SaveSetting(My.Application.Info.Title, "damexchange", "serverclient", "server")
        SaveSetting(My.Application.Info.Title, "damexchange", "minimalinterface", CStr(-CShort(chkMinimal.Checked)))

        Me.Hide()
        Me.DialogResult = DialogResult.OK
        ' The host has no address to connect to; 27531 is also the port that frmDamExchangeAskIP
        ' offers by default.
        frmDamExchange.init(frmDamExchange.enMode.waitForConnection, "", 27531)

        If chkMinimal.Checked = True Then
            frmMain.noInterface = True
            frmMain.WindowState = FormWindowState.Minimized
            frmDamExchange.Show()
            frmDamExchange.Focus()
        Else
            frmDamExchange.Show(frmMain)
            frmDamExchange.Focus()
        End If
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The role chosen last time becomes the Enter-key default and comes first in tab order;
        ' with no saved role, neither button gets this.
        If GetSetting(My.Application.Info.Title, "damexchange", "serverclient", "") = "client" Then
            Me.AcceptButton = cmdClient
            cmdClient.TabIndex = 0
        End If

        If GetSetting(My.Application.Info.Title, "damexchange", "serverclient", "") = "server" Then
            Me.AcceptButton = cmdHost
            cmdHost.TabIndex = 0
        End If

        ' A missing setting reads as "1", so the minimal interface starts checked.
        chkMinimal.Checked = (Val(GetSetting(My.Application.Info.Title, "damexchange", "minimalinterface", CStr(1))) = 1)

        If modMain.engineAllDatabasesLoaded = True Then
            lblStatus.Text = tr("All endgame databases are loaded", "", "", "", "", "", "")
        Else
            cmdHost.Enabled = False
            cmdClient.Enabled = False
            lblStatus.Text = ""
        End If

        AddHandler frmMain.engineInterface.mainMemoryInfo, AddressOf engineInterface_mainMemoryInfo
        AddHandler frmMain.engineInterface.mainAllDatabasesLoaded, AddressOf engineInterface_mainAllDatabasesLoaded

    End Sub

    Private Sub engineInterface_mainMemoryInfo(ByRef memfixed As String, ByRef memhash As String, ByRef memendgame As String, ByRef hashIsLargePage As String, ByRef hashInUse As String)
        lblStatus.Text = memendgame
        ' The byte count is shown in millions, e.g. "1500000000" gives "1500 MB".
        lblStatus.Text = tr("Please wait while loading endgame databases: %1 MB", Format(Val(memendgame) / 1000000, "0"), "", "", "", "", "")
    End Sub

    Private Sub engineInterface_mainAllDatabasesLoaded()
        lblStatus.Text = tr("All endgame databases are loaded", "", "", "", "", "", "")
        cmdHost.Enabled = True
        cmdClient.Enabled = True
    End Sub

    Private Sub frmDamExchangeConnect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub
End Class
