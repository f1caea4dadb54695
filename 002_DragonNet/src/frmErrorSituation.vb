' Error dialog that lets the user restart or end, and can save a diagnostic report. The two
' buttons close ShowDialog with OK or Cancel, and okPressed records a restart for the caller. The
' report link collects the window title, recent engine traffic and position, both clocks, the
' level mode, the game as PDN, the engine log, the options form's control values and the data
' directory's log file into one text, saves it and opens it.
Partial Public Class frmErrorSituation
    ''' <summary>
    ''' Only the restart button sets this to True, so it stays False when the user ends the program.
    ''' Both buttons end ShowDialog with a DialogResult (under Mono, Hide does not), and the form
    ''' stays alive, so the caller can still read this afterwards.
    ''' </summary>
    Public okPressed As Boolean

    Private WithEvents formBase As New clsFormBase(Me, False)

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        okPressed = True
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Walks the control tree depth first, writing a "name=value" line for each exact CheckBox,
    ''' ComboBox, TextBox or Label, indented four spaces per level; other controls write nothing but
    ''' their children are still visited, so a ticked checkbox two levels down gives eight spaces
    ''' then "Name=True".
    ''' </summary>
    Private Function formAsString(c As Control, level As Integer)
        Dim result As String = ""

        If TypeName(c) = "CheckBox" Then result &= Space(4 * level) & c.Name & "=" & DirectCast(c, CheckBox).Checked & vbCrLf
        If TypeName(c) = "ComboBox" Then result &= Space(4 * level) & c.Name & "=" & c.Text & vbCrLf
        If TypeName(c) = "TextBox" Then result &= Space(4 * level) & c.Name & "=" & c.Text & vbCrLf
        If TypeName(c) = "Label" Then result &= Space(4 * level) & c.Name & "=" & c.Text & vbCrLf

        If c.HasChildren Then
            For Each c2 As Control In c.Controls
                result &= formAsString(c2, level + 1)
            Next
        End If

        Return result
    End Function

    Private Sub linkErrorReport_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles linkErrorReport.LinkClicked
        Dim s As String

        s = "Error report for Dragon " & vbCrLf & vbCrLf

        s &= "Title: " & vbCrLf & frmMain.Text & vbCrLf & vbCrLf
        s &= "Position: " & vbCrLf & fe.lastPosition & vbCrLf & vbCrLf
        s &= "LastMessageFromEngine: " & vbCrLf & fe.lastMessageFromEngine & vbCrLf & vbCrLf
        s &= "LastMessageToEngine: " & vbCrLf & fe.lastMessageToEngine & vbCrLf & vbCrLf
        s &= "CurrentGameTreeNode: " & vbCrLf & curGame.currentGameTreeNode & vbCrLf & vbCrLf
        s &= "WhiteClock: " & vbCrLf & curPos.getClockAsFormattedString(enGameColor.white) & vbCrLf & vbCrLf
        s &= "BlackClock: " & vbCrLf & curPos.getClockAsFormattedString(enGameColor.black) & vbCrLf & vbCrLf
        s &= "LevelMode: " & vbCrLf & fe.lastSetTime & vbCrLf & vbCrLf
        s &= "Game: " & vbCrLf & frmMain.game.getPDNString("PDN", True, False) & vbCrLf & vbCrLf
        s &= "Logfile: " & vbCrLf & frmMain.engineInterface.txtOutput.Text & vbCrLf & vbCrLf

        s &= "Options: " & vbCrLf
        s &= formAsString(frmOptions, 0) & vbCrLf

        ' Add the dragon-log.txt in the data directory
        s &= vbCrLf
        Try
            ' The True argument detects the encoding from a byte order mark; if the file cannot be
            ' read, the report just has no log section.
            Dim sr As New System.IO.StreamReader(getDataDir() & "\" & "dragon-log.txt", True)
            s &= "Dragon-log.txt:" & vbCrLf & sr.ReadToEnd
            sr.Close()
        Catch ex As Exception
            ' not read, not used
        End Try

        frmMain.dialogSave.CheckPathExists = True
        ' With no overwrite prompt, choosing an existing file replaces it, because WriteAllText is
        ' called with append False.
        frmMain.dialogSave.OverwritePrompt = False
        frmMain.dialogSave.Filter = tr("Error report", "", "", "", "", "", "") & " (*.txt)|*.txt"
        frmMain.dialogSave.FilterIndex = 0
        ' Clearing the name makes a cancelled dialog return an empty string, which ends the method
        ' before anything is written.
        frmMain.dialogSave.FileName = ""
        frmMain.dialogSave.ShowDialog()
        Dim fileName As String = frmMain.dialogSave.FileName

        If fileName = "" Then Exit Sub
        Try
            My.Computer.FileSystem.WriteAllText(fileName, s, False)
            ' Opens the saved report in its associated program; write or open failures only show
            ' their message.
            frmMain.ShellExecute(IntPtr.Zero, "open", fileName, "", "", 1)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
