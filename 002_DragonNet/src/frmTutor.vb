' Shows a modal tutor dialog after the player makes a weak move, using one info string that
' showtutor stores and the button handlers read again later. Field 1 of that string says whether
' the move is a blunder and decides the random warning text. Field 2 lists threatened moves and
' field 3 holds a suggested move, and the hint button shows both as text and board arrows.
' Continue lets the computer play with tutor mode briefly off. Undo sends the guide back one move,
' and closing the window without an OK result counts as Continue.
Option Strict Off
Option Explicit On
Friend Class frmTutor
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Kept from the last showtutor call so that hint clicks can read fields 2 and 3.
	''' </summary>
	Dim info As String
	Dim isBlunder As Boolean
	
	
	Private WithEvents formbase As clsFormBase = New clsFormBase(Me, True)
	
	Private Sub Label1_Click()
		
	End Sub
	
	Private Sub cmdContinue_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdContinue.Click
		board.bd.clearMoveIndication(True)
		
		' Tutor mode is off only while computerPlays runs, then restored from the cmbtutor
		' setting, which defaults to 4.
		frmInterface.sendDragon("tutormode 0")
		
		frmMoveList.computerPlays()
		
		' switch back on of course
		
		frmInterface.sendDragon("tutormode " & Val(modMain.settings.getValue("options", "cmbtutor", 4)))
		
		Me.DialogResult = DialogResult.OK
	End Sub
	
	Private Sub cmdHint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHint.Click
		Dim newLblText As String
		Dim hintgiven As Boolean
		
		hintgiven = False
		
		' A blunder hint takes two clicks: the first shows the threat and renames the button, and
		' the second, seeing the same label text, adds the better move and disables the button.
		If isBlunder Then
			newLblText = tr("Your opponent is threatening %1", Replace(Piece(vpiece(info, 2, 0), " ", 1, 2), " ", "-"))
			If lblMessage.Text = newLblText Then
				lblMessage.Text = newLblText & vbCrLf & tr("%1 looks better", Replace(Piece(vpiece(info, 3, 0), " ", 1, 2), " ", "-"))
				hintgiven = True
				cmdHint.Enabled = False
			Else
				lblMessage.Text = newLblText
				cmdHint.Text = tr("Give me another hint")
			End If
		Else
			lblMessage.Text = tr("%1 looks promising", Replace(Piece(vpiece(info, 3, 0), " ", 1, 2), " ", "-"))
			hintgiven = True
			cmdHint.Enabled = False
		End If
		
		board.bd.clearMoveIndication(True)
		
		Dim i As Integer
		' Threat arrows for each ", "-separated entry in field 2 are redrawn on every click,
		' skipping empty entries.
		For i = 1 To modUtil.pieceLen(modUtil.vpiece(info, 2, 0), ", ")
			Dim pc As String = Piece(vpiece(info, 2, 0), ", ", i, 0)
			If pc <> "" Then board.bd.addMoveIndication(pc, cSharpDragon.ctlBoard.arrowAnimationEnum.none)
		Next i
		
		
		If hintgiven Then
			board.bd.addMoveIndication(vpiece(info, 3, 0), cSharpDragon.ctlBoard.arrowAnimationEnum.none)
		End If
		
	End Sub
	
	
	Private Sub Command2_Click()
		
	End Sub
	
	Private Sub cmdUndo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUndo.Click
		board.bd.clearMoveIndication(True)
		
		frmInterface.sendGuide("forward -1")
		Me.DialogResult = DialogResult.OK
	End Sub

	Private Sub frmTutor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

		' A user close without OK acts like Continue, so the computer still plays and tutor mode
		' is restored.
		If e.CloseReason = CloseReason.UserClosing And DialogResult <> DialogResult.OK Then
			cmdContinue_Click(sender, e)
		End If

	End Sub

    Public Sub showtutor(ByRef options As String)
        Dim r As Single
        info = options
        isBlunder = Val(vpiece(info, 1, 0)) = 1
        ' A blunder splits r into five bands of 0.2, so for example r = 0.45 picks the regret
        ' message.
        r = Rnd(1)

        If isBlunder = True Then
            If r < 0.2 Then
                lblMessage.Text = tr("Are you sure about that?")
            ElseIf r < 0.4 Then
                lblMessage.Text = tr("You may want to reconsider that move ...")
            ElseIf r < 0.6 Then
                lblMessage.Text = tr("You will regret that move ...")
            ElseIf r < 0.8 Then
                lblMessage.Text = tr("That will cost you some man ...")
            Else
                lblMessage.Text = tr("That doesn't look very solid ...")
            End If
        Else
            If r < 0.5 Then
                lblMessage.Text = tr("Can you do better than that?")
            Else
                lblMessage.Text = tr("Come on, you can do better!")
            End If
        End If
        ' The form instance is reused, so hint state is reset on every call.
        cmdHint.Enabled = True
        board.bd.clearMoveIndication(True)
        cmdHint.Text = tr("Give me a hint")

        ' If the form is already visible, only its text and state are refreshed.
        If Not Me.Visible Then Me.ShowDialog()
    End Sub

    Private Sub lnkSettings_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkSettings.LinkClicked
        With modMain.frmOptions
            .lblTutor.ForeColor = Color.Red
            .lblTutor.Font = New Font(.lblTutor.Font, FontStyle.Bold)
        End With
        frmMain.showOptions(1, True)

    End Sub

    Private Sub frmTutor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Font size index 1 gives 12 pt, index 2 gives 15 pt, and any other value gives 8.25 pt.
        If modMain.frmOptions.cmbFontsize.SelectedIndex = 1 Then
            lblMessage.Font = New Font(lblMessage.Font.FontFamily.Name, 12.0)
        ElseIf modMain.frmOptions.cmbFontsize.SelectedIndex = 2 Then
            lblMessage.Font = New Font(lblMessage.Font.FontFamily.Name, 15.0)
        Else
            lblMessage.Font = New Font(lblMessage.Font.FontFamily.Name, 8.25)
        End If
    End Sub
End Class
