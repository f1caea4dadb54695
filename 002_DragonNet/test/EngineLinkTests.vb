''' <summary>The engine link (ctlInterface) with the stand-in engine, as the main window joins them.</summary>
Public Class EngineLinkTests
    <Fact>
    Public Sub ConnectsAndReceivesTheStartPosition()
        startProgram()
        send("newgame")
        waitFor(Function() curGame.plGameTree.listCount = 1 AndAlso board.bd.movelist.Count = 9)
        Assert.Equal("bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww", ui(Function() curGame.firstPosition))
    End Sub

    <Fact>
    Public Sub AMoveReachesTheGameTreeOfTheNotation()
        startProgram()
        send("newgame")
        waitFor(Function() curGame.plGameTree.listCount = 1)
        send("gamemode 1")
        send("move 32 28 0 0")
        waitFor(Function() curGame.plGameTree.listCount = 2)
        Assert.Equal("32-28", ui(Function() curGame.plGameTree(1, 2)))
        Assert.Equal(1, ui(Function() curGame.currentGameTreeNode))
        send("gamemode 0")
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
