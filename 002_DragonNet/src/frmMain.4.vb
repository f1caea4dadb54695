''' <summary>
''' File menu: new, open, save, print, recent files, manual entry, exit.
''' </summary>
Partial Public Class frmMain
    Private Sub initFiles()
    End Sub

End Class
