Imports System.Threading
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's main window once, on one UI thread with its own message loop, joined to the
''' stand-in engine (out/engine) on a free loopback port, as modMain.Main would. Tests act on the
''' forms through ui() and wait for the engine's answers with waitFor().
''' </summary>
Public Module ProgramFixture
    Private uiForm As Form
    Private started As Boolean

    ''' <summary>Runs code on the UI thread and returns its result.</summary>
    Public Function ui(Of T)(f As Func(Of T)) As T
        startUi()
        Return CType(uiForm.Invoke(f), T)
    End Function

    Public Sub ui(a As Action)
        startUi()
        uiForm.Invoke(a)
    End Sub

    ''' <summary>Starts code on the UI thread without waiting for it, e.g. a click that opens a modal window.</summary>
    Public Sub uiAsync(a As Action)
        startUi()
        uiForm.BeginInvoke(a)
    End Sub

    Private Sub startUi()
        If uiForm IsNot Nothing Then Return
        Dim ready As New ManualResetEvent(False)
        Dim th As New Thread(Sub()
                                 uiForm = New Form With {.ShowInTaskbar = False}
                                 Dim h = uiForm.Handle
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        th.IsBackground = True
        th.SetApartmentState(ApartmentState.STA)
        th.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Waits until the condition (checked on the UI thread) holds, at most the given seconds.</summary>
    Public Sub waitFor(cond As Func(Of Boolean), Optional seconds As Integer = 20)
        Dim until As Date = Now.AddSeconds(seconds)
        While Not ui(cond)
            If Now > until Then Assert.True(False, "timed out waiting")
            Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>A loopback port nobody listens on.</summary>
    Public Function freePort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        freePort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>The program's main window, the default instance its own code uses.</summary>
    Public Function mainForm() As frmMain
        Return DragonNet.My.MyProject.Forms.frmMain
    End Function

    ''' <summary>
    ''' Starts the stand-in engine on a free loopback port, points the options at that port, opens the
    ''' main window and waits until it is connected. drgDir is the tests' own folder, which holds no
    ''' engine, so the window's own engine start finds nothing and the link reaches the test's engine.
    ''' </summary>
    Public Sub startProgram()
        If Not started Then
            started = True
            Dim dir As String = IO.Path.GetDirectoryName(GetType(ProgramFixture).Assembly.Location)
            Dim port As Integer = freePort()
            startStandIn("-port " & port)
            ui(Sub()
                   guiPath = dir
                   drgDir = dir
                   settings = New clsSettings("test")
                   settings.setValue("options", "txtport", CStr(port))
                   initTrans()
                   mainForm.Show()
               End Sub)
        End If
        waitFor(Function() frmInterface.connected AndAlso curGame.plGameTree.listCount > 0)
    End Sub

    ''' <summary>
    ''' Starts the stand-in engine (out/engine) with the given arguments; its output goes to a pipe of
    ''' this process, and it is ended when the tests are done.
    ''' </summary>
    Public Function startStandIn(args As String) As Process
        Dim dir As String = IO.Path.GetDirectoryName(GetType(ProgramFixture).Assembly.Location)
        Dim p As Process = Process.Start(New ProcessStartInfo(IO.Path.Combine(dir, "..", "engine", "dragon64r.exe"), args) With
                                         {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             If Not p.HasExited Then p.Kill()
                                                         End Sub
        Return p
    End Function

    ''' <summary>
    ''' Answers the next modal window that pick chooses, once it shows, as a user would: act runs on
    ''' it on the UI thread. Called before the action that opens the window.
    ''' </summary>
    Public Sub whenShown(pick As Func(Of Form, Boolean), act As Action(Of Form))
        ui(Sub()
               Dim t As New Windows.Forms.Timer With {.Interval = 100}
               AddHandler t.Tick, Sub()
                                      Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal AndAlso o.Visible AndAlso pick(o))
                                      If f Is Nothing Then Exit Sub
                                      t.Stop()
                                      act(f)
                                  End Sub
               t.Start()
           End Sub)
    End Sub

    ''' <summary>The controls of the type inside c, at any depth.</summary>
    Public Function controls(Of T As Control)(c As Control) As IEnumerable(Of T)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) If(TypeOf x Is T, {CType(x, T)}, {}).Concat(controls(Of T)(x)))
    End Function

    ''' <summary>Clicks the link as the user does.</summary>
    Public Sub clickLink(link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Types the file name into the file dialog (Mono's) and saves.</summary>
    Public Sub saveAs(file As String)
        whenShown(Function(f) f.Text = "Save As", Sub(f)
                                                      controls(Of ComboBox)(f).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                                                      controls(Of Button)(f).First(Function(b) b.Text = "Save").PerformClick()
                                                  End Sub)
    End Sub

    ''' <summary>Ends the engine the program talks to and starts a new one on the same port.</summary>
    Public Sub replaceEngine()
        send("quit")
        waitFor(Function() Not frmInterface.connected)
        startStandIn("-port " & ui(Function() settings.getValue("options", "txtport")))
    End Sub

    ''' <summary>A new game in human vs human mode, then the given moves (clsMove strings).</summary>
    Public Sub humanGame(ParamArray moves() As String)
        startProgram()
        ui(Sub() mainForm.mnuGameMode1.PerformClick())
        send("newgame")
        For Each m In moves
            send("move " & m)
        Next
        waitFor(Function() curGame.plGameTree.listCount = moves.Length + 1 And curGame.currentGameTreeNode = moves.Length)
    End Sub

    ''' <summary>Sends a command to the engine as the program does.</summary>
    Public Sub send(command As String)
        ui(Sub() frmInterface.sendDragon(command))
    End Sub
End Module
