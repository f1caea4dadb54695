' Dialog for the damexchange match settings, kept through GetSetting/SaveSetting under the
' application title in the "damexchange" section. The constructor fills the colour, start-position
' and endgame-limit lists, then loads each saved value into its control. The OK handler writes the
' same keys back and hides the form rather than closing it. Saved values are matched to list
' entries by index, by file name or by leading number, so the list contents and the save format
' must stay in step.
Partial Public Class frmDamExchangeSettings
    Private WithEvents formBase As clsFormBase
    Private Sub frmDamExchangeSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    Public Sub New()
        formBase = New clsFormBase(Me, True)
        InitializeComponent()
        cmbColor.Items.Clear()
        cmbColor.Items.Add(tr("White"))
        cmbColor.Items.Add(tr("Black"))
        cmbColor.Items.Add(tr("Both"))
        cmbStart.Items.Clear()
        cmbStart.Items.Add(tr("Default"))
        ' "Default" stays selected unless a found file name equals the saved startposition.
        ' Because subdirectories are searched, two files with the same name in different folders
        ' both appear, and the later match wins.
        cmbStart.SelectedIndex = 0
        If My.Computer.FileSystem.DirectoryExists(guiPath & "\dxp") Then
            Dim startPositionsFiles() As String = My.Computer.FileSystem.GetFiles(guiPath & "\dxp", FileIO.SearchOption.SearchAllSubDirectories, "*.pdn").ToArray()
            For Each s In startPositionsFiles
                Dim bName As String = IO.Path.GetFileName(s)
                cmbStart.Items.Add(bName)
                If bName = GetSetting(My.Application.Info.Title, "damexchange", "startposition", "") Then cmbStart.SelectedIndex = cmbStart.Items.Count - 1
            Next s
        End If
        ' Add the endgame databases
        cmbLimitEndgameDatabase.Items.Clear()
        cmbLimitEndgameDatabase.Items.Add("0 - " & tr("No databases"))
        cmbLimitEndgameDatabase.Items.Add(tr("%1 pieces", 4))
        cmbLimitEndgameDatabase.Items.Add(tr("%1 pieces", 5))
        cmbLimitEndgameDatabase.Items.Add(tr("%1 pieces", 6))
        cmbLimitEndgameDatabase.Items.Add(tr("%1 pieces", 7))
        cmbLimitEndgameDatabase.Items.Add("40 - " & tr("No limit"))
        ' Load the settings
        txtMoves.Text = GetSetting(My.Application.Info.Title, "damexchange", "moves", "75")
        txtTime.Text = GetSetting(My.Application.Info.Title, "damexchange", "time", "1")
        ' Val turns a non-numeric setting into 0, so a bad value falls back to White (0); Black is
        ' 1 and Both is 2.
        cmbColor.SelectedIndex = Val(GetSetting(My.Application.Info.Title, "damexchange", "color", "0"))
        chkAcceptTime.Checked = (Val(GetSetting(My.Application.Info.Title, "damexchange", "accepttime", "1")) <> 0)
        ' When progMode is False, accepting time is forced on and locked whatever was saved, so OK
        ' then stores 1 for it.
        If progMode = False Then
            chkAcceptTime.Checked = True
            chkAcceptTime.Enabled = False
        End If
        chkDelay.Checked = (Val(GetSetting(My.Application.Info.Title, "damexchange", "delay", "0")) <> 0)
        lblSave.Text = getDataDir() & "\" & tr("damexchange%1.pdn", "*")
        For i = 0 To cmbLimitEndgameDatabase.Items.Count - 1
            ' Val reads the leading number of each entry's text, e.g. 40 from "40 - No limit". If
            ' no entry matches the saved value, nothing is selected.
            If Val(cmbLimitEndgameDatabase.Items(i)) = Val(GetSetting(My.Application.Info.Title, "damexchange", "limitendgamedatabases", "40")) Then
                cmbLimitEndgameDatabase.SelectedIndex = i
            End If
        Next
    End Sub
    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        SaveSetting(My.Application.Info.Title, "damexchange", "moves", txtMoves.Text)
        SaveSetting(My.Application.Info.Title, "damexchange", "time", txtTime.Text)
        SaveSetting(My.Application.Info.Title, "damexchange", "color", cmbColor.SelectedIndex)
        ' A checked box is True, which is -1, so negating gives 1 and unchecked gives 0. This
        ' matches the "<> 0" test used when loading.
        SaveSetting(My.Application.Info.Title, "damexchange", "accepttime", CInt(-CShort(chkAcceptTime.Checked)))
        SaveSetting(My.Application.Info.Title, "damexchange", "delay", CInt(-CShort(chkDelay.Checked)))
        SaveSetting(My.Application.Info.Title, "damexchange", "startposition", cmbStart.Text)
        ' The entry's text is stored, not its index; loading relies on Val parsing that text back
        ' to its number.
        SaveSetting(My.Application.Info.Title, "damexchange", "limitendgamedatabases", cmbLimitEndgameDatabase.Text)
        Me.Hide()
    End Sub
    Private Sub lblSave_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub lblSave_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblSave.LinkClicked
        Try
            ' Any exception from the shell call is shown in a message box instead of leaving the
            ' handler.
            frmMain.ShellExecute(IntPtr.Zero, "open", Piece(lblSave.Text, "\", 1, pieceLen(lblSave.Text, "\") - 1), "", "", 1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub chkDelay_CheckedChanged(sender As Object, e As EventArgs) Handles chkDelay.CheckedChanged
    End Sub
End Class
