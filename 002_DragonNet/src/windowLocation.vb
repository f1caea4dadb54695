''' <summary>
''' A window's place and size, kept in the settings under its name (section "window").
''' </summary>
Public Class windowLocation
    Private name As String

    Public Sub New(name As String)
        Me.name = name
    End Sub

    Public Sub save(c As Control)
        settings.setValue("window", name, c.Left & "|" & c.Top & "|" & c.Width & "|" & c.Height)
    End Sub

    ''' <summary>Puts the control back where it was saved; returns False when nothing was saved.</summary>
    Public Function restore(c As Control) As Boolean
        Dim s As String = settings.getValue("window", name, "")
        If s = "" Then Return False
        c.SetBounds(Val(vpiece(s, 1)), Val(vpiece(s, 2)), Val(vpiece(s, 3)), Val(vpiece(s, 4)))
        Return True
    End Function
End Class
