''' <summary>The engine link (ctlInterface) with the stand-in engine, as the main window joins them.</summary>
Public Class EngineLinkTests
    <Fact>
    Public Sub ConnectsAndReceivesTheStartPosition()
        startProgram()
        Assert.Equal("bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww", ui(Function() curGame.firstPosition))
        Assert.Equal(9, ui(Function() board.bd.movelist.Count))
    End Sub

    <Fact>
    Public Sub AMoveReachesTheGameTreeOfTheNotation()
        startProgram()
        send("newgame")
        send("gamemode 1")
        send("move 32 28 0 0")
        waitFor(Function() curGame.plGameTree(1, 2) = "32-28")
        Assert.Equal(1, ui(Function() curGame.currentGameTreeNode))
    End Sub

    <Fact>
    Public Sub ACommandWithoutALinkIsDroppedQuietly()
        ui(Sub()
               Dim link As New ctlInterface
               link.sendDragon("bd")
               Assert.False(link.connected)
           End Sub)
        Assert.Equal("bd", ui(Function() fe.lastMessageToEngine))
    End Sub
End Class
