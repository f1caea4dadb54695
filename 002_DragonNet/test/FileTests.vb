''' <summary>The File menu: open, save, recent files, manual entry and the batch analysis output.</summary>
Public Class FileTests
    ''' <summary>
    ''' Writes the text to a new temporary path ending in .pdn and returns that path.
    ''' </summary>
    Private Shared Function pdnFile(text As String) As String
        Dim f As String = IO.Path.GetTempFileName() & ".pdn"
        IO.File.WriteAllText(f, text)
        Return f
    End Function

    Private Shared Function importForm() As frmImport
        ' Uses the form's default instance, the same one the program's own code uses.
        Return DragonNet.My.MyProject.Forms.frmImport
    End Function

    ''' <summary>
    ''' Two games. The second has Result and Event tags and three moves, so the checks can tell it
    ''' from the first.
    ''' </summary>
    Private Const twoGames As String = "[White ""Anna""]" & vbCrLf & "[Black ""Bert""]" & vbCrLf & "1. 32-28 19-23 *" & vbCrLf & vbCrLf &
        "[White ""Cees""]" & vbCrLf & "[Black ""Dora""]" & vbCrLf & "[Result ""2-0""]" & vbCrLf & "[Event ""Club""]" & vbCrLf & "1. 33-29 17-21 2. 31-26 *" & vbCrLf

    <Fact>
    Public Sub OpensTheSecondGameOfAFileAndSavesItAsPdnAndHtml()
        startProgram()
        Dim f As String = pdnFile(twoGames)
        ' loadFile returns the games found in the file: 2 here.
        Assert.Equal(2, ui(Function() importForm.loadFile(f).Count))
        ' Items counts from 0, so item 1 is the second game, whose white player is Cees.
        Assert.Equal("Cees", ui(Function() importForm.lstGames.Items(1).Text))
        ' Row 2 is the second game, as the moves checked next show: loadRow counts from 1.
        ui(Sub() importForm.loadRow(2))
        waitFor(Function() curGame.plGameTree(3, 2) = "31-26" And curGame.plGameTree(1, 2) = "33-29")
        Assert.Equal("Dora", ui(Function() curGame.pdnBlack))

        Dim saved As String = IO.Path.GetTempFileName() & ".pdn"
        saveAs(saved)
        ' With an empty name, saveGame asks for the file through the Save As dialog, which saveAs
        ' answers with the saved path.
        Assert.True(ui(Function() mainForm.game.saveGame("")))
        Dim games As New List(Of clsGame)
        Dim p As New clsParseGame
        ' The saved text is parsed again: init with the list to fill, addLine with the whole text,
        ' then done.
        p.init(games)
        p.addLine(IO.File.ReadAllText(saved))
        p.done()
        Assert.Equal("Cees", games(0).pdnWhite)
        Assert.Equal("2-0", games(0).pdnResult)
        Assert.Equal("Club", games(0).pdnEvent)
        ' The regex allows one or more spaces before "2.", so only the moves and their order are
        ' checked.
        Assert.Matches("1\. 33-29 17-21 +2\. 31-26", games(0).pdnMoves)
        ' A cancelled Save As saves nothing, though the dialog still holds the last name.
        whenShown(Function(d) d.Text = "Save As", Sub(d) controls(Of Windows.Forms.Button)(d).First(Function(b) b.Text = "Cancel").PerformClick())
        Assert.False(ui(Function() mainForm.game.saveGame("")))

        Dim html As String = IO.Path.GetTempFileName() & ".html"
        ' With a name ending in .html, the game is written as HTML and no dialog is shown.
        Assert.True(ui(Function() mainForm.game.saveGame(html)))
        Assert.StartsWith("<!-- exported by dragon draughts-->", IO.File.ReadAllText(html))
    End Sub

    <Fact>
    Public Sub RecentFilesKeepTheLastFiveNewestFirstAndReopen()
        startProgram()
        ' Empties the recent-files list, so only the six files opened below count.
        ui(Sub() settings.setValue("recent", "files", ""))
        Dim files As New List(Of String)
        For i As Integer = 1 To 6
            ' File i has White "Pi" and the move (30+i)-(25+i). For example, i = 4 gives P4 and
            ' 34-29.
            files.Add(pdnFile("[White ""P" & i & """]" & vbLf & "1. " & (30 + i) & "-" & (25 + i) & " *"))
            Dim f As String = files(i - 1)
            ' openFile returns an empty string when it succeeds.
            Assert.Equal("", ui(Function() mainForm.openFile(f)))
        Next
        ' The list keeps five entries joined by "|", newest first. The first of the six files
        ' falls off.
        Assert.Equal(String.Join("|", {files(5), files(4), files(3), files(2), files(1)}), ui(Function() settings.getValue("recent", "files", "")))
        Assert.Equal(files(5), ui(Function() mainForm.mnuRecent_0.Text))
        Assert.Equal(files(1), ui(Function() mainForm.mnuRecent4.Text))
        ' Recent item 2 is the third newest entry, files(3), which holds P4 and 34-29.
        ui(Sub() mainForm.mnuRecent_Click(mainForm.mnuRecent2, EventArgs.Empty))
        waitFor(Function() curGame.plGameTree(1, 2) = "34-29")
        Assert.Equal("P4", ui(Function() curGame.pdnWhite))
        ' Reopening a recent file moves it to the front of the list.
        Assert.Equal(files(3), ui(Function() mainForm.mnuRecent_0.Text))
    End Sub

    <Fact>
    Public Sub AFileWithoutAGameGivesTheMessage()
        startProgram()
        Dim f As String = pdnFile("no game here" & vbCrLf)
        ' A file without a game gives the translated message instead of an empty string.
        Assert.Equal(tr("No games in file"), ui(Function() mainForm.openFile(f)))
    End Sub

    <Fact>
    Public Sub ManualEntryBecomesTheGameAndATextWithoutMoveIsRefused()
        startProgram()
        ui(Sub() mainForm.mnuNewGame.PerformClick())
        waitFor(Function() curGame.plGameTree.listCount = 1)
        Assert.Equal("", ui(Function() curGame.pdnWhite))
        ' enterGame returns an empty string when the text becomes the game.
        Assert.Equal("", ui(Function() mainForm.enterGame("1. 32-28 19-23")))
        waitFor(Function() curGame.plGameTree(2, 2) = "19-23")
        Assert.Equal("32-28", ui(Function() curGame.plGameTree(1, 2)))
        ' A text with no move is refused with the translated message.
        Assert.Equal(tr("The text holds no move"), ui(Function() mainForm.enterGame("white wins")))
    End Sub

    <Fact>
    Public Sub BatchAnalysisWritesEveryGameToTheOutputFile()
        startProgram()
        Dim f As String = pdnFile(twoGames)
        Dim out As String = IO.Path.GetTempFileName() & ".pdn"
        Dim refused As Boolean
        ' Every message box is answered with its first button, and the flag records that one was
        ' shown.
        whenShown(Function(m) m.GetType().Name = "MessageBoxForm", Sub(m)
                                                                      refused = True
                                                                      controls(Of Windows.Forms.Button)(m).First().PerformClick()
                                                                  End Sub)
        ui(Sub()
               Dim a = DragonNet.My.MyProject.Forms.frmAnalyseGame
               a.Show()
               ' Batch mode with the first time and threshold entries, the input file set and the
               ' output file left empty.
               a.chkBatchMode.Checked = True
               a.cmbTime.SelectedIndex = 0
               a.cmbThreshold.SelectedIndex = 0
               a.lblInFile.Text = f
               a.lblOutfile.Text = ""
               a.cmdStart.PerformClick()
           End Sub)
        ' Without an output file the batch does not start.
        Assert.True(refused)
        ' The refusal leaves batch mode off.
        Assert.False(ui(Function() batchAnalyseMode))
        ui(Sub()
               DragonNet.My.MyProject.Forms.frmAnalyseGame.lblOutfile.Text = out
               DragonNet.My.MyProject.Forms.frmAnalyseGame.cmdStart.PerformClick()
           End Sub)
        ' Batch mode ending and the output file existing together mark the end of the run.
        waitFor(Function() Not batchAnalyseMode And IO.File.Exists(out))
        ' The threshold "Automatic" reaches the engine as -1.
        Assert.Matches("> anagame \d \d 0 -1 1", ui(Function() frmInterface.txtOutput.Text))
        Dim games As New List(Of clsGame)
        Dim p As New clsParseGame
        p.init(games)
        p.addLine(IO.File.ReadAllText(out))
        p.done()
        ' Both input games are in the output file, in their input order.
        Assert.Equal(2, games.Count)
        Assert.Equal("Anna", games(0).pdnWhite)
        Assert.Equal("Cees", games(1).pdnWhite)
        ' The analysis window is hidden once the batch has finished.
        Assert.False(ui(Function() DragonNet.My.MyProject.Forms.frmAnalyseGame.Visible))
    End Sub

    ''' <summary>A game of one move, 32-28, in computer vs human mode as the program starts.</summary>
    Private Sub oneMove()
        humanGame("32 28 0 0")
        ui(Sub() mainForm.mnuGameMode0.PerformClick())
    End Sub

    <Fact>
    Public Sub NewGameAfterAMoveGivesAnEmptyNotationAndTheStartPosition()
        oneMove()
        ui(Sub() mainForm.toolNewGame.PerformClick())
        ' toolNewGame leaves only the start node and the start position.
        waitFor(Function() curGame.plGameTree.listCount = 1 AndAlso board.position = "bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww")
    End Sub

    <Fact>
    Public Sub SavePositionWritesThePositionAsFen()
        oneMove()
        Dim f As String = IO.Path.GetTempFileName() & ".pdn"
        saveAs(f)
        ui(Sub() mainForm.mnuSaveBoard.PerformClick())
        ' After 32-28 black is to move, and white's men start with 28, 31, 33 because 32 is now
        ' empty.
        Assert.Contains("[Fen ""B:W28,31,33,", IO.File.ReadAllText(f))
    End Sub

    <Fact>
    Public Sub PrintGamePutsTheGameIntoThePrintFolder()
        oneMove()
        ' A fresh folder: a temporary file name plus ".spool".
        Dim spool As String = IO.Directory.CreateDirectory(IO.Path.GetTempFileName() & ".spool").FullName
        Environment.SetEnvironmentVariable("DRAGON_PRINT_SPOOL", spool)
        ui(Sub() mainForm.mnuPrintGame.PerformClick())
        ' Single requires the print to leave exactly one .htm file in the folder.
        Assert.Contains("32-28", IO.File.ReadAllText(IO.Directory.GetFiles(spool, "*.htm").Single()))
    End Sub

    ''' <summary>The window is kept open after its closing handlers, so the other tests go on.</summary>
    <Fact>
    Public Sub ExitKeepsTheGameInTheRescueFile()
        oneMove()
        Dim rescue As String = ui(Function() mainForm.game.rescueFile())
        ' The rescue file is deleted first, so the check below passes only if exit writes it
        ' again.
        IO.File.Delete(rescue)
        Dim keepOpen As Windows.Forms.FormClosingEventHandler = Sub(s, e) e.Cancel = True
        ui(Sub()
               AddHandler mainForm.FormClosing, keepOpen
               mainForm.mnuExit.PerformClick()
               RemoveHandler mainForm.FormClosing, keepOpen
           End Sub)
        Assert.Contains("32-28", IO.File.ReadAllText(rescue))
    End Sub
End Class
