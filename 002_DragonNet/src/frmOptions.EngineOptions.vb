' Builds and runs part of the options dialog. Engine-specific settings arrive as space-separated
' option strings, and addOption turns each one into a label plus a drop-down or check box placed
' in a 24-pixel row of Frame2, restoring its saved value under the current engine code. The form
' also edits six colour swatches through a colour dialog and reports changes through onChange with
' graphics, engine and reconnect flags. It shows memory figures handed to showMemory and lets the
' user pick an external engine executable. Cancelling and user closes hide the form rather than
' dispose it, so the controls built by addOption persist between showings.
Partial Friend Class frmOptions
    Inherits System.Windows.Forms.Form
 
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

    ''' <summary>
    ''' Combo-box item pairing the raw value, which is compared with the saved setting, with its
    ''' translated text; ToString returns the translated text so the ComboBox displays it.
    ''' </summary>
    Public Class comboOption
        Public untranslated As String
        Public translated As String
        Public Overrides Function ToString() As String
            Return translated
        End Function
        Public Sub New(ByVal translated As String, ByVal untranslated As String)
            Me.untranslated = untranslated
            Me.translated = tr(translated)
        End Sub
    End Class
    ''' <summary>
    ''' Signature of onChange; the handlers in this file raise it with only the graphics flag set.
    ''' </summary>
    Public Delegate Sub onChangeEventHandler(ByVal graphics As Boolean, ByVal engine As Boolean, ByVal reconnect As Boolean)


    ''' <summary>
    ''' Reads an option string such as "option 2 type check default 1", where each keyword's value
    ''' is the following token, so a keyword must never be the last token or parts(i + 1) is out of
    ''' range. Any var token makes the option a combo regardless of type. nOpt is a field holding
    ''' the value of the last option token, so a string without one reuses the previous index.
    ''' </summary>
    Public Sub addOption(ByRef strOpt As String)

        Dim i As Integer
        Dim [type] As String
        Dim defaultValue As Integer
        Dim varSaved As String
        Dim savedEngineCode As String

        [type] = ""
        savedEngineCode = settings.getValue("options", "enginecode", "")

        defaultValue = 0
        fe.lastCodeID = 4279
        Dim parts() As String = Split(strOpt, " ")

        For i = 0 To parts.GetUpperBound(0)
            If parts(i) = "type" Then [type] = parts(i + 1)
            If parts(i) = "var" Then [type] = "combo"
            If parts(i) = "default" Then defaultValue = Val(parts(i + 1))
            If parts(i) = "option" Then nOpt = parts(i + 1)
        Next


        ' Saved values live in section options-<engine code> under key option<n>, so each engine
        ' keeps its own settings; an empty result means nothing was saved.
        varSaved = settings.getValue("options-" & savedEngineCode, "option" & nOpt, "")

        ' Only indices up to the array's upper bound are filled. Any other index shows a message,
        ' and nothing is built or added to lstOptions.
        If nOpt > lblOpt.GetUpperBound(0) Then
            MsgBox(tr("too many options"))
        Else
            ' Index 0 reuses the designer's lblOpt0, while higher indexes get a new Label. Each
            ' label is created and added to Frame2 only once, so a later call with the same index
            ' just updates it.
            If lblOpt(nOpt) Is Nothing Then
                If nOpt = 0 Then lblOpt(0) = lblOpt0
                If nOpt > 0 Then
                    lblOpt(nOpt) = New Label
                End If
                Me.Frame2.Controls.Add(lblOpt(nOpt))
            End If

            lblOpt(nOpt).BackColor = Color.Transparent
            lblOpt(nOpt).Cursor = Cursors.Default

            lblOpt(nOpt).ForeColor = System.Drawing.SystemColors.ControlText
            ' Rows stack 24 pixels apart from lblOpt0: for option 2 the top is lblOpt0.Top + 48.
            ' The label spans up to where the combo column starts.
            lblOpt(nOpt).Location = New System.Drawing.Point(lblOpt0.Left, lblOpt0.Top + 24 * nOpt)

            lblOpt(nOpt).RightToLeft = System.Windows.Forms.RightToLeft.No

            lblOpt(nOpt).Size = New System.Drawing.Size(cmbOpt0.Left - lblOpt0.Left, 24)

            lblOpt(nOpt).Visible = True
            lblOpt(nOpt).Tag = Piece(strOpt, " ", 2)
            lblOpt(nOpt).Text = tr(Replace(Piece(strOpt, " ", 3), "_", " ") & ":")
            fe.lastCodeID = 42182

            If [type] = "combo" Then
                Dim foundIt As Boolean = False
                If nOpt = 0 Then cmbOpt(nOpt) = cmbOpt0
                If nOpt > 0 Then
                    cmbOpt(nOpt) = New ComboBox
                End If
                Me.Frame2.Controls.Add(cmbOpt(nOpt))

                cmbOpt(nOpt).ForeColor = System.Drawing.SystemColors.ControlText
                cmbOpt(nOpt).Location = New System.Drawing.Point(cmbOpt0.Left, cmbOpt0.Top + 24 * nOpt)

                cmbOpt(nOpt).RightToLeft = System.Windows.Forms.RightToLeft.No

                cmbOpt(nOpt).Size = New System.Drawing.Size(cmbOpt0.Width, 24)
                cmbOpt(nOpt).DropDownStyle = ComboBoxStyle.DropDownList
                cmbOpt(nOpt).Visible = True

                ' Items are cleared first so a repeated call for the same index does not duplicate
                ' the choices.
                cmbOpt(nOpt).Items.Clear()
                For i = 0 To parts.GetUpperBound(0)
                    If parts(i) = "var" Then
                        Dim text As String = Replace(parts(i + 1), "_", " ")
                        Dim coption As frmOptions.comboOption = New frmOptions.comboOption(text, parts(i + 1))
                        cmbOpt(nOpt).Items.Add(coption)

                        ' A saved value matching this choice selects it as it is added; otherwise
                        ' the default index is applied after the loop.
                        If varSaved <> "" And varSaved = parts(i + 1) Then
                            cmbOpt(nOpt).SelectedIndex = cmbOpt(nOpt).Items.Count - 1
                            foundIt = True
                        End If
                    End If

                Next
                ' default counts var tokens from 0, so with three choices and default 3 nothing is
                ' selected.
                If defaultValue < cmbOpt(nOpt).Items.Count And Not foundIt Then cmbOpt(nOpt).SelectedIndex = defaultValue

            End If
            fe.lastCodeID = 87134

            If [type] = "check" Then
                If nOpt = 0 Then chkOpt(nOpt) = chkOpt0
                If nOpt > 0 Then chkOpt(nOpt) = New CheckBox

                Me.Frame2.Controls.Add(chkOpt(nOpt))

                chkOpt(nOpt).ForeColor = System.Drawing.SystemColors.ControlText
                chkOpt(nOpt).Location = New System.Drawing.Point(cmbOpt0.Left, cmbOpt0.Top + 24 * nOpt)

                chkOpt(nOpt).RightToLeft = System.Windows.Forms.RightToLeft.No

                chkOpt(nOpt).Size = New System.Drawing.Size(cmbOpt0.Width, 24)

                chkOpt(nOpt).Visible = True
                ' With nothing saved, the box is checked only when default is 1; a saved value
                ' checks it only when it is exactly "1".
                If varSaved = "" Then
                    chkOpt(nOpt).Checked = defaultValue = "1"
                Else
                    chkOpt(nOpt).Checked = varSaved = "1"
                End If
            End If
            ' The raw option string is kept in lstOptions after its controls are set up.
            lstOptions.addItem(strOpt)
        End If
    End Sub
    Private Sub List1_Click()

    End Sub


    ''' <summary>
    ''' A close by the user is cancelled and the form only hidden, so the instance and its controls
    ''' stay alive for reopening; shown modal, it closes, which ends ShowDialog and keeps the instance
    ''' too. Other close reasons (program exit, shutdown) are not cancelled. The chosen tab is saved
    ''' on every close.
    ''' </summary>
    Private Sub frmOptions_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        settings.setValue("options", "selectedtab", SSTab1.SelectedIndex)
        Cancel = Not Me.Modal And UnloadMode = CloseReason.UserClosing
        Me.Hide()


        eventArgs.Cancel = Cancel
    End Sub

    ''' <summary>
    ''' Under Mono, ShowDialog disables every form shown before, this one too once View > Options
    ''' showed it; shown, it takes input again.
    ''' </summary>
    Private Sub frmOptions_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then Enabled = True
    End Sub

    Private Sub lblColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
        lblColor0.Click, lblColor1.Click, lblColor2.Click, lblColor3.Click, lblColor4.Click, lblColor5.Click

        Dim i As Integer

        ' Maps the clicked swatch to its index in lblColor.
        If eventSender Is lblColor0 Then i = 0
        If eventSender Is lblColor1 Then i = 1
        If eventSender Is lblColor2 Then i = 2
        If eventSender Is lblColor3 Then i = 3
        If eventSender Is lblColor4 Then i = 4
        If eventSender Is lblColor5 Then i = 5

        ' Any error from here on jumps to the end, so no colour is stored and onChange is not
        ' raised.
        On Error GoTo no_color

        ' The dialog opens on the swatch's current colour.
        ColorDialog1.Color = lblColor(i).BackColor
        ColorDialog1.ShowDialog()

        lblColor(i).BackColor = ColorDialog1.Color

        RaiseEvent onChange(True, False, False)
no_color:
    End Sub
    ''' <summary>
    ''' Sizes arrive as byte counts in strings and are shown in whole megabytes of 1,000,000,
    ''' truncated. For example, fixed "5000000", hash "64000000" and endgame "0" give a total of 69
    ''' Mb. An empty memfixed means the figures are unknown; available RAM is shown in either case.
    ''' </summary>
    Public Sub showMemory(ByRef memfixed As String, ByRef memhash As String, ByRef memendgame As String, ByVal hashLargePage As String)
        Dim pre As String
        pre = ""
        fe.lastCodeID = 298
        If memfixed <> "" Then
            lblTotMem.Text = tr("%1 Mb", Int((Val(memfixed) + Val(memhash) + Val(memendgame)) / 1000000))
            If hashLargePage = "1" Then
                pre = tr("(Large pages)")
            End If
            ' pre is passed fourth to match %4, placing the large-pages note after the hash size.
            lblLuMemUsage.Text = tr("Fixed: %1 Mb,\nHash: %2 Mb %4\nEndgame: %3 Mb", Int(Val(memfixed) / 1000000), Int(Val(memhash) / 1000000), Int(Val(memendgame) / 1000000), pre)
            ' Bold marks a known total, regular the unknown case.
            lblTotMem.Font = New Font(lblTotMem.Font, FontStyle.Bold)
        Else
            lblLuMemUsage.Text = ""
            lblTotMem.Font = New Font(lblTotMem.Font, FontStyle.Regular)
            lblTotMem.Text = tr("unknown")
        End If

        lblMemAvailable.Text = tr("%1 Mb", Int(totalRAM() / 1000000))
    End Sub

    Private Sub Frame1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame1.Enter

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub chkFieldNumbers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFieldNumbers.CheckedChanged

    End Sub

    ''' <summary>
    ''' While the startup script box has focus, the form has no accept button, so Enter stays in the
    ''' box instead of pressing cmdClose; losing focus restores it.
    ''' </summary>
    Private Sub txtStartupScript_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartupScript.GotFocus
        Me.AcceptButton = Nothing
    End Sub

    Private Sub txtStartupScript_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartupScript.LostFocus
        Me.AcceptButton = cmdClose
    End Sub

    Private Sub txtStartupScript_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStartupScript.TextChanged

    End Sub


    ''' <summary>
    ''' Reloads the stored settings, raises onChange with only the graphics flag, and hides rather
    ''' than closes so the instance is kept.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        loadSettings()
        RaiseEvent onChange(True, False, False)
        Me.Hide()

    End Sub

    Private Sub cmdOpenExternal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenExternal.Click
        OpenFileDialog1.InitialDirectory = guiPath
        OpenFileDialog1.Filter = tr("Draughts engine (*.exe)") & "|*.exe"
        ' Only a confirmed choice replaces the path; the dialog starts in guiPath and is filtered
        ' to .exe files.
        If OpenFileDialog1.ShowDialog() <> DialogResult.Cancel Then
            txtExternalExe.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub chkEngineVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEngineVisible.CheckedChanged

    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click

    End Sub

    Private Sub cmbEngine_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbEngine.SelectedIndexChanged
        ' The external-engine frame shows only when the selected engine's code is "external"; the
        ' items must be engine objects for the cast to succeed.
        frameExternal.Visible = CType(cmbEngine.SelectedItem, engine).code = "external"
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Frame5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frame5.Enter

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub chkAutoReconnect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoReconnect.CheckedChanged

    End Sub

    Private Sub chkExportEngine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExportEngine.CheckedChanged

    End Sub

    Private Sub chkExportVar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExportVar.CheckedChanged

    End Sub

End Class
