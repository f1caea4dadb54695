''' <summary>
''' A fixed legend of the setup-mode mouse controls with no behaviour of its own.
''' </summary>
Public Class ctlShowHelp

    Private Sub ctlShowHelp_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
End Class
