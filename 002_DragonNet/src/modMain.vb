''' <summary>
''' The program's shared state and its start: the game and position shown, the settings, the engine
''' link and the paths, and Sub Main, which reads the command line, settings and language and runs
''' the main window.
''' </summary>
Friend Module modMain
    Public Enum enLanguage
        english = 1
        dutch
        french
        lithuanian
        russian
    End Enum

    Public Enum enGameColor
        white = 0
        black = 1
    End Enum

    Public curGame As New clsGame
    Public curPos As New clsPosition
    Public settings As New clsSettings
    Public fe As New clsErrorInfo
    Public frmInterface As ctlInterface
    Public board As ctlPosition1
    Public language As enLanguage = enLanguage.english
    Public guiPath As String = ""
    Public drgDir As String = ""
    ''' <summary>The registered (paid) state. Nothing in this program turns it on.</summary>
    Public bPaidMode As Boolean
    ''' <summary>Developer mode: only while the program runs under a debugger.</summary>
    Public progMode As Boolean = Debugger.IsAttached
    Public batchAnalyseMode As Boolean
    Public batchAnalyseNr As Integer
    Public engineAllDatabasesLoaded As Boolean
    Public pdnExtension As New clsFileExtension(".pdn")

    ''' <summary>The options form, the same instance the rest of the code reaches as frmOptions.</summary>
    Public ReadOnly Property frmOptions As frmOptions
        Get
            Return My.Forms.frmOptions
        End Get
    End Property

    Public Class engine
        Public code As String
        Public description As String = ""
        Public executable As String = ""
        Public parameters As String = ""
        Public ipAddress As String
        Public ipPort As Integer
        Public isDefault As Boolean

        Public Sub New(code As String)
            Me.code = code
            ipAddress = settings.getValue("options", "txtip", "127.0.0.1")
            ipPort = Val(settings.getValue("options", "txtport", "27533"))
        End Sub

        Public Overrides Function ToString() As String
            Return description
        End Function
    End Class

    ''' <summary>Screen pixels per 96 dpi unit of the control's screen.</summary>
    Public Function dpiFactor(c As Control) As Single
        Using g As Graphics = c.CreateGraphics()
            Return g.DpiX / 96
        End Using
    End Function

    ''' <summary>The user's data folder (rescue game, reports, DamExchange games), made when missing.</summary>
    Public Function getDataDir() As String
        Dim d As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & My.Application.Info.Title
        IO.Directory.CreateDirectory(d)
        Return d
    End Function

    Public Sub startEngine(e As engine, showConnect As Boolean)
        frmInterface.startEngine(e, showConnect)
    End Sub

    Public Sub sendOptionsToEngine()
        If frmInterface IsNot Nothing AndAlso frmInterface.connected Then frmOptions.commitOptions()
    End Sub

    Public Sub Main()
        guiPath = My.Application.Info.DirectoryPath
        If checkCommand("-guidir") <> "undeF" Then guiPath = checkCommand("-guidir")
        drgDir = checkCommand("-dragondir")
        If drgDir = "undeF" Then drgDir = guiPath

        settings = New clsSettings(GetSetting(My.Application.Info.Title, "profile", "current", "default"))
        language = Val(GetSetting(My.Application.Info.Title, "options", "language", "0"))
        Application.EnableVisualStyles()
        ' Before any window: .NET Framework refuses the mode once one was made.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
        AddHandler Application.ThreadException, AddressOf showError
        If language < enLanguage.english Or language > enLanguage.russian Then frmSelectLanguage.ShowDialog()
        initTrans()
        Application.Run(frmMain)
    End Sub

    ''' <summary>
    ''' An error nothing else handled: frmErrorSituation offers a report, and restarts the program or
    ''' ends it.
    ''' </summary>
    Private Sub showError(sender As Object, e As Threading.ThreadExceptionEventArgs)
        frmErrorSituation.Label1.Text = e.Exception.Message
        frmErrorSituation.ShowDialog()
        ' The engine ends with the program and frees its port for a restarted one.
        frmInterface?.Dispose()
        If frmErrorSituation.okPressed Then
            Process.Start(Application.ExecutablePath, String.Join(" ", Environment.GetCommandLineArgs().Skip(1).Select(Function(a) """" & a & """")))
        End If
        End
    End Sub
End Module
