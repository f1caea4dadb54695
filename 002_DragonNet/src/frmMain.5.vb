''' <summary>
''' Edit, Analyse and Level menus and the score graph.
''' </summary>
Partial Public Class frmMain
    Private Sub initLevels()
    End Sub

End Class
