''' <summary>
''' View, Window and Help menus, options and profiles.
''' </summary>
Partial Public Class frmMain
    ''' <summary>The window's state and place to go back to when full screen ends.</summary>
    Private stateBeforeFullScreen As FormWindowState
    Private boundsBeforeFullScreen As Rectangle

    Private Sub initView()
        AddHandler frmOptions.onChange, AddressOf optionsChanged
        AddHandler ctlPosition.bd.frameRateTestDone, AddressOf frameRateTestDone
        AddHandler showPV.lstPv.DoubleClick, AddressOf showPV_DoubleClick
        showPV.Dock = DockStyle.Fill
        ' The board and the analyses below it fill the window between toolbar and status bar.
        splitDebug.Dock = DockStyle.Fill
        splitDebug.BringToFront()
        fillProfiles()
        mnuWindow_Click(Nothing, Nothing)
    End Sub

#Region "View"
    Private Sub mnuReverse_Click(sender As Object, e As EventArgs) Handles mnuReverse.Click
        board.bd.visuals.rotateBy(180)
        mnuReverse.Checked = board.bd.visuals.viewAngle <> 0
    End Sub

    ''' <summary>
    ''' The board alone fills the screen; Escape or the item again returns. There is no 3D board,
    ''' so Full screen 3D does the same.
    ''' </summary>
    Private Sub mnuFullScreen_Click(sender As Object, e As EventArgs) Handles mnuFullScreen.Click, mnuFullScreen3D.Click
        Dim full As Boolean = Not ctlPosition.fullScreenMode
        ctlPosition.fullScreenMode = full
        mnuFullScreen.Checked = full
        MainMenu1.Visible = Not full
        Toolbar1.Visible = Not full
        statusBar.Visible = Not full
        If full Then
            stateBeforeFullScreen = WindowState
            If WindowState = FormWindowState.Normal Then boundsBeforeFullScreen = Bounds
            ctlPosition.Parent = Me
            ctlPosition.BringToFront()
            FormBorderStyle = FormBorderStyle.None
            WindowState = FormWindowState.Normal
            Bounds = Screen.FromControl(Me).Bounds
        Else
            ctlPosition.Parent = splitBoard.Panel1
            FormBorderStyle = FormBorderStyle.Sizable
            If Not boundsBeforeFullScreen.IsEmpty Then Bounds = boundsBeforeFullScreen
            WindowState = stateBeforeFullScreen
        End If
    End Sub

    Private Sub fullScreen_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape And ctlPosition.fullScreenMode Then mnuFullScreen_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuBook_Click(sender As Object, e As EventArgs) Handles mnuBook.Click
        frmInterface.sendDragon("book")
    End Sub

    ''' <summary>Takes the engine's "book|move|move..." and shows the book moves as arrows on the board.</summary>
    Public Sub showBookMoves(message As String)
        Dim f() As String = Split(message, "|")
        board.bd.clearMoveIndication(True)
        For i As Integer = 1 To f.GetUpperBound(0)
            board.bd.addMoveIndication(f(i), cSharpDragon.ctlBoard.arrowAnimationEnum.none)
        Next
        status(tr("Book moves: %1", CStr(f.GetUpperBound(0))))
    End Sub

    Private Sub mnuFrameRate_Click(sender As Object, e As EventArgs) Handles mnuFrameRate.Click
        board.bd.frameRateTest()
    End Sub

    Private Sub frameRateTestDone(sender As Object, frameRate As Double)
        status(tr("Frame rate: %1 frames per second", Format(frameRate, "0.0")))
    End Sub

    Private Sub mnuOptions_Click(sender As Object, e As EventArgs) Handles mnuOptions.Click, toolSetup.Click
        showOptions(-1, False)
    End Sub

    ''' <summary>
    ''' The options changed: graphics redraws the board and the notation. The engine flag needs
    ''' nothing here, because cmdClose sends the options itself; a reconnect is only made when the
    ''' engine is not already restarting.
    ''' </summary>
    Private Sub optionsChanged(graphics As Boolean, engine As Boolean, reconnect As Boolean)
        If graphics Then
            board.drawBoard(True)
            game.onChangeGraphicOptions()
            game.renderGameTree()
        End If
        If reconnect And Not frmInterface.connecting Then frmInterface.rebootEngine()
    End Sub
#End Region

