' The stand-in engine as a plain DamExchange peer (messages: see the comment at the top of Engine.vb).
' It plays the first legal move, accepts every game request, confirms a GAMEEND, grants every
' take-back and says one CHAT line when a game starts.

Module Dxp
    ''' <summary>
    ''' Speaks DamExchange over one loopback connection: it splits the incoming bytes at each NUL
    ''' and answers every message in Handle, and MyMove replies whenever this side is on move. The
    ''' time field of its move messages is always 0000 in this stub, while a real DamExchange engine
    ''' puts there the time it used for the move.
    ''' </summary>
    Private ReadOnly Name As String = "stand-in peer".PadRight(32)
    Private stream As NetworkStream
    Private tree As New GameTree(Rules.StartPosition, 0)
    Private mySide As Integer = -1      ' -1 while no game runs
    Private endSent As Boolean

    Sub Run(args As String())
        Dim opt = Function(k As String) As String
                      Dim i = Array.FindIndex(args, Function(a) a.ToLower() = k)
                      Return If(i >= 0 AndAlso i + 1 < args.Length, args(i + 1), "")
                  End Function
        Dim port = If(opt("-dxpport") = "", 27531, CInt(Val(opt("-dxpport"))))
        Dim client As TcpClient
        If opt("-dxp").ToLower() = "host" Then
            Dim listener As New TcpListener(IPAddress.Loopback, port)
            listener.Start()
            client = listener.AcceptTcpClient()
            listener.Stop()
        Else
            client = New TcpClient(opt("-dxphost"), port)
        End If
        client.NoDelay = True
        stream = client.GetStream()
        If opt("-dxpinit") <> "" Then
            ' the program (Follower) gets white, 1 minute, the normal start position
            mySide = -2
            Send("R01" & Name & "W001" & CInt(Val(opt("-dxpinit"))).ToString("000") & "A")
        End If
        Dim buf(4095) As Byte, got As New StringBuilder()
        Do
            Dim n = stream.Read(buf, 0, buf.Length)
            If n <= 0 Then Exit Do
            For i = 0 To n - 1
                If buf(i) = 0 Then
                    Handle(got.ToString())
                    got.Clear()
                Else
                    got.Append(ChrW(buf(i)))
                End If
            Next
        Loop
        client.Close()
    End Sub

    Private Sub Send(m As String)
        Dim b = Encoding.ASCII.GetBytes(m & ChrW(0))
        stream.Write(b, 0, b.Length)
    End Sub

    Private Sub Handle(m As String)
        Select Case Left(m, 1)
            Case "R"
                mySide = If(Mid(m, 36, 1) = "W", 0, 1)
                If Mid(m, 43, 1) = "B" Then
                    tree = New GameTree(Mid(m, 45, 50).Replace("z", "b").Replace("Z", "B"), If(Mid(m, 44, 1) = "W", 0, 1))
                Else
                    tree = New GameTree(Rules.StartPosition, 0)
                End If
                Send("A" & Name & "0")
                StartGame()
            Case "A"
                If mySide = -2 AndAlso Mid(m, 34, 1) = "0" Then
                    mySide = 1
                    tree = New GameTree(Rules.StartPosition, 0)
                    StartGame()
                End If
            Case "M"
                Dim mv As New Mv(CInt(Mid(m, 6, 2)), CInt(Mid(m, 8, 2)))
                For i = 0 To CInt(Mid(m, 10, 2)) - 1
                    mv.Caps.Add(CInt(Mid(m, 12 + 2 * i, 2)))
                Next
                Dim found = Rules.LegalMoves(tree.Cur.Pos, tree.Cur.Side).FirstOrDefault(Function(x) x.SameAs(mv))
                If found IsNot Nothing Then tree.Current = tree.AddChild(tree.Current, found)
                MyMove()
            Case "E"
                If Not endSent Then Send("E00")
                mySide = -1
            Case "B"
                Dim target = 2 * (CInt(Mid(m, 2, 3)) - 1) + If(Mid(m, 5, 1) = "Z", 1, 0) - tree.Nodes(0).Side
                If mySide >= 0 AndAlso target >= 0 AndAlso target <= tree.Cur.Ply Then
                    Do While tree.Cur.Ply > target
                        tree.Current = tree.Cur.Parent
                    Loop
                    Send("K0")
                    MyMove()
                Else
                    Send("K2")
                End If
        End Select
    End Sub

    Private Sub StartGame()
        endSent = False
        Send("CGood luck, have fun!")
        MyMove()
    End Sub

    ''' <summary>Plays the first legal move when it is this side's turn; no move: resigns.</summary>
    Private Sub MyMove()
        If mySide < 0 OrElse endSent OrElse tree.Cur.Side <> mySide Then Exit Sub
        Dim moves = Rules.LegalMoves(tree.Cur.Pos, tree.Cur.Side)
        If moves.Count = 0 Then
            endSent = True
            Send("E10")
            Exit Sub
        End If
        Dim m = moves(0)
        tree.Current = tree.AddChild(tree.Current, m)
        Send("M0000" & m.Fr.ToString("00") & m.Tx.ToString("00") & m.Caps.Count.ToString("00") & String.Concat(m.Caps.Select(Function(c) c.ToString("00"))))
    End Sub
End Module
