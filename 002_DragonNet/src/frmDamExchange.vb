Public Class frmDamExchange
    Inherits Form

    Public Enum enMode
        waitForConnection
        connectToHost
    End Enum

    Public Sub init(mode As enMode, host As String, port As Integer)
    End Sub
End Class
