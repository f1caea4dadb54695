''' <summary>
''' Edit, Analyse and Level menus and the score graph.
''' </summary>
Partial Public Class frmMain
    Private Sub initLevels()
    End Sub

    Public Sub gameAnalysed(batch As String)
    End Sub
End Class
