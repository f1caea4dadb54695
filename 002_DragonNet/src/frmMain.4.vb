''' <summary>
''' File menu: new, open, save, print, recent files, manual entry, exit; batch analysis output.
''' </summary>
Partial Public Class frmMain
    Private Sub initFiles()
    End Sub

    Public Sub gameAnalysed(batch As String)
    End Sub
End Class
