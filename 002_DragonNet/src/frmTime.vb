' Collects four values from text boxes on a modal dialog and, when OK is clicked, joins them into
' one slash-separated string in tstring, which the caller reads after ShowDialog returns.
Option Strict Off
Option Explicit On

Partial Friend Class frmTime
    Inherits System.Windows.Forms.Form

    Private WithEvents formbase As clsFormBase = New clsFormBase(Me, True)
    ''' <summary>
    ''' Stays Nothing unless OK is clicked, so the caller can tell a confirmed dialog from a
    ''' cancelled one.
    ''' </summary>
    Public tstring As String

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Always six fields, the last two fixed at zero. For example, t1 "10", m1 "30", t2 "12"
        ' and m2 "45" give "10/30/12/45/0/0". Box text is not checked, so empty boxes yield empty
        ' fields such as "///".
        tstring = t1.Text & "/" & m1.Text & "/" & t2.Text & "/" & m2.Text & "/0/0"
        ' Ends ShowDialog (a modal form hidden with Hide leaves its owner disabled under Mono); the
        ' form stays alive so the caller can still read tstring.
        Me.DialogResult = DialogResult.OK
    End Sub


    Private Sub frmTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub
End Class
