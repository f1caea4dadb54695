Imports System.Net.Sockets

''' <summary>
''' The link to the engine, another program: starts it, connects to it by TCP, writes the
''' front end's commands as lines and hands each line the engine sends to the part that shows it.
''' The messages are listed at the top of the stand-in engine's main file (stubs/engine). The
''' control itself is the Window > Console view: txtOutput logs the traffic.
''' </summary>
Public Class ctlInterface
    Inherits UserControl

    ''' <summary>The Winsock ActiveX control of earlier versions; the link now uses System.Net.Sockets.</summary>
    Public Property AxWinsock1 As AxMSWinsockLib.AxWinsock
    Friend WithEvents txtOutput As New TextBox With {.Multiline = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .WordWrap = False}
    Private WithEvents tmrLink As New Timer With {.Interval = 50}

    Public Event mainMemoryInfo(ByRef memfixed As String, ByRef memhash As String, ByRef memendgame As String, ByRef hashIsLargePage As String, ByRef hashInUse As String)
    Public Event mainAllDatabasesLoaded()

    Public connected As Boolean
    Public connecting As Boolean
    Private currentEngine As engine
    Private engineProcess As Process
    Private client As TcpClient
    Private received As String = ""
    Private connectUntil As Date
    Private resendGame As Boolean

    Public Sub New()
        Controls.Add(txtOutput)
    End Sub

    ''' <summary>
    ''' Starts the engine's program (when it has one) and connects to it; frmConnect shows until
    ''' the link stands or the engine does not answer in time.
    ''' </summary>
    Friend Sub startEngine(e As engine, showConnect As Boolean)
        closeLink()
        currentEngine = e
        If e.executable <> "" Then
            Dim p As New ProcessStartInfo(Replace(e.executable, "\", IO.Path.DirectorySeparatorChar),
                                          Replace(e.parameters, "%SYSTEMRAM", CStr(CLng(totalRAM() / 1024 / 1024))))
            p.UseShellExecute = False
            p.WindowStyle = If(frmOptions.chkEngineVisible.Checked, ProcessWindowStyle.Normal, ProcessWindowStyle.Hidden)
            Try
                engineProcess = Process.Start(p)
            Catch ex As Exception
                log("! " & ex.Message)
            End Try
        End If
        connecting = True
        connectUntil = Now.AddSeconds(30)
        frmMain.status(tr("Connecting to the engine"))
        If showConnect Then
            frmConnect.Label2.Text = e.description
            frmConnect.Label3.Text = e.ipAddress & ":" & e.ipPort
            frmConnect.linkSettings.Visible = False
            frmConnect.Show(frmMain)
        End If
        tmrLink.Start()
    End Sub

    ''' <summary>Ends the engine and starts the one chosen in the options again.</summary>
    Public Sub rebootEngine()
        resendGame = curGame.plGameTree.listCount > 1
        startEngine(frmOptions.cmbEngine.SelectedItem, True)
    End Sub

    ''' <summary>Gives the new engine the game shown: its FEN tag when it has one, then its move text.</summary>
    Private Sub sendGame()
        Dim moves As String = ""
        For Each l As String In Split(frmMain.game.getPDNString("PDN", True, False), vbCrLf)
            If Strings.Left(l, 5) = "[Fen " Then sendGuide("fen " & Piece(l, """", 2))
            If Strings.Left(l, 1) <> "[" Then moves &= l & " "
        Next
        sendGuide("pdn " & moves)
    End Sub

    Private Sub closeLink()
        If connected Then sendGuide("quit")
        tmrLink.Stop()
        connected = False
        connecting = False
        If client IsNot Nothing Then client.Close()
        client = Nothing
        received = ""
        Try
            If engineProcess IsNot Nothing AndAlso Not engineProcess.HasExited Then engineProcess.Kill()
        Catch
        End Try
        engineProcess = Nothing
    End Sub

    ''' <summary>Ends the link and the engine with the program.</summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then closeLink()
        MyBase.Dispose(disposing)
    End Sub

    Public Sub sendDragon(command As String)
        sendGuide(command)
    End Sub

    ''' <summary>Writes one line to the engine; nothing happens while there is no link.</summary>
    Public Sub sendGuide(command As String)
        fe.lastMessageToEngine = command
        If Not connected Then Exit Sub
        log("> " & command)
        Try
            Dim b() As Byte = System.Text.Encoding.UTF8.GetBytes(command & vbLf)
            client.GetStream().Write(b, 0, b.Length)
        Catch ex As Exception
            linkLost()
        End Try
    End Sub

    Private Sub log(s As String)
        If txtOutput.TextLength > 200000 Then txtOutput.Text = Strings.Right(txtOutput.Text, 100000)
        txtOutput.AppendText(s & vbCrLf)
    End Sub

    Private Sub tmrLink_Tick(sender As Object, e As EventArgs) Handles tmrLink.Tick
        If connecting Then
            Try
                client = New TcpClient()
                client.Connect(currentEngine.ipAddress, currentEngine.ipPort)
            Catch ex As Exception
                client = Nothing
                If Now > connectUntil Then
                    tmrLink.Stop()
                    connecting = False
                    frmMain.status(tr("The engine does not answer"))
                    frmConnect.linkSettings.Visible = True
                End If
                Exit Sub
            End Try
            connecting = False
            connected = True
            frmConnect.Hide()
            frmMain.status(tr("Connected to %1", currentEngine.description))
            frmOptions.commitOptions()
            If fe.lastSetTime <> "" Then sendGuide(fe.lastSetTime)
            If resendGame Then sendGame()
            resendGame = False
            frmMain.setGameMode(frmMain.gameMode)
        End If
        readLines()
    End Sub

    ''' <summary>Reads what has arrived, without waiting, and handles each complete line.</summary>
    Private Sub readLines()
        If Not connected Then Exit Sub
        Try
            Dim s As NetworkStream = client.GetStream()
            Dim buf(65535) As Byte
            While s.DataAvailable
                Dim n As Integer = s.Read(buf, 0, buf.Length)
                received &= System.Text.Encoding.UTF8.GetString(buf, 0, n)
            End While
            If client.Client.Poll(0, SelectMode.SelectRead) AndAlso client.Available = 0 Then Throw New IO.IOException()
        Catch ex As Exception
            linkLost()
            Exit Sub
        End Try
        Dim i As Integer = InStr(received, vbLf)
        While i > 0 And connected
            Dim line As String = Replace(Strings.Left(received, i - 1), vbCr, "")
            received = Mid(received, i + 1)
            log("< " & line)
            fe.lastMessageFromEngine = line
            handleMessage(line)
            i = InStr(received, vbLf)
        End While
    End Sub

    Private Sub linkLost()
        closeLink()
        frmMain.status(tr("The connection to the engine is lost"))
        If frmOptions.chkAutoReconnect.Checked And currentEngine IsNot Nothing Then
            resendGame = curGame.plGameTree.listCount > 1
            startEngine(currentEngine, False)
        End If
    End Sub

    ''' <summary>Hands one message to the part that shows it; its first field names it.</summary>
    Public Sub handleMessage(line As String)
        Select Case vpiece(line, 1)
            Case "x"
                frmMain.game.showGameTree(line)
                fe.lastPosition = curGame.plGameTree(curGame.currentGameTreeNode, 14)
            Case "p"
                board.showPosition(line)
            Case "m"
                board.showEngineMove(vpiece(line, 2))
            Case "c"
                curPos.setClocks(Val(vpiece(line, 2)), Val(vpiece(line, 3)), Val(vpiece(line, 4)))
                frmMain.CtlPlayerInfo1.forceUpdate()
            Case "pv"
                frmMain.showPV.showLine(line)
            Case "mem"
                Dim f() As String = (Mid(line, 5) & "||||").Split("|"c)
                RaiseEvent mainMemoryInfo(f(0), f(1), f(2), f(3), f(4))
                frmOptions.showMemory(f(0), f(1), f(2), f(3))
            Case "db"
                engineAllDatabasesLoaded = True
                RaiseEvent mainAllDatabasesLoaded()
            Case "opt"
                If vpiece(line, 2) = "clear" Then frmOptions.clearOptions() Else frmOptions.addOption(vpiece(line, 2))
            Case "tutor"
                frmTutor.showtutor(Mid(line, 7))
            Case "small"
                frmMain.showSmallBoard(vpiece(line, 2))
            Case "end"
                frmMain.gameEnded(vpiece(line, 2))
            Case "anadone"
                frmMain.gameAnalysed(vpiece(line, 2))
            Case "pong"
                frmMain.showPing(vpiece(line, 2))
            Case "graph"
                frmMain.showGraph(line)
            Case "book"
                frmMain.showBookMoves(line)
            Case "dbprogress"
                frmDatabases.showProgress(Val(vpiece(line, 2)), vpiece(line, 3))
            Case "info"
                frmMain.status(vpiece(line, 2))
        End Select
    End Sub
End Class
