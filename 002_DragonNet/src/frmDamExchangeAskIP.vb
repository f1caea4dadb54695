Public Class frmDamExchangeAskIP
    Private WithEvents formbase As New clsFormBase(Me, False)

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' A port that is not a number from 1 to 65535 keeps the dialog open and is not saved.
        If Not IsNumeric(txtPort.Text) OrElse Val(txtPort.Text) < 1 OrElse Val(txtPort.Text) > 65535 Then
            MsgBox(tr("Invalid port %1", txtPort.Text))
            Exit Sub
        End If
        ' Saved before connecting, so the dialog reopens with what was last entered whether or not
        ' the connection succeeds.
        SaveSetting(My.Application.Info.Title, "damexchange", "host", txtHost.Text)
        SaveSetting(My.Application.Info.Title, "damexchange", "port", txtPort.Text)
        Me.Hide()
        ' Mono ends ShowDialog only on a DialogResult, not on Hide.
        Me.DialogResult = DialogResult.OK
        frmDamExchange.init(frmDamExchange.enMode.connectToHost, txtHost.Text, CInt(txtPort.Text))
        ' The minimal interface as frmDamExchangeConnect.cmdHost_Click shows it.
        If Val(GetSetting(My.Application.Info.Title, "damexchange", "minimalinterface", "1")) = 1 Then
            frmMain.noInterface = True
            frmMain.WindowState = FormWindowState.Minimized
            frmDamExchange.Show()
        Else
            frmDamExchange.Show(frmMain)
        End If
        frmDamExchange.Focus()
    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' These defaults apply only until Continue has saved values.
        txtHost.Text = GetSetting(My.Application.Info.Title, "damexchange", "host", "127.0.0.1")
        txtPort.Text = GetSetting(My.Application.Info.Title, "damexchange", "port", "27531")

    End Sub
End Class
