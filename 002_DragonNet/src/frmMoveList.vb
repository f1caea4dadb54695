''' <summary>
''' The computer's side of the game: computerPlays has the engine make its move now.
''' </summary>
Public Class frmMoveList
    Inherits Form

    Public Sub computerPlays()
        frmInterface.sendDragon("go")
    End Sub
End Class
