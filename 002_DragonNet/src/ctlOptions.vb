' A user control for the program's options page. loadSettings copies each saved value from the
' "options" section of settings into the designer's controls. It also builds the comment, tutor,
' max-PV, language, font size and engine lists, adding, capping or disabling entries according to
' bPaidMode and progMode. The loaded flag is the shared state that orders these steps:
' loadSettings clears it while it fills the controls and sets it at the end, and the language
' handler saves a choice only once the flag is set. The constructor must run before loadSettings,
' because loadSettings loops over lblColor, which the constructor fills.
Imports System.ComponentModel
Imports cSharpDragon


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ctlOptions
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdOpenExternal As System.Windows.Forms.Button
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents panelEndgame As System.Windows.Forms.Panel
    Friend WithEvents chkDeleteDTW As System.Windows.Forms.CheckBox
    Friend WithEvents cmdGenerate As System.Windows.Forms.Button
    Friend WithEvents panelDebug As System.Windows.Forms.Panel
    Friend WithEvents chkAutoReconnect As System.Windows.Forms.CheckBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents chkInfTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents chkEngineVisible As System.Windows.Forms.CheckBox
    Friend WithEvents txtStartupScript As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents panelExternal As System.Windows.Forms.Panel
    Friend WithEvents cmbBackground As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkAutoNewgame As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbAnimationSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label

