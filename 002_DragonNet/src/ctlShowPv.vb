''' <summary>
''' The analyses panel: one line for each analysis line the engine sends (score, depth, moves).
''' </summary>
Public Class ctlShowPv
    Inherits UserControl

    Public Property engineInterface As ctlInterface
    Friend WithEvents lstPv As New ListBox With {.Dock = DockStyle.Fill, .IntegralHeight = False}

    Public Sub New()
        Controls.Add(lstPv)
        Dock = DockStyle.Fill
    End Sub

    ''' <summary>Takes "pv|clear" or "pv|nr|score|depth|moves"; line nr (from 1) is replaced or added.</summary>
    Public Sub showLine(message As String)
        If vpiece(message, 2) = "clear" Then
            lstPv.Items.Clear()
            Exit Sub
        End If
        Dim nr As Integer = Val(vpiece(message, 2))
        Dim s As String = Format(Val(vpiece(message, 3)) / 1000, "0.000") & "  " & tr("depth %1", vpiece(message, 4)) & "  " & vpiece(message, 5)
        While lstPv.Items.Count < nr
            lstPv.Items.Add("")
        End While
        If nr >= 1 Then lstPv.Items(nr - 1) = s
    End Sub
End Class
