Public Class frmDatabases
    Inherits Form

    Public Sub showProgress(percent As Double, text As String)
    End Sub
End Class
