' Handles the options dialog's events, from building its control arrays to saving every setting
' when it closes. The constructor fills the label, checkbox and combo arrays and removes tab
' pages. The change handlers set change3d for graphics edits, copy the external-engine fields into
' the selected engine item and cap the hash size. cmdClose_Click clamps values, writes each
' setting and hides the form. It then restarts the engine if its code changed, and, unless
' frmInterface is connecting, raises onChange and calls commitOptions.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Friend Class frmOptions
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		' Array bounds are upper indices, so Label(5) holds six slots (0 to 5) and Label(16) or
		' CheckBox(16) hold seventeen (0 to 16).
		Me.lstOptions = New clsList()
		Me.lblColor = New System.Windows.Forms.Label(5) {}
		Me.lblOpt = New System.Windows.Forms.Label(16) {}
		Me.chkOpt = New System.Windows.Forms.CheckBox(16) {}
		Me.cmbOpt = New System.Windows.Forms.ComboBox(16) {}
		Me.cmbTutorTags = New System.Collections.ArrayList()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		' Slots are filled only after InitializeComponent, because the designer creates the
		' controls there. Only lblOpt(0) is assigned here, so the other lblOpt slots stay Nothing
		' until code elsewhere sets them.
		Me.lblColor(0) = Me.lblColor0
		Me.lblColor(1) = Me.lblColor1
		Me.lblColor(2) = Me.lblColor2
		Me.lblColor(3) = Me.lblColor3
		Me.lblColor(4) = Me.lblColor4
		Me.lblColor(5) = Me.lblColor5
		Me.lblOpt(0) = Me.lblOpt0
		' Pages shift down after the first removal, so the later RemoveAt(2) drops the page that
		' was originally at index 3.
		SSTab1.TabPages.RemoveAt(1)
		If Not progMode Then SSTab1.TabPages.RemoveAt(2)
	End Sub
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents txtExternalExe As System.Windows.Forms.TextBox
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents txtParameters As System.Windows.Forms.TextBox
	Public WithEvents chkPdnAsTable As System.Windows.Forms.CheckBox
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents cmbFontsize As System.Windows.Forms.ComboBox
	Public WithEvents Label34 As System.Windows.Forms.Label
	Public WithEvents chkExportPDN3 As System.Windows.Forms.CheckBox
	Public WithEvents Label35 As System.Windows.Forms.Label
	Public WithEvents chkExportUnicode As System.Windows.Forms.CheckBox
	Public WithEvents Label36 As System.Windows.Forms.Label
