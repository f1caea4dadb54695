Imports System.Windows.Forms

''' <summary>The start, the engine link (ctlInterface) and the error window, with the stand-in engine, as the main window joins them.</summary>
Public Class EngineLinkTests
    ''' <summary>
    ''' The application name under which the VB SaveSetting and GetSetting calls store and read
    ''' values.
    ''' </summary>
    Private Const title As String = "DragonNet"

    <Fact>
    Public Sub ConnectsAndReceivesTheStartPosition()
        startProgram()
        send("newgame")
        ' Only the start node and the 9 legal moves of the start position are expected once the
        ' new game arrives.
        waitFor(Function() curGame.plGameTree.listCount = 1 AndAlso board.bd.movelist.Count = 9)
        Assert.Equal("bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww", ui(Function() curGame.firstPosition))
    End Sub

    <Fact>
    Public Sub AFirstStartAsksTheLanguageAndSavesTheChoice()
        startProgram()
        ' A stored language of "0" is set before the dialog is shown.
        SaveSetting(title, "options", "language", "0")
        Try
            whenShown(Function(f) TypeOf f Is frmSelectLanguage, Sub(f)
                                                                      ' Option 2 gives Dutch and is saved as "2".
                                                                      CType(f, frmSelectLanguage).optLang2.Checked = True
                                                                      CType(f, frmSelectLanguage).cmdOK.PerformClick()
                                                                  End Sub)
            ui(Sub() DragonNet.My.MyProject.Forms.frmSelectLanguage.ShowDialog())
            Assert.Equal(enLanguage.dutch, ui(Function() language))
            Assert.Equal("2", GetSetting(title, "options", "language"))
        Finally
            ' English and its stored value "1" are put back even when an assertion fails, because
            ' the program stays running for the other tests.
            ui(Sub() language = enLanguage.english)
            SaveSetting(title, "options", "language", "1")
        End Try
    End Sub

    ''' <summary>Human vs Human stays the engine's mode after the reboot: a move gets no answer.</summary>
    <Fact>
    Public Sub RebootEngineGivesTheNewEngineTheGameAndTheGameMode()
        humanGame("32 28 0 0")
        ' The engine is quit and a new one started on the same port. The reboot menu item then
        ' makes the program connect to it.
        replaceEngine()
        ui(Sub() mainForm.mnuRebootEngine.PerformClick())
        waitFor(Function() frmInterface.connected)
        send("move 18 22 0 0")
        waitFor(Function() curGame.plGameTree.listCount = 3)
        ' Waits a second so any engine reply would have arrived; the count must still be 3.
        Threading.Thread.Sleep(1000)
        Assert.Equal(3, ui(Function() curGame.plGameTree.listCount))
        ' Puts back computer vs human mode, as the program starts.
        ui(Sub() mainForm.mnuGameMode0.PerformClick())
    End Sub

    ''' <summary>The move after the reconnect is legal only in the game the new engine was given.</summary>
    <Fact>
    Public Sub ALostEngineIsReconnectedWithTheGame()
        humanGame("32 28 0 0")
        ' Automatic reconnect is on only inside the try block; the finally block switches it off
        ' again and puts back the start mode.
        ui(Sub() modMain.frmOptions.chkAutoReconnect.Checked = True)
        Try
            replaceEngine()
            ' The wait is 40 seconds here, twice the default, because the reconnect happens on its
            ' own.
            waitFor(Function() frmInterface.connected, 40)
            send("move 18 22 0 0")
            ' Row 1 must still hold 32-28, so the game survived the reconnect.
            waitFor(Function() curGame.plGameTree.listCount = 3 AndAlso curGame.plGameTree(1, 2) = "32-28")
        Finally
            ui(Sub() modMain.frmOptions.chkAutoReconnect.Checked = False)
            ui(Sub() mainForm.mnuGameMode0.PerformClick())
        End Try
    End Sub

    <Fact>
    Public Sub TheErrorReportHoldsTheGameAndTheEngineTraffic()
        humanGame("32 28 0 0")
        Dim file As String = IO.Path.GetTempFileName() & ".txt"
        ' The link in the error window opens a Save As dialog, so the file name is registered
        ' here, before the window is shown.
        saveAs(file)
        whenShown(Function(f) TypeOf f Is frmErrorSituation, Sub(f)
                                                                 clickLink(CType(f, frmErrorSituation).linkErrorReport)
                                                                 CType(f, frmErrorSituation).cmdEnd.PerformClick()
                                                             End Sub)
        ui(Sub() DragonNet.My.MyProject.Forms.frmErrorSituation.ShowDialog())
        Dim report As String = IO.File.ReadAllText(file)
        ' The report holds the notation, the command sent to the engine (marked ">"), and a line
        ' marked "<" that begins with "x|".
        Assert.Contains("1. 32-28", report)
        Assert.Contains("> move 32 28 0 0", report)
        Assert.Contains("< x|", report)
        ui(Sub() mainForm.mnuGameMode0.PerformClick())
    End Sub
End Class
