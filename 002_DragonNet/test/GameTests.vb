''' <summary>The game model as the notation and the PDN reading use it.</summary>
Public Class GameTests
    <Fact>
    Public Sub ParseGameReadsEachGameWithItsTagsAndMoves()
        Dim games As New List(Of clsGame)
        Dim p As New clsParseGame
        p.init(games)
        p.addLine("[White ""Anna""]" & vbLf & "[Black ""Bert""]" & vbLf & "[Result ""2-0""]" & vbLf & "1. 32-28 19-23 2-0")
        p.addLine("[White ""Cees""]" & vbLf & "[Event ""Club""]" & vbLf & "1. 33-29 *")
        p.done()
        Assert.Equal(2, games.Count)
        Assert.Equal("Anna", games(0).pdnWhite)
        Assert.Equal("Bert", games(0).pdnBlack)
        Assert.Equal("2-0", games(0).pdnResult)
        Assert.Contains("32-28 19-23", games(0).pdnMoves)
        Assert.Equal("Cees", games(1).pdnWhite)
        Assert.Equal("Club", games(1).pdnEvent)
        Assert.Contains("33-29", games(1).pdnMoves)
    End Sub

    <Fact>
    Public Sub PdnTagsRoundTripThroughTheTypeEnum()
        Dim g As New clsGame
        For Each tp As clsGame.pdnTypeEnum In [Enum].GetValues(GetType(clsGame.pdnTypeEnum))
            If tp <> clsGame.pdnTypeEnum.none Then g.setPdnTag(tp, "v" & CInt(tp))
        Next
        Assert.Equal("v1", g.pdnWhite)
        Assert.Equal("v7", g.pdnRound)
        For Each tp As clsGame.pdnTypeEnum In [Enum].GetValues(GetType(clsGame.pdnTypeEnum))
            If tp <> clsGame.pdnTypeEnum.none Then Assert.Equal("v" & CInt(tp), g.getPdnTag(tp))
        Next
    End Sub

    <Fact>
    Public Sub ListHoldsTreeRecordsAsTheNotationReadsThem()
        Dim l As New clsList
        l(2) = "2~32-28~~0~-1~-1~0~1"
        Assert.Equal(3, l.listCount)
        Assert.Equal("", l(1))
        Assert.Equal("32-28", l(2, 2))
        Assert.Equal("1", l(2, 8))
        l.addItem("7" & l.seperator & "150")
        Assert.Equal("150", l(3, 2))
        l.clear()
        Assert.Equal(0, l.listCount)
    End Sub
End Class
