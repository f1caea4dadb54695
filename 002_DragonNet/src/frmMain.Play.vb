''' <summary>
''' Game menu, board and notation: play, navigation, variants, comments, clocks, help board.
''' </summary>
Partial Public Class frmMain
    ''' <summary>Repaints the clocks each second, so the clock of the side to move runs.</summary>
    Private WithEvents tmrClock As New Timer With {.Interval = 1000}
    Private smallBoard As ctlPosition1

    Private Sub initPlay()
        setGameMode(0)
        tmrClock.Start()
    End Sub

    Private Sub tmrClock_Tick(sender As Object, e As EventArgs) Handles tmrClock.Tick
        CtlPlayerInfo1.forceUpdate()
        _status_Panel4.Text = If(curPos.gameColor = enGameColor.white, tr("White"), tr("Black"))
    End Sub

    ''' <summary>A click on a clock sets the clocks (Edit > Set clock).</summary>
    Private Sub CtlPlayerInfo1_clockClicked(sender As Object, e As EventArgs) Handles CtlPlayerInfo1.whiteClockClicked, CtlPlayerInfo1.blackClockClicked
        mnuSetTime.PerformClick()
    End Sub

    ''' <summary>The game mode checked in the Game menu, given again to a new engine.</summary>
    Public gameMode As Integer

    ''' <summary>Game mode 0 computer vs human, 1 human vs human, 2 analyse, 3 computer vs computer.</summary>
    Public Sub setGameMode(mode As Integer)
        gameMode = mode
        Dim items() As ToolStripMenuItem = {mnuGameMode0, mnuGameMode1, mnuGameMode2, mnuGameMode3}
        For i As Integer = 0 To 3
            items(i).Checked = (i = mode)
        Next
        mnuGameModeAnalyse.Checked = (mode = 2)
        toolStop.Enabled = (mode >= 2)
        _status_Panel1.Text = Replace(items(mode).Text, "&", "")
        frmInterface.sendDragon("gamemode " & mode)
        If mode = 2 Then frmInterface.sendDragon("analyse")
    End Sub

    Private Sub mnuGameMode_Click(sender As Object, e As EventArgs) Handles mnuGameMode0.Click, mnuGameMode1.Click, mnuGameMode2.Click, mnuGameMode3.Click
        setGameMode(Val(Strings.Right(CType(sender, ToolStripMenuItem).Name, 1)))
    End Sub

    Private Sub mnuMoveNow_Click(sender As Object, e As EventArgs) Handles mnuMoveNow.Click, toolMoveNow.Click
        frmInterface.sendDragon("go")
    End Sub

    Private Sub toolStop_Click(sender As Object, e As EventArgs) Handles toolStop.Click
        frmInterface.sendDragon("stop")
    End Sub

    Private Sub mnuSelectMove_Click(sender As Object, e As EventArgs) Handles mnuSelectMove.Click
        frmMoveList.showMoves()
    End Sub

    Private Sub mnuBackAll_Click(sender As Object, e As EventArgs) Handles mnuBackAll.Click, toolBackAll.Click
        frmInterface.sendDragon("forward -1000")
    End Sub

    Private Sub mnuLastMove_Click(sender As Object, e As EventArgs) Handles mnuLastMove.Click, toolLastMove.Click
        frmInterface.sendDragon("forward 1000")
    End Sub

    ''' <summary>Delete variant, Promote variant and Insert comment act on the current move.</summary>
    Private Sub mnuDelVariant_Click(sender As Object, e As EventArgs) Handles mnuDelVariant.Click, game.mainDelVariant
        frmInterface.sendDragon("delvariant " & curGame.currentGameTreeNode)
    End Sub

    Private Sub mnuPromote_Click(sender As Object, e As EventArgs) Handles mnuPromote.Click, game.mainPromote
        frmInterface.sendDragon("promote " & curGame.currentGameTreeNode)
    End Sub

    Private Sub mnuComment_Click(sender As Object, e As EventArgs) Handles mnuComment.Click, game.mainComment
        Dim node As Integer = curGame.currentGameTreeNode
        frmComment.Text1.Text = curGame.plGameTree(node, 11)
        frmComment.Text1.SelectAll()
        If frmComment.ShowDialog() = DialogResult.OK Then frmInterface.sendDragon("comment " & node & " " & Trim(frmComment.comment))
    End Sub

    ''' <summary>After a jump in the notation the old analysis lines only stay in analyse mode.</summary>
    Private Sub game_mainCheckAnalyse() Handles game.mainCheckAnalyse
        If Not mnuGameMode2.Checked Then showPV.showLine("pv|clear")
    End Sub

    ''' <summary>The status bar shows the current move with its score, depth and comment; the clocks show the names.</summary>
    Private Sub game_mainAfterRenderGame() Handles game.mainAfterRenderGame
        Dim n As Integer = curGame.currentGameTreeNode
        If n > 0 Then
            _status_Panel2.Text = curGame.plGameTree(n, 2) & "  " & Format(Val(curGame.plGameTree(n, 9)) / 1000, "0.000") & "  " & tr("depth %1", curGame.plGameTree(n, 10))
        Else
            _status_Panel2.Text = ""
        End If
        _status_Panel3.Text = curGame.plGameTree(n, 11)
        CtlPlayerInfo1.forceUpdate()
        CtlGraph1.render()
    End Sub

    ''' <summary>Shows a position (50 characters) on the small help board, a window of its own.</summary>
    Public Sub showSmallBoard(position As String)
        If smallBoard Is Nothing OrElse smallBoard.IsDisposed Then
            smallBoard = New ctlPosition1 With {.Dock = DockStyle.Fill}
            Dim f As New Form With {.Text = tr("Help board"), .FormBorderStyle = FormBorderStyle.SizableToolWindow, .ClientSize = New Size(240, 240), .ShowInTaskbar = False}
            f.Controls.Add(smallBoard)
            f.Show(Me)
        End If
        smallBoard.position = position
    End Sub

    ''' <summary>The engine's "end|result": the side to move has no move left.</summary>
    Public Sub gameEnded(result As String)
        curGame.pdnResult = result
        status(tr("Game over: %1", result))
        game.renderGameTree()
    End Sub
End Class
