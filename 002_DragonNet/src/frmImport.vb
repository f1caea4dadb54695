Public Class frmImport
    Inherits Form

    Public Function loadFile(file As String) As List(Of clsGame)
        Return New List(Of clsGame)
    End Function

    Public Sub loadRow(n As Integer)
    End Sub
End Class
