''' <summary>
''' Its only control, txtCom, filling the window, comes from InitializeComponent.
''' </summary>
Partial Public Class frmPDNStats

End Class
