Imports System.Windows.Forms

''' <summary>The Debug menu of the main window with the stand-in engine.</summary>
Public Class DebugTests
    ''' <summary>
    ''' Both fetching and clicking the menu item happen on the UI thread.
    ''' </summary>
    Private Sub click(item As Func(Of ToolStripMenuItem))
        ui(Sub() item().PerformClick())
    End Sub

    <Fact>
    Public Sub PingShowsTheRoundTripOfTheEnginesAnswer()
        startProgram()
        ' Clears the status first, so the wait below sees only text written after the ping.
        ui(Sub() mainForm.status(""))
        click(Function() mainForm.mnuPing)
        waitFor(Function() mainForm._status_Panel5.Text <> "")
        Assert.Matches("^Ping: \d+ ms$", ui(Function() mainForm._status_Panel5.Text))
        ' The last engine message must be the pong reply, so the time shown followed the engine's
        ' answer.
        Assert.StartsWith("pong|", ui(Function() fe.lastMessageFromEngine))
    End Sub

    ''' <summary>The text of PDN statistics (frmPDNStats) of the file.</summary>
    Private Function stats(file As String) As String
        ' Shows the statistics, hides the form again and reads its text, all in one UI-thread
        ' call.
        Return ui(Function()
                      Dim f = DragonNet.My.MyProject.Forms.frmPDNStats
                      f.showStats(file)
                      f.Hide()
                      Return f.txtCom.Text
                  End Function)
    End Function

    <Fact>
    Public Sub PdnStatisticsCountTheGamesAndTheirResults()
        startProgram()
        Dim file As String = IO.Path.GetTempFileName()
        ' Two games: the second has no Result tag, so its 1-1 appears only after the moves, and
        ' Anna plays in both.
        IO.File.WriteAllText(file, "[White ""Anna""]" & vbLf & "[Black ""Bert""]" & vbLf & "[Result ""2-0""]" & vbLf & "1. 32-28 19-23 2-0" & vbLf & vbLf &
                                   "[White ""Bert""]" & vbLf & "[Black ""Anna""]" & vbLf & "1. 33-29 17-22 1-1" & vbLf)
        Dim text As String = stats(file)
        Assert.Contains("Games: 2", text)
        Assert.Contains("2-0" & vbTab & "1", text)
        Assert.Contains("1-1" & vbTab & "1", text)
        Assert.Contains("Anna" & vbTab & "2 games", text)
    End Sub

    <Fact>
    Public Sub PdnStatisticsOfAFileWithoutGamesCountNone()
        startProgram()
        ' GetTempFileName makes an empty file, so the statistics see no games at all.
        Dim file As String = IO.Path.GetTempFileName()
        Dim text As String = stats(file)
        Assert.Contains("Games: 0", text)
        Assert.DoesNotContain("?", text)
    End Sub
End Class
