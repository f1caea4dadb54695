''' <summary>
''' Edit, Analyse and Level menus and the score graph.
''' </summary>
Partial Public Class frmMain
    ''' <summary>The engine's level command of each Level menu item, without "level ".</summary>
    Private levelCommands As New Dictionary(Of ToolStripMenuItem, String)
    ''' <summary>The time per game entries before the user changes them, as frmTime writes them.</summary>
    Private ReadOnly gameLevelDefaults() As String = {"5/75/0/0/0/0", "10/75/0/0/0/0", "30/65/20/40/0/0", "60/75/0/0/0/0"}

    ''' <summary>
    ''' Joins the level items to their level commands, restores the saved level (it reaches the engine
    ''' when the options are sent on connecting) and shows the edit and graph states.
    ''' </summary>
    Private Sub initLevels()
        Dim depths() As ToolStripMenuItem = {mnuLev1, mnuLev2, mnuLev3, mnuLev4, mnuLev5, mnuLev6, mnuLev7, mnuLev8, mnuLev9, mnuLev10, mnuLev11, mnuLev12, mnuLev13, mnuLev14, mnuLev15, mnuLev16}
        For i As Integer = 0 To 15
            levelCommands(depths(i)) = "depth " & (i + 1)
        Next
        Dim times() As ToolStripMenuItem = {mnuTime05, mnuTime1, mnuTime2, mnuTime3, mnuTime4, mnuTime5, mnuTime8, mnuTime10, mnutime15, mnuTime30, mnuTime60, mnuTime120}
        Dim seconds() As String = Split("0.5 1 2 3 4 5 8 10 15 30 60 120")
        For i As Integer = 0 To 11
            levelCommands(times(i)) = "time " & seconds(i)
        Next
        levelCommands(mnuTimeUnlimited) = "unlimited"
        showGameLevels()
        For Each item As ToolStripMenuItem In levelCommands.Keys
            AddHandler item.Click, AddressOf mnuLevelItem_Click
        Next
        setLevel(levelCommands.Keys.First(Function(m) m.Name = settings.getValue("level", "item", "mnuTime2")))
        mnuClear.Enabled = False
        setSetupColor(board.setupColor)
        mnuScoreGraf.Checked = CtlGraph1.Visible
        showGraphMode()
    End Sub

#Region "Edit"
    Private Sub mnuSetup_Click(sender As Object, e As EventArgs) Handles mnuSetup.Click, toolEdit.Click
        Dim setup As Boolean = Not board.setupMode
        If setup Then setSetupColor(curPos.gameColor)
        ' Leaving setup mode sends the position to the engine (ctlPosition1.setupMode).
        board.setupMode = setup
        mnuSetup.Checked = setup
        toolEdit.Checked = setup
        mnuClear.Enabled = setup
        toolClear.Enabled = setup
        CtlShowHelp1.Visible = setup
        layoutPanels()
    End Sub

    Private Sub mnuStartPosition_Click(sender As Object, e As EventArgs) Handles mnuStartPosition.Click
        setSetupColor(enGameColor.white)
        If board.setupMode Then
            board.position = "bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww"
        Else
            frmInterface.sendDragon("newgame")
        End If
    End Sub

    Private Sub mnuClear_Click(sender As Object, e As EventArgs) Handles mnuClear.Click, toolClear.Click
        board.position = StrDup(50, "e")
    End Sub

    Private Sub mnuWhite_Click(sender As Object, e As EventArgs) Handles mnuWhite.Click, toolWhite.Click
        setSetupColor(enGameColor.white)
    End Sub

    Private Sub mnuBlack_Click(sender As Object, e As EventArgs) Handles mnuBlack.Click, toolBlack.Click
        setSetupColor(enGameColor.black)
    End Sub

    ''' <summary>The side to move of the position being set up, checked in the menu and toolbar.</summary>
    Private Sub setSetupColor(color As enGameColor)
        board.setupColor = color
        mnuWhite.Checked = (color = enGameColor.white)
        toolWhite.Checked = mnuWhite.Checked
        mnuBlack.Checked = Not mnuWhite.Checked
        toolBlack.Checked = mnuBlack.Checked
    End Sub

    ''' <summary>Asks the time used by each side (h:mm:ss, or seconds) and sets both clocks.</summary>
    Private Sub mnuSetTime_Click(sender As Object, e As EventArgs) Handles mnuSetTime.Click
        Dim s As String = Trim(InputBox(tr("Time used by white and black (h:mm:ss)"), tr("Set clock"),
            curPos.getClockAsFormattedString(enGameColor.white) & " " & curPos.getClockAsFormattedString(enGameColor.black)))
        If s <> "" Then frmInterface.sendDragon("setclock " & clockSeconds(Piece(s, " ", 1)) & " " & clockSeconds(Trim(Piece(s, " ", 2, 99))))
    End Sub

    Private Function clockSeconds(t As String) As Long
        For Each part As String In Split(t, ":")
            clockSeconds = clockSeconds * 60 + Val(part)
        Next
    End Function
#End Region

#Region "Analyse"
    Private Sub mnuAnalyse_Click(sender As Object, e As EventArgs) Handles mnuAnalyse.Click, toolAnalyseAll.Click
        frmInterface.sendDragon("analyse")
        toolStop.Enabled = True
    End Sub

    Private Sub mnuInfiniteAnalyse_Click(sender As Object, e As EventArgs) Handles mnuInfiniteAnalyse.Click, toolAnalyseInfinite.Click
        frmInterface.sendDragon("analyse infinite")
        toolStop.Enabled = True
    End Sub

    Private Sub mnuRandomPlayout_Click(sender As Object, e As EventArgs) Handles mnuRandomPlayout.Click
        frmInterface.sendDragon("playout")
        toolStop.Enabled = True
    End Sub

    ''' <summary>The same as Game > Analyse mode (mnuGameMode2).</summary>
    Private Sub mnuGameModeAnalyse_Click(sender As Object, e As EventArgs) Handles mnuGameModeAnalyse.Click
        setGameMode(2)
    End Sub

    ''' <summary>Not modal: its batch start hides it, and under Mono a modal form ended by Hide leaves its owner disabled.</summary>
    Private Sub mnuAnalyseGame_Click(sender As Object, e As EventArgs) Handles mnuAnalyseGame.Click
        frmAnalyseGame.Show(Me)
    End Sub
#End Region

#Region "Score graph"
    Private Sub mnuScoreGraf_Click(sender As Object, e As EventArgs) Handles mnuScoreGraf.Click
        If CtlGraph1.Visible Then CtlGraph1_mainClose() Else activateScoreGraph()
    End Sub

    Private Sub CtlGraph1_mainClose() Handles CtlGraph1.mainClose
        mnuScoreGraf.Checked = False
        CtlGraph1.Visible = False
        layoutPanels()
    End Sub

    ''' <summary>View > Score graph items in the order of ctlGraph.enScoreGraphMode.</summary>
    Private Function graphModeItems() As ToolStripMenuItem()
        Return {mnuScoreGraphScore, mnuScoreGraphDepth, mnuScoreGraphThinkTime, mnuScoreGraphTimeLeft, mnuEvaluationRate, mnuAllocatedTime}
    End Function

    Private Sub mnuScoreGraphMode_Click(sender As Object, e As EventArgs) Handles mnuScoreGraphScore.Click, mnuScoreGraphDepth.Click, mnuScoreGraphThinkTime.Click, mnuScoreGraphTimeLeft.Click, mnuEvaluationRate.Click, mnuAllocatedTime.Click
        Dim mode As Integer = Array.IndexOf(graphModeItems(), sender)
        ' The graph's own right-click items exist only once its menu was opened; until then they are Nothing.
        CtlGraph1.checkAllContext({CtlGraph1.tsiScore, CtlGraph1.tsiDepth, CtlGraph1.tsiThinkTime, CtlGraph1.tsiTimeUsed, CtlGraph1.tsiEvalrate, CtlGraph1.tsiAlloctime}(mode), mode)
        showGraphMode()
    End Sub

    ''' <summary>Checks the item of the graph's mode, which ctlGraph saves on every change.</summary>
    Private Sub showGraphMode() Handles mnuScoreGraph.DropDownOpening
        Dim mode As String = settings.getValue("graph", "mode", ctlGraph.enScoreGraphMode.sgScore.ToString)
        For i As Integer = 0 To 5
            graphModeItems()(i).Checked = (CType(i, ctlGraph.enScoreGraphMode).ToString = mode)
        Next
    End Sub
#End Region

#Region "Level"
    Private Sub mnuLevelItem_Click(sender As Object, e As EventArgs)
        setLevel(sender)
    End Sub

    ''' <summary>Sends the item's level to the engine, checks only that item and saves the choice.</summary>
    Private Sub setLevel(item As ToolStripMenuItem)
        For Each m As ToolStripMenuItem In levelCommands.Keys
            m.Checked = m Is item
        Next
        fe.lastSetTime = "level " & levelCommands(item)
        settings.setValue("level", "item", item.Name)
        frmInterface.sendDragon(fe.lastSetTime)
    End Sub

    ''' <summary>The four time per game entries, "minutes/moves/minutes/moves/0/0" each.</summary>
    Private Function gameLevels() As List(Of String)
        Return Enumerable.Range(0, 4).Select(Function(i) settings.getValue("level", "game" & i, gameLevelDefaults(i))).ToList()
    End Function

    Private Sub showGameLevels()
        Dim items() As ToolStripMenuItem = {mnuTimeGame0, mnuTimeGame1, mnuTimeGame2, mnuTimeGame3}
        Dim games As List(Of String) = gameLevels()
        For i As Integer = 0 To 3
            Dim t() As String = Split(games(i), "/")
            items(i).Text = tr("%1 minutes for %2 moves", t(0), t(1))
            levelCommands(items(i)) = "game " & Join(t, " ")
        Next
    End Sub

    ''' <summary>The time control of frmTime becomes the first time per game entry and the level.</summary>
    Private Sub mnuTimeUser_Click(sender As Object, e As EventArgs) Handles mnuTimeUser.Click
        frmTime.tstring = ""
        frmTime.ShowDialog(Me)
        If frmTime.tstring = "" Then Exit Sub
        userDefinedTimeControl = frmTime.tstring
        Dim games As List(Of String) = gameLevels()
        games.Remove(userDefinedTimeControl)
        games.Insert(0, userDefinedTimeControl)
        For i As Integer = 0 To 3
            settings.setValue("level", "game" & i, games(i))
        Next
        showGameLevels()
        setLevel(mnuTimeGame0)
    End Sub
#End Region
End Class
