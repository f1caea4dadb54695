''' <summary>
''' A form whose load handlers are empty, so it adds no behaviour beyond its designer layout.
''' </summary>
Public Class frmSandbox

    Private Sub frmSandbox_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub CtlOptionMenu1_Load(sender As Object, e As EventArgs)

    End Sub
End Class
