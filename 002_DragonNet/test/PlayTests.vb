Imports System.Windows.Forms
Imports cSharpDragon

''' <summary>Playing on the board, navigating, variants and comments, with the stand-in engine.</summary>
Public Class PlayTests
    Implements IDisposable

    ''' <summary>Each test leaves a new game in computer vs human mode behind, as the program starts.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ui(Sub() mainForm.mnuGameMode0.PerformClick())
        ' Undoes the tutormode 4 that blunder sends.
        send("tutormode 0")
        send("newgame")
        waitFor(Function() board.position = "bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww" And curGame.plGameTree.listCount = 1)
    End Sub

    <Fact>
    Public Sub AClickOnTheBoardPlaysTheMoveIntoTheNotation()
        humanGame()
        ' 9 legal moves mean the start position has reached the board.
        waitFor(Function() board.bd.movelist.Count = 9)
        ' field 26 is the end of one move only (31-26): a click there plays it
        ui(Sub()
               Dim p As Drawing.Point = board.bd.getLocationCenter(26)
               ' The board's private mouse-down handler is called through reflection with a left
               ' click at the centre of field 26.
               GetType(ctlBoard).GetMethod("Usercontrol_MouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                   Invoke(board.bd, {board.bd, New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
           End Sub)
        waitFor(Function() curGame.plGameTree(1, 2) = "31-26" And curGame.currentGameTreeNode = 1)
        ' The board itself must show the white man moved from 31 to 26.
        waitFor(Function() board.bd.brd(26) = piecetype.whiteMan And board.bd.brd(31) = piecetype.empty)
    End Sub

    <Fact>
    Public Sub BackRedoFirstAndLastMoveMoveTheCurrentNode()
        humanGame("32 28 0 0", "18 22 0 0")
        ' Back, forward, first and last move each move the current node: 2 to 1, 1 to 2, 2 to 0,
        ' then 0 to 2.
        ui(Sub() mainForm.mnuBack.PerformClick())
        waitFor(Function() curGame.currentGameTreeNode = 1)
        ui(Sub() mainForm.mnuForward.PerformClick())
        waitFor(Function() curGame.currentGameTreeNode = 2)
        ui(Sub() mainForm.mnuBackAll.PerformClick())
        waitFor(Function() curGame.currentGameTreeNode = 0)
        ui(Sub() mainForm.mnuLastMove.PerformClick())
        waitFor(Function() curGame.currentGameTreeNode = 2)
    End Sub

    <Fact>
    Public Sub TheArrowKeysNavigateAfterAClickInTheNotation()
        humanGame("32 28 0 0", "18 22 0 0")
        ui(Sub()
               Dim g = mainForm.game, flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
               ' The protected OnMouseDown is called through reflection with a click at the
               ' bottom-right corner of the notation.
               GetType(Control).GetMethod("OnMouseDown", flags).Invoke(g.picGame1, {New MouseEventArgs(MouseButtons.Left, 1, g.picGame1.Width - 1, g.picGame1.Height - 1, 0)})
               ' No form is active for SendKeys without a window manager: the key takes the message loop's way.
               Dim m As Message = Message.Create(g.Handle, &H100, New IntPtr(Keys.Left), IntPtr.Zero)
               ' The key reaches WndProc only if the notation has focus and PreProcessMessage has
               ' not already handled it. Left then steps from node 2 to node 1.
               If g.Focused AndAlso Not g.PreProcessMessage(m) Then GetType(Control).GetMethod("WndProc", flags).Invoke(g, {m})
           End Sub)
        waitFor(Function() curGame.currentGameTreeNode = 1)
    End Sub

    <Fact>
    Public Sub TheTutorsGameOnInHumanVsHumanLeavesTheMoveToTheHuman()
        blunder()
        ui(Sub() tutor.cmdContinue.PerformClick())
        ' Waiting for the pong gives the engine time to answer before the count is checked.
        send("ping tutor")
        waitFor(Function() fe.lastMessageFromEngine = "pong|tutor")
        ' The three moves plus 22-27 make 5 nodes: the engine added no move after the tutor
        ' continued.
        Assert.Equal(5, ui(Function() curGame.plGameTree.listCount))
    End Sub

    <Fact>
    Public Sub DeleteVariantRemovesTheSideLine()
        humanGame("32 28 0 0", "18 22 0 0")
        ' Steps back to node 1. The next move, 16-21, then starts a side line beside 18-22 and
        ' becomes node 3.
        send("forward -1")
        send("move 16 21 0 0")
        waitFor(Function() curGame.plGameTree.listCount = 4 And curGame.currentGameTreeNode = 3)
        ui(Sub() mainForm.mnuDelVariant.PerformClick())
        waitFor(Function() curGame.plGameTree.listCount = 3)
        Assert.Equal("18-22", ui(Function() curGame.plGameTree(2, 2)))
        Assert.Equal(1, ui(Function() curGame.currentGameTreeNode))
    End Sub

    <Fact>
    Public Sub InsertCommentPutsTheTextIntoThePdn()
        humanGame("32 28 0 0")
        whenShown(Function(f) TypeOf f Is frmComment, Sub(f)
                                                          CType(f, frmComment).Text1.Text = "a good start"
                                                          CType(f, frmComment).cmdOK.PerformClick()
                                                      End Sub)
        ui(Sub() mainForm.mnuComment.PerformClick())
        ' Row 1, column 11 holds the comment of the first move.
        waitFor(Function() curGame.plGameTree(1, 11) = "a good start")
        ' The PDN string closes the comment with "}" right after its text.
        Assert.Contains("a good start}", ui(Function() mainForm.game.getPDNString("PDN")))
    End Sub

    <Fact>
    Public Sub HumanVsHumanGetsNoEngineAnswerAndComputerMoveGetsOne()
        humanGame("32 28 0 0")
        ' Waits a second so any engine reply would have arrived; in human vs human mode the count
        ' stays 2.
        Threading.Thread.Sleep(1000)
        Assert.Equal(2, ui(Function() curGame.plGameTree.listCount))
        ' Move Now makes the engine play, so a third node appears.
        ui(Sub() mainForm.mnuMoveNow.PerformClick())
        waitFor(Function() curGame.plGameTree.listCount = 3)
    End Sub

    Private Function tutor() As frmTutor
        ' The default instance, which the program itself shows as the tutor window.
        Return DragonNet.My.MyProject.Forms.frmTutor
    End Function

    ''' <summary>22-27 gives white a capture: a blunder, with blunder check on.</summary>
    Private Sub blunder()
        humanGame("32 28 0 0", "18 22 0 0", "37 32 0 0")
        ' Tutor mode 4 is set after the first three moves, so only 22-27 is checked.
        send("tutormode 4")
        send("move 22 27 0 0")
        waitFor(Function() tutor.Visible)
    End Sub

    <Fact>
    Public Sub AWeakMoveOpensTheTutorAndItsTakeBackPutsThePositionBack()
        blunder()
        ui(Sub() tutor.cmdUndo.PerformClick())
        ' Taking back hides the tutor, makes node 3 current and puts back the board string stored
        ' in row 3, column 14.
        waitFor(Function() Not tutor.Visible AndAlso curGame.currentGameTreeNode = 3 AndAlso board.position = curGame.plGameTree(3, 14))
    End Sub

    ''' <summary>The options the tutor's settings link shows modally end with Save, also once View > Options showed them.</summary>
    <Fact>
    Public Sub TheTutorsSettingsEndWithSaveAfterViewOptionsShowedThem()
        startProgram()
        ui(Sub()
               ' The options are first shown and cancelled through View > Options, so the tutor
               ' link below finds a window that has already been shown.
               mainForm.showOptions(-1, False)
               modMain.frmOptions.cmdCancel.PerformClick()
           End Sub)
        blunder()
        whenShown(Function(f) TypeOf f Is frmOptions, Sub(f) CType(f, frmOptions).cmdClose.PerformClick())
        ' The options window opened from the link is modal, and the handler above closes it with
        ' cmdClose.
        ui(Sub() clickLink(tutor.lnkSettings))
        Assert.False(ui(Function() modMain.frmOptions.Visible))
        ui(Sub() tutor.cmdUndo.PerformClick())
        ' The main window must be enabled again once the tutor has closed.
        waitFor(Function() Not tutor.Visible AndAlso mainForm.Enabled)
    End Sub

    <Fact>
    Public Sub SetClockSetsBothClocks()
        humanGame()
        whenShown(Function(f) f.Text = "Set clock", Sub(f)
                                                        ' The first time is white's clock and the second is
                                                        ' black's, as the check below shows.
                                                        controls(Of TextBox)(f).First().Text = "0:01:00 0:02:00"
                                                        controls(Of Button)(f).First(Function(b) b.Text = "OK").PerformClick()
                                                    End Sub)
        ui(Sub() mainForm.mnuSetTime.PerformClick())
        ' Black's clock must read exactly 0:02:00. The pattern allows white's clock anything from
        ' 0:01:00 to 0:01:09.
        waitFor(Function() curPos.getClockAsFormattedString(enGameColor.black) = "0:02:00" AndAlso curPos.getClockAsFormattedString(enGameColor.white) Like "0:01:0#")
    End Sub
End Class
