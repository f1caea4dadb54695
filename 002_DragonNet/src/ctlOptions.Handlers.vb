' A settings panel with several pages: it builds one row of engine-option controls from each
' option description string, shows memory figures, and tells its host about user edits by raising
' onChange. The menu picks which page panel is shown. showPanel records that panel in
' currentPanel, which resize and later menu picks rely on. Most handlers exit while loaded is
' False, so values set in code during setup raise no events and send nothing to the engine.
' addOption places each row at a height taken from how many items lstOptions already holds. It
' adds the string to lstOptions last, so rows stack in the order the strings arrive.
Partial Public Class ctlOptions
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The three flags say what needs refreshing; every handler in this file raises it with only
    ''' the graphics flag set.
    ''' </summary>
    Public Delegate Sub onChangeEventHandler(ByVal graphics As Boolean, ByVal engine As Boolean, ByVal reconnect As Boolean)
    Public Delegate Sub onHideEventHandler()

    Public WithEvents lblMemAvailable As System.Windows.Forms.Label
    Public WithEvents lblTotMem As System.Windows.Forms.Label
    Public WithEvents lblLuMemUsage As System.Windows.Forms.Label
    Public WithEvents chkUseDB As System.Windows.Forms.CheckBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents Label9 As Label
    Public WithEvents lblColor6 As Label
    Public WithEvents cmdClaimPDN As Button

    ''' <summary>
    ''' Keeps the visible text apart from the value. In cmbBackground the value is a bitmap path,
    ''' and an empty value means no background image.
    ''' </summary>
    Private Class clsCmbItem
        Public text, value As String
        Public Overrides Function ToString() As String
            Return text
        End Function
    End Class


    ''' <summary>
    ''' untranslated holds the raw token, which is what gets matched against the stored setting;
    ''' translated is only for display.
    ''' </summary>
    Public Class comboOption
        Public untranslated, translated As String
        Public Overrides Function ToString() As String
            Return Me.translated
        End Function

        Public Sub New(translated As String, untranslated As String)
            Me.untranslated = untranslated
            Me.translated = tr(translated)
        End Sub
    End Class

    ''' <summary>
    ''' strOpt is split on spaces into keyword/value pairs: "type X" sets the kind, each "var X"
    ''' adds a choice and forces the combo kind, "default N" gives a fallback, and "option N" picks
    ''' the slot. The tag and caption are read with Piece at positions 2 and 3.
    ''' </summary>
    Public Sub addOption(ByRef strOpt As String)
        Dim type As String = ""
        Dim engine As String = settings.getValue("options", "enginecode", "")
        Dim defaultValue As Integer = 0

        fe.lastCodeID = 4279
        Dim parts() As String = Split(strOpt)
        For ctr As Integer = 0 To parts.GetUpperBound(0)
            If parts(ctr) = "type" Then type = parts(ctr + 1)
            If parts(ctr) = "var" Then type = "combo"
            If parts(ctr) = "default" Then defaultValue = Val(parts(ctr + 1))
            ' nOpt is shared state. If a string has no "option" token, the slot used by the
            ' previous call is reused.
            If parts(ctr) = "option" Then nOpt = parts(ctr + 1)
        Next ctr


        Dim curValue As String
        ' The saved value is kept per engine, under section "options-<enginecode>" and key
        ' "option<n>"; it is empty when nothing has been stored yet.
        curValue = settings.getValue("options-" & engine, "option" & nOpt, "")

        ' Slots at or above the array's upper bound are refused, so the last array element is
        ' never filled.
        If nOpt >= lblOpt.GetUpperBound(0) Then
            MsgBox(tr("too many options"))
            Exit Sub
        End If

        ' Labels are created once and then reused. Slot 0 reuses the designer's lblOpt0, which the
        ' other rows take their position and size from.
        If lblOpt(nOpt) Is Nothing Then
            If nOpt = 0 Then lblOpt(0) = lblOpt0
            If nOpt > 0 Then lblOpt(nOpt) = New Label
            panelEngineOptions.Controls.Add(lblOpt(nOpt))
        End If
        With lblOpt(nOpt)
            .BackColor = System.Drawing.Color.Transparent
            .Cursor = System.Windows.Forms.Cursors.Default
            .ForeColor = System.Drawing.SystemColors.ControlText
            ' The row offset counts existing list items, not nOpt. For example, the third option
            ' (listCount 2) at dpiFactor 1.5 lands 24*2*1.5 = 72 pixels below lblOpt0.
            .Location = New System.Drawing.Point(lblOpt0.Left, lblOpt0.Top + 24 * Math.Max(lstOptions.listCount, 0) * dpiFactor(Me))
            .RightToLeft = System.Windows.Forms.RightToLeft.No
            .Size = New System.Drawing.Size(cmbOpt0.Left - lblOpt0.Left, 24 * dpiFactor(Me))
            .Visible = True
            .Tag = Piece(strOpt, " ", 2)
            .Text = tr(Replace(Piece(strOpt, " ", 3), "_", " ") & ":")
        End With


        fe.lastCodeID = 42182
        If type = "combo" Then
            Dim selected As Boolean = False

            If nOpt = 0 Then cmbOpt(nOpt) = cmbOpt0
            If nOpt > 0 Then cmbOpt(nOpt) = New System.Windows.Forms.ComboBox
            panelEngineOptions.Controls.Add(cmbOpt(nOpt))
            cmbOpt(nOpt).ForeColor = System.Drawing.SystemColors.ControlText
            cmbOpt(nOpt).Location = New System.Drawing.Point(cmbOpt0.Left, cmbOpt0.Top + 24 * Math.Max(lstOptions.listCount, 0) * dpiFactor(Me))
            cmbOpt(nOpt).RightToLeft = System.Windows.Forms.RightToLeft.No
            cmbOpt(nOpt).Size = New System.Drawing.Size(cmbOpt0.Width, 24 * dpiFactor(Me))
            cmbOpt(nOpt).DropDownStyle = ComboBoxStyle.DropDownList
            cmbOpt(nOpt).Visible = True
            cmbOpt(nOpt).Items.Clear()
            ' Disabled while it is filled, so setting SelectedIndex below doesn't push options to
            ' the engine through cmbOpt0_SelectedIndexChanged, which returns while cmbOpt0 is
            ' disabled.
            cmbOpt(nOpt).Enabled = False

            For i As Integer = 0 To parts.GetUpperBound(0)
                If parts(i) = "var" Then
                    ' Underscores become spaces before translation, while the raw token is kept
                    ' for comparing with the stored value.
                    Dim itm As New comboOption(Replace(parts(i + 1), "_", " "), parts(i + 1))
                    cmbOpt(nOpt).Items.Add(itm)
                    ' An empty stored value never matches. If the same token appears twice, the
                    ' later entry ends up selected.
                    If curValue <> "" And curValue = parts(i + 1) Then
                        cmbOpt(nOpt).SelectedIndex = cmbOpt(nOpt).Items.Count - 1
                        selected = True
                    End If
                End If
            Next i

            ' The default index applies only when no stored value matched and it lies within
            ' range. For example, "default 5" with three choices leaves the combo with no
            ' selection.
            If defaultValue < cmbOpt(nOpt).Items.Count And Not selected Then
                cmbOpt(nOpt).SelectedIndex = defaultValue
            End If

            cmbOpt(nOpt).Enabled = True
            ' Slot 0 is bound through Handles. Other slots get the same handler here, after
            ' filling, so setup doesn't trigger it.
            If nOpt > 0 Then AddHandler cmbOpt(nOpt).SelectedIndexChanged, AddressOf cmbOpt0_SelectedIndexChanged
        End If

        fe.lastCodeID = 87134
        If type = "check" Then
            If nOpt = 0 Then chkOpt(nOpt) = chkOpt0
            If nOpt > 0 Then chkOpt(nOpt) = New System.Windows.Forms.CheckBox
            panelEngineOptions.Controls.Add(chkOpt(nOpt))
            chkOpt(nOpt).ForeColor = System.Drawing.SystemColors.ControlText
            chkOpt(nOpt).Location = New System.Drawing.Point(cmbOpt0.Left, cmbOpt0.Top + 24 * Math.Max(lstOptions.listCount, 0) * dpiFactor(Me))
            chkOpt(nOpt).RightToLeft = System.Windows.Forms.RightToLeft.No
            chkOpt(nOpt).Size = New System.Drawing.Size(cmbOpt0.Width, 24 * dpiFactor(Me))
            chkOpt(nOpt).Visible = True
            If curValue = "" Then
                ' With no stored value, "default 1" checks the box and any other default leaves it
                ' clear.
                chkOpt(nOpt).Checked = defaultValue = "1"
            Else
                chkOpt(nOpt).Checked = curValue = "1"
            End If
            ' chkOpt0 is wired through Handles, like cmbOpt0.
            If nOpt > 0 Then AddHandler chkOpt(nOpt).CheckedChanged, AddressOf chkOpt0_CheckedChanged
        End If

        ' Adding the string raises listCount, which moves the next option one row down.
        lstOptions.addItem(strOpt)
    End Sub

    Private Sub List1_Click()
    End Sub

    ''' <summary>
    ''' The sender is mapped to its index. The dialog starts from the label's current color, so if
    ''' the user cancels, the same color is written back.
    ''' </summary>
    Private Sub lblColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblColor5.Click, lblColor4.Click, lblColor3.Click, lblColor2.Click, lblColor1.Click, lblColor0.Click
        Dim Index As Integer

        If eventSender Is lblColor0 Then Index = 0
        If eventSender Is lblColor1 Then Index = 1
        If eventSender Is lblColor2 Then Index = 2
        If eventSender Is lblColor3 Then Index = 3
        If eventSender Is lblColor4 Then Index = 4
        If eventSender Is lblColor5 Then Index = 5

        ' Any error jumps to err_, which just leaves, so no onChange is raised.
        On Error GoTo err_
        Me.ColorDialog1.Color = lblColor(Index).BackColor
        Me.ColorDialog1.ShowDialog()
        lblColor(Index).BackColor = ColorDialog1.Color


        RaiseEvent onChange(True, False, False)
        Exit Sub
err_:
    End Sub

    ''' <summary>
    ''' Inputs are byte counts as strings, shown as whole decimal megabytes: memfixed "50000000",
    ''' memhash "268435456" and memendgame "0" give Int(318.435456) = 318 Mb total. An empty
    ''' memfixed means the figures are unknown.
    ''' </summary>
    Public Sub showMemory(ByRef memfixed As String, ByRef memhash As String, ByRef memendgame As String, hashLargePage As String, hashInUse As String)
        Dim pages As String = ""
        fe.lastCodeID = 298
        If memfixed <> "" Then
            lblTotMem.Text = tr("%1 Mb", Int((Val(memfixed) + Val(memhash) + Val(memendgame)) / 1000000))

            If hashLargePage = "1" Then pages = tr("(Large pages)")

            lblLuMemUsage.Text = tr("Fixed: %1 Mb", Int(Val(memfixed) / 1000000)) & vbCrLf
            lblLuMemUsage.Text &= tr("Hash allocated: %1 Mb %2", Int(Val(memhash) / 1000000), pages) & vbCrLf
            ' The in-use hash line appears only while statistics are switched on.
            If chkStats.Checked = True Then lblLuMemUsage.Text &= tr("Hash In use: %1", Int(Val(hashInUse) / 1000000)) & vbCrLf
            lblLuMemUsage.Text &= tr("Endgame: %1 Mb", Int(Val(memendgame) / 1000000)) & vbCrLf

            lblTotMem.Font = New System.Drawing.Font(lblTotMem.Font, System.Drawing.FontStyle.Bold)
        Else
            lblLuMemUsage.Text = ""
            lblTotMem.Font = New System.Drawing.Font(lblTotMem.Font, System.Drawing.FontStyle.Regular)
            lblTotMem.Text = tr("unknown")
        End If
        ' Updated in both branches, so available RAM shows even when engine figures are unknown.
        lblMemAvailable.Text = tr("%1 Mb", Int(totalRAM() / 1000000))
    End Sub

    ''' <summary>
    ''' Reloading the stored settings throws away unsaved edits on every page, then the display is
    ''' redrawn.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call loadSettings()
        RaiseEvent onChange(True, False, False)
    End Sub

    Private Sub cmdOpenExternal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenFileDialog1.InitialDirectory = guiPath
        OpenFileDialog1.Filter = tr("Draughts engine (*.exe)") & "|*.exe"
        ' Cancelling the dialog leaves the current path as it was.
        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        txtExternalExe.Text = OpenFileDialog1.FileName
    End Sub

    Private Sub cmbEngine_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles cmbEngine.SelectedIndexChanged
        ' Runs before the loaded check, so the external-engine panel is right even during setup.
        ' The restart notice only appears for changes the user makes after loading.
        panelExternal.Visible = CType(cmbEngine.SelectedItem, modMain.engine).code = "external"
        If Not loaded Then Exit Sub
        If CType(cmbEngine.SelectedItem, modMain.engine).code <> currentEngine Then
            lblMessage.Text = tr("Restart required")
            lblMessage.Visible = True
        End If
    End Sub

    Private Sub ctlOptions_Load(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Hides the previous page and fills the area under the menu with this one, down to the bottom
    ''' of the control.
    ''' </summary>
    Private Sub showPanel(p As Panel)
        If Not currentPanel Is Nothing Then currentPanel.Visible = False
        currentPanel = p
        p.BackColor = Color.White
        p.Left = 0
        p.Top = menu.Bottom + 4
        p.Width = Me.Width
        p.Height = Me.Height - p.Top
        p.Visible = True
    End Sub

    ''' <summary>
    ''' Top stays where showPanel put it; only width and height follow the control.
    ''' </summary>
    Private Sub ctlOptions_Resize(sender As Object, e As EventArgs)
        If currentPanel IsNot Nothing Then
            currentPanel.Width = Me.Width
            currentPanel.Height = Me.Height - currentPanel.Top
        End If
    End Sub

    ''' <summary>
    ''' The buttons and message label are brought forward each time, so the newly shown panel
    ''' doesn't cover them. The chosen id is saved as the selected tab.
    ''' </summary>
    Private Sub menu_itemSelected(id As String) Handles menu.itemSelected
        If Not currentPanel Is Nothing Then currentPanel.Visible = False
        If id = "INTERFACE" Then showPanel(panelInterface)
        If id = "COLORS" Then showPanel(panelColors)
        If id = "ANALYSES" Then showPanel(panelAnalyses)
        If id = "EXPORT" Then showPanel(panelPDN)
        If id = "ENGINESELECT" Then showPanel(panelEngineSelection)
        If id = "ENGINEOPTIONS" Then showPanel(panelEngineOptions)
        If id = "ENDGAME" Then showPanel(panelEndgame)
        If id = "DEBUG" Then showPanel(panelDebug)
        lblMessage.BackColor = currentPanel.BackColor
        cmdCancel.BringToFront()
        cmdClose.BringToFront()
        lblMessage.BringToFront()
        settings.setValue("options", "selectedtab", id)
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles panelEngineOptions.Paint

    End Sub

    ''' <summary>
    ''' Like the handlers below, this exits until loading is done, so filling controls from settings
    ''' doesn't raise onChange.
    ''' </summary>
    Private Sub cmbComment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbComment.SelectedIndexChanged
        If Not loaded Then Exit Sub
        RaiseEvent onChange(True, False, False)
    End Sub

    Private Sub cmbFontsize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFontsize.SelectedIndexChanged
        If Not loaded Then Exit Sub
        RaiseEvent onChange(True, False, False)
    End Sub

    Private Sub chkFieldNumbers_CheckedChanged(sender As Object, e As EventArgs) Handles chkFieldNumbers.CheckedChanged
        If Not loaded Then Exit Sub
        RaiseEvent onChange(True, False, False)
    End Sub

    Private Sub cmbTutor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTutor.SelectedIndexChanged

    End Sub

    Private Sub chkHighLight_CheckedChanged(sender As Object, e As EventArgs) Handles chkHighLight.CheckedChanged
        If Not loaded Then Exit Sub
        RaiseEvent onChange(True, False, False)
    End Sub

    Private Sub chkPDNShowAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDNShowAll.CheckedChanged
        If Not loaded Then Exit Sub
        RaiseEvent onChange(True, False, False)
    End Sub

    Private Sub chkPdnAsTable_CheckedChanged(sender As Object, e As EventArgs) Handles chkPdnAsTable.CheckedChanged
        If Not loaded Then Exit Sub
        RaiseEvent onChange(True, False, False)
    End Sub

    ''' <summary>
    ''' Any change sends the whole option set to the engine. The Enabled check skips changes while
    ''' addOption is refilling the list.
    ''' </summary>
    Private Sub cmbOpt0_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbOpt0.SelectedIndexChanged
        If Not loaded Then Exit Sub
        If Not cmbOpt0.Enabled Then Exit Sub
        Call sendOptionsToEngine()
    End Sub

    ''' <summary>
    ''' The check box has no disabled phase, so only the loaded flag holds it back.
    ''' </summary>
    Private Sub chkOpt0_CheckedChanged(sender As Object, e As EventArgs) Handles chkOpt0.CheckedChanged
        If Not loaded Then Exit Sub
        Call sendOptionsToEngine()
    End Sub

    Private Sub menu_Load(sender As Object, e As EventArgs) Handles menu.Load

    End Sub

    Private Sub Label27_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtPort_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label29_Click(sender As Object, e As EventArgs) Handles Label29.Click

    End Sub

    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click

    End Sub

    Private Sub txtExternalExe_TextChanged(sender As Object, e As EventArgs) Handles txtExternalExe.TextChanged

    End Sub

    Private Sub Label19_Click(sender As Object, e As EventArgs) Handles Label19.Click

    End Sub

    Private Sub txtParameters_TextChanged(sender As Object, e As EventArgs) Handles txtParameters.TextChanged

    End Sub

    Private Sub txtIP_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Hides the two extra color swatches and their labels.
    ''' </summary>
    Private Sub showPlainColors()
        lblColor5.Visible = False
        lblColor6.Visible = False
        _Label4_5.Visible = False
        Label9.Visible = False
    End Sub

    ''' <summary>
    ''' The field-number brush is applied even before loading finishes; the background image is only
    ''' changed afterwards. If the bitmap fails to load, the error text goes to lblMessage and the
    ''' previous image is kept.
    ''' </summary>
    Private Sub cmbBackground_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not cmbBackground.Enabled Then Exit Sub
        frmMain.ctlPosition.bd.brushFieldNumbers = ctlPosition1.fieldNumberBrush(CType(cmbBackground.SelectedItem, clsCmbItem).value)
        showPlainColors()
        If Not loaded Then Exit Sub
        If CType(cmbBackground.SelectedItem, clsCmbItem).value = "" Then
            frmMain.ctlPosition.bd.backGroundImage = Nothing
        Else
            Try
                frmMain.ctlPosition.bd.backGroundImage = New System.Drawing.Bitmap(CType(cmbBackground.SelectedItem, clsCmbItem).value)
            Catch ex As Exception
                lblMessage.Text = ex.Message
            End Try
        End If
        frmMain.ctlPosition.Refresh()
    End Sub


    Private Sub cmdClaimPDN_Click(sender As Object, e As EventArgs)
        pdnExtension.claimExtension()
        ' The button stays visible only while the extension is still not owned by this program.
        cmdClaimPDN.Visible = (Not pdnExtension.isOwnedByMe)
    End Sub

    Private Sub chkUseDB_CheckedChanged(sender As Object, e As EventArgs)
        If Not loaded Then Exit Sub
        ' Concatenating CheckState gives its number, for example "usedb 1" when checked and "usedb
        ' 0" when cleared. Nothing is sent while the box is disabled.
        If chkUseDB.Enabled Then frmInterface.sendDragon("usedb " & chkUseDB.CheckState)
    End Sub

    Private Sub cmbAnimationSpeed_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not loaded Then Exit Sub
        RaiseEvent onChange(True, False, False)
    End Sub

    ''' <summary>
    ''' The fields follow the order of the Win32 SYSTEM_INFO structure, each declared as a 32-bit
    ''' Integer.
    ''' </summary>
    Private Structure SYSTEM_INFO
        Dim dwOemID As Integer
        Dim dwPageSize As Integer
        Dim lpMinimumApplicationAddress As Integer
        Dim lpMaximumApplicationAddress As Integer
        Dim dwActiveProcessorMask As Integer
        Dim dwNumberOfProcessors As Integer
        Dim dwProcessorType As Integer
        Dim dwAllocationGranularity As Integer
        Dim dwReserved As Integer
    End Structure

End Class
