Imports System.Windows.Forms

''' <summary>Edit, Analyse and Level menus and the score graph of the main window, with the stand-in engine.</summary>
Public Class EditAnalysisLevelTests
    ''' <summary>
    ''' Walks the drop-down depth first and returns the names of the checked menu items, each item
    ''' before the items under it. Separators and other non-menu items are skipped. It also recurses
    ''' into unchecked items, so a checked item under an unchecked parent is still found.
    ''' </summary>
    Private Function checkedNames(menu As ToolStripMenuItem) As List(Of String)
        Dim names As New List(Of String)
        For Each m As ToolStripItem In menu.DropDownItems
            If TypeOf m Is ToolStripMenuItem Then
                If CType(m, ToolStripMenuItem).Checked Then names.Add(m.Name)
                names.AddRange(checkedNames(m))
            End If
        Next
        Return names
    End Function

    <Fact>
    Public Sub ASetUpPositionReachesTheEngineWithTheSideToMove()
        startProgram()
        ' 50 characters, one per field: 20 empty, "b" as the 21st, 9 empty, "W" as the 31st, then
        ' 19 empty.
        Dim pos As String = StrDup(20, "e") & "b" & StrDup(9, "e") & "W" & StrDup(19, "e")
        ui(Sub()
               ' The first click enters set-up mode, where the help panel shows and Clear is
               ' enabled.
               mainForm.mnuSetup.PerformClick()
               Assert.True(mainForm.CtlShowHelp1.Visible And mainForm.toolClear.Enabled)
               mainForm.toolClear.PerformClick()
               Assert.Equal(StrDup(50, "e"), board.position)
               ' The board string is edited directly: the first 20 characters, "b", characters 22
               ' to 30, "W", then characters 32 to 50. The result is the same 50 characters as
               ' pos.
               board.position = Left(board.position, 20) & "b" & Mid(board.position, 22, 9) & "W" & Mid(board.position, 32)
               mainForm.toolBlack.PerformClick()
               Assert.True(mainForm.mnuBlack.Checked And Not mainForm.mnuWhite.Checked)
               ' The second click leaves set-up mode, and the wait below expects the position and
               ' black to move to have reached the game and the engine.
               mainForm.mnuSetup.PerformClick()
           End Sub)
        waitFor(Function() curGame.firstPosition = pos AndAlso board.position = pos AndAlso curPos.gameColor = enGameColor.black)
        Assert.False(ui(Function() mainForm.CtlShowHelp1.Visible Or mainForm.mnuClear.Enabled Or mainForm.mnuSetup.Checked))
        ' All tests share one running program, so the game is reset to the start position for the
        ' tests that follow.
        send("newgame")
    End Sub

    <Fact>
    Public Sub FiveSecondsPerMoveIsSentAndTheOnlyLevelChecked()
        startProgram()
        ui(Sub() mainForm.mnuTime5.PerformClick())
        ' The command is both the last message sent to the engine and the level the front end
        ' records as set.
        Assert.Equal("level time 5", ui(Function() fe.lastMessageToEngine))
        Assert.Equal("level time 5", ui(Function() fe.lastSetTime))
        ' Only mnuTime5 may be checked anywhere in the Level menu, nested items included, so the
        ' previous choice must have been unchecked.
        Assert.Equal({"mnuTime5"}, ui(Function() checkedNames(mainForm.mnuLevel)))
        Assert.Equal("mnuTime5", ui(Function() settings.getValue("level", "item")))
    End Sub

    <Fact>
    Public Sub TheTimeSettingsBecomeTheFirstGameLevel()
        startProgram()
        ' The dialog is modal and the click below blocks inside it, so the answer is registered
        ' first; the timer then fills the two time controls and presses OK.
        whenShown(Function(f) TypeOf f Is frmTime, Sub(o)
                                                       Dim f As frmTime = CType(o, frmTime)
                                                       f.t1.Text = "30" : f.m1.Text = "65" : f.t2.Text = "20" : f.m2.Text = "40"
                                                       f.cmdOK.PerformClick()
                                                   End Sub)
        ui(Sub() mainForm.mnuTimeUser.PerformClick())
        ' The four values reach the engine in the order t1 m1 t2 m2, followed by two zeros.
        Assert.Equal("level game 30 65 20 40 0 0", ui(Function() fe.lastMessageToEngine))
        Assert.Equal({"mnuTimeGame0"}, ui(Function() checkedNames(mainForm.mnuLevel)))
        ' The menu item text is built from t1 and m1: 30 and 65 give "30 minutes for 65 moves".
        Assert.Equal("30 minutes for 65 moves", ui(Function() mainForm.mnuTimeGame0.Text))
        Assert.Equal("30/65/20/40/0/0", ui(Function() settings.getValue("level", "game0")))
        ' The main window must be enabled again once the dialog has closed.
        Assert.True(ui(Function() mainForm.Enabled))
    End Sub

    <Fact>
    Public Sub AnalyseAllMovesListsTheLegalMoves()
        startProgram()
        send("gamemode 1")
        send("newgame")
        waitFor(Function() curGame.plGameTree.listCount = 1)
        ' The list is cleared first, so the count below only sees lines written by this analysis.
        ui(Sub() mainForm.showPV.lstPv.Items.Clear())
        ui(Sub() mainForm.toolAnalyseAll.PerformClick())
        ' The start position has 9 legal moves, so one line is expected per move.
        waitFor(Function() mainForm.showPV.lstPv.Items.Count = 9)
        Dim lines = ui(Function() mainForm.showPV.lstPv.Items.Cast(Of String).ToList())
        Dim moves = ui(Function() Enumerable.Range(0, board.bd.movelist.Count).Select(Function(i) board.bd.movelist.Item(i).startPos & "-" & board.bd.movelist.Item(i).endPos).ToList())
        Assert.Equal(9, moves.Count)
        For Each m In moves
            ' Each legal move, written as start-end, must end exactly one line, preceded by two
            ' spaces.
            Assert.Single(lines, Function(l) l.EndsWith("  " & m))
        Next
    End Sub

    <Fact>
    Public Sub InfiniteAnalysesInComputerVsHumanCanBeStopped()
        startProgram()
        ui(Sub() mainForm.mnuGameMode0.PerformClick())
        ui(Sub() mainForm.toolAnalyseInfinite.PerformClick())
        ' In computer vs human mode an infinite analysis can still be stopped, so Stop is enabled.
        Assert.True(ui(Function() mainForm.toolStop.Enabled))
    End Sub

    <Fact>
    Public Sub AnalyseGameFillsTheScoreGraph()
        startProgram()
        send("gamemode 1")
        send("newgame")
        send("move 32 28 0 0")
        send("move 17 21 0 0")
        waitFor(Function() curGame.plGameTree(2, 2) = "17-21")
        ' The graph is hidden first, so the assertion after the start shows that the analysis
        ' itself opened it.
        ui(Sub() If mainForm.CtlGraph1.Visible Then mainForm.mnuScoreGraf.PerformClick())
        ui(Sub()
               mainForm.mnuAnalyseGame.PerformClick()
               Dim f = DragonNet.My.MyProject.Forms.frmAnalyseGame
               ' With batch mode off, the current game is analysed rather than a file.
               f.chkBatchMode.Checked = False
               f.cmdStart.PerformClick()
           End Sub)
        Assert.True(ui(Function() mainForm.CtlGraph1.Visible And mainForm.mnuScoreGraf.Checked))
        Assert.StartsWith("anagame ", ui(Function() fe.lastMessageToEngine))
        ' One graph entry for the start plus one per move gives 3; entries 1 and 2 must be at
        ' depth 1.
        waitFor(Function() curGame.graph.Count = 3 AndAlso curGame.graph(1).depth = 1 AndAlso curGame.graph(2).depth = 1)
        ' The graph draws curGame.graph: scores of 0 give a red line across its middle.
        Dim red = ui(Function()
                         Dim g = mainForm.CtlGraph1
                         Dim b As New Drawing.Bitmap(g.Width, g.Height)
                         g.DrawToBitmap(b, New Drawing.Rectangle(0, 0, g.Width, g.Height))
                         ' Renders the control to a bitmap and counts the pixels on the middle row
                         ' that are strongly red (R above 200, G below 100).
                         Return Enumerable.Range(0, g.Width).Count(Function(x) b.GetPixel(x, g.Height \ 2).R > 200 And b.GetPixel(x, g.Height \ 2).G < 100)
                     End Function)
        Assert.True(red > 0)
        ' The menu item toggles: a second click hides the graph and unchecks the item.
        ui(Sub() mainForm.mnuScoreGraf.PerformClick())
        Assert.False(ui(Function() mainForm.CtlGraph1.Visible Or mainForm.mnuScoreGraf.Checked))
    End Sub

    <Fact>
    Public Sub TheScoreGraphModeIsCheckedAndSaved()
        startProgram()
        ui(Sub() mainForm.mnuScoreGraphDepth.PerformClick())
        Assert.Equal("sgDepth", ui(Function() settings.getValue("graph", "mode")))
        ' The chosen mode is the only checked item in the Score Graph menu.
        Assert.Equal({"mnuScoreGraphDepth"}, ui(Function() checkedNames(mainForm.mnuScoreGraph)))
        ui(Sub() mainForm.mnuScoreGraphScore.PerformClick())
        Assert.Equal("sgScore", ui(Function() settings.getValue("graph", "mode")))
    End Sub
End Class
