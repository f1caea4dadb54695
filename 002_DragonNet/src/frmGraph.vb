''' <summary>
''' Plots a scatter chart of coloured dots on a dark background, together with the data-space x=0
''' and y=0 axes. Callers first call init to set the visible data range and clear old points, then
''' call addPoint once per sample, then updateGraph. Each paint maps data coordinates onto the
''' current client size, so resizing the form rescales the plot.
''' </summary>
Public Class frmGraph
    Dim x0 As Single
    Dim y0 As Single
    Dim x1 As Single
    Dim y1 As Single
    ''' <summary>
    ''' Dot radius in pixels; setPointRadius changes it and the new size shows on the next repaint.
    ''' </summary>
    Dim pointRadius As Integer = 2
    Dim w As Single
    Dim h As Single
    Class pointData
        Public p As PointF
        Public c As Integer
    End Class
    Dim pointList As New List(Of pointData)

    Private Sub frmGraph_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Stores the range spans w and h that Paint divides by; x1 must differ from x0 and y1 from y0,
    ''' and init must run before the first paint.
    ''' </summary>
    Public Sub init(graphType As String, x0 As Single, x1 As Single, y0 As Single, y1 As Single)
        pointList.Clear()
        w = x1 - x0
        h = y1 - y0
        Me.x0 = x0
        Me.y0 = y0
        Me.x1 = x1
        Me.y1 = y1
    End Sub
    Public Sub addPoint(x As Single, y As Single, c As Integer)
        Dim pt As New pointData
        pt.p = New PointF(x, y)
        pt.c = c
        pointList.Add(pt)
    End Sub
    ''' <summary>
    ''' Invalidate only queues a repaint, so points added before this call appear when Paint next
    ''' runs.
    ''' </summary>
    Public Sub updateGraph()
        Invalidate()
        Focus()
    End Sub
    Private Sub frmGraph_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dim brushPNIDC(4) As SolidBrush
        brushPNIDC(0) = New SolidBrush(Color.FromArgb(32, 255, 60, 60))
        brushPNIDC(1) = New SolidBrush(Color.FromArgb(32, 60, 255, 60))
        brushPNIDC(2) = New SolidBrush(Color.FromArgb(32, 255, 224, 224))
        brushPNIDC(3) = New SolidBrush(Color.FromArgb(32, 255, 64, 255))
        Dim fntT = New Font(Me.Font, FontStyle.Bold)
        Dim brushT = New SolidBrush(Color.FromArgb(255, 0, 0, 64))

        Dim pointBrush(4) As SolidBrush
        pointBrush(0) = New SolidBrush(Color.FromArgb(128, 255, 60, 60))
        pointBrush(1) = New SolidBrush(Color.FromArgb(128, 60, 255, 60))
        pointBrush(2) = New SolidBrush(Color.FromArgb(128, 255, 224, 224))
        pointBrush(3) = New SolidBrush(Color.FromArgb(128, 255, 64, 255))

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        e.Graphics.Clear(Color.White)

        e.Graphics.FillRectangle(brushT, New Rectangle(0, 0, Width, Height))
        For Each pnt In pointList
            ' Y is flipped so larger values sit higher; with x0=-1, x1=1 and a 200-pixel width,
            ' x=0 maps to (0+1)/2*200 = 100.
            Dim x As Integer = CInt((pnt.p.X - x0) / w * ClientRectangle.Width)
            Dim y As Integer = CInt((y1 - pnt.p.Y) / h * ClientRectangle.Height)
            ' The class index c must be 0 to 3 to select a filled brush.
            e.Graphics.FillEllipse(pointBrush(pnt.c), New Rectangle(x - pointRadius, y - pointRadius, 2 * pointRadius, 2 * pointRadius))
        Next

        ' Pixel positions of data x=0 and y=0, so the axes cross at the data origin.
        Dim xt As Integer = CInt(-x0 / w * ClientRectangle.Width)
        Dim yt As Integer = CInt(y1 / h * ClientRectangle.Height)
        e.Graphics.DrawLine(Pens.CornflowerBlue, New Point(0, yt), New Point(Me.Width, yt))
        e.Graphics.DrawLine(Pens.CornflowerBlue, New Point(xt, 0), New Point(xt, Me.Height))
        For i = 0 To 3
            brushPNIDC(i).Dispose()
            pointBrush(i).Dispose()
        Next
        fntT.Dispose()
        brushT.Dispose()
    End Sub

    Private Sub frmGraph_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Invalidate()
    End Sub
    Public Sub setPointRadius(radius As Integer)
        pointRadius = radius
    End Sub
End Class
