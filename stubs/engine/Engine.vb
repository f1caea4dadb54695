' dragon64r / dragon32r - a plain stand-in for the Dragon draughts engine.
'
' The real Dragon engine is another program, not on this machine. This stand-in speaks its message
' protocol with the DragonNet front end, keeps the game tree and the position and knows the rules of
' international draughts, but it does no search and keeps no opening book and no endgame databases:
' when it has to move it plays the first legal move, and an analysis lists the legal moves at score 0.
' It never reports a registered or paid state.
'
' This comment is the one place where the protocol is written down; both sides follow it.
'
' Transport: TCP 127.0.0.1:<port> (default 27533; command line -guide -useram N -ram N [-port P], unknown
' options ignored). One text line (LF, CRLF accepted) is one message. One front end at a time; when it
' disconnects the engine waits for the next one; `quit` ends the process.
' Squares 1..50; black men start on 1-20 and move towards 50, white men on 31-50 towards 1; white starts.
' Position: 50 characters from square 1, b/w man, B/W king, e empty. Colour: 0 white, 1 black.
' Move (clsMove form): `from to n cap1 .. capn 0`, e.g. `32 28 0 0`, `28 19 1 23 0`, `28 2 2 23 13 0`.
' Move text: `32-28`, capture `28x19`.
'
' Front end -> engine (words separated by spaces):
'   newgame                          new tree at the start position, white to move
'   move <clsMove string>            the user's move (illegal: ignored, position resent)
'   jumptonode N                     current node = N; no answer when there is no node N (e.g. -2)
'   showsmall N                      answer small|<position of node N>
'   forward N                        N<0 back |N| plies, N>0 forward N plies along the main line;
'                                    stops at the ends (-1000 / 1000 = first / last)
'   requestgametree / bd             answer x|... / p|...
'   winhistory                       accepted, no answer
'   maxpv N | usedb N | setoption N V | tutormode N      stored (tutormode >0 = blunder check)
'   dblimit N                        stored: endgame databases up to N pieces (0 none, 40 all)
'   gamemode N                       0 computer vs human, 1 human vs human, 2 analyse, 3 computer vs computer
'   level depth N | level time S | level game MIN MOVES [MIN MOVES ...] | level unlimited      stored
'                                    game: MIN minutes for MOVES moves, then the next period (0 0: none);
'                                    frmTime's 30/65/20/40/0/0 comes as level game 30 65 20 40 0 0
'   setclock W B                     set the clocks (seconds used, white, black), answer c|...
'   go                               play the engine's move now
'   stop                             stop autoplay / analysis
'   analyse | analyse infinite | playout      pv lines for the legal moves
'   anagame W B TIME THRESHOLD BATCH score 0, depth 1 on the main line, send x|..., then anadone|BATCH
'   pdn <move text>                  replace the game from the root position by the PDN move text
'                                    ({[%clk h:mm:ss]} in a comment is the move's clock, not comment text)
'   fen <FEN>                        new game from e.g. W:W31,32,K45:B1,2,K3 (first letter = side to move)
'   setup <50-char position> <colour>  new game from that position
'   delvariant N                     delete node N (N>0) and its subtree; current moves to its parent if inside
'   promote N                        make N the main line among its siblings (and its ancestors')
'   comment N <text>                 set node N's comment (| and ~ become spaces)
'   ping X                           answer pong|X
'   loaddb / memory / options        answer db|1 / mem|0|0|0|0 / opt|clear and opt|... lines
'   generate ...                     answer dbprogress|100|0 databases generated
'   book                             answer book
'   patternedit | makepattern | autodamserver | readdamserver | mousesteering   answer info|<no such part>
'   benchgametree                    answer graph|Gametree speed test|x,y|... and info|...
'   quit                             close and exit
'
' Engine -> front end (fields separated by |):
'   x|<current node>|<record>|...    the whole tree after every change; record fields ~-separated:
'        1 index, 2 move text, 3 (root only) colour of first move, 4 parent, 5 next sibling (-1 none),
'        6 first child (-1 none), 7 0, 8 main-line flag, 9 score, 10 depth, 11 comment, 12 ply (root 0),
'        13 clock (seconds, -1 none), 14 position after the move (root: start), 15 eval rate,
'        16 allocated time. Node 0, the root, comes first.
'   p|<position>|<colour to move>|<move>|...   position and its legal moves (clsMove strings)
'   m|<move>                         a move the engine played, before its x| and p|
'   c|<white seconds>|<black seconds>|<colour to move>     clocks
'   pv|clear  /  pv|<nr>|<score>|<depth>|<move text>        analysis lines
'   small|<position>                 answer to showsmall
'   mem|<fixed>|<hash>|<endgame>|<largepage>   memory, once after connecting
'   db|1                             all databases loaded, once after connecting
'   opt|clear / opt|option <n> <name> type check default <0|1> /
'   opt|option <n> <name> type combo var <a> var <b> ... default <index>   options, once after connecting
'   tutor|<1 blunder, 0 weak>|<threat moves, ", "-separated>|<suggested move>
'   end|<result>                     side to move has no legal move: 2-0 white wins, 0-2 black wins
'   anadone|<batch flag>  pong|<X>  dbprogress|<percent>|<text>  book|<move>|...  info|<text>
'   graph|<title>|x,y|...            points for a graph window
'
' DamExchange peer (instead of the above): -dxp host [-dxpport P] waits on 127.0.0.1:P (default 27531),
' -dxp client -dxphost H [-dxpport P] connects to H:P; -dxpinit N: it is the Initiator and sends one
' GAMEREQ (the program white, 1 minute, N moves, normal start). Messages are NUL-terminated ASCII (layer 1);
' it answers the layer 2 messages (see Dxp.vb):
'   R (GAMEREQ)  -> A<name>0 (accepted), then CGood luck, have fun! and its first move when on move
'   A<name>0     -> (after its own GAMEREQ) the same start
'   M<time><from><to><n><captured>  -> plays it, answers with its first legal move: M0000<from><to><n><captured>
'   no legal move on its turn -> E10 (resigns);  E<r><s> -> E00 (confirmed), game over
'   B<move nr><W|Z> -> K0 and back to that position (K2 when no game runs or no such position)
'   C<text>      -> ignored

