''' <summary>Manual game entry: PDN move text, typed or pasted; Text1 holds it after OK.</summary>
Public Class frmManualEntry
    Inherits Form

    Friend WithEvents Text1 As New TextBox With {.Multiline = True, .AcceptsReturn = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Top, .Height = 150}
    ''' <summary>
    ''' Shown with ShowDialog, a click closes the form and returns OK, so no click handler is
    ''' needed.
    ''' </summary>
    Friend WithEvents cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}
    Friend WithEvents cmdCancel As New Button With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = tr("Manual game entry")
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ClientSize = New Size(400, 186)
        ' The buttons sit 6 pixels below the 150-pixel text box and fit inside the 186-pixel
        ' client height.
        cmdOK.SetBounds(230, 156, 80, 24)
        cmdCancel.SetBounds(316, 156, 80, 24)
        Controls.AddRange({Text1, cmdOK, cmdCancel})
        ' Escape cancels, and with no accept button Enter stays in Text1 as a new line.
        CancelButton = cmdCancel
        cmdOK.Text = tr(cmdOK.Text)
        cmdCancel.Text = tr(cmdCancel.Text)
    End Sub
End Class
