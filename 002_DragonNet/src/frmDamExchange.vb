Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' A DamExchange match between this program's engine and another program over TCP (see
''' shared/damexchange.md): messages of ASCII characters, each ended by a NUL. The connecting side
''' is the Initiator and sends the game requests with frmDamExchangeSettings' values; the waiting
''' side follows. Our moves come from the engine ("go" in game mode 1) and the peer's moves go to it
''' ("move"); both are read from the game tree (curGame) the engine sends. Each finished game is
''' saved to damexchange&lt;n&gt;.pdn in the data folder.
''' </summary>
Public Class frmDamExchange
    Private WithEvents formbase As New clsFormBase(Me, False)
    ''' <summary>
    ''' Everything runs on this 50 ms timer on the UI thread: accepting or finishing the connection,
    ''' reading messages, noticing the engine's new tree and driving play.
    ''' </summary>
    Private WithEvents tmr As New Timer With {.Interval = 50}

    Public Enum enMode
        waitForConnection
        connectToHost
    End Enum

    Private Enum enState
        idle
        starting     ' the engine sets up the start position
        waitAccept   ' our GAMEREQ is sent
        playing
    End Enum

    ''' <summary>The file the last finished game was saved to.</summary>
    Public savedFile As String = ""
    Private listener As TcpListener
    Private client As TcpClient
    ''' <summary>
    ''' A connect attempt that is still under way; tmr_Tick moves it into client once its task has
    ''' run to completion.
    ''' </summary>
    Private connecting As TcpClient
    Private connectTask As Task
    Private host As String
    Private port As Integer
    ''' <summary>
    ''' A finished attempt that failed is retried only after this moment, two seconds after it
    ''' began.
    ''' </summary>
    Private retryAt As Date
    ''' <summary>
    ''' Bytes read but not yet ended by a NUL; a message can arrive split over several reads and is
    ''' handled only once complete.
    ''' </summary>
    Private received As String = ""
    Private initiator As Boolean
    Private state As enState
    Private waitTree As Boolean         ' the tree was cleared; the engine's next tree answers our command
    ''' <summary>
    ''' Padded or cut to exactly 32 characters, because the GAMEREQ and GAMEACC messages carry the
    ''' name in a fixed 32-character field.
    ''' </summary>
    Private myName As String = Strings.Left(My.Application.Info.Title & Space(32), 32)
    Private peerName As String = ""
    Private gameNr As Integer
    Private ourColor As Integer
    Private gameTime As Integer
    Private moveLimit As Integer
    Private startPly As Integer
    Private startSide As Integer
    ''' <summary>
    ''' The tree node last shown; play only follows a current node whose parent is this one.
    ''' </summary>
    Private knownNode As Integer
    Private goSent As Boolean
    Private goAt As Date
    Private thinking As New Stopwatch
    Private endSent As Boolean
    Private firstEnd As String          ' the first GAMEEND of the game and who sent it: "E10" & colour
    Private stopping As Boolean
    ''' <summary>
    ''' -1 while no take-back request of ours is outstanding; while it is set, play() is not called.
    ''' </summary>
    Private backTarget As Integer = -1

    Public Sub init(mode As enMode, host As String, port As Integer)
        ' Closes any earlier link first, so calling init again leaves no listener or socket open.
        closeLink()
        Me.host = host
        Me.port = port
        initiator = (mode = enMode.connectToHost)
        If initiator Then
            tryConnect()
        Else
            ' Listens on all local addresses; tmr_Tick accepts one peer and then stops listening.
            listener = New TcpListener(IPAddress.Any, port)
            listener.Start()
            status(tr("Waiting for a connection on port %1", port))
        End If
        tmr.Start()
    End Sub

    Private Sub tryConnect()
        status(tr("Connecting to %1", host & ":" & port))
        connecting = New TcpClient
        ' Does not wait; tmr_Tick checks the task on each tick.
        connectTask = connecting.ConnectAsync(host, port)
        retryAt = Now.AddSeconds(2)
    End Sub

    Private Sub closeLink()
        ' Stopping the timer ends all activity until init runs again.
        tmr.Stop()
        If listener IsNot Nothing Then listener.Stop()
        If client IsNot Nothing Then client.Close()
        If connecting IsNot Nothing Then connecting.Close()
        listener = Nothing
        client = Nothing
        connecting = Nothing
        received = ""
        state = enState.idle
    End Sub

    Private Sub frmDamExchange_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        closeLink()
        ' the options' blunder check and databases, the level and the game mode again
        sendOptionsToEngine()
        ' Resends the last time setting, if there was one, since setupEngine replaced it with the
        ' match's level.
        If fe.lastSetTime <> "" Then frmInterface.sendDragon(fe.lastSetTime)
        frmMain.setGameMode(frmMain.gameMode)
        If frmMain.noInterface Then
            frmMain.noInterface = False
            frmMain.WindowState = FormWindowState.Normal
        End If
    End Sub

    Private Sub status(s As String)
        lblState.Text = s
        log(s)
    End Sub

    Private Sub log(s As String)
        txtLog.AppendText(s & vbCrLf)
    End Sub

    Private Sub sendMsg(m As String)
        Dim b() As Byte = System.Text.Encoding.ASCII.GetBytes(m & Chr(0))
        ' Encoding.ASCII turns every non-ASCII character into '?', so names and chat lose accents.
        client.GetStream().Write(b, 0, b.Length)
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        If client Is Nothing Then
            ' A pending incoming connection is accepted first; RanToCompletion means only a
            ' successful connect, while IsCompleted also covers a faulted one, which is retried.
            If listener IsNot Nothing AndAlso listener.Pending() Then
                client = listener.AcceptTcpClient()
                listener.Stop()
            ElseIf connectTask IsNot Nothing AndAlso connectTask.Status = TaskStatus.RanToCompletion Then
                client = connecting
                connecting = Nothing
            ElseIf connectTask IsNot Nothing AndAlso connectTask.IsCompleted AndAlso Now > retryAt Then
                tryConnect()
            End If
            If client Is Nothing Then Exit Sub
            ' Turns off Nagle's algorithm so each short message goes out at once.
            client.NoDelay = True
            status(tr("Connected"))
            ' Only the Initiator starts a game; the other side waits for its GAMEREQ.
            If initiator Then prepareGame()
        End If
        readMessages()
        If waitTree Then
            ' setupEngine and takeBack clear the tree, so an empty tree means the engine has not
            ' answered yet.
            If curGame.plGameTree.listCount = 0 Then Exit Sub
            waitTree = False
            knownNode = curGame.currentGameTreeNode
            ' No delay after a new start or a take-back.
            goAt = Now
            If state = enState.starting Then gameReady()
        End If
        If state = enState.playing And backTarget < 0 Then play()
    End Sub

    ''' <summary>Reads what has arrived, without waiting, and handles each complete message.</summary>
    Private Sub readMessages()
        Try
            Dim s As NetworkStream = client.GetStream()
            Dim buf(4095) As Byte
            While s.DataAvailable
                Dim n As Integer = s.Read(buf, 0, buf.Length)
                received &= System.Text.Encoding.ASCII.GetString(buf, 0, n)
            End While
            ' A socket that is readable with nothing to read means the peer closed the connection;
            ' this is handled like any read error.
            If client.Client.Poll(0, SelectMode.SelectRead) AndAlso client.Available = 0 Then Throw New IO.IOException()
        Catch ex As Exception
            closeLink()
            status(tr("The connection is closed"))
            Exit Sub
        End Try
        Dim i As Integer = InStr(received, Chr(0))
        ' Stops early if a handled message closed the link. For example, "Chi" & NUL & "A" handles
        ' "Chi" and keeps "A" for a later tick.
        While i > 0 And client IsNot Nothing
            Dim m As String = Strings.Left(received, i - 1)
            received = Mid(received, i + 1)
            handleMessage(m)
            i = InStr(received, Chr(0))
        End While
    End Sub

    Private Sub handleMessage(m As String)
        Select Case Strings.Left(m, 1)
            Case "R"
                ' Only version 01 is played; any other version is refused with a GAMEACC that
                ' carries 1.
                If Mid(m, 2, 2) <> "01" Then
                    sendMsg("A" & myName & "1")
                    Exit Sub
                End If
                gameNr += 1
                peerName = Trim(Mid(m, 4, 32))
                ' Character 36 is the colour the receiver plays: the Initiator sends "Z" when it
                ' takes white itself.
                ourColor = If(Mid(m, 36, 1) = "W", 0, 1)
                gameTime = Val(Mid(m, 37, 3))
                ' With "accepttime" set to 0, our own time setting replaces the requested one.
                If Val(GetSetting(My.Application.Info.Title, "damexchange", "accepttime", "1")) = 0 Then gameTime = Val(GetSetting(My.Application.Info.Title, "damexchange", "time", "1"))
                moveLimit = Val(Mid(m, 40, 3))
                If Mid(m, 43, 1) = "B" Then
                    ' Character 44 is the side to move and characters 45 to 94 are the 50 fields,
                    ' with black written as z and Z; the engine wants b and B.
                    setupEngine("setup " & Mid(m, 45, 50).Replace("z", "b").Replace("Z", "B") & " " & If(Mid(m, 44, 1) = "W", 0, 1))
                Else
                    setupEngine("newgame")
                End If
            Case "A"
                peerName = Trim(Mid(m, 2, 32))
                If Mid(m, 34, 1) = "0" Then
                    beginGame()
                Else
                    status(tr("%1 refuses the game", peerName))
                    state = enState.idle
                End If
            Case "M"
                ' Characters 6 to 11 hold the from square, the to square and the number of
                ' captures, followed by two digits for each capture. "M0003271801" & "22" gives
                ' "move 27 18 1 22 0".
                Dim mv As String = Val(Mid(m, 6, 2)) & " " & Val(Mid(m, 8, 2)) & " " & Val(Mid(m, 10, 2))
                For i As Integer = 1 To Val(Mid(m, 10, 2))
                    mv &= " " & Val(Mid(m, 10 + 2 * i, 2))
                Next
                frmInterface.sendDragon("move " & mv & " 0")
            Case "E"
                If Not endSent Then
                    ' When the peer ends the game first, its message is recorded with the peer's
                    ' colour, and we answer with our own stop flag.
                    firstEnd = Mid(m, 1, 3) & (1 - ourColor)
                    sendMsg("E0" & If(stopping, 1, 0))
                End If
                If Mid(m, 3, 1) = "1" Then stopping = True
                finishGame()
            Case "B"
                ' Turns move number and colour into plies from the game's start. With startSide 0,
                ' "B012Z" gives 2*11+1 = 23.
                Dim target As Integer = 2 * (Val(Mid(m, 2, 3)) - 1) + If(Mid(m, 5, 1) = "Z", 1, 0) - startSide
                ' Only a ply count that lies within the moves played so far can be honoured; K2
                ' refuses it.
                If state = enState.playing And target >= 0 And target <= plies() Then
                    sendMsg("K0")
                    takeBack(target)
                Else
                    sendMsg("K2")
                End If
            Case "K"
                If Mid(m, 2, 1) = "0" Then takeBack(backTarget) Else log(tr("%1 refuses to take back", peerName))
                ' Cleared in either case, so play resumes.
                backTarget = -1
            Case "C"
                txtChat.AppendText(peerName & ": " & Mid(m, 2) & vbCrLf)
        End Select
    End Sub

    ''' <summary>As Initiator: the next game with the settings' colour, moves, time and start position.</summary>
    Private Sub prepareGame()
        gameNr += 1
        ourColor = Val(GetSetting(My.Application.Info.Title, "damexchange", "color", "0"))
        ' Setting 2 alternates colours: game 1 gives 0 (white), game 2 gives 1.
        If ourColor = 2 Then ourColor = (gameNr + 1) Mod 2
        moveLimit = Val(GetSetting(My.Application.Info.Title, "damexchange", "moves", "75"))
        gameTime = Val(GetSetting(My.Application.Info.Title, "damexchange", "time", "1"))
        Dim fen As String = ""
        Dim start As String = GetSetting(My.Application.Info.Title, "damexchange", "startposition", "")
        ' The setting is a file name pattern searched under dxp and its subfolders; when several
        ' files match, the last one read supplies the FEN.
        If start <> "" AndAlso My.Computer.FileSystem.DirectoryExists(guiPath & "\dxp") Then
            For Each f As String In My.Computer.FileSystem.GetFiles(guiPath & "\dxp", FileIO.SearchOption.SearchAllSubDirectories, start)
                Dim games As New List(Of clsGame)
                Dim p As New clsParseGame
                p.init(games)
                p.addLine(My.Computer.FileSystem.ReadAllText(f))
                p.done()
                fen = games(0).pdnFen
            Next
        End If
        setupEngine(If(fen = "", "newgame", "fen " & fen))
    End Sub

    ''' <summary>Sets the engine up for the game; the engine's next tree holds the start position.</summary>
    Private Sub setupEngine(startCommand As String)
        frmInterface.sendDragon("gamemode 1")
        frmInterface.sendDragon("tutormode 0")
        frmInterface.sendDragon("level game " & gameTime & " " & moveLimit)
        frmInterface.sendDragon("dblimit " & Val(GetSetting(My.Application.Info.Title, "damexchange", "limitendgamedatabases", "40")))
        ' Clearing before the start command matters: otherwise the old tree would satisfy the wait
        ' in tmr_Tick.
        curGame.plGameTree.clear()
        frmInterface.sendDragon(startCommand)
        waitTree = True
        state = enState.starting
    End Sub

    ''' <summary>The start position is in the tree: the Initiator asks for the game, the Follower accepts it.</summary>
    Private Sub gameReady()
        startPly = ply(knownNode)
        startSide = sideAt(knownNode)
        If initiator Then
            ' Column 14 of a node is its 50-character position and column 12 its ply.
            Dim pos As String = curGame.plGameTree(knownNode, 14)
            Dim req As String = "R01" & myName & If(ourColor = 0, "Z", "W") & Format(gameTime, "000") & Format(moveLimit, "000")
            ' The normal start with white to move is sent as "A"; anything else goes as "B" with
            ' the side to move and the fields.
            If pos = "bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww" And startSide = 0 Then
                sendMsg(req & "A")
            Else
                sendMsg(req & "B" & If(startSide = 0, "W", "Z") & pos.Replace("b", "z").Replace("B", "Z"))
            End If
            state = enState.waitAccept
        Else
            ' The Follower accepts every valid request at once.
            sendMsg("A" & myName & "0")
            beginGame()
        End If
    End Sub

    Private Sub beginGame()
        state = enState.playing
        goSent = False
        endSent = False
        status(tr("Game %1: %2 - %3", gameNr, If(ourColor = 0, Trim(myName), peerName), If(ourColor = 0, peerName, Trim(myName))))
    End Sub

    Private Function ply(node As Integer) As Integer
        Return Val(curGame.plGameTree(node, 12))
    End Function

    ''' <summary>The colour to move after the node: 0 white, 1 black.</summary>
    Private Function sideAt(node As Integer) As Integer
        ' Adds the node's ply to the value in column 3 of node 0; for example, 0 plus ply 3 gives
        ' 1, black.
        Return (Val(curGame.plGameTree(0, 3)) + ply(node)) Mod 2
    End Function

    ''' <summary>Moves played in this game.</summary>
    Private Function plies() As Integer
        Return ply(knownNode) - startPly
    End Function

    ''' <summary>Shows each new move of the tree, sends our engine's moves and, on our turn, asks the engine to move or ends the game.</summary>
    Private Sub play()
        Dim cur As Integer = curGame.currentGameTreeNode
        ' Only a node one move beyond knownNode counts, so other tree changes are not taken as
        ' moves.
        If cur <> knownNode And Val(curGame.plGameTree(cur, 4)) = knownNode Then
            knownNode = cur
            ' If we are to move after the node, the peer made the move.
            log(If(sideAt(cur) = ourColor, peerName, Trim(myName)) & ": " & curGame.plGameTree(cur, 2))
            ' A move that follows our "go" is our engine's and is sent to the peer; the peer's
            ' moves reached the engine through "move" and are not echoed.
            If goSent Then sendMsg(moveMessage(cur))
            goSent = False
            ' "Delay before thinking" (stored as 1 or 0) waits one second
            goAt = Now.AddSeconds(Val(GetSetting(My.Application.Info.Title, "damexchange", "delay", "0")))
        End If
        If sideAt(knownNode) <> ourColor Or goSent Or endSent Then Exit Sub
        If stopping Then
            sendEnd("01")
        ElseIf moveLimit > 0 And plies() \ 2 >= moveLimit Then
            sendEnd("00")
        ElseIf board.position = curGame.plGameTree(knownNode, 14) And curPos.gameColor = ourColor And Now >= goAt Then
            If board.bd.movelist.Count = 0 Then
                ' No legal move: in finishGame, code 1 sent by us makes us the loser.
                sendEnd("10")
            Else
                frmInterface.sendDragon("go")
                thinking.Restart()
                goSent = True
            End If
        End If
    End Sub

    ''' <summary>MOVE for the node's move: its squares from the move text, the captured squares from the positions.</summary>
    Private Function moveMessage(node As Integer) As String
        ' With x turned into -, the from square is the first number and the to square the last.
        Dim text As String = Replace(curGame.plGameTree(node, 2), "x", "-")
        Dim before As String = curGame.plGameTree(Val(curGame.plGameTree(node, 4)), 14)
        Dim after As String = curGame.plGameTree(node, 14)
        Dim from As Integer = Val(Piece(text, "-", 1))
        Dim caps As String = ""
        For i As Integer = 1 To 50
            ' A captured square is any square except the from square that was occupied before and
            ' is empty after. For 27x18 over 22, this gives "22" and a count of "01".
            If i <> from And Mid(before, i, 1) <> "e" And Mid(after, i, 1) = "e" Then caps &= Format(i, "00")
        Next
        ' The thinking time in seconds is capped at 9999 to fit the four-digit field.
        Return "M" & Format(Math.Min(thinking.Elapsed.TotalSeconds, 9999), "0000") & Format(from, "00") & Format(Val(Piece(text, "-", pieceLen(text, "-"))), "00") & Format(Len(caps) \ 2, "00") & caps
    End Function

    Private Sub sendEnd(codes As String)
        sendMsg("E" & codes)
        firstEnd = "E" & codes & ourColor
        endSent = True
    End Sub

    ''' <summary>The game is over: saved with the players and the result the first GAMEEND gives.</summary>
    Private Sub finishGame()
        ' firstEnd is "E", two codes, then the colour of the side that sent it.
        Dim reason As String = Mid(firstEnd, 2, 1)
        Dim ender As Integer = Val(Mid(firstEnd, 4, 1))
        curGame.pdnWhite = If(ourColor = 0, Trim(myName), peerName)
        curGame.pdnBlack = If(ourColor = 0, peerName, Trim(myName))
        curGame.pdnResult = "*"
        If reason = "2" Then curGame.pdnResult = "1-1"
        ' Reason 1 means the sender lost and reason 3 that it won. White sending E10 gives 0-2;
        ' reason 0 leaves "*".
        If reason = "1" Or reason = "3" Then curGame.pdnResult = If((ender = 0) = (reason = "3"), "2-0", "0-2")
        curGame.pdnEvent = "DamExchange"
        curGame.pdnDate = Format(Now, "yyyy.MM.dd")
        Dim n As Integer = 1
        ' Takes the first number whose file does not exist yet, so no earlier game is overwritten.
        Do While IO.File.Exists(getDataDir() & "\" & tr("damexchange%1.pdn", n))
            n += 1
        Loop
        Dim f As String = getDataDir() & "\" & tr("damexchange%1.pdn", n)
        frmMain.game.saveGame(f)
        savedFile = f
        status(tr("Game %1 ended (%2), saved to %3", gameNr, curGame.pdnResult, f))
        state = enState.idle
        ' The Initiator starts the next game at once unless the match is stopping.
        If initiator And Not stopping Then prepareGame()
    End Sub

    ''' <summary>Back to the position after the target'th move of the game: the moves after it leave the engine's tree.</summary>
    Private Sub takeBack(target As Integer)
        Dim n As Integer = knownNode
        ' Walks up through the parents to the node at ply startPly+target+1, the first move to
        ' delete. With startPly 0 and target 4 it stops at ply 5, leaving four moves.
        Do While ply(n) > startPly + target + 1
            n = Val(curGame.plGameTree(n, 4))
        Loop
        ' When the target is all moves played, no node has that ply and nothing is deleted.
        If ply(n) = startPly + target + 1 Then
            curGame.plGameTree.clear()
            frmInterface.sendDragon("delvariant " & n)
            ' The engine's new tree resets knownNode through tmr_Tick.
            waitTree = True
        End If
        goSent = False
        log(tr("Moves taken back"))
    End Sub

    Private Sub cmdSay_Click(sender As Object, e As EventArgs) Handles cmdSay.Click
        If client Is Nothing Or txtSay.Text = "" Then Exit Sub
        sendMsg("C" & txtSay.Text)
        txtChat.AppendText(Trim(myName) & ": " & txtSay.Text & vbCrLf)
        txtSay.Text = ""
    End Sub

    Private Sub cmdSettings_Click(sender As Object, e As EventArgs) Handles cmdSettings.Click
        frmDamExchangeSettings.Show(Me)
    End Sub

    ''' <summary>Asks the peer to go back one move of each side.</summary>
    Private Sub cmdBack_Click(sender As Object, e As EventArgs) Handles cmdBack.Click
        If state <> enState.playing Or plies() < 2 Or backTarget >= 0 Then Exit Sub
        backTarget = plies() - 2
        ' Encodes the target as the B handler decodes it. With startSide 0 and 10 plies, the
        ' target is 8 and the message is "B005W".
        sendMsg("B" & Format((backTarget + startSide) \ 2 + 1, "000") & If((startSide + backTarget) Mod 2 = 0, "W", "Z"))
    End Sub

    Private Sub cmdStop_Click(sender As Object, e As EventArgs) Handles cmdStop.Click
        ' The flag makes our next turn send E01, puts 1 in our GAMEEND replies and keeps the
        ' Initiator from preparing another game.
        stopping = True
        status(tr("The match stops after this game"))
    End Sub
End Class
