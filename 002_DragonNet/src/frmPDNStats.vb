''' <summary>
''' Its only control, txtCom, filling the window, comes from InitializeComponent.
''' </summary>
Partial Public Class frmPDNStats

    ''' <summary>
    ''' Reads a PDN file as the program does (clsParseGame) and shows the number of games, how often
    ''' each result occurs (the Result tag, else the result that ends the move text) and the number
    ''' of games of each player.
    ''' </summary>
    Public Sub showStats(fileName As String)
        Dim games As New List(Of clsGame)
        Dim parser As New clsParseGame
        parser.init(games)
        For Each l As String In IO.File.ReadAllLines(fileName)
            parser.addLine(l)
        Next
        parser.done()
        games.RemoveAll(Function(g) g.pdnGameType = "" And Trim(g.pdnMoves) = "")
        Dim results As New SortedDictionary(Of String, Integer)
        Dim players As New SortedDictionary(Of String, Integer)
        For Each g As clsGame In games
            Dim last As String = Trim(g.pdnMoves)
            last = Mid(last, InStrRev(last, " ") + 1)
            count(results, If(g.pdnResult <> "", g.pdnResult, If(last Like "#-#" Or last = "*", last, "?")))
            count(players, g.pdnWhite)
            count(players, g.pdnBlack)
        Next
        Dim s As String = fileName & vbCrLf & tr("Games: %1", CStr(games.Count)) & vbCrLf & vbCrLf & tr("Results") & vbCrLf
        For Each r In results
            s &= r.Key & vbTab & r.Value & vbCrLf
        Next
        s &= vbCrLf & tr("Players") & vbCrLf
        For Each p In players
            s &= p.Key & vbTab & tr("%1 games", CStr(p.Value)) & vbCrLf
        Next
        Text = tr("PDN statistics")
        txtCom.Text = s
        Show(frmMain)
    End Sub

    Private Sub count(d As SortedDictionary(Of String, Integer), key As String)
        If key = "" Then key = "?"
        d(key) = If(d.ContainsKey(key), d(key), 0) + 1
    End Sub
End Class
