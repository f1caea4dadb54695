' Stand-in for the Winsock ActiveX wrapper (AxMSWinsockLib), which needs COM and is not on this
' machine. The designers place it and set its OcxState; the engine link uses System.Net.Sockets.
Namespace AxMSWinsockLib
    Public Class AxWinsock
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Sub New()
            Visible = False
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
