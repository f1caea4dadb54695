''' <summary>
''' Declares an empty form class with no members.
''' </summary>
Public Class frmWinsock

End Class
