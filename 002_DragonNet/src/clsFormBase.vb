''' <summary>
''' The helper every dialog holds: when the form loads it is translated, scaled to the screen's dpi
''' when scaleToDpi is set (forms that lay themselves out pass False), and onAfterLoad is raised.
''' </summary>
Public Class clsFormBase
    Public Event onAfterLoad()
    Private WithEvents frm As Form
    Private scaleToDpi As Boolean

    Public Sub New(frm As Form, scaleToDpi As Boolean)
        Me.frm = frm
        Me.scaleToDpi = scaleToDpi
    End Sub

    Private Sub frm_Load(sender As Object, e As EventArgs) Handles frm.Load
        Dim c As Control = frm
        translateControl(c)
        If scaleToDpi AndAlso dpiFactor(frm) <> 1 Then frm.Scale(New SizeF(dpiFactor(frm), dpiFactor(frm)))
        RaiseEvent onAfterLoad()
    End Sub
End Class
