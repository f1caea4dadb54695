''' <summary>
''' Debug menu.
''' </summary>
Partial Public Class frmMain
    Public Sub showPing(sent As String)
    End Sub

    Public Sub showGraph(message As String)
    End Sub
End Class
