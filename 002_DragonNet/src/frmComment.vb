''' <summary>
''' A small dialog for a text: a move's comment or a PDN header value. comment holds the text
''' after OK, and the text as it was after Cancel.
''' </summary>
Public Class frmComment
    Inherits Form

    Friend WithEvents Text1 As New TextBox With {.Multiline = True, .Dock = DockStyle.Top, .Height = 60}
    Friend WithEvents cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
    Friend WithEvents cmdCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
    Public comment As String = ""
    Private original As String

    Public Sub New()
        Text = tr("Comment")
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ClientSize = New Size(320, 96)
        cmdOK.SetBounds(150, 66, 80, 24)
        cmdCancel.SetBounds(236, 66, 80, 24)
        Controls.AddRange({Text1, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel
        cmdOK.Text = tr(cmdOK.Text)
        cmdCancel.Text = tr(cmdCancel.Text)
    End Sub

    Private Sub frmComment_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        original = Text1.Text
        Text1.Focus()
    End Sub

    Private Sub frmComment_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        comment = If(DialogResult = DialogResult.OK, Text1.Text, original)
    End Sub
End Class
