''' <summary>
''' Collects options for analysing draughts games, saves them in the settings and sends an "anagame"
''' command to the engine. The command goes either once for the current game or, in batch mode, once
''' per game of an input file. The Load handler fills the combo boxes and restores the saved
''' options. cmdStart_Click checks and saves the options and starts the analysis. analyseCurrentGame
''' steps through the loaded games, comparing the shared batchAnalyseNr counter with nGames.
''' </summary>
Friend Class frmAnalyseGame
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pairs a stored value with the text shown in the combo box; toString returns the description,
    ''' so the list shows it, while the value is what cmdStart_Click saves and Load matches.
    ''' </summary>
    Public Class comboItem
        Public value As String
        Public description As String
        Public Overrides Function toString() As String
            Return description
        End Function

        Public Sub New(value, description)
            Me.value = value
            Me.description = description
        End Sub
    End Class

    Private WithEvents formbase As clsFormBase = New clsFormBase(Me, True)
    ''' <summary>
    ''' Number of games in the input file, set by cmdStart_Click; analyseCurrentGame ends batch mode
    ''' once batchAnalyseNr reaches it.
    ''' </summary>
    Dim nGames As Integer = 0
    ''' <summary>
    ''' Filled in Load from the two player check boxes so they can be read by index 0 and 1 when
    ''' building the command string.
    ''' </summary>
    Dim chkPlayer(1) As CheckBox

    ''' <summary>
    ''' Enables the file pickers and their labels only while batch mode is checked; Load also calls
    ''' this so the controls match the restored checkbox.
    ''' </summary>
    Private Sub chkBatchMode_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkBatchMode.CheckStateChanged
        Dim selected As Boolean

        selected = (chkBatchMode.CheckState = CheckState.Checked)

        lblIn.Enabled = selected
        lblOut.Enabled = selected
        cmdIn.Enabled = selected
        cmdOut.Enabled = selected
        lblInFile.Enabled = selected
        lblOutfile.Enabled = selected
    End Sub

    Private Sub cmdCancel_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdIn_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdIn.Click
        With frmMain.dialogOpen
            .Filter = tr("Draughts game", "", "", "", "", "", "") + " (*.pdn,*.txt)|*.pdn;*.txt"
            If frmMain.dialogOpen.ShowDialog() = DialogResult.OK Then Me.lblInFile.Text = frmMain.dialogOpen.FileName
        End With
    End Sub
    Private Sub cmdOut_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdOut.Click
        With frmMain.dialogSave
            .Filter = tr("Draughts game", "", "", "", "", "", "") + " (*.pdn,*.txt)|*.pdn;*.txt"
            frmMain.dialogSave.OverwritePrompt = True
            If frmMain.dialogSave.ShowDialog() = DialogResult.OK Then Me.lblOutfile.Text = frmMain.dialogSave.FileName
        End With
    End Sub
    Private Sub cmdStart_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdStart.Click
        Dim threshold As Integer
        Dim time As Double

        fe.lastCodeID = 6234

        settings.setValue("options", "cmbthreshold", cmbThreshold.Text)
        ' CheckState is stored as its integer value, which Load reads back with Val.
        settings.setValue("options", "chkplayer0", chkPlayer(0).CheckState)
        settings.setValue("options", "chkplayer1", chkPlayer(1).CheckState)
        settings.setValue("options", "cmbtime", CType(cmbTime.SelectedItem, comboItem).value)
        settings.setValue("options", "lblin", lblInFile.Text)
        settings.setValue("options", "lblout", lblOutfile.Text)

        ' A threshold typed as -1 starts batch analysis at once, skipping the batch-mode checks
        ' below, after deleting any existing output file.
        If Val(cmbThreshold.Text) = -1 Then 'We automatically analyse a specific game
            nGames = frmImport.loadFile(lblInFile.Text).Count
            If Dir(lblOutfile.Text) <> "" Then Kill(lblOutfile.Text)
            If nGames = 0 Then
                MsgBox("No games in file") : Exit Sub
            Else
                batchAnalyseMode = True
                batchAnalyseNr = 0
                Call analyseCurrentGame()
                Me.Hide()
                Exit Sub
            End If
        End If

        ' Threshold is sent in thousandths: "0.200" gives 200. "Automatic" parses as 0 and is then
        ' replaced by -1.
        threshold = Int(1000 * Val(cmbThreshold.Text))
        If cmbThreshold.Text = tr("Automatic", "", "", "", "", "", "") Then
            threshold = -1
        End If

        ' Seconds come from the leading number of the shown text: "10 minutes" gives 600 and
        ' "Quick analyses" gives 0; "unlimited" becomes 99999999, which batch mode rejects below.
        time = 60 * Val(cmbTime.Text)
        If cmbTime.Text = tr("unlimited", "", "", "", "", "", "") Then
            time = CDbl("99999999")
        End If

        frmMain.game.forceShowVariants = True

        If chkBatchMode.CheckState = CheckState.Unchecked Then 'We would like to be interactive
            Me.Close()
            frmMain.activateScoreGraph()
            ' The trailing 0 marks an interactive analysis; analyseCurrentGame sends 1 instead.
            frmInterface.sendDragon("anagame " & chkPlayer(0).CheckState & " " & chkPlayer(1).CheckState & " " & time & " " & threshold & " 0")
        Else 'Batch-mode
            If time = CDbl("99999999") Then
                MsgBox(tr("In batch mode, thinking time can not be unlimited|In batch mode mag de bedenktijd niet onbeperkt zijn", "", "", "", "", "", ""))
                Exit Sub
            ElseIf lblOutfile.Text = "" Then
                MsgBox(tr("Please select a output file|Selecteer een uitvoer bestand", "", "", "", "", "", ""))
                Exit Sub
            ElseIf lblInFile.Text = "" Then
                MsgBox(tr("Please select a input file|Selecteer een invoer bestand", "", "", "", "", "", ""))
                Exit Sub
            ElseIf LCase(lblInFile.Text) = LCase(lblOutfile.Text) Then
                MsgBox(tr("In- and output files can not be the same|Selecteer aparte in- en uitvoer bestanden", "", "", "", "", "", ""))
                Exit Sub
            End If

            nGames = frmImport.loadFile(lblInFile.Text).Count

            If nGames = 0 Then
                MsgBox("No games in file")
            Else
                Me.Hide()
                batchAnalyseMode = True
                batchAnalyseNr = 0
                analyseCurrentGame()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the next game of the input file (rows are numbered from 1), advances batchAnalyseNr
    ''' and sends the game for analysis. With 3 games, three calls load rows 1, 2 and 3, and the
    ''' fourth call switches batch mode off. Time and threshold are read from the combo boxes again
    ''' on every call.
    ''' </summary>
    Sub analyseCurrentGame()
        Dim time As Double
        Dim threshold As Integer

        fe.lastCodeID = 34523

        If batchAnalyseNr >= nGames Then
            batchAnalyseMode = False
        Else
            ' Same seconds rule as cmdStart_Click, but without the override for unlimited.
            time = 60 * Val(cmbTime.Text)
            frmImport.loadRow(batchAnalyseNr + 1)
            batchAnalyseNr = batchAnalyseNr + 1
            ' The threshold as in cmdStart_Click: "Automatic" is sent as -1.
            threshold = Int(1000 * Val(cmbThreshold.Text))
            If cmbThreshold.Text = tr("Automatic", "", "", "", "", "", "") Then threshold = -1
            frmInterface.sendDragon("anagame " & chkPlayer(0).CheckState & " " & chkPlayer(1).CheckState & " " & time & " " & threshold & " 1")
        End If
    End Sub
    Private Sub frmAnalyseGame_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        chkPlayer(0) = _chkPlayer_0
        chkPlayer(1) = _chkPlayer_1

        cmbThreshold.Items.Clear()
        cmbThreshold.Items.Add(tr("Automatic", "", "", "", "", "", ""))
        cmbThreshold.Items.Add("0.100")
        cmbThreshold.Items.Add("0.200")
        cmbThreshold.Items.Add("0.500")
        ' Restores the saved threshold text, defaulting to 0.500; it is set as Text, so a typed
        ' value such as -1 comes back as well.
        cmbThreshold.Text = settings.getValue("options", "cmbthreshold", "0.500")

        lblInFile.Text = settings.getValue("options", "lblin", "")
        lblOutfile.Text = settings.getValue("options", "lblout", "")

        cmbTime.Items.Clear()
        cmbTime.Items.Add(New comboItem("quick", tr("Quick analyses", "", "", "", "", "", "")))
        cmbTime.Items.Add(New comboItem("10", "10 " & tr("minutes", "", "", "", "", "", "")))
        cmbTime.Items.Add(New comboItem("60", "60 " & tr("minutes", "", "", "", "", "", "")))
        cmbTime.Items.Add(New comboItem("inf", tr("unlimited", "", "", "", "", "", "")))
        ' Preselects "unlimited"; the loop below moves the selection to the item whose value
        ' matches the saved one.
        cmbTime.SelectedIndex = cmbTime.Items.Count - 1

        For i As Integer = 0 To cmbTime.Items.Count - 1
            If CType(cmbTime.Items(i), comboItem).value = settings.getValue("options", "cmbtime", "inf") Then
                cmbTime.SelectedIndex = i
            End If
        Next

        ' Restores the integer CheckState saved by cmdStart_Click; the default 1 means Checked.
        chkPlayer(0).CheckState = Val(settings.getValue("options", "chkplayer0", "1"))
        chkPlayer(1).CheckState = Val(settings.getValue("options", "chkplayer1", "1"))

        chkBatchMode_CheckStateChanged(chkBatchMode, New EventArgs())
    End Sub
    Private Sub chkBatchMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkBatchMode.CheckedChanged

    End Sub

    'UPGRADE_WARNING: Event chkBatchMode.CheckStateChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
End Class