#Region "Class-level declarations"


    Public Event onChange As onChangeEventHandler
    Public Event onHide As onHideEventHandler

    ''' <summary>
    ''' Win32 imports. SendMessage is bound to its ANSI entry point and takes lParam by reference.
    ''' The CB_ constants below are combo box message numbers meant for it.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer
    Private Declare Sub GetSystemInfo Lib "kernel32" (ByRef lpSystemInfo As SYSTEM_INFO)
    Const CB_GETLBTEXTLEN As Short = 329
    Const CB_SHOWDROPDOWN As Short = 335
    Const CB_GETDROPPEDWIDTH As Short = 351
    Const CB_SETDROPPEDWIDTH As Short = 352

    Dim nOpt As Integer
    ''' <summary>
    ''' The options list.
    ''' </summary>
    Dim lstOptions As clsList
    ''' <summary>
    ''' This flag is set if 3D look has changed.
    ''' </summary>
    Dim change3d As Boolean
    ''' <summary>
    ''' External engine code.
    ''' </summary>
    Dim engineCode As String
    ''' <summary>
    ''' Current engine used.
    ''' </summary>
    Public currentEngine As String
    ''' <summary>
    ''' Colors.
    ''' </summary>
    Public lblColor() As Label
    ''' <summary>
    ''' The engine options controls.
    ''' </summary>
    Dim lblOpt() As Label 'engine dependand
    Dim chkOpt() As CheckBox
    Dim cmbOpt() As ComboBox
    ''' <summary>
    ''' This flag is False while loadSettings fills the controls and True afterwards. Event handlers
    ''' test it so that values set by code are not treated as user changes.
    ''' </summary>
    Dim loaded As Boolean
    ''' <summary>
    ''' Each depth is stored as a boxed Integer in the ArrayList, so a reader must convert the item
    ''' back before using it.
    ''' </summary>
    Dim cmbTutorTags As ArrayList
    Dim currentPanel As Panel

#End Region

    ''' <summary>
    ''' Fills the control arrays: lblColor holds lblColor0 to lblColor6, and lblOpt, chkOpt and
    ''' cmbOpt hold 17 slots each (0..16), with slot 0 taken by the designer's controls.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.lstOptions = New clsList()
        ' A Visual Basic array bound is the upper index, so Label(6) gives seven slots (0 to 6)
        ' and the (16) bounds below give seventeen.
        Me.lblColor = New System.Windows.Forms.Label(6) {}
        Me.lblOpt = New System.Windows.Forms.Label(16) {}
        Me.chkOpt = New System.Windows.Forms.CheckBox(16) {}
        Me.cmbOpt = New System.Windows.Forms.ComboBox(16) {}
        Me.cmbTutorTags = New System.Collections.ArrayList()
        InitializeComponent()
        Me.lblColor(0) = Me.lblColor0
        Me.lblColor(1) = Me.lblColor1
        Me.lblColor(2) = Me.lblColor2
        Me.lblColor(3) = Me.lblColor3
        Me.lblColor(4) = Me.lblColor4
        Me.lblColor(5) = Me.lblColor5
        Me.lblColor(6) = Me.lblColor6
        Me.lblOpt(0) = Me.lblOpt0
        Me.chkOpt(0) = Me.chkOpt0
        Me.cmbOpt(0) = Me.cmbOpt0
    End Sub

    ''' <summary>
    ''' Fills the controls from the saved settings. loaded is False meanwhile, so the change
    ''' handlers do not report the values being filled in.
    ''' </summary>
    Sub loadSettings()
        Dim i As Integer
        Dim k As Integer
        Dim e As modMain.engine

        loaded = False
        fe.lastCodeID = 7211

        cmbComment.Items.Clear()
        cmbComment.Items.Add(tr("No comments"))
        cmbComment.Items.Add(tr("User comments"))
        cmbComment.Items.Add(tr("All comments"))

        ' cmbTutorTags runs parallel to the cmbTutor items and holds each entry's depth: 0 for
        ' "Off", then 2, 4, 6, 8 ply (only 2 in free mode). A saved depth above the deepest level
        ' offered is capped to it.
        cmbTutor.Items.Clear()
        cmbTutorTags.Clear()
        cmbTutor.Items.Add(tr("Off"))
        cmbTutorTags.Add(0)
        ' The saved depth defaults to 4. In free mode maxppp is 1, so 4 is capped to 2 and the
        ' single "2 ply" entry at index 1 is selected. In paid mode 4 matches k = 2 and index 2 is
        ' selected. An odd or negative saved depth matches no entry and leaves the list with no
        ' selection after the Clear.
        Dim ply As Integer = Val(settings.getValue("options", "cmbtutor", 4))
        If ply = 0 Then cmbTutor.SelectedIndex = 0
        Dim maxppp As Integer = 1
        If bPaidMode Then maxppp = 4
        If ply > 2 * maxppp Then ply = 2 * maxppp
        For k = 1 To maxppp
            cmbTutor.Items.Add(tr("Blundercheck, %1 ply", CStr(2 * k)))
            cmbTutorTags.Add(2 * k)
            If 2 * k = ply Then cmbTutor.SelectedIndex = cmbTutor.Items.Count - 1
        Next

        cmbMaxPv.Items.Clear()
        If bPaidMode Then
            cmbMaxPv.Items.AddRange(New Object() {"5", "7", "9", "11", "13"})
        Else
            cmbMaxPv.Items.AddRange(New Object() {"4", "5", "6"})
        End If

        ' The index is used as saved, so it relies on the item order just built: 0 for none, 1 for
        ' user comments, 2 for all. The default of 1 selects user comments.
        cmbComment.SelectedIndex = Val(settings.getValue("options", "cmbcomment", 1))
        ' Val turns the saved text into a CheckState number: 0 is Unchecked, 1 is Checked and 2 is
        ' Indeterminate.
        chkFieldNumbers.CheckState = Val(settings.getValue("options", "chkfieldnumbers", "1"))
        chkStats.CheckState = Val(settings.getValue("options", "chkstats", 0))
        chkPDNShowAll.CheckState = Val(settings.getValue("options", "chkpdnshowall", ""))
        chkHighLight.CheckState = Val(settings.getValue("options", "chkhighlight", 1))
        chkUseDB.CheckState = Val(settings.getValue("options", "chkusedb", 1))
        chkEngineVisible.CheckState = Val(settings.getValue("options", "chkenginevisible", 0))
        chkDeleteDTW.CheckState = Val(settings.getValue("options", "chkdeletedtw", 1))

        ' For these keys the default is the control's current state from the designer, so a key
        ' that was never saved leaves that state unchanged.
        chkExportVar.CheckState = Val(settings.getValue("options", "chkexportvar", CStr(chkExportVar.CheckState)))
        chkExportPDN3.CheckState = Val(settings.getValue("options", "chkexportpdn3", CStr(chkExportPDN3.CheckState)))
        chkExportUnicode.CheckState = Val(settings.getValue("options", "chkexportunicode", CStr(chkExportUnicode.CheckState)))
        chkExportEngine.CheckState = Val(settings.getValue("options", "chkexportengine", CStr(chkExportEngine.CheckState)))
        chkPdnAsTable.CheckState = Val(settings.getValue("options", "chkpdnastable", CStr(chkPdnAsTable.CheckState)))

        ' When nothing is saved, the connection defaults to the local loopback address on port
        ' 27533.
        txtIP.Text = settings.getValue("options", "txtip", "127.0.0.1")
        txtPort.Text = settings.getValue("options", "txtport", "27533")
        txtExternalExe.Text = settings.getValue("options", "txtexternalexe", "")
        txtParameters.Text = settings.getValue("options", "txtparameters", "")
        txtStartupScript.Text = settings.getValue("options", "txtstartupscript", "")
        chkSound.CheckState = Val(settings.getValue("options", "chkSound", 1))
        ' The default is 11 in paid mode and 6 otherwise; each is an entry of the list built just
        ' above for that mode.
        cmbMaxPv.Text = Val(settings.getValue("options", "cmbmaxpv", If(bPaidMode, 11, 6)))
        chkInfTimeout.CheckState = Val(settings.getValue("options", "chkinftimeout", CStr(chkInfTimeout.CheckState)))
        chkAutoReconnect.CheckState = Val(settings.getValue("options", "chkautoreconnect", CStr(chkAutoReconnect.CheckState)))
        chkAnalysesCombi.CheckState = Val(settings.getValue("options", "analysescombi", CStr(chkAnalysesCombi.CheckState)))
        chkAnalyseNewline.CheckState = Val(settings.getValue("options", "analysenewline", CStr(chkAnalyseNewline.CheckState)))

        ' Colors are stored as OLE color integers, with the designer color as the default, so an
        ' unsaved color round-trips unchanged. For example, pure red is stored as 255, because OLE
        ' keeps red in the low byte.
        For i = 0 To lblColor.Count - 1
            lblColor(i).BackColor = ColorTranslator.FromOle(Val(settings.getValue("options", "lblcolor" & i, ColorTranslator.ToOle(lblColor(i).BackColor))))
        Next

        cmbLanguage.Items.Clear()
        cmbLanguage.Items.Add("English/Engels")
        cmbLanguage.Items.Add("Nederlands/dutch")
        cmbLanguage.Items.Add("Français")
        cmbLanguage.Items.Add("Lithuanian")
        cmbLanguage.Items.Add("русский (russian)")
        ' The language global is 1-based, while the list index is 0-based. For example, language 5
        ' selects index 4 (Russian), while 0 or 6 falls back to index 0, English.
        If language > 0 And language <= cmbLanguage.Items.Count Then cmbLanguage.SelectedIndex = CInt(language) - 1 Else cmbLanguage.SelectedIndex = 0
        afterLanguage()

        cmbFontsize.Items.Clear()
        cmbFontsize.Items.Add(tr("Normal"))
        cmbFontsize.Items.Add(tr("Large"))
        cmbFontsize.Items.Add(tr("Extra large"))
        Dim dif As Integer = 0
        ' Screen.GetBounds with a point measures the screen that contains the main form's
        ' position. A screen at least 1600 pixels wide defaults to "Large" (index 1) instead of
        ' "Normal".
        If Screen.GetBounds(frmMain.Location).Width >= 1600 Then dif = 1
        cmbFontsize.SelectedIndex = Val(settings.getValue("options", "cmbfontsize", dif))

        cmbEngine.Items.Clear()
        engineCode = settings.getValue("options", "enginecode", "")
        ' The 64-bit or 32-bit engine is chosen from the running system. progMode also adds a
        ' quick-start variant first, which differs only by -useram 32. The %SYSTEMRAM token is
        ' stored literally in the parameters here.
        If isWindows64() Then
            If progMode Then e = New modMain.engine("dragon64quick") : e.description = tr("Dragon (64 bit, snelstart)") : e.executable = drgDir & "\dragon64r.exe" : e.parameters = "-guide -useram 32 -ram %SYSTEMRAM" : cmbEngine.Items.Add(e)
            e = New modMain.engine("dragon64normal") : e.description = tr("Dragon (64 bit, standaard)") : e.executable = drgDir & "\dragon64r.exe" : e.parameters = "-guide -useram %SYSTEMRAM -ram %SYSTEMRAM" : e.isDefault = True : cmbEngine.Items.Add(e)
        Else
            If progMode Then e = New modMain.engine("dragon32quick") : e.description = tr("Dragon (32 bit, snelstart)") : e.executable = drgDir & "\dragon32r.exe" : e.parameters = "-guide -useram 32 -ram %SYSTEMRAM" : cmbEngine.Items.Add(e)
            e = New modMain.engine("dragon32normal") : e.description = tr("Dragon (32 bit, standaard)") : e.executable = drgDir & "\dragon32r.exe" : e.parameters = "-guide -useram %SYSTEMRAM -ram %SYSTEMRAM" : e.isDefault = True : cmbEngine.Items.Add(e)
        End If
        If bPaidMode Then
            e = New modMain.engine("external") : e.description = tr("External engine") : cmbEngine.Items.Add(e)
        End If
        If progMode Then
            e = New modMain.engine("none") : e.description = tr("None") : cmbEngine.Items.Add(e)
        End If
        ' There is no Exit For, so if two entries shared a code, the last match would be selected.
        For i = 0 To cmbEngine.Items.Count - 1
            If CType(cmbEngine.Items(i), modMain.engine).code = engineCode Then cmbEngine.SelectedIndex = i
        Next
        ' If the saved code is not in the list, the first entry is used and engineCode is
        ' overwritten. For example, "external" saved in paid mode but loaded in free mode on
        ' 64-bit without progMode falls back to dragon64normal. This way currentEngine always
        ' names a listed engine.
        If cmbEngine.SelectedIndex < 0 Then cmbEngine.SelectedIndex = 0 : engineCode = CType(cmbEngine.Items(0), modMain.engine).code
        currentEngine = engineCode

        ' In free mode these controls are still loaded from settings above; they are only
        ' disabled.
        If Not bPaidMode Then
            _Label4_1.Enabled = False
            _Label4_2.Enabled = False
            _Label4_3.Enabled = False
            _Label4_4.Enabled = False
            chkAnalyseNewline.Enabled = False
            chkAnalysesCombi.Enabled = False
            Label20.Enabled = False
            Label22.Enabled = False
        End If

        ' The button is shown only while the .pdn extension belongs to another program.
        cmdClaimPDN.Visible = Not pdnExtension.isOwnedByMe

        ' From this point on, change handlers treat control changes as user input.
        loaded = True
    End Sub

    Private Sub cmbLanguage_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbLanguage.SelectedIndexChanged
        ' afterLanguage runs before the loaded test, so the credit line updates during
        ' loadSettings too; only the saving is skipped then.
        afterLanguage()
        If Not loaded Then Exit Sub
        ' Language indices are 1-based. The choice is saved at once, in the registry under the
        ' application title rather than in the settings object, and takes effect after a restart.
        SaveSetting(My.Application.Info.Title, "options", "language", CStr(cmbLanguage.SelectedIndex + 1))
        ' The message compares the choice with the language the program is running in now, not
        ' with the previously saved choice.
        If cmbLanguage.SelectedIndex + 1 <> CInt(language) Then
            lblMessage.Text = tr("Restart required")
            lblMessage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the translator credit for French and Lithuanian and hides lblLanguage otherwise.
    ''' </summary>
    Private Sub afterLanguage()
        ' The numbers 3 and 4 depend on the item order in loadSettings (French third, Lithuanian
        ' fourth), so reordering that list must be matched here.
        Dim lang As Integer = cmbLanguage.SelectedIndex + 1
        If lang = 3 Then
            lblLanguage.Text = "Traduction française par Jean Dupontel"
            lblLanguage.Visible = True
        ElseIf lang = 4 Then
            lblLanguage.Text = "Lithuanian translation by Tomas Kalnietis"
            lblLanguage.Visible = True
        Else
            ' Every other language, and no selection (lang 0), clears and hides the label.
            lblLanguage.Text = ""
            lblLanguage.Visible = False
        End If
    End Sub


End Class
