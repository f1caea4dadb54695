Option Strict Off
Option Explicit On

Friend Class frmConnect
    Inherits System.Windows.Forms.Form

    ' Purpose of Message pump is to show a 'frmConnect' to the
    ' user. The latter is used to display a message indicating
    ' the user that the program is connecting to the communications
    ' port to the engine.
    Public reconnectRequest As Boolean ' the user uses the reconnect menu

    Private WithEvents formBase As New clsFormBase(Me, False)

    Private Sub frmConnect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F2 only acts while the link is visible. The click handler never reads its event
        ' arguments, so passing Nothing is accepted.
        If e.KeyCode = System.Windows.Forms.Keys.F2 And linkSettings.Visible Then
            linkSettings_LinkClicked(sender, Nothing)
        End If
        ' F3 runs End, which stops the whole application at once, not just this dialog.
        If e.KeyCode = System.Windows.Forms.Keys.F3 Then
            frmInterface.Dispose()
            End
        End If
    End Sub

    Private Sub frmConnect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub linkSettings_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkSettings.LinkClicked
        Dim selectedEngine As modMain.engine

        ' start the default engine
        For Each selectedEngine In frmOptions.cmbEngine.Items
            ' Every engine marked as default is started, in list order. If none is marked, nothing
            ' starts but the dialog still hides.
            If selectedEngine.isDefault Then
                ' ok start it
                startEngine(selectedEngine, True)
            End If
        Next selectedEngine

        Me.Hide()
    End Sub

    Private Sub frmConnect_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub formBase_onAfterLoad() Handles formBase.onAfterLoad
        ' set the startEngine button near the bottom of the form
        linkSettings.Left = 0.5 * (Me.Width - linkSettings.Width)
    End Sub

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.LostFocus

    End Sub
End Class