#Region "Window"
    ''' <summary>Shows or hides a part beside the board.</summary>
    Private Sub mnuPart_Click(sender As Object, e As EventArgs) Handles mnuClock.Click, mnuConsole.Click, mnuGame.Click
        Dim c As Control = If(sender Is mnuClock, CtlPlayerInfo1, If(sender Is mnuConsole, CType(engineInterface, Control), game))
        c.Visible = Not c.Visible
        layoutPanels()
        mnuWindow_Click(Nothing, Nothing)
    End Sub

    Private Sub mnuShowAnalyse_Click(sender As Object, e As EventArgs) Handles mnuShowAnalyse.Click
        showAnalyses(Not mnuShowAnalyse.Checked)
    End Sub

    ''' <summary>
    ''' A double click on the analyses moves them between the panel below the board and a window
    ''' of their own.
    ''' </summary>
    Private Sub showPV_DoubleClick(sender As Object, e As EventArgs)
        floatingAnalyses = Not floatingAnalyses
        showAnalyses(True)
    End Sub

    ''' <summary>
    ''' Shows or hides the analyses, in the panel below the board or floating; the floating window
    ''' keeps its place.
    ''' </summary>
    Private Sub showAnalyses(show As Boolean)
        If floatingAnalyses And floatingAnalysesForm Is Nothing Then
            floatingAnalysesForm = New Form With {.Text = tr("Analyses"), .ShowInTaskbar = False, .StartPosition = FormStartPosition.Manual,
                                                  .FormBorderStyle = FormBorderStyle.SizableToolWindow}
            If Not panelLocationAnalyses.restore(floatingAnalysesForm) Then floatingAnalysesForm.SetBounds(Left + 50, Top + Height - 250, 700, 200)
            AddHandler floatingAnalysesForm.FormClosing, Sub(s As Object, ev As FormClosingEventArgs)
                                                             If ev.CloseReason = CloseReason.UserClosing Then ev.Cancel = True : showAnalyses(False)
                                                         End Sub
        End If
        If floatingAnalysesForm IsNot Nothing AndAlso floatingAnalysesForm.Visible Then
            panelLocationAnalyses.save(floatingAnalysesForm)
            floatingAnalysesForm.Hide()
        End If
        showPV.Parent = If(floatingAnalyses, floatingAnalysesForm, splitDebug.Panel2)
        splitDebug.Panel2Collapsed = floatingAnalyses Or Not show
        If floatingAnalyses And show Then floatingAnalysesForm.Show(Me)
        mnuShowAnalyse.Checked = show
    End Sub

    Private Sub mnuDatabases_Click(sender As Object, e As EventArgs) Handles mnuDatabases.Click
        If frmDatabases.Visible Then frmDatabases.Hide() Else frmDatabases.Show(Me)
        mnuDatabases.Checked = frmDatabases.Visible
    End Sub

    Private Sub mnuDamExchange_Click(sender As Object, e As EventArgs) Handles mnuDamExchange.Click
        frmDamExchangeConnect.ShowDialog(Me)
    End Sub

    ''' <summary>Checks the parts that are shown.</summary>
    Private Sub mnuWindow_Click(sender As Object, e As EventArgs) Handles mnuWindow.Click, mnuWindow.DropDownOpening
        mnuClock.Checked = CtlPlayerInfo1.Visible
        mnuConsole.Checked = engineInterface.Visible
        mnuGame.Checked = game.Visible
        mnuScoreGraf.Checked = CtlGraph1.Visible
        mnuShowAnalyse.Checked = If(floatingAnalyses, floatingAnalysesForm.Visible, Not splitDebug.Panel2Collapsed)
        mnuDatabases.Checked = frmDatabases.Visible
        mnuDamExchange.Checked = Application.OpenForms.OfType(Of frmDamExchange)().Any(Function(f) f.Visible)
    End Sub
#End Region

#Region "Help"
    ''' <summary>Opens a file beside the program or a web page with the system's program.</summary>
    Private Sub openDocument(file As String)
        If ShellExecute(IntPtr.Zero, "open", file, "", guiPath, 1).ToInt64() <= 32 Then status(tr("Cannot open %1", file))
    End Sub

    Private Sub mnuHelp_Click(sender As Object, e As EventArgs) Handles mnuHelp.Click, toolHelp.Click
        openDocument("help.html")
    End Sub

    Private Sub mnuOrder_Click(sender As Object, e As EventArgs) Handles mnuOrder.Click, toolOrder.Click
        openDocument("http://draughts-home.example/draughts/order.html")
    End Sub

    Private Sub mnuInfo_Click(sender As Object, e As EventArgs) Handles mnuInfo.Click
        frmInfo.ShowDialog(Me)
    End Sub
#End Region

#Region "Profiles"
    ''' <summary>
    ''' Lists the default profile and the saved ones (as frmProfile keeps them) and selects the
    ''' current one.
    ''' </summary>
    Friend Sub fillProfiles()
        toolProfile.Items.Clear()
        toolProfile.Items.Add("default")
        For Each p As String In Split(GetSetting(My.Application.Info.Title, "profile", "list", ""), "|")
            If p <> "" And p <> "default" Then toolProfile.Items.Add(p)
        Next
        toolProfile.SelectedIndex = toolProfile.Items.IndexOf(settings.profile)
    End Sub

    ''' <summary>Switches to the chosen profile (kept for the next start) and loads its options.</summary>
    Private Sub toolProfile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles toolProfile.SelectedIndexChanged
        If toolProfile.SelectedIndex < 0 OrElse CStr(toolProfile.SelectedItem) = settings.profile Then Exit Sub
        settings.profile = CStr(toolProfile.SelectedItem)
        SaveSetting(My.Application.Info.Title, "profile", "current", settings.profile)
        frmOptions.loadSettings()
        optionsChanged(True, False, False)
        sendOptionsToEngine()
    End Sub

    Private Sub toolEditProfile_Click(sender As Object, e As EventArgs) Handles toolEditProfile.Click
        frmProfile.ShowDialog(Me)
        fillProfiles()
    End Sub
#End Region
End Class
