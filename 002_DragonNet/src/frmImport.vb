''' <summary>
''' Open game or position: the games of a PDN file, listed with players, result, event and date,
''' so the user picks one; the chosen game goes to the engine.
''' </summary>
Public Class frmImport
    Inherits Form

    Friend WithEvents lstGames As New ListView With {.View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents cmdOK As New Button With {.Text = "OK", .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Friend WithEvents cmdCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel, .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Private games As New List(Of clsGame)

    Public Sub New()
        Text = tr("Open game or position")
        ClientSize = New Size(600, 360)
        StartPosition = FormStartPosition.CenterParent
        lstGames.SetBounds(0, 0, 600, 324)
        cmdOK.SetBounds(430, 330, 80, 24)
        cmdCancel.SetBounds(516, 330, 80, 24)
        For Each c As String In {"White", "Black", "Result", "Event", "Date"}
            lstGames.Columns.Add(tr(c), 110)
        Next
        Controls.AddRange({lstGames, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel
        cmdOK.Text = tr(cmdOK.Text)
        cmdCancel.Text = tr(cmdCancel.Text)
    End Sub

    ''' <summary>
    ''' Reads the games of a PDN file (unicode or not) and lists them. A game is a header or move
    ''' text; a file without either gives an empty list.
    ''' </summary>
    Public Function loadFile(file As String) As List(Of clsGame)
        Dim p As New clsParseGame
        p.init(games)
        ' Every line end becomes a line feed, so no carriage return reaches the engine's one-line messages.
        p.addLine(Replace(IO.File.ReadAllText(file, System.Text.Encoding.Default), vbCr, vbLf))
        p.done()
        ' pdnGameType is only set once a tag was read.
        games.RemoveAll(Function(g) g.pdnGameType = "" And Trim(g.pdnMoves) = "")
        lstGames.Items.Clear()
        For Each g As clsGame In games
            lstGames.Items.Add(New ListViewItem({g.pdnWhite, g.pdnBlack, g.pdnResult, g.pdnEvent, g.pdnDate}))
        Next
        If games.Count > 0 Then lstGames.Items(0).Selected = True
        Return games
    End Function

    ''' <summary>Loads game n (1-based) of the file read last.</summary>
    Public Sub loadRow(n As Integer)
        loadGame(games(n - 1))
    End Sub

    ''' <summary>
    ''' Makes g the game: its tags go to curGame, the engine gets its start position (the FEN tag,
    ''' else the start position) and its move text; notation and board follow the engine's answers.
    ''' </summary>
    Friend Shared Sub loadGame(g As clsGame)
        For Each tp As clsGame.pdnTypeEnum In [Enum].GetValues(GetType(clsGame.pdnTypeEnum))
            curGame.setPdnTag(tp, g.getPdnTag(tp))
        Next
        frmInterface.sendDragon(If(g.pdnFen <> "", "fen " & g.pdnFen, "newgame"))
        If Trim(g.pdnMoves) <> "" Then frmInterface.sendDragon("pdn " & g.pdnMoves)
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click, lstGames.DoubleClick
        If lstGames.SelectedIndices.Count > 0 Then loadRow(lstGames.SelectedIndices(0) + 1)
        DialogResult = DialogResult.OK
    End Sub
End Class
