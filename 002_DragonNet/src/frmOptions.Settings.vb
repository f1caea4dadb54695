' Loads the options form from the stored settings and sends the chosen options to the engine.
' loadSettings runs once from the Load handler. It fills each list before restoring its saved
' index, and builds the engine list from built-in entries plus registry entries. It also fills
' cmbTutorTags in step with cmbTutor, and commitOptions later reads those tags. commitOptions
' walks the chkOpt and cmbOpt slots that clearOptions empties, and turns every control value into
' a text command for sendDragon or sendGuide. saveOrientation stores one setting on its own.
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends commands in a fixed order: window and game-tree requests, then maxpv and usedb, then
    ''' each engine option, then the tutor mode, and last the user's startup script lines.
    ''' </summary>
    Sub commitOptions()
        Dim c As Integer
        Dim cs As String

        fe.lastCodeID = 73213

        'windows
        frmInterface.sendDragon("winhistory")
        frmInterface.sendDragon("requestgametree")
        frmInterface.sendDragon("bd")


        ' Val reads the leading number of the combo text, so "11" sends "maxpv 11" and non-numeric
        ' text sends "maxpv 0".
        frmInterface.sendDragon("maxpv " & Val(cmbMaxPv.Text))

        ' CStr of the CheckState gives its number, so a checked box sends "usedb 1".
        frmInterface.sendDragon("usedb " & CStr(chkUseDB.CheckState))


        'options
        For c = 0 To chkOpt.GetUpperBound(0)
            ' Slots are Nothing after clearOptions until the engine defines that option, so only
            ' defined options are sent; c is the option number itself.
            If Not chkOpt(c) Is Nothing Then
                cs = "0"
                ' For example, a checked box in slot 3 sends "setoption 3 1".
                If chkOpt(c).Checked Then cs = "1"
                frmInterface.sendGuide("setoption " & c & " " & cs)
            End If
        Next c
        For c = 0 To cmbOpt.GetUpperBound(0)
            If Not cmbOpt(c) Is Nothing Then
                ' Sends the list position, which is -1 when nothing is selected.
                frmInterface.sendGuide("setoption " & c & " " & cmbOpt(c).SelectedIndex)
            End If
        Next c

        ' cmbTutorTags runs in parallel with cmbTutor's items, with tag 0 for Off and then the
        ' depths, so selecting item 2 sends "tutormode 4".
        If cmbTutor.SelectedIndex >= 0 Then
            frmInterface.sendDragon("tutormode " & cmbTutorTags(cmbTutor.SelectedIndex))
        Else
            frmInterface.sendDragon("tutormode 0")
        End If

        If txtStartupScript.Text <> "" Then
            ' pieceLen counts the pieces split on vbNewLine, and Piece takes the c-th piece
            ' counting from 1, so each script line goes out as its own command in order.
            For c = 1 To pieceLen(txtStartupScript.Text, vbNewLine)
                frmInterface.sendDragon(modUtil.Piece(txtStartupScript.Text, vbNewLine, c, 0))
            Next c
        End If

    End Sub

    Private Sub cmdEditEndgame_Click()
        Dim settingsFolder As String
        ' The ini file is looked up in a subfolder of the current user's application data folder.
        settingsFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\DORDEREX Software\Dragon Dammen"
        frmMain.ShellExecute(IntPtr.Zero, "open", settingsFolder & "\endgame.ini", "", "", 1)
    End Sub

    Private Sub cmdGenerate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdGenerate.Click
        ' The form closes first, and DoEvents lets that close be processed before the modal
        ' database dialog opens.
        Me.Close()
        System.Windows.Forms.Application.DoEvents()
        frmDatabases.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each setting is read with a default used when the key is missing. Lists are filled before
    ''' their SelectedIndex is set, because an index outside the list throws, and the Load handler
    ''' catches that.
    ''' </summary>
    Sub loadSettings()

        ' Load GUIDE registry subkeys
        Dim registrySubKeys() As String = Nothing
        Dim key As Microsoft.Win32.RegistryKey

        'load options
        Dim i As Short
        Dim pSmp As SYSTEM_INFO
        Dim Cores As Short
        Dim ram0 As Integer
        Dim ram1 As Integer

        fe.lastCodeID = 7211

        SSTab1.SelectedIndex = settings.getValue("options", "selectedtab", "0")

        ' If the key is missing, registrySubKeys stays Nothing and no registry engines are listed
        ' below.
        key = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Guide")
        If Not key Is Nothing Then
            registrySubKeys = key.GetSubKeyNames
            key.Close()
        End If

        'Combo-lists

        cmbComment.Items.Clear()
        ' Item order matters, because the saved cmbcomment value is restored as a position in this
        ' list.
        cmbComment.Items.Add(tr("No comments", "", "", "", "", "", ""))
        cmbComment.Items.Add(tr("User comments", "", "", "", "", "", ""))
        cmbComment.Items.Add(tr("All comments", "", "", "", "", "", ""))

        cmbGraphicsAA.Items.Clear()
        cmbGraphicsAA.Items.Add(tr("None", "", "", "", "", "", ""))
        cmbGraphicsAA.Items.Add(tr("4x", "", "", "", "", "", ""))
        cmbGraphicsAA.Items.Add(tr("6x", "", "", "", "", "", ""))

        'Load tutormodes
        cmbTutor.Items.Clear()
        cmbTutor.Items.Add(tr("Off", "", "", "", "", "", ""))
        ' Tag 0 belongs to the Off item, which keeps the tags aligned with the items.
        cmbTutorTags.Add(0)
        Dim k As Short
        Dim ply As Short
        ' The saved depth defaults to 4, and 0 means Off.
        ply = Val(settings.getValue("options", "cmbtutor", 4))
        If ply = 0 Then cmbTutor.SelectedIndex = 0
        Dim maxppp As Short
        maxppp = 1
        If bPaidMode Then
            maxppp = 4
        End If
        ' Clamps the saved depth to the deepest one offered; in free mode maxppp is 1, so a saved
        ' 8 becomes blunDepth(1) = 2.
        If ply > blunDepth(maxppp) Then ply = blunDepth(maxppp)
        For k = 1 To maxppp
            cmbTutor.Items.Add(tr("Blundercheck, %1 ply", CStr(blunDepth(k)), "", "", "", "", ""))
            cmbTutorTags.Add(blunDepth(k))
            ' Selects the item whose depth equals the saved one; a depth not in the list, such as
            ' 3, leaves the earlier selection as it was.
            If blunDepth(k) = ply Then cmbTutor.SelectedIndex = cmbTutor.Items.Count - 1
        Next

        cmbMaxPv.Items.Clear()
        If bPaidMode Then
            cmbMaxPv.Items.Add("5")
            cmbMaxPv.Items.Add("7")
            cmbMaxPv.Items.Add("9")
            cmbMaxPv.Items.Add("11")
            cmbMaxPv.Items.Add("13")
        Else
            cmbMaxPv.Items.Add("4")
            cmbMaxPv.Items.Add("5")
            cmbMaxPv.Items.Add("6")
        End If

        'Load checkboxes

        cmbComment.SelectedIndex = Val(settings.getValue("options", "cmbcomment", 1))
        ' Stored values are strings, and Val turns "1" into Checked and "0" into Unchecked.
        chkFieldNumbers.CheckState = Val(settings.getValue("options", "chkfieldnumbers", "1"))
        chkStats.CheckState = Val(settings.getValue("options", "chkstats", 0))
        ' The default "" makes Val return 0, so a missing key leaves the box unchecked.
        chkPDNShowAll.CheckState = Val(settings.getValue("options", "chkpdnshowall", ""))

        chkHighLight.CheckState = Val(settings.getValue("options", "chkhighlight", 1))

        chkUseDB.CheckState = Val(settings.getValue("options", "chkusedb", 1))
        chkEngineVisible.CheckState = Val(settings.getValue("options", "chkenginevisible", 0))
        chkDeleteDTW.CheckState = Val(settings.getValue("options", "chkdeletedtw", 1))
        cmbGraphicsAA.SelectedIndex = Val(settings.getValue("options", "cmbgraphicsaa", 2))
        chkGraphicsTrans.CheckState = Val(settings.getValue("options", "chkgraphicstrans", 1))
        chkGraphicsShadows.CheckState = Val(settings.getValue("options", "chkgraphicsshadows", 1))

        ' The default is the control's current state, so a missing key keeps the designer value.
        chkExportVar.CheckState = Val(settings.getValue("options", "chkexportvar", CStr(chkExportVar.CheckState)))
        chkExportPDN3.CheckState = Val(settings.getValue("options", "chkexportpdn3", CStr(chkExportPDN3.CheckState)))
        chkExportUnicode.CheckState = Val(settings.getValue("options", "chkexportunicode", CStr(chkExportUnicode.CheckState)))
        chkExportEngine.CheckState = Val(settings.getValue("options", "chkexportengine", CStr(chkExportEngine.CheckState)))

        chkPdnAsTable.CheckState = Val(settings.getValue("options", "chkpdnastable", CStr(chkPdnAsTable.CheckState)))

        txtIP.Text = settings.getValue("options", "txtip", "127.0.0.1")
        txtPort.Text = settings.getValue("options", "txtport", "27533")
        txtExternalExe.Text = settings.getValue("options", "txtexternalexe", "")
        txtParameters.Text = settings.getValue("options", "txtparameters", "")
        txtStartupScript.Text = settings.getValue("options", "txtstartupscript", "")
        chkSound.CheckState = Val(settings.getValue("options", "chkSound", 1))
        If bPaidMode Then
            ' Sets the text rather than an index, so a stored number that is not in the list still
            ' shows.
            cmbMaxPv.Text = Val(settings.getValue("options", "cmbmaxpv", 11))
        Else
            cmbMaxPv.Text = Val(settings.getValue("options", "cmbmaxpv", 6))
        End If
        chkInfTimeout.CheckState = Val(settings.getValue("options", "chkinftimeout", CStr(chkInfTimeout.CheckState)))
        chkAutoReconnect.CheckState = Val(settings.getValue("options", "chkautoreconnect", CStr(chkAutoReconnect.CheckState)))
        chkAnalysesCombi.CheckState = Val(settings.getValue("options", "analysescombi", CStr(chkAnalysesCombi.CheckState)))
        chkAnalyseNewline.CheckState = Val(settings.getValue("options", "analysenewline", CStr(chkAnalyseNewline.CheckState)))

        For i = 0 To lblColor.Count - 1
            ' Colours are stored as OLE colour integers, with each label's current colour as the
            ' default.
            lblColor(i).BackColor = ColorTranslator.FromOle(Val(settings.getValue("options", "lblcolor" & i, ColorTranslator.ToOle(lblColor(i).BackColor))))
        Next

        ' Language
        cmbLanguage.Items.Clear()
        cmbLanguage.Items.Add("English/Engels")
        cmbLanguage.Items.Add("Nederlands/dutch")
        cmbLanguage.Items.Add("Français")
        cmbLanguage.Items.Add("Lithuanian")
        cmbLanguage.Items.Add("русский (russian)")
        ' language counts from 1 while the list counts from 0; any value outside 1 to 5 falls back
        ' to the first item.
        If language > 0 And language <= cmbLanguage.Items.Count Then cmbLanguage.SelectedIndex = CInt(language) - 1 Else cmbLanguage.SelectedIndex = 0
        afterLanguage()

        ' Fonts

        fe.lastCodeID = 211112

        cmbFontsize.Items.Clear()
        cmbFontsize.Items.Add(tr("Normal", "", "", "", "", "", ""))
        cmbFontsize.Items.Add(tr("Large", "", "", "", "", "", ""))
        cmbFontsize.Items.Add(tr("Extra large", "", "", "", "", "", ""))
        Dim dif As Integer
        dif = 0
        ' On a screen at least 1600 pixels wide, the default font size becomes index 1.
        With Screen.GetBounds(frmMain.Location)
            If .Width >= 1600 Then dif = 1
        End With
        cmbFontsize.SelectedIndex = Val(settings.getValue("options", "cmbfontsize", dif))


        ' Local Computer
        GetSystemInfo(pSmp)

        ' CPU's

        Cores = pSmp.dwNumberOfProcessors ' Cores = available number of of CPU's
        ' A value other than "undeF" from checkCommand means -maxthread was given, and its number
        ' replaces the processor count.
        If checkCommand("-maxthread") <> "undeF" Then Cores = Val(checkCommand("-maxthread")) ' command-line override

        ' Ram

        ram0 = 16

        ' Two divisions by 1024 plus 2, rounded by CInt, so 8589934592 gives 8194.
        ram1 = CInt(totalRAM() / 1024 / 1024 + 2)


        Dim e As engine

        lstBoard.Items.Clear()
        cmbEngine.Items.Clear()

        ' Engine

        engineCode = settings.getValue("options", "enginecode", "")

        ' The quick variant is listed only in progMode and comes before the standard entry, which
        ' is marked isDefault.
        If isWindows64() Then
            ' maakt automatisch
            If progMode Then e = New engine("dragon64quick") : e.description = tr("Dragon (64 bit, snelstart)", "", "", "", "", "", "") : e.executable = drgDir & "\dragon64r.exe" : e.parameters = "-guide -useram 32 -ram %SYSTEMRAM" : cmbEngine.Items.Add(e)
            e = New engine("dragon64normal") : e.description = tr("Dragon (64 bit, standaard)", "", "", "", "", "", "") : e.executable = drgDir & "\dragon64r.exe" : e.parameters = "-guide -useram %SYSTEMRAM -ram %SYSTEMRAM" : e.isDefault = True : cmbEngine.Items.Add(e)
        Else 'dus voor windows 32 bit geldt dit:
            If progMode Then e = New engine("dragon32quick") : e.description = tr("Dragon (32 bit, snelstart)", "", "", "", "", "", "") : e.executable = drgDir & "\dragon32r.exe" : e.parameters = "-guide -useram 32 -ram %SYSTEMRAM" : cmbEngine.Items.Add(e)
            e = New engine("dragon32normal") : e.description = tr("Dragon (32 bit, standaard)", "", "", "", "", "", "") : e.executable = drgDir & "\dragon32r.exe" : e.parameters = "-guide -useram %SYSTEMRAM -ram %SYSTEMRAM" : e.isDefault = True : cmbEngine.Items.Add(e)
        End If

        If Not registrySubKeys Is Nothing Then
            For i = 0 To UBound(registrySubKeys)
                ' Subkeys whose names start with "dragon", in any letter case, are not added from
                ' the registry.
                If LCase(Strings.Left(registrySubKeys(i), 6)) <> "dragon" Then
                    e = New engine(registrySubKeys(i))
                    e.description = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Guide\" & registrySubKeys(i), "Description", "")
                    e.executable = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Guide\" & registrySubKeys(i), "Executable", "")
                    e.parameters = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Guide\" & registrySubKeys(i), "Parameters", "")
                    ' An engine is listed only when Dir finds its executable.
                    If Dir(e.executable) <> "" Then cmbEngine.Items.Add(e)
                End If
            Next
        End If

        If bPaidMode Then
            e = New engine("external") : e.description = tr("External engine", "", "", "", "", "", "") : e.executable = "" : e.parameters = "" : cmbEngine.Items.Add(e)
        End If
        If progMode Then
            e = New engine("none") : e.description = tr("None", "", "", "", "", "", "") : e.executable = "" : e.parameters = "" : cmbEngine.Items.Add(e)
        End If
        ' If several entries have the saved code, the last match wins.
        For i = 0 To cmbEngine.Items.Count - 1
            If CType(cmbEngine.Items(i), engine).code = engineCode Then cmbEngine.SelectedIndex = i
        Next
        ' With no match, the first entry is selected and engineCode is reset to its code, so the
        ' two stay in agreement.
        If cmbEngine.SelectedIndex < 0 Then cmbEngine.SelectedIndex = 0 : engineCode = CType(cmbEngine.Items(0), engine).code

        afterEngine()

        ' In free mode these labels and analysis boxes remain visible but disabled.
        If Not bPaidMode Then
            _Label4_1.Enabled = False
            _Label4_2.Enabled = False
            _Label4_3.Enabled = False
            _Label4_4.Enabled = False
            Me.chkAnalyseNewline.Enabled = False
            Me.chkAnalysesCombi.Enabled = False
            Me.Label20.Enabled = False
            Me.Label22.Enabled = False

        End If

    End Sub

    Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            ' A failure shows only its message, and the form still opens with whatever was filled
            ' before the error.
            loadSettings()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Maps 1, 2, 3 and 4 to depths 2, 4, 6 and 8; any other n gives 2.
    ''' </summary>
    Function blunDepth(ByRef n As Integer) As Integer

        blunDepth = 2
        If n = 1 Then blunDepth = 2
        If n = 2 Then blunDepth = 4
        If n = 3 Then blunDepth = 6
        If n = 4 Then blunDepth = 8

    End Function
    ''' <summary>
    ''' Option controls are hidden and their slots emptied (the controls stay in Frame2), so only
    ''' the options the engine sends again are saved and sent; nOpt is reset to 0.
    ''' </summary>
    Sub clearOptions()
        Dim i As Short

        For i = 0 To lblOpt.Count - 1
            ' Labels are only hidden; their slots are kept, unlike the check and combo slots
            ' below.
            If Not lblOpt(i) Is Nothing Then lblOpt(i).Visible = False
        Next i
        For i = 0 To chkOpt.Count - 1
            If Not chkOpt(i) Is Nothing Then chkOpt(i).Visible = False
            ' The slot is emptied even when it was already Nothing, so commitOptions skips it
            ' afterwards.
            chkOpt(i) = Nothing
        Next i
        For i = 0 To cmbOpt.Count - 1
            If Not cmbOpt(i) Is Nothing Then cmbOpt(i).Visible = False
            cmbOpt(i) = Nothing
        Next i

        nOpt = 0

    End Sub
    ''' <summary>Keeps the notation's orientation (table or text) in the settings.</summary>
    Sub saveOrientation()
        ' Stores the numeric CheckState, the same form loadSettings reads back with Val.
        settings.setValue("options", "chkpdnastable", CStr(chkPdnAsTable.CheckState))
        ' Redraws the game tree straight away so the chosen layout shows.
        frmMain.game.renderGameTree()
    End Sub
End Class
