''' <summary>
''' The moves to choose from (Game > Select move): the legal moves of the board; a double click or
''' Enter plays the chosen one. computerPlays has the engine make its move now when the checked
''' game mode (Computer vs Human) gives it that move.
''' </summary>
Public Class frmMoveList
    Inherits Form

    Friend WithEvents lstMoves As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}
    Private moves As New List(Of String)

    Public Sub New()
        Text = tr("Select move")
        FormBorderStyle = FormBorderStyle.SizableToolWindow
        ClientSize = New Size(160, 240)
        ShowInTaskbar = False
        Controls.Add(lstMoves)
    End Sub

    Public Sub computerPlays()
        If frmMain.gameMode = 0 Then frmInterface.sendDragon("go")
    End Sub

    ''' <summary>Lists the legal moves on the board, e.g. 32-28 or 28x19.</summary>
    Public Sub showMoves()
        lstMoves.Items.Clear()
        moves.Clear()
        For i As Integer = 0 To board.bd.movelist.Count - 1
            Dim m As cSharpDragon.clsMove = board.bd.movelist.Item(i)
            moves.Add(m.strMove)
            lstMoves.Items.Add(m.startPos & If(Val(Split(Trim(m.strMove))(2)) > 0, "x", "-") & m.endPos)
        Next
        If lstMoves.Items.Count > 0 Then lstMoves.SelectedIndex = 0
        Show(frmMain)
        lstMoves.Focus()
    End Sub

    Private Sub lstMoves_choose(sender As Object, e As EventArgs) Handles lstMoves.DoubleClick, lstMoves.KeyDown
        If TypeOf e Is KeyEventArgs AndAlso CType(e, KeyEventArgs).KeyCode <> Keys.Enter Then Exit Sub
        If lstMoves.SelectedIndex < 0 Then Exit Sub
        frmInterface.sendDragon("move " & moves(lstMoves.SelectedIndex))
        Hide()
    End Sub
End Class
