''' <summary>
''' DamExchange matches (frmDamExchange) against a second stand-in engine started as a DamExchange
''' peer on a free loopback port; the host name comes from frmDamExchangeAskIP's default.
''' </summary>
Public Class DamExchangeTests
    Private Function dxp() As frmDamExchange
        Return DragonNet.My.MyProject.Forms.frmDamExchange
    End Function

    Private Function startPeer(args As String) As Process
        Return startStandIn(args)
    End Function

    Private Function savedGame() As clsGame
        Dim games As New List(Of clsGame)
        Dim p As New clsParseGame
        p.init(games)
        p.addLine(IO.File.ReadAllText(ui(Function() dxp.savedFile)))
        p.done()
        Return games(0)
    End Function

    Private Function askedHost() As String
        Return ui(Function() DragonNet.My.MyProject.Forms.frmDamExchangeAskIP.txtHost.Text)
    End Function

    Private Function currentPly() As Integer
        Return Val(curGame.plGameTree(curGame.currentGameTreeNode, 12))
    End Function

    ''' <summary>Waits until the match's first game has reached the given number of moves.</summary>
    Private Sub waitForPlies(n As Integer)
        waitFor(Function() dxp.txtLog.Text.Contains("Game 1:") AndAlso currentPly() >= n)
    End Sub

    ''' <summary>Ends the peer and the match window and leaves the program at a new game.</summary>
    Private Sub endMatch(peer As Process)
        peer.Kill()
        ui(Sub() dxp.Close())
        send("newgame")
        waitFor(Function() curGame.plGameTree.listCount = 1 AndAlso board.position = curGame.plGameTree(0, 14))
    End Sub

    ''' <summary>Our settings through frmDamExchangeSettings (colour 0 white, 1 black), as its Close button saves them.</summary>
    Private Sub setSettings(color As Integer, delay As Boolean)
        ui(Sub()
               Dim s = DragonNet.My.MyProject.Forms.frmDamExchangeSettings
               s.Show()
               s.txtMoves.Text = "75"
               s.cmbColor.SelectedIndex = color
               s.cmbStart.SelectedIndex = 0
               s.chkDelay.Checked = delay
               s.cmdOK.PerformClick()
           End Sub)
    End Sub

    ''' <summary>Window > DamExchange, then the connect dialog's host or client button, with or without the minimal interface.</summary>
    Private Sub openDamExchange(minimal As Boolean, host As Boolean)
        whenShown(Function(f) TypeOf f Is frmDamExchangeConnect, Sub(f)
                                                                     Dim c As frmDamExchangeConnect = CType(f, frmDamExchangeConnect)
                                                                     c.chkMinimal.Checked = minimal
                                                                     If host Then c.cmdHost.PerformClick() Else c.cmdClient.PerformClick()
                                                                 End Sub)
        uiAsync(Sub() mainForm.mnuDamExchange.PerformClick())
    End Sub

    <Fact>
    Public Sub AsHostItFollowsThePeersGameRequestToTheMoveLimitAndSavesTheGame()
        startProgram()
        setSettings(0, False)
        openDamExchange(False, True)
        ' The connect dialog has ended: the main window takes input while the host waits on 27531.
        waitFor(Function() dxp.Visible AndAlso mainForm.Enabled)
        Dim peer As Process = startPeer("-dxp client -dxphost " & askedHost() & " -dxpport 27531 -dxpinit 3")
        Try
            waitFor(Function() dxp.savedFile <> "")
            ' 3 moves each: our engine's first legal moves as white, the peer's as black
            Assert.Equal(6, ui(Function() currentPly()))
            Assert.Equal("31-26", ui(Function() curGame.plGameTree(1, 2)))
            Assert.Equal("16-21", ui(Function() curGame.plGameTree(2, 2)))
            Dim g As clsGame = savedGame()
            Assert.Equal("DragonNet", g.pdnWhite)
            Assert.Equal("stand-in peer", g.pdnBlack)
            Assert.Matches("^1\. 31-26 .*16-21", g.pdnMoves)
            Assert.Contains("Game 1 ended", ui(Function() dxp.txtLog.Text))
        Finally
            endMatch(peer)
        End Try
    End Sub

    <Fact>
    Public Sub AsClientItRequestsTheGameAndStopsMinimised()
        startProgram()
        setSettings(1, False)
        Dim port As Integer = freePort()
        Dim peer As Process = startPeer("-dxp host -dxpport " & port)
        Try
            Dim refused As Boolean
            whenShown(Function(m) m.GetType().Name = "MessageBoxForm", Sub(m)
                                                                          refused = True
                                                                          controls(Of Windows.Forms.Button)(m).First().PerformClick()
                                                                      End Sub)
            ' An empty port is refused with a message and the dialog stays; then the right one.
            whenShown(Function(f) TypeOf f Is frmDamExchangeAskIP, Sub(f)
                                                                      CType(f, frmDamExchangeAskIP).txtPort.Text = ""
                                                                      CType(f, frmDamExchangeAskIP).cmdOk.PerformClick()
                                                                      CType(f, frmDamExchangeAskIP).txtPort.Text = CStr(port)
                                                                      CType(f, frmDamExchangeAskIP).cmdOk.PerformClick()
                                                                  End Sub)
            openDamExchange(True, False)
            waitForPlies(4)
            Assert.True(refused)
            Assert.True(ui(Function() mainForm.noInterface AndAlso mainForm.Enabled))
            ui(Sub() dxp.cmdStop.PerformClick())
            waitFor(Function() dxp.savedFile <> "")
            Dim g As clsGame = savedGame()
            Assert.Equal("stand-in peer", g.pdnWhite)
            Assert.Equal("DragonNet", g.pdnBlack)
            Assert.Matches("^1\. 31-26 .*16-21", g.pdnMoves)
        Finally
            endMatch(peer)
        End Try
        Assert.False(ui(Function() mainForm.noInterface))
    End Sub

    <Fact>
    Public Sub ATakeBackGrantedByThePeerCutsTheLastMovesFromTheNotation()
        startProgram()
        setSettings(0, True)
        Dim port As Integer = freePort()
        Dim peer As Process = startPeer("-dxp host -dxpport " & port)
        Dim host As String = askedHost()
        Try
            ui(Sub()
                   dxp.init(frmDamExchange.enMode.connectToHost, host, port)
                   dxp.Show(mainForm)
               End Sub)
            waitForPlies(4)
            Dim before As Integer = ui(Function() currentPly())
            ui(Sub() dxp.cmdBack.PerformClick())
            waitFor(Function() currentPly() < before)
            Assert.Contains("Moves taken back", ui(Function() dxp.txtLog.Text))
        Finally
            endMatch(peer)
        End Try
    End Sub
End Class