'End of VB project level class declarations
#End Region 

	Private WithEvents formbase As New clsFormBase(Me, True)
	
	Private Sub chkGraphicsAA_Click()

	End Sub

    Private Sub chkAnalyseNewline_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

	End Sub

    ''' <summary>
    ''' change3d is set only when this checkbox has focus, so a user click marks the 3D settings as
    ''' changed but setting the state from code while another control is focused does not.
    ''' </summary>
    Private Sub chkGraphicsShadows_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If Me.ActiveControl Is chkGraphicsShadows Then
            change3d = True
        End If
    End Sub

    Private Sub chkGraphicsTrans_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If Me.ActiveControl Is chkGraphicsTrans Then
            change3d = True
        End If
    End Sub
	
	Private Sub cmbEngine_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		afterEngine()
	End Sub
	
	Private Sub afterEngine()
		' The selected item is cast to engine, so a SelectedIndex of -1 throws here.
		fe.lastCodeID = 53232
		currentEngine = CType(cmbEngine.Items(cmbEngine.SelectedIndex), engine).code
		' Only the "external" engine takes its address, port, executable and parameters from the
		' text boxes. CInt throws if txtPort is empty or not numeric.
		If currentEngine = "external" Then
			CType(cmbEngine.Items(cmbEngine.SelectedIndex), engine).ipAddress = txtIP.Text
			CType(cmbEngine.Items(cmbEngine.SelectedIndex), engine).ipPort = CInt(txtPort.Text)
			CType(cmbEngine.Items(cmbEngine.SelectedIndex), engine).executable = txtExternalExe.Text
			CType(cmbEngine.Items(cmbEngine.SelectedIndex), engine).parameters = txtParameters.Text
		End If
	End Sub
	
	Private Sub cmbEngine_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		Dim hWnd As Integer
		Dim reply As Integer
		' Widens the dropped-down list to 1.5 times the combo width through CB_SETDROPPEDWIDTH, so
		' a 200-pixel combo opens a 300-pixel list.
		hWnd = cmbEngine.Handle.ToInt32
		SendMessage(hWnd, CB_SETDROPPEDWIDTH, CInt(cmbEngine.Width * 1.5), reply)
	End Sub
	
	''' <summary>
	''' Same focus test as the graphics checkboxes: only a user change here marks the 3D settings as
	''' changed.
	''' </summary>
	Private Sub cmbGraphicsAA_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        If Me.ActiveControl Is cmbGraphicsAA Then
            change3d = True
        End If
	End Sub
	
	'UPGRADE_WARNING: Ereignis cmbHashSize.Validating kann mehrere Aufrufe auslösen. Klicken Sie hier für weitere Informationen: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88268558-EC38-4369-AFC3-1A9DEDE869CE"'
	Private Sub cmbHashSize_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
		' Cancel is copied back unchanged, so this check clamps the value but never keeps focus in
		' the field.
		Dim Cancel As Boolean = eventArgs.Cancel
		fe.lastCodeID = 752
		Dim maxHash As Integer
		Dim gigs As Double
		' totalRAM() is divided by 1024 twice and 2 is added. A result of 8388608 gives gigs = 10,
		' and in paid mode maxHash = Int(7.5) = 7.
		gigs = totalRAM() / 1024 / 1024 + 2
		If Not bPaidMode Then
			maxHash = 32
		Else
			maxHash = CInt(VB.Int(gigs * 0.75))
		End If
		' cmbOpt0 is the hash-size field. Val reads non-numeric text as 0, so such text is left as
		' it is.
		If Val(cmbOpt0.Text) > maxHash Then
			cmbOpt0.Text = CStr(maxHash)
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub cmbLanguage_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbLanguage.SelectedIndexChanged
		afterLanguage()
		
	End Sub
	
	Private Sub afterLanguage()
		Dim lang As Short
		' Language numbers are 1-based combo positions. Positions 3 and 4 show a translation
		' credit, and every other choice hides and clears the label.
		lang = CShort(cmbLanguage.SelectedIndex + 1)
		If lang = 3 Then
			lblLanguage.Text = "Traduction française par Jean Dupontel"
			lblLanguage.Visible = True
		ElseIf lang = 4 Then 
			lblLanguage.Text = "Lithuanian translation by Tomas Kalnietis"
			lblLanguage.Visible = True
		Else
			lblLanguage.Text = ""
			lblLanguage.Visible = False
		End If
	End Sub
	
	'UPGRADE_WARNING: Ereignis cmdClose.Click kann mehrere Aufrufe auslösen. Klicken Sie hier für weitere Informationen: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88268558-EC38-4369-AFC3-1A9DEDE869CE"'
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Dim y As Integer
		Dim engCode As String
		Dim c As Integer
		Dim somethingChanged As Boolean
		
		fe.lastCodeID = 64142
		' Max PV is kept between 2 and the value of the last list item. With a last item of "8",
		' typing "12" becomes "8" and typing "1" becomes "2".
		If Val(cmbMaxPv.Text) > Val(cmbMaxPv.Items.Item(cmbMaxPv.Items.Count - 1)) Then
			cmbMaxPv.Text = CStr(cmbMaxPv.Items.Item(cmbMaxPv.Items.Count - 1))
		End If
		If Val(cmbMaxPv.Text) < 2 Then
			cmbMaxPv.Text = CStr(2)
		End If
        settings.setValue("options", "cmbComment", CStr(cmbComment.SelectedIndex))
        settings.setValue("options", "chkfieldnumbers", CStr(chkFieldNumbers.CheckState))
        settings.setValue("options", "chkstats", CStr(chkStats.CheckState))
        settings.setValue("options", "chkpdnshowall", CStr(chkPDNShowAll.CheckState))
        settings.setValue("options", "chkhighlight", CStr(chkHighLight.CheckState))
        settings.setValue("options", "chkpdnastable", CStr(chkPdnAsTable.CheckState))
        ' The notice appears only when the choice differs from the running language, yet the new
        ' value is saved either way below.
        If cmbLanguage.SelectedIndex + 1 <> CInt(language) Then
            'UPGRADE_WARNING: Konstante vbOKOnly hat eine neue Verhaltensweise. Klicken Sie hier für weitere Informationen: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
            MsgBox(tr("In order to change the language, restart the program"))
        End If
        ' The language goes to the SaveSetting store under the application title, not to the
        ' settings object used for the other options.
        SaveSetting(My.Application.Info.Title, "options", "language", CStr(cmbLanguage.SelectedIndex + 1))
        settings.setValue("options", "cmbfontsize", CStr(cmbFontsize.SelectedIndex))
        settings.setValue("options", "chkusedb", CStr(Val(CStr(chkUseDB.CheckState))))
        settings.setValue("options", "chkenginevisible", CStr(Val(CStr(chkEngineVisible.CheckState))))
        settings.setValue("options", "chkdeletedtw", CStr(Val(CStr(chkDeleteDTW.CheckState))))
        settings.setValue("options", "cmbgraphicsaa", CStr(Val(CStr(cmbGraphicsAA.SelectedIndex))))
        settings.setValue("options", "chkgraphicstrans", CStr(Val(CStr(chkGraphicsTrans.CheckState))))
        settings.setValue("options", "chkgraphicsshadows", CStr(Val(CStr(chkGraphicsShadows.CheckState))))
        settings.setValue("options", "chkexportvar", CStr(Val(CStr(chkExportVar.CheckState))))
        settings.setValue("options", "chkexportengine", CStr(Val(CStr(chkExportEngine.CheckState))))
        settings.setValue("options", "chkexportpdn3", CStr(Val(CStr(chkExportPDN3.CheckState))))
        settings.setValue("options", "chkexportunicode", CStr(Val(CStr(chkExportUnicode.CheckState))))
        settings.setValue("options", "chkinftimeout", CStr(Val(CStr(chkInfTimeout.CheckState))))
        settings.setValue("options", "chkautoreconnect", CStr(Val(CStr(chkAutoReconnect.CheckState))))
        settings.setValue("options", "chksound", CStr(Val(CStr(chkSound.CheckState))))
        ' cmbTutorTags runs parallel to cmbTutor's items, so the tag at the selected position is
        ' stored. With no selection, "0" is stored.
        If cmbTutor.SelectedIndex >= 0 Then
            settings.setValue("options", "cmbtutor", CStr(cmbTutorTags(cmbTutor.SelectedIndex)))
        Else
            settings.setValue("options", "cmbtutor", "0")
        End If

        settings.setValue("options", "analysescombi", CStr(CInt(chkAnalysesCombi.CheckState)))
        settings.setValue("options", "analysenewline", CStr(CInt(chkAnalyseNewline.CheckState)))

        ' With six labels this writes lblcolor0 to lblcolor5, each as an OLE color integer.
        For c = 0 To lblColor.Count - 1
            settings.setValue("options", "lblcolor" & c, CStr(ColorTranslator.ToOle(lblColor(c).BackColor)))
        Next

        settings.setValue("options", "cmbmaxpv", CStr(Val(cmbMaxPv.Text)))

        ' engCode is the newly selected engine. engineCode still holds the previous one until the
        ' block below.
        engCode = DirectCast(cmbEngine.Items(cmbEngine.SelectedIndex), engine).code
        settings.setValue("options", "enginecode", engCode)
        settings.setValue("options", "txtip", txtIP.Text)
        settings.setValue("options", "txtport", txtPort.Text)
        settings.setValue("options", "txtexternalexe", txtExternalExe.Text)
        settings.setValue("options", "txtparameters", txtParameters.Text)

        settings.setValue("options", "txtstartupscript", txtStartupScript.Text)

        ' Engine options are stored under the section of the engine shown when the dialog opened,
        ' because engineCode changes only after these loops. Slots that are Nothing are skipped.
        For y = 0 To chkOpt.GetUpperBound(0)
            If Not chkOpt(y) Is Nothing Then
                ' Stored as "1" or "0", as addOption reads it back.
                settings.setValue("options-" & engineCode, "option" & y, If(chkOpt(y).Checked, "1", "0"))
            End If
        Next y

        ' These keys are the same "option" & y names the checkbox loop writes, so where both
        ' arrays hold a control at one index the combo's untranslated text is the value that
        ' remains.
        For y = 0 To cmbOpt.GetUpperBound(0)
            If Not cmbOpt(y) Is Nothing Then
                If Not (cmbOpt(y).SelectedItem Is Nothing) Then
                    settings.setValue("options-" & engineCode, "option" & y, DirectCast(cmbOpt(y).SelectedItem, comboOption).untranslated)
                End If
            End If
        Next y

        ' The dialog is hidden before any engine restart or change notification runs.
        Me.Hide()

        somethingChanged = False
        ' On an engine switch engineCode is updated before rebootEngine is called, and
        ' somethingChanged is passed as the third onChange argument.
        If engCode <> engineCode Then
            'engine change...
            engineCode = engCode
            frmInterface.rebootEngine()
            somethingChanged = True
        End If

        ' While frmInterface is connecting the settings are already stored, but no onChange is
        ' raised and commitOptions is not called.
        If Not frmInterface.connecting Then
            RaiseEvent onChange(True, True, somethingChanged)
            commitOptions()
        End If

    End Sub

End Class
