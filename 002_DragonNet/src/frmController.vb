' Launches and monitors local worker processes of a chosen executable, and sends them commands by
' writing parcmd.txt. Start builds a list of slave records, one per launched process. The timer
' redraws a grid of coloured labels from that list, showing each process's CPU use and whether it
' is still alive. Settings come from dragon.ini at load, and an optional remote install path lets
' a newer executable be copied in before launching. A file watcher on the cluster folder lets
' another machine stop or start the local slaves by writing master.txt, and the result is reported
' in a per-cluster slave file.
Imports System.IO
Imports System.Threading
Imports System.Math

Public Class frmController
    Dim isPaused As Boolean
    Dim pMaster As Process = Nothing
    ''' <summary>
    ''' Slot 0 holds the master and slots 1 up to the thread count hold slaves; cmdTerminate walks
    ''' every slot, so a process stays killable after the record list is rebuilt.
    ''' </summary>
    Dim pSlave(32) As Process
    Dim plab(32) As Label
    Dim masterOutput As System.IO.TextReader
    Dim masterInput As System.IO.TextWriter
    ''' <summary>
    ''' Filled from process output events under a lock on the list itself, so any reader must take
    ''' the same lock.
    ''' </summary>
    Dim unhandledMessages As New List(Of String)

    Dim iniRemoteInstallPath As String = "" 'path to the TestVersion of the software
    Dim iniClusterID As String
    Dim clusterMasterFile As Date

    ''' <summary>
    ''' Local slave i listens on basePort + i - 1, so four threads use ports 27533 to 27536; the
    ''' cluster reply also reports this base.
    ''' </summary>
    Const basePort As Integer = 27533
    ''' <summary>
    ''' One record per launched process, in launch order, which is also the order of the CPU labels
    ''' in the grid.
    ''' </summary>
    Private Class clsSlaveInfo
        ''' <summary>
        ''' In milliseconds; showProcesses subtracts it to get the CPU time used since the previous
        ''' refresh.
        ''' </summary>
        Public totTime As Double 'cpu time at last sample
        Public localProcess As Process
        Public isRemote As Boolean
        Public isMaster As Boolean
        ''' <summary>
        ''' Created lazily by showProcesses and removed from panelCPU when a new start clears the
        ''' list.
        ''' </summary>
        Public plab As Label
        Public Shared Count As Integer = 0

    End Class

    Dim slaveInfo As New List(Of clsSlaveInfo)

    Private Sub cmdPause_Click(sender As Object, e As EventArgs) Handles cmdPause.Click
        ' The flag flips first, so the button text and the command written both describe the state
        ' just entered.
        isPaused = Not isPaused
        If isPaused Then
            writeCommand("pause")
            cmdPause.Text = "Paused. Press to continue"
        Else
            cmdPause.Text = "Pause"
            writeCommand("continue")
        End If
    End Sub

    ''' <summary>
    ''' Every command overwrites parcmd.txt with one line, so a command the workers have not yet
    ''' read is replaced by the next one; failures are swallowed and reported only as False.
    ''' </summary>
    Private Function writeCommand(s As String) As Boolean
        ' An empty command means clearing the file; if the delete throws, execution falls through
        ' and writes an empty line instead.
        If s = "" Then
            Try
                File.Delete("parcmd.txt")
                Return True
            Catch ex As Exception
            End Try
        End If

        Try
            Dim fileHandle = FreeFile()
            FileOpen(fileHandle, "parcmd.txt", OpenMode.Output)
            PrintLine(fileHandle, s)
            FileClose(fileHandle)
            Return True
        Catch ex As Exception
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The remote copy counts as newer only when its last-write time is at least one whole second
    ''' later than the local file's; the remote time is shown in lblDateTime, which is cleared when
    ''' the remote file is missing.
    ''' </summary>
    Private Function remoteIsNewer() As Boolean
        Dim remoteDateTime As New DateTime
        Dim localDateTime As New DateTime
        Dim full As String = FileIO.FileSystem.CombinePath(iniRemoteInstallPath, txtExe.Text)
        If File.Exists(full) Then
            remoteDateTime = File.GetLastWriteTime(full)
            localDateTime = File.GetLastWriteTime(txtExe.Text)
            lblDateTime.Text = Format(remoteDateTime, "dd-MM-yyyy, HH:mm:ss")
            ' Differences below a second are ignored: a remote time of 10:00:05 against a local
            ' time of 10:00:04 gives 1 and counts as newer, while equal times give 0.
            If DateDiff(DateInterval.Second, localDateTime, remoteDateTime) > 0 Then
                Return True
            End If
        Else
            lblDateTime.Text = ""
        End If
        Return False
    End Function

    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        ' The first option starts the slaves and the master together. The others start plain
        ' processes whose arguments are the button text with %1 replaced, so "... %1" with txtArg1
        ' "10" becomes "... 10".
        If RadioButton1.Checked Then
            start(True, True, "")
        Else
            For Each rb As RadioButton In {RadioButton2, RadioButton3, RadioButton4, RadioButton5}
                If rb.Checked Then
                    Dim args As String = Replace(rb.Text, "%1", txtArg1.Text)
                    start(False, False, args)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Three independent modes: StartSlaves rebuilds the record list and launches slaves on
    ''' consecutive ports; startMaster appends a master record after them; a non-empty startArgs
    ''' rebuilds the list and launches processes with those arguments. Launch errors are collected
    ''' and shown together at the end, so one failed process does not stop the others.
    ''' </summary>
    Sub start(StartSlaves As Boolean, startMaster As Boolean, startArgs As String)
        Dim err As String = ""

        lblDateStart.Text = Format(Now(), "dd-MM-yyyy, HH:mm:ss")
        lblDateEnd.Text = ""

        ' The old executable is deleted first because File.Copy without overwrite fails when the
        ' target exists; a failure aborts the start before any process is launched.
        If chkAutoConnect.Checked And iniRemoteInstallPath <> "" Then
            If remoteIsNewer() Then
                'copy exe 
                Try
                    File.Delete(txtExe.Text)
                    File.Copy(FileIO.FileSystem.CombinePath(iniRemoteInstallPath, txtExe.Text), txtExe.Text)
                Catch ex As Exception
                    MsgBox(ex.Message)
                    Exit Sub
                End Try
            End If
        End If

        ' Clears any leftover command, such as a pause, so the new processes do not pick it up.
        writeCommand("")
        If StartSlaves Then

            ' Labels from the previous run are removed from the panel before the list is cleared;
            ' otherwise they would stay on screen under the new ones.
            For slaveIdx As Integer = 0 To slaveInfo.Count - 1
                If slaveInfo(slaveIdx).plab IsNot Nothing Then
                    slaveInfo(slaveIdx).plab.Visible = False
                    panelCPU.Controls.Remove(slaveInfo(slaveIdx).plab)
                    slaveInfo(slaveIdx).plab = Nothing
                End If
            Next
            slaveInfo.Clear()

            Dim i As Integer

            ' Val reads the leading number of the text and gives 0 for non-numeric input, in which
            ' case no slaves start.
            Dim num As Integer = Val(txtThread.Text)
            For i = 1 To num
                'start an internal client
                Try
                    Dim si As New clsSlaveInfo
                    slaveInfo.Add(si)
                    si.totTime = 0
                    pSlave(i) = New Process
                    si.localProcess = pSlave(i)
                    si.isRemote = False
                    pSlave(i).StartInfo.Arguments = "-slave " & basePort + i - 1
                    pSlave(i).StartInfo.FileName = txtExe.Text
                    pSlave(i).StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                    pSlave(i).Start()
                    Text = pSlave(i).StartInfo.FileName & " " & pSlave(i).StartInfo.Arguments
                Catch ex As Exception
                    err += "slave " & ex.Message
                End Try
            Next

        End If

        If startMaster Then
            'start up internal master
            Try
                Dim si As New clsSlaveInfo
                slaveInfo.Add(si)
                si.totTime = 0
                pSlave(0) = New Process
                si.localProcess = pSlave(0)
                si.isRemote = False
                si.isMaster = True
                ' The master is told how many slaves to take over, using the same Threads text
                ' that set the number just launched.
                pSlave(0).StartInfo.Arguments = "-master -enslave " & txtThread.Text
                pSlave(0).StartInfo.FileName = txtExe.Text
                pSlave(0).StartInfo.WindowStyle = ProcessWindowStyle.Normal
                pSlave(0).Start()
                Text = pSlave(0).StartInfo.FileName & " " & pSlave(0).StartInfo.Arguments
            Catch ex As Exception
                err += "master " & ex.Message
            End Try
        End If

        If startArgs <> "" Then
            For slaveIdx As Integer = 0 To slaveInfo.Count - 1
                If slaveInfo(slaveIdx).plab IsNot Nothing Then
                    slaveInfo(slaveIdx).plab.Visible = False
                    panelCPU.Controls.Remove(slaveInfo(slaveIdx).plab)
                    slaveInfo(slaveIdx).plab = Nothing
                End If
            Next
            slaveInfo.Clear()

            Dim i As Integer

            Dim num As Integer = Val(txtThread.Text)
            For i = 1 To num
                'start an internal client
                Try
                    Dim si As New clsSlaveInfo
                    slaveInfo.Add(si)
                    si.totTime = 0
                    pSlave(i) = New Process
                    si.localProcess = pSlave(i)
                    si.isRemote = False
                    pSlave(i).StartInfo.Arguments = startArgs
                    ' A bare file name is resolved against drgDir; a path containing a backslash
                    ' is used unchanged.
                    If InStr(txtExe.Text, "\") = 0 Then
                        pSlave(i).StartInfo.FileName = drgDir & "\" & txtExe.Text
                    Else
                        pSlave(i).StartInfo.FileName = txtExe.Text
                    End If
                    pSlave(i).StartInfo.WindowStyle = ProcessWindowStyle.Minimized
                    pSlave(i).Start()
                    showCaption(pSlave(i))
                    ' Half a second between launches staggers the start of the processes.
                    System.Threading.Thread.Sleep(500)
                Catch ex As Exception
                    err += "slave " & ex.Message
                End Try
            Next

        End If


        If err <> "" Then
            MsgBox(err)
        End If
        ' Draws labels for the new records at once rather than waiting for the first tick, then
        ' enables the timer that keeps them current.
        showProcesses()
        Timer1.Enabled = True

    End Sub


    Private Sub showCaption(p As Process)
        Me.Text = "Controller - " & p.StartInfo.FileName & " " & p.StartInfo.Arguments
    End Sub
    ''' <summary>
    ''' Output events of a Process arrive on a worker thread, hence the lock.
    ''' </summary>
    Private Sub outputDataReceived(sender As Object, e As DataReceivedEventArgs)
        SyncLock (unhandledMessages)
            unhandledMessages.Add(e.Data)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Lays out one label per record, eight per row, and colours each by its CPU use since the last
    ''' call. It also counts running processes into lblActive and stamps lblDateEnd the first time
    ''' none are running.
    ''' </summary>
    Private Sub showProcesses()
        Dim slaveCount As Integer = 0
        Dim counter As Integer
        Dim anyActive As Boolean

        For Each si As clsSlaveInfo In slaveInfo

            If si.plab Is Nothing Then
                si.plab = New Label
                If si.isMaster Then
                    si.plab.Text = "M"
                    si.plab.TextAlign = ContentAlignment.MiddleCenter
                    si.plab.ForeColor = Color.White
                End If
                panelCPU.Controls.Add(si.plab)
                ' Labels sit on a 32-pixel grid: the eleventh record (counter 10) goes to column
                ' 2, row 1, which is 64 pixels right of and 32 below lblAnchor.
                si.plab.Left = lblAnchor.Left + 32 * (counter Mod 8)
                si.plab.Top = lblAnchor.Top + 32 * (counter \ 8)
                si.plab.Width = 24
                si.plab.Height = 24
            End If

            If si.localProcess Is Nothing Then
                si.plab.Text = ""
                si.plab.BackColor = Color.Red
            Else
                Try
                    Dim cpuLev As Double
                    ' The CPU milliseconds used since the previous sample are divided by 5000 and
                    ' clamped to 0..1. For example, 2500 ms gives 0.5 and a green channel of
                    ' CInt(96 + 79.5) = 176; an idle process shows 96 and a fully busy one 255.
                    cpuLev = (si.localProcess.TotalProcessorTime.TotalMilliseconds - si.totTime) / 5000.0
                    If cpuLev < 0 Then cpuLev = 0
                    If cpuLev > 1 Then cpuLev = 1

                    ' Exited processes turn red and are left out of the active count.
                    If si.localProcess.HasExited Then
                        si.plab.BackColor = Color.Red
                    Else
                        si.plab.BackColor = Color.FromArgb(0, CInt(96 + 159 * cpuLev), 0)
                        slaveCount += 1
                        anyActive = True
                    End If
                    ' Stored for the next call; the first call after start compares against 0, so
                    ' it covers all CPU time used since launch.
                    si.totTime = si.localProcess.TotalProcessorTime.TotalMilliseconds
                Catch ex As Exception
                    ' A record whose process failed to start throws here; the message goes to the
                    ' caption and the label keeps its previous colour.
                    Me.Text = ex.Message
                End Try
            End If

            counter += 1
        Next


        ' Start clears lblDateEnd, so the end time is recorded once per run, at the first refresh
        ' with nothing running.
        If Not anyActive And lblDateEnd.Text = "" Then
            lblDateEnd.Text = Format(Now, "dd-MM-yyyy, HH:mm:ss")
        End If
        lblActive.Text = slaveCount

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        showProcesses()

        ' Orange text on the checkbox signals that a newer executable is waiting in the remote
        ' install path.
        If iniRemoteInstallPath <> "" Then
            If remoteIsNewer() Then
                chkAutoConnect.ForeColor = System.Drawing.Color.FromArgb(255, 128, 0)
            Else
                chkAutoConnect.ForeColor = SystemColors.ControlText
            End If
        End If
    End Sub

    Private Sub cmdTerminate_Click(sender As Object, e As EventArgs) Handles cmdTerminate.Click
        ' Every started process is killed, whatever the Threads box holds now. Exited processes
        ' keep their reference.
        For i = 0 To pSlave.GetUpperBound(0)
            If pSlave(i) IsNot Nothing Then
                If Not pSlave(i).HasExited Then
                    pSlave(i).Kill()
                    pSlave(i) = Nothing
                End If
            End If
        Next
        ' The records still hold the killed processes, so this refresh turns them red and lowers
        ' the active count.
        showProcesses()
    End Sub

    ''' <summary>
    ''' Returns the first IPv4 address listed for this host name, or an empty string when there is
    ''' none; IPv6 entries are skipped.
    ''' </summary>
    Private Function GetLocalV4IPAddress() As String
        Dim host As System.Net.IPHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName())
        For Each ip As System.Net.IPAddress In host.AddressList
            If (ip.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork) Then
                Return ip.ToString()
            End If
        Next
        Return ""
    End Function

    Private Sub frmController_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim computer As String = LCase(My.Computer.Name)
        Dim skipCodeUntilFilter As Boolean

        txtThread.Text = Environment.ProcessorCount / 2

        ' A result of "undeF" is treated as no value; without -dragondir, the GUI directory is
        ' used.
        If checkCommand("-guidir") <> "undeF" Then
            guiPath = checkCommand("-guidir")
        End If
        drgDir = checkCommand("-dragondir")
        If drgDir = "undeF" Then drgDir = guiPath

        ' Each line is a key=value setting. A line that starts with a computer name in braces
        ' applies only when that name matches this computer, case-insensitively, because only then
        ' is the braced prefix removed before the key is compared. Later lines override earlier
        ' ones, and a read error keeps whatever was read so far.
        Try
            Dim reader As IO.StreamReader = New IO.StreamReader("dragon.ini", True)
            Dim line As String
            Dim pc As String
            Do While Not reader.EndOfStream()
                line = reader.ReadLine()
                skipCodeUntilFilter = True
                If Strings.Left(line, 1) = "{" Then
                    skipCodeUntilFilter = False
                    pc = Piece(Piece(line, "}", 1), "{", 2)
                    If LCase(pc) = computer Then
                        skipCodeUntilFilter = True
                        line = Piece(line, "}", 2, 99)
                    End If
                End If
                If Trim(LCase(Piece(line, "=", 1))) = "remoteinstallpath" Then
                    iniRemoteInstallPath = Trim(Piece(line, "=", 2))
                End If
                If Trim(LCase(Piece(line, "=", 1))) = LCase("ClusterID") Then
                    iniClusterID = Trim(Piece(line, "=", 2))
                End If
                If Trim(LCase(Piece(line, "=", 1))) = LCase("NumberOfLocalSlaves") Then
                    txtThread.Text = Trim(Piece(line, "=", 2))
                End If
            Loop
            reader.Close()
        Catch ex As Exception
        End Try

        ' Without a remote install path the auto-install option is hidden and unchecked, so start
        ' never copies.
        If iniRemoteInstallPath <> "" Then
            chkAutoConnect.Text = "Autoinstall from " & iniRemoteInstallPath
        Else
            chkAutoConnect.Checked = False
            chkAutoConnect.Visible = False
        End If
        ' Runs one tick by hand so the checkbox colour and the labels are current before the timer
        ' is enabled.
        Timer1_Tick(Nothing, Nothing)

        ' The remote server and thread count typed earlier are restored from the per-user settings
        ' store, with the current text as the default.
        txtRemoteServer1.Text = GetSetting(My.Application.Info.Title, "controller", "server", txtRemoteServer1.Text)
        txtRemoteThreads1.Text = GetSetting(My.Application.Info.Title, "controller", "threads", txtRemoteThreads1.Text)

        If File.Exists(drgDir & "\cluster\master.txt") Then
            clusterMasterFile = File.GetLastWriteTimeUtc(drgDir & "\cluster\master.txt")
        Else
            clusterMasterFile = DateTime.MinValue
        End If

        ' Watches only the write time of master.txt in the cluster folder, which is how another
        ' machine sends stop and start commands.
        FileSystemWatcher1.Path = drgDir & "\cluster"
        FileSystemWatcher1.Filter = "master.txt"
        FileSystemWatcher1.NotifyFilter = NotifyFilters.LastWrite
        FileSystemWatcher1.EnableRaisingEvents = True

        txtExe_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub txtInput_TextChanged(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' txtRemoteServer1 holds host:port. The command "addslave threads host port" reaches the
    ''' workers through parcmd.txt, and both boxes are saved for the next session.
    ''' </summary>
    Private Sub cmdConnect1_Click(sender As Object, e As EventArgs) Handles cmdConnect1.Click
        Dim port As String = Piece(txtRemoteServer1.Text, ":", 2)
        writeCommand("addslave " & txtRemoteThreads1.Text & " " & Piece(txtRemoteServer1.Text, ":", 1) & " " & port)
        SaveSetting(My.Application.Info.Title, "controller", "server", txtRemoteServer1.Text)
        SaveSetting(My.Application.Info.Title, "controller", "threads", txtRemoteThreads1.Text)
    End Sub

    ''' <summary>
    ''' A "stop" line kills every local process and writes clientsstopped to
    ''' slave&lt;ClusterID&gt;.txt. A "start &lt;path&gt;" line kills them, starts slaves only,
    ''' without a master, and writes clientsstarted with this machine's IPv4 address, base port and
    ''' thread count. The reply file is overwritten each time.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(sender As Object, e As FileSystemEventArgs) Handles FileSystemWatcher1.Changed
        Dim s As String
        Dim clusterSlaveFile As String
        Dim writer As StreamWriter
        Dim reader As StreamReader

        ' A brief wait gives the writer of master.txt a chance to finish before the file is read.
        Thread.Sleep(50)
        Try
            clusterSlaveFile = drgDir & "\cluster\slave" & iniClusterID & ".txt"
            reader = New IO.StreamReader(drgDir & "\cluster\master.txt", True)
            Do While Not reader.EndOfStream()
                s = reader.ReadLine()
                Dim command As String = Piece(s, " ", 1)
                If LCase(command) = "stop" Then
                    cmdTerminate_Click(Nothing, Nothing)
                    writer = New StreamWriter(clusterSlaveFile, False)
                    writer.WriteLine("clientsstopped " & iniClusterID & " " & My.Computer.Name)
                    writer.Close()
                End If
                If LCase(command) = "start" Then
                    cmdTerminate_Click(Nothing, Nothing)

                    txtExe.Text = Piece(s, " ", 2)
                    ' Only the part after the last backslash is kept, so the executable is taken
                    ' from the local folder rather than the sender's path.
                    txtExe.Text = Piece(txtExe.Text, "\", pieceLen(txtExe.Text, "\"))
                    start(True, False, "")

                    writer = New StreamWriter(clusterSlaveFile, False)
                    writer.WriteLine("clientsstarted " & iniClusterID & " " & My.Computer.Name & " " & GetLocalV4IPAddress() & " " & basePort & " " & txtThread.Text)
                    writer.Close()
                End If
            Loop
            reader.Close()

        Catch ex As Exception
            ' Closing here releases master.txt when a command fails partway.
            If reader IsNot Nothing Then reader.Close()
        End Try


    End Sub

    Private Sub txtExe_TextChanged(sender As Object, e As EventArgs) Handles txtExe.TextChanged
        Try
            ' A missing file makes Length throw, so the box then shows the exception message
            ' instead of a date.
            Dim f As New FileInfo(txtExe.Text)
            If f.Length > 0 Then
                txtExeDate.Text = Format(f.LastWriteTime, "dd-MM-yyyy, HH:mm:ss")
            Else
                txtExeDate.Text = ""
            End If
        Catch ex As Exception
            txtExeDate.Text = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Each preset sets the executable, the process count and the value that replaces %1; the
    ''' Dragon presets leave one logical processor free, so 8 processors give 7 processes.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        txtExe.Text = "dragon64r.exe"
        txtThread.Text = Environment.ProcessorCount - 1
        txtArg1.Text = "8"
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        txtExe.Text = "dragon64r.exe"
        txtThread.Text = Environment.ProcessorCount - 1
        txtArg1.Text = "10"

    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        txtExe.Text = "dragon64r.exe"
        txtThread.Text = Environment.ProcessorCount - 1
        txtArg1.Text = "1000"
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        ' Single-process preset with no %1 value.
        txtExe.Text = "logit3.exe"
        txtThread.Text = "1"
        txtArg1.Text = ""
    End Sub
End Class
