Public Class frmDatabases
    Inherits Form
End Class
