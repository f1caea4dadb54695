''' <summary>
''' Debug menu.
''' </summary>
Partial Public Class frmMain
    Private databasesAsked As Boolean

    Private Sub mnuRebootEngine_Click(sender As Object, e As EventArgs) Handles mnuRebootEngine.Click
        frmInterface.rebootEngine()
    End Sub

    Private Sub mnuLoadAllDatabases_Click(sender As Object, e As EventArgs) Handles mnuLoadAllDatabases.Click
        ' Not loaded until the engine's answer (db|1) says so.
        engineAllDatabasesLoaded = False
        databasesAsked = True
        status(tr("Loading the endgame databases"))
        frmInterface.sendDragon("loaddb")
    End Sub

    Private Sub engineInterface_mainAllDatabasesLoaded() Handles engineInterface.mainAllDatabasesLoaded
        If databasesAsked Then status(tr("All endgame databases are loaded"))
        databasesAsked = False
    End Sub

    Private Sub mnuPing_Click(sender As Object, e As EventArgs) Handles mnuPing.Click
        frmInterface.sendDragon("ping " & timeGetTime())
    End Sub

    ''' <summary>The engine's pong carries back the time the ping was sent.</summary>
    Public Sub showPing(sent As String)
        status(tr("Ping: %1 ms", CStr(timeGetTime() - Val(sent))))
    End Sub

    Private Sub mnuPDNStats_Click(sender As Object, e As EventArgs) Handles mnuPDNStats.Click
        dialogOpen.Filter = tr("Draughts game") & " (*.pdn)|*.pdn"
        If dialogOpen.ShowDialog() = DialogResult.OK Then frmPDNStats.showStats(dialogOpen.FileName)
    End Sub

    ''' <summary>
    ''' Parts the engine holds: the command is the item's name without "mnu", in lower case
    ''' (mnuBenchmarkGametree asks "benchgametree"); the answer comes as info| or graph|.
    ''' </summary>
    Private Sub mnuEngineDebug_Click(sender As Object, e As EventArgs) Handles mnuPatternEdit.Click, mnuMakePattern.Click, mnuBenchmarkGametree.Click, mnuAutoDamserver.Click, mnuReadDamServer.Click, mnuMouseSteering.Click
        frmInterface.sendDragon(Replace(Mid(LCase(sender.Name), 4), "benchmark", "bench"))
    End Sub

    ''' <summary>Keeps the program unregistered and says so.</summary>
    Private Sub mnuUndoRegistration_Click(sender As Object, e As EventArgs) Handles mnuUndoRegistration.Click
        bPaidMode = False
        status(tr("The registration is undone; Dragon runs unregistered"))
    End Sub

    ''' <summary>graph|title|x,y|x,y...: the points in frmGraph, its axes at zero.</summary>
    Public Sub showGraph(message As String)
        Dim pts As New List(Of PointF)
        Dim x0, y0 As Single, x1 As Single = 1, y1 As Single = 1
        For i As Integer = 3 To pieceLen(message, "|")
            Dim p As New PointF(Val(Piece(vpiece(message, i), ",", 1)), Val(Piece(vpiece(message, i), ",", 2)))
            pts.Add(p)
            x0 = Math.Min(x0, p.X) : x1 = Math.Max(x1, p.X) : y0 = Math.Min(y0, p.Y) : y1 = Math.Max(y1, p.Y)
        Next
        frmGraph.Text = vpiece(message, 2)
        frmGraph.init(vpiece(message, 2), x0 * 1.1, x1 * 1.1, y0 * 1.1, y1 * 1.1)
        For Each p In pts
            frmGraph.addPoint(p.X, p.Y, 1)
        Next
        frmGraph.Show(Me)
        frmGraph.updateGraph()
    End Sub
End Class