Module Engine
    Private tree As New GameTree(Rules.StartPosition, 0)
    Private gameMode As Integer = 0
    Private tutorMode As Integer = 0
    Private autoplay As Boolean = False
    Private ReadOnly autoplayTimer As New System.Diagnostics.Stopwatch()
    Private ReadOnly stored As New Dictionary(Of String, String)   ' maxpv, usedb, level, dblimit, setoption N
    Private ReadOnly used(1) As Double                               ' seconds used, white and black
    Private ReadOnly turnClock As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()   ' time of the side to move
    Private writer As StreamWriter
    Private quitting As Boolean = False
    Private Const EndOfInput As String = ChrW(0)

    Sub Main(args As String())
        If args.Any(Function(a) a.ToLower() = "-dxp") Then
            Dxp.Run(args)
            Exit Sub
        End If
        Dim port = 27533
        For i = 0 To args.Length - 2
            If args(i).ToLower() = "-port" Then port = CInt(Val(args(i + 1)))
        Next
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Do Until quitting
            Dim client = listener.AcceptTcpClient()
            Try
                Serve(client)
            Catch ex As Exception
                ' the connection broke; wait for the next one
            End Try
            client.Close()
            autoplay = False
        Loop
        listener.Stop()
        Environment.Exit(0)
    End Sub

    Private Sub Serve(client As TcpClient)
        client.NoDelay = True
        Dim stream = client.GetStream()
        writer = New StreamWriter(stream, New UTF8Encoding(False)) With {.NewLine = vbLf, .AutoFlush = True}
        Dim lines As New System.Collections.Concurrent.BlockingCollection(Of String)
        Dim reader As New System.Threading.Thread(Sub()
                                     Try
                                         Dim r As New StreamReader(stream, Encoding.UTF8)
                                         Do
                                             Dim l = r.ReadLine()
                                             If l Is Nothing Then Exit Do
                                             lines.Add(l)
                                         Loop
                                     Catch ex As Exception
                                     End Try
                                     lines.Add(EndOfInput)
                                 End Sub) With {.IsBackground = True}
        reader.Start()
        turnClock.Restart()   ' the time without a front end counts for nobody
        Send("mem|0|0|0|0")
        Send("db|1")
        SendOptions()
        SendState()
        Do
            Dim line As String = Nothing
            If lines.TryTake(line, 50) Then
                If line = EndOfInput Then Exit Do
                CommitClock()
                Handle(line.TrimEnd(vbCr(0)))
                If quitting Then Exit Do
            End If
            If autoplay AndAlso autoplayTimer.ElapsedMilliseconds >= 300 Then
                CommitClock()
                autoplay = EngineMove()
                autoplayTimer.Restart()
            End If
        Loop
    End Sub

    Private Sub Send(s As String)
        writer.WriteLine(s)
    End Sub

    Private Sub Handle(line As String)
        Dim w = line.Trim().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        If w.Length = 0 Then Exit Sub
        Dim rest = If(line.Trim().Length > w(0).Length, line.Trim().Substring(w(0).Length).Trim(), "")
        Dim n = If(w.Length > 1, CInt(Val(w(1))), 0)
        Select Case w(0).ToLower()
            Case "newgame"
                NewGame(Rules.StartPosition, 0)
                SendState()
            Case "move"
                UserMove(rest)
            Case "jumptonode"
                If tree.Valid(n) Then
                    tree.Current = n
                    SendState()
                End If
            Case "showsmall"
                If tree.Valid(n) Then Send("small|" & tree.Nodes(n).Pos)
            Case "forward"
                For i = 1 To Math.Abs(n)
                    Dim t = If(n < 0, tree.Cur.Parent, tree.MainChild(tree.Current))
                    If t < 0 Then Exit For
                    tree.Current = t
                Next
                SendState()
            Case "requestgametree"
                Send(tree.Message())
            Case "bd"
                Send(BoardMessage())
            Case "winhistory"
            Case "maxpv", "usedb", "level", "dblimit"
                stored(w(0).ToLower()) = rest
            Case "setoption"
                If w.Length > 2 Then stored("option " & w(1)) = w(2)
            Case "tutormode"
                tutorMode = n
            Case "gamemode"
                gameMode = n
                autoplay = (n = 3)
                autoplayTimer.Restart()
            Case "setclock"
                used(0) = Val(If(w.Length > 1, w(1), "0"))
                used(1) = Val(If(w.Length > 2, w(2), "0"))
                turnClock.Restart()
                SendClock()
            Case "go"
                EngineMove()
            Case "stop"
                autoplay = False
            Case "analyse", "playout"
                SendAnalysis()
            Case "anagame"
                Dim k = tree.MainChild(0)
                Do While k >= 0
                    tree.Nodes(k).Score = 0
                    tree.Nodes(k).Depth = 1
                    k = tree.MainChild(k)
                Loop
                Send(tree.Message())
                Send("anadone|" & If(w.Length > 5, w(5), "0"))
            Case "pdn"
                ParsePdn(rest)
            Case "fen"
                Dim pos As String = Nothing, side As Integer
                If Rules.ParseFen(rest, pos, side) Then
                    NewGame(pos, side)
                    SendState()
                Else
                    Send("info|This FEN could not be read: " & Clean(rest))
                End If
            Case "setup"
                If w.Length > 1 AndAlso w(1).Length = 50 Then
                    Dim side = If(w.Length > 2 AndAlso (w(2) = "1" OrElse w(2).ToUpper() = "B"), 1, 0)
                    NewGame(w(1), side)
                    SendState()
                Else
                    Send("info|A setup needs a position of 50 characters and the colour to move.")
                End If
            Case "delvariant"
                If n > 0 AndAlso tree.Valid(n) Then tree.Delete(n)
                SendState()
            Case "promote"
                If tree.Valid(n) Then tree.Promote(n)
                Send(tree.Message())
            Case "comment"
                If tree.Valid(n) Then
                    tree.Nodes(n).Comment = Clean(If(w.Length > 2, rest.Substring(w(1).Length).Trim(), ""))
                End If
                Send(tree.Message())
            Case "ping"
                Send("pong|" & rest)
            Case "loaddb"
                Send("db|1")
            Case "memory"
                Send("mem|0|0|0|0")
            Case "options"
                SendOptions()
            Case "generate"
                Send("dbprogress|100|0 databases generated")
            Case "book"
                Send("book")
            Case "patternedit", "makepattern", "autodamserver", "readdamserver", "mousesteering"
                Send("info|The stand-in engine has no " & w(0) & " part.")
            Case "benchgametree"
                BenchGameTree()
            Case "quit"
                quitting = True
            Case Else
                Send("info|The stand-in engine does not know the command " & Clean(w(0)) & ".")
        End Select
    End Sub

    ' ---- game and clocks ----

    Private Sub NewGame(pos As String, side As Integer)
        tree = New GameTree(pos, side)
        used(0) = 0
        used(1) = 0
        turnClock.Restart()
    End Sub

    ''' <summary>Adds the time since the last call to the side to move.</summary>
    Private Sub CommitClock()
        used(tree.Cur.Side) += turnClock.Elapsed.TotalSeconds
        turnClock.Restart()
    End Sub

    Private Sub SendClock()
        Send("c|" & CLng(Math.Floor(used(0))) & "|" & CLng(Math.Floor(used(1))) & "|" & tree.Cur.Side)
    End Sub

    Private Function BoardMessage() As String
        Dim sb As New StringBuilder("p|" & tree.Cur.Pos & "|" & tree.Cur.Side)
        For Each m In Rules.LegalMoves(tree.Cur.Pos, tree.Cur.Side)
            sb.Append("|").Append(m.Str())
        Next
        Return sb.ToString()
    End Function

    Private Sub SendState()
        Send(tree.Message())
        Send(BoardMessage())
        SendClock()
        If gameMode = 2 Then SendAnalysis()
    End Sub

    ''' <summary>Plays m from the current node and records the mover's clock there.</summary>
    Private Sub Play(m As Mv)
        Dim mover = tree.Cur.Side
        tree.Current = tree.AddChild(tree.Current, m)
        tree.Cur.Clock = CInt(Math.Floor(used(mover)))
    End Sub

    ''' <summary>Sends end| when the side to move has no legal move; True then.</summary>
    Private Function CheckEnd() As Boolean
        If Rules.LegalMoves(tree.Cur.Pos, tree.Cur.Side).Count > 0 Then Return False
        Send(If(tree.Cur.Side = 1, "end|2-0", "end|0-2"))
        Return True
    End Function

    ''' <summary>The engine plays the first legal move. False when the game is over.</summary>
    Private Function EngineMove() As Boolean
        Dim moves = Rules.LegalMoves(tree.Cur.Pos, tree.Cur.Side)
        If moves.Count = 0 Then
            CheckEnd()
            Return False
        End If
        Play(moves(0))
        Send("m|" & moves(0).Str())
        SendState()
        Return Not CheckEnd()
    End Function

    Private Sub UserMove(text As String)
        Dim m = Mv.Parse(text)
        Dim before = tree.Cur
        Dim legal = Rules.LegalMoves(before.Pos, before.Side)
        Dim found = legal.FirstOrDefault(Function(x) x.SameAs(m))
        If found Is Nothing Then
            Send(BoardMessage())
            Exit Sub
        End If
        Play(found)
        SendState()
        If CheckEnd() Then Exit Sub
        If tutorMode > 0 AndAlso (gameMode = 0 OrElse gameMode = 1) Then
            Dim threats = Rules.LegalMoves(tree.Cur.Pos, tree.Cur.Side).Where(Function(x) x.Caps.Count > 0).ToList()
            If threats.Count > 0 Then
                Dim hint = legal.FirstOrDefault(Function(x) Not x.SameAs(found) AndAlso
                    Not Rules.LegalMoves(Rules.Apply(before.Pos, x), 1 - before.Side).Any(Function(y) y.Caps.Count > 0))
                If hint Is Nothing Then hint = legal(0)
                Send("tutor|1|" & String.Join(", ", threats.Select(Function(x) x.Str())) & "|" & hint.Str())
                Exit Sub
            End If
        End If
        If gameMode = 0 Then EngineMove()
    End Sub

    Private Sub SendAnalysis()
        Send("pv|clear")
        Dim i = 0
        For Each m In Rules.LegalMoves(tree.Cur.Pos, tree.Cur.Side)
            i += 1
            Send("pv|" & i & "|0|1|" & m.Text())
        Next
    End Sub

    Private Sub SendOptions()
        Send("opt|clear")
        Send("opt|option 0 Hash_size type combo var 32 var 64 var 128 default 0")
        Send("opt|option 1 Use_book type check default 1")
        Send("opt|option 2 Use_endgame_databases type check default 1")
    End Sub

    ''' <summary>Makes text fit in one field of one message.</summary>
    Private Function Clean(s As String) As String
        Return s.Replace("|", " ").Replace("~", " ").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

    ' ---- PDN move text ----

    Private Sub ParsePdn(text As String)
        NewGame(tree.Nodes(0).Pos, tree.Nodes(0).Side)
        Dim cur = 0, last = 0
        Dim stack As New Stack(Of Integer())
        Dim results = New String() {"2-0", "0-2", "1-1", "1-0", "0-1", "0-0", "1/2-1/2", "*"}
        Dim moveRx As New RegularExpressions.Regex("^(\d+)(?:[-x:](\d+))+$")
        Dim problem As String = Nothing
        Dim i = 0
        Do While i < text.Length AndAlso problem Is Nothing
            Dim ch = text(i)
            If ch = "{"c Then
                Dim j = text.IndexOf("}"c, i + 1)
                If j < 0 Then j = text.Length
                Dim c = Clean(text.Substring(i + 1, j - i - 1)).Trim()
                Dim nd = tree.Nodes(last)
                Dim clk = RegularExpressions.Regex.Match(c, "\[%clk (\d+):(\d+):(\d+)\]")
                If clk.Success Then
                    nd.Clock = CInt(clk.Groups(1).Value) * 3600 + CInt(clk.Groups(2).Value) * 60 + CInt(clk.Groups(3).Value)
                    c = c.Replace(clk.Value, "").Trim()
                End If
                nd.Comment = (nd.Comment & " " & c).Trim()
                i = j + 1
            ElseIf ch = "["c Then
                Dim j = text.IndexOf("]"c, i + 1)
                i = If(j < 0, text.Length, j + 1)
            ElseIf ch = "("c Then
                stack.Push(New Integer() {cur, last})
                cur = Math.Max(tree.Nodes(last).Parent, 0)
                last = cur
                i += 1
            ElseIf ch = ")"c Then
                If stack.Count > 0 Then
                    Dim s = stack.Pop()
                    cur = s(0)
                    last = s(1)
                End If
                i += 1
            ElseIf Char.IsWhiteSpace(ch) Then
                i += 1
            Else
                Dim j = i
                Do While j < text.Length AndAlso Not Char.IsWhiteSpace(text(j)) AndAlso "{}()[]".IndexOf(text(j)) < 0
                    j += 1
                Loop
                Dim word = text.Substring(i, j - i)
                i = j
                If results.Contains(word) Then Continue Do
                word = RegularExpressions.Regex.Replace(word, "^\d+\.+", "").TrimEnd("!"c, "?"c, "+"c, "#"c)
                Dim mm = moveRx.Match(word)
                If Not mm.Success Then Continue Do
                Dim a = CInt(mm.Groups(1).Value)
                Dim b = CInt(mm.Groups(2).Captures(mm.Groups(2).Captures.Count - 1).Value)
                Dim nd = tree.Nodes(cur)
                Dim m = Rules.LegalMoves(nd.Pos, nd.Side).FirstOrDefault(Function(x) x.Fr = a AndAlso x.Tx = b)
                If m Is Nothing Then
                    problem = word
                Else
                    cur = tree.AddChild(cur, m)
                    last = cur
                End If
            End If
        Loop
        tree.Current = tree.MainLineEnd()
        SendState()
        If problem IsNot Nothing Then Send("info|PDN: the move " & Clean(problem) & " is not legal; the game is read up to there.")
    End Sub

    ' ---- tree speed test ----

    Private Sub BenchGameTree()
        Dim sb As New StringBuilder("graph|Gametree speed test")
        Dim total As Long = 0
        For size = 1000 To 10000 Step 1000
            Dim sw = System.Diagnostics.Stopwatch.StartNew()
            Dim t As New GameTree(Rules.StartPosition, 0)
            For k = 1 To size
                Dim ms = Rules.LegalMoves(t.Cur.Pos, t.Cur.Side)
                If ms.Count = 0 OrElse t.Cur.Ply >= 40 Then
                    t.Current = 0
                    ms = Rules.LegalMoves(t.Cur.Pos, t.Cur.Side)
                End If
                t.Current = t.AddChild(t.Current, ms(k Mod ms.Count))
            Next
            Dim msg = t.Message()
            sw.Stop()
            total += sw.ElapsedMilliseconds
            sb.Append("|" & size & "," & sw.ElapsedMilliseconds)
        Next
        Send(sb.ToString())
        Send("info|Gametree speed test: 55000 tree operations in " & total & " ms.")
    End Sub
End Module
