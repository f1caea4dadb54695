''' <summary>
''' View, Window and Help menus, options and profiles.
''' </summary>
Partial Public Class frmMain
    Private Sub initView()
    End Sub

    Public Sub showBookMoves(message As String)
    End Sub
End Class
