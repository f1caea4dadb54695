' Paints a custom progress bar. showProgress stores a status text and a percentage and then
' invalidates the control, so the Paint handler redraws from those two fields. Each paint draws a
' black border, fills a vertical light-blue gradient background, and covers part of it with a
' blue-to-crimson fill whose width follows the percentage. The status text is drawn centred in
' orange on top.
Imports System.Drawing.Drawing2D
Public Class ctlProgressBar
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' These starting values stay on screen until showProgress is first called.
    ''' </summary>
    Private status As String = "test"
    Private percentage As Double = 75

    Public Sub showProgress(status As String, percentage As Double)
        Me.status = status
        Me.percentage = percentage
        Me.Invalidate()
    End Sub
    Private Sub ctlProgressBar_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim linearGradientBrush1 As New LinearGradientBrush( _
               New Point(0, 0), _
               New Point(Width, 0), _
               Color.Blue, _
               Color.Crimson)
        Dim solidBrush1 As New Drawing.SolidBrush(color:=Color.Black)
        Dim backgroundBrush As New LinearGradientBrush( _
           New Point(0, 0), _
           New Point(0, Me.Height), _
           Color.FromArgb(red:=128, green:=128, blue:=255), _
           Color.FromArgb(red:=160, green:=160, blue:=255))
        Dim statusSize As SizeF

        statusSize = e.Graphics.MeasureString(status, Font)

        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(0, 0, Me.Width - 1, Height - 1))
        e.Graphics.FillRectangle(backgroundBrush, New Rectangle(1, 1, Me.Width - 2, Height - 2))

        ' The fill width is the percentage of the inner width inside the 1-pixel border, so at
        ' width 202 and 50 percent it is 100 pixels.
        e.Graphics.FillRectangle(linearGradientBrush1, New Rectangle(1, 1, percentage / 100 * (Me.Width - 2), Height - 2))

        e.Graphics.DrawString(status, Font, New Drawing.SolidBrush(Color.Orange), (Me.Width - statusSize.Width) / 2, (Me.Height - statusSize.Height) / 2)
        linearGradientBrush1.Dispose()
        solidBrush1.Dispose()
        backgroundBrush.Dispose()

    End Sub
End Class
