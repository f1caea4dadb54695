''' <summary>
''' Game menu, board and notation: play, navigation, variants, comments, clocks, help board.
''' </summary>
Partial Public Class frmMain
    Private Sub initPlay()
    End Sub

    Public Sub showSmallBoard(position As String)
    End Sub

    Public Sub gameEnded(result As String)
    End Sub
End Class
