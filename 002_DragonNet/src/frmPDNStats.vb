''' <summary>
''' Its only control, txtCom, filling the window, comes from InitializeComponent.
''' </summary>
Public Class frmPDNStats

End Class
