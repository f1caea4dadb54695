' A small about dialog that shows a translated version label and two links, closes on Escape,
' Enter or its close link, and can be dragged by its body or its version label. Dragging relies on
' shared fields: a mouse-down stores the grab point in msx and msy and sets mouseIsDown, each
' mouse-move while that flag is set shifts the form by the pointer's offset from the grab point,
' and a mouse-up clears the flag. The website link opens a page chosen by the current language.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmInfo
	Inherits System.Windows.Forms.Form
	
	'Form_MouseDown Variables
	Private mouseIsDown As Boolean
	''' <summary>
	''' Pointer position when the drag began, relative to whichever control got the mouse-down, the
	''' form or lblVersion.
	''' </summary>
	Private msx, msy As Single
    Private WithEvents formBase As New clsFormBase(Me, False)

	Private Sub frmInfo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Int16 = eventArgs.KeyCode
		Dim Shift As Int16 = eventArgs.KeyData \ &H10000
		' close the dialog if <esc> or <enter> is pressed
		If KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Enter Then
			Me.Close()
		End If
	End Sub
	
	Private Sub frmInfo_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Width = 500
		Me.Height = 207
		
		' Fix the size first, because both links are placed from the client area. The close link
		' is right-aligned with the same margin the website link keeps on the left, e.g. client
		' width 484, close width 40, website left 12 gives a left of 432.
		linkClose.Left = Me.ClientRectangle.Width - linkClose.Width - linkWebsite.Left
		' The bottom margin of 8 is scaled by dpiFactor so it keeps its look at higher display
		' scaling.
		linkClose.Top = Me.ClientRectangle.Height - linkClose.Height - 8 * dpiFactor(Me)
		linkWebsite.Top = linkClose.Top
		
		lblVersion.Text = tr("Version %1.%2.%3", "4", "5", "0")
		If bPaidMode Then
			lblVersion.Text = lblVersion.Text & " (" & tr("debug mode") & ")"
		ElseIf bPaidMode Then 
			lblVersion.Text = lblVersion.Text & " (" & tr("PRO mode") & ")"
		End If
	End Sub


	Private Sub Form_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
		mouseIsDown = True
		msx = X
		msy = Y
	End Sub
	
	Private Sub frmInfo_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, lblVersion.MouseDown
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		mouseIsDown = True
		msx = X
		msy = Y
	End Sub
	
	Private Sub frmInfo_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
        If mouseIsDown Then
            ' X and Y are form-relative, so the form moves by the pointer's drift from the grab
            ' point, e.g. grabbed at 100 and now at 130 moves it 30 to the right. Width and height
            ' of 0 are ignored because only X and Y are specified.
            Me.SetBounds(Me.Left + X - msx, Me.Top + Y - msy, 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
        End If
	End Sub
	
	Private Sub frmInfo_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		mouseIsDown = False
	End Sub
	
	Private Sub Label1_MouseDown(ByRef Button As Short, ByRef Shift As Short, ByRef X As Single, ByRef Y As Single)
		mouseIsDown = True
		msx = X
		msy = Y
	End Sub
	
	Private Sub Label1_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblVersion.MouseMove
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
        If mouseIsDown Then
            ' Label-relative coordinates match msx and msy, since frmInfo_MouseDown also handles
            ' lblVersion's mouse-down.
            Me.SetBounds(Me.Left + X - msx, Me.Top + Y - msy, 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
        End If
	End Sub
	
	Private Sub Label1_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles lblVersion.MouseUp
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y
		mouseIsDown = False
	End Sub
	
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
	End Sub

	Private Sub linkWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkWebsite.LinkClicked
		Dim url As String
		If language = enLanguage.english Then
			url = "http://draughts-home.example/draughts"
		Else
			url = "http://draughts-home.example/draughts/index-du.html"
		End If
		' A launch failure is shown in a message box with the full exception text instead of
		' leaving the event handler.
		Try
			frmMain.ShellExecute(IntPtr.Zero, "open", url, "", "", 1)
		Catch ex As Exception
			MessageBox.Show(ex.Message & vbNewLine & ex.ToString)
		End Try
	End Sub

	Private Sub linkClose_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkClose.LinkClicked
		Me.Close()
	End Sub
End Class
