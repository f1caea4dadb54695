''' <summary>
''' File menu: new, open, save, print, recent files, manual entry, exit; batch analysis output.
''' </summary>
Partial Public Class frmMain
    Private Sub initFiles()
        showRecent()
    End Sub

    ''' <summary>
    ''' The engine analysed a game. In batch mode it is appended to the output file (saveGame takes
    ''' frmAnalyseGame.lblOutfile) and the next game starts, until the batch is done.
    ''' </summary>
    Public Sub gameAnalysed(batch As String)
        If batch <> "1" Or Not batchAnalyseMode Then Exit Sub
        game.saveGame("", True, True)
        frmAnalyseGame.analyseCurrentGame()
    End Sub

    Private Sub showMessage(message As String)
        If message <> "" Then MsgBox(message)
    End Sub

    Private Sub mnuNewGame_Click(sender As Object, e As EventArgs) Handles mnuNewGame.Click, toolNewGame.Click
        frmImport.loadGame(New clsGame)
    End Sub

    Private Sub mnuImport_Click(sender As Object, e As EventArgs) Handles mnuImport.Click, toolOpen.Click
        dialogOpen.Filter = tr("Draughts game") & " (*.pdn,*.txt)|*.pdn;*.txt"
        If dialogOpen.ShowDialog() = DialogResult.OK Then showMessage(openFile(dialogOpen.FileName))
    End Sub

    ''' <summary>
    ''' Opens a PDN file: a single game or position loads at once, several are listed in frmImport
    ''' to choose from. Returns the message for a file that holds no game, else "".
    ''' </summary>
    Friend Function openFile(file As String) As String
        Dim n As Integer = frmImport.loadFile(file).Count
        If n = 0 Then Return tr("No games in file")
        addToRecent(file)
        showRecent()
        If n = 1 Then frmImport.loadRow(1) Else frmImport.ShowDialog(Me)
        Return ""
    End Function

    ''' <summary>Shows the recent files (settings "recent"/"files") in the File menu; empty places are hidden.</summary>
    Private Sub showRecent()
        Dim s As String = settings.getValue("recent", "files", "")
        Dim items() As ToolStripMenuItem = {mnuRecent_0, mnuRecent1, mnuRecent2, mnuRecent3, mnuRecent4}
        For i As Integer = 0 To 4
            items(i).Text = vpiece(s, i + 1)
            items(i).Visible = items(i).Text <> ""
        Next
        mnuSep43.Visible = s <> ""
    End Sub

    ' Saving a game also adds to the recent files.
    Private Sub mnuFile_DropDownOpening(sender As Object, e As EventArgs) Handles mnuFile.DropDownOpening
        showRecent()
    End Sub

    Friend Sub mnuRecent_Click(sender As Object, e As EventArgs) Handles mnuRecent_0.Click, mnuRecent1.Click, mnuRecent2.Click, mnuRecent3.Click, mnuRecent4.Click
        showMessage(openFile(CType(sender, ToolStripMenuItem).Text))
    End Sub

    Private Sub mnuSaveGame_Click(sender As Object, e As EventArgs) Handles mnuSaveGame.Click, toolSave.Click
        game.saveGame("")
    End Sub

    Private Sub mnuSaveBoard_Click(sender As Object, e As EventArgs) Handles mnuSaveBoard.Click
        dialogSave.Filter = tr("Draughts game") & " (*.pdn)|*.pdn"
        If dialogSave.ShowDialog() = DialogResult.OK Then savePosition(dialogSave.FileName)
    End Sub

    ''' <summary>
    ''' The current position as a PDN without moves: the notation's export of a game that starts at
    ''' the current node's position with the side to move, which writes it as the FEN tag.
    ''' </summary>
    Friend Function savePosition(file As String) As Boolean
        Dim g As clsGame = curGame
        curGame = New clsGame With {.firstPosition = g.plGameTree(g.currentGameTreeNode, 14), .colorOfFirstMove = curPos.gameColor}
        curGame.plGameTree(0) = "0~~" & curPos.gameColor & "~-1~-1~-1"
        savePosition = game.saveGame(file)
        curGame = g
    End Function

    Private Sub mnuSaveImage_Click(sender As Object, e As EventArgs) Handles mnuSaveImage.Click
        dialogSave.Filter = "PNG (*.png)|*.png|JPEG (*.jpg)|*.jpg"
        If dialogSave.ShowDialog() = DialogResult.OK Then board.bd.saveToFile(dialogSave.FileName)
    End Sub

    Private Sub mnuPrintGame_Click(sender As Object, e As EventArgs) Handles mnuPrintGame.Click
        game.print()
    End Sub

    ''' <summary>Prints the board image through the shell, as ctlGame.print prints the game.</summary>
    Private Sub mnuPrint_Click(sender As Object, e As EventArgs) Handles mnuPrint.Click
        Dim f As String = IO.Path.GetTempFileName & ".png"
        board.bd.saveToFile(f)
        ShellExecute(IntPtr.Zero, "Print", f, "", IO.Path.GetDirectoryName(f), 2)
    End Sub

    ''' <summary>
    ''' The game as PDN for a web viewer, written with the options' PDN-export choices: engine
    ''' information, international names (unicode) and PDN 3.0 (the result ends the move text).
    ''' </summary>
    Private Sub mnuSaveApplet_Click(sender As Object, e As EventArgs) Handles mnuSaveApplet.Click
        game.saveGame("", frmOptions.chkExportEngine.Checked, False, frmOptions.chkExportUnicode.Checked, frmOptions.chkExportPDN3.Checked)
    End Sub

    Private Sub mnuPasteGame_Click(sender As Object, e As EventArgs) Handles mnuPasteGame.Click
        frmManualEntry.Text1.Text = If(Clipboard.ContainsText(), Clipboard.GetText(), "")
        If frmManualEntry.ShowDialog(Me) = DialogResult.OK Then showMessage(enterGame(frmManualEntry.Text1.Text))
    End Sub

    ''' <summary>
    ''' PDN move text becomes a new game. Returns the message for a text without a move, else "".
    ''' </summary>
    Friend Function enterGame(moves As String) As String
        If Not moves Like "*#[-x:]#*" Then Return tr("The text holds no move")
        frmImport.loadGame(New clsGame With {.pdnMoves = Replace(Replace(moves, vbCr, " "), vbLf, " ")})
        Return ""
    End Function

    ''' <summary>An image on the clipboard becomes the board's background.</summary>
    Private Sub mnuPasteImage_Click(sender As Object, e As EventArgs) Handles mnuPasteImage.Click
        Dim img As Image = Clipboard.GetImage()
        If img Is Nothing Then Exit Sub
        board.bd.backGroundImage = New Bitmap(img)
        board.Refresh()
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        Close()
    End Sub

    ''' <summary>The current game is kept in the rescue file; the engine ends when the window is disposed.</summary>
    Private Sub saveRescueOnClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        game.saveRescue()
    End Sub
End Class
