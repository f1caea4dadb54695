' A user control that plots one value per move from curGame.graph as a red line, in one of six
' modes chosen from a right-click menu. The mode is kept in settings under "graph"/"mode": Load
' restores it through checkAllContext, which stores it, saves it and asks for a repaint. Paint
' draws the mode's gridlines and labels, then passes drawgraph a function that maps a move number
' to a height fraction (0 top, 1 bottom), or to -1 to skip that move. The horizontal axis spans at
' least 100 moves, widening to the graph's count. A left click turns a position back into a move
' number, raises selectNode and sends a jump command.
Imports System.Drawing.Drawing2D
Public Class ctlGraph
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Each value picks one Paint branch and one context menu item; its ToString name is what gets
    ''' saved in settings.
    ''' </summary>
    Enum enScoreGraphMode
        sgScore
        sgDepth
        sgThinktime
        sgTimeUsed
        sgEvalrate
        sgAllocTime
    End Enum
    ''' <summary>
    ''' Starts as score but is replaced on Load by whatever mode was saved.
    ''' </summary>
    Dim scoreGraphMode As enScoreGraphMode = enScoreGraphMode.sgScore
    ''' <summary>
    ''' Fixed plot background used by Paint's Clear and by picClose on Load, independent of the
    ''' control's own BackColor.
    ''' </summary>
    ReadOnly graphBackcolor As Color = Color.LavenderBlush
    ''' <summary>
    ''' After Load, later BackColor changes make picClose follow the control's colour instead of
    ''' graphBackcolor.
    ''' </summary>
    Private Sub ctlGraph_BackColorChanged(sender As Object, e As EventArgs) Handles MyBase.BackColorChanged
        picClose.BackColor = Me.BackColor
    End Sub

    ''' <summary>
    ''' The saved string is compared with each enum name, and an empty or unknown value falls
    ''' through to score. Passing Nothing skips the menu tick update, because the menu may not be
    ''' built yet, but the mode is still saved back and rendered.
    ''' </summary>
    Private Sub ctlGraph_Load(sender As Object, e As EventArgs) Handles Me.Load
        If settings.getValue("graph", "mode", "") = enScoreGraphMode.sgDepth.ToString Then
            checkAllContext(Nothing, enScoreGraphMode.sgDepth)
        ElseIf settings.getValue("graph", "mode", "") = enScoreGraphMode.sgThinktime.ToString Then
            checkAllContext(Nothing, enScoreGraphMode.sgThinktime)
        ElseIf settings.getValue("graph", "mode", "") = enScoreGraphMode.sgTimeUsed.ToString Then
            checkAllContext(Nothing, enScoreGraphMode.sgTimeUsed)
        ElseIf settings.getValue("graph", "mode", "") = enScoreGraphMode.sgEvalrate.ToString Then
            checkAllContext(Nothing, enScoreGraphMode.sgEvalrate)
        ElseIf settings.getValue("graph", "mode", "") = enScoreGraphMode.sgAllocTime.ToString Then
            checkAllContext(Nothing, enScoreGraphMode.sgAllocTime)
        Else
            checkAllContext(Nothing, enScoreGraphMode.sgScore)
        End If
        ' A missing or unreadable icon is ignored, and picClose keeps whatever image it already
        ' had.
        Try
            If guiPath <> "" Then
                picClose.Image = New Bitmap(guiPath + "\icons4\button close16.ico")
            End If
        Catch ex As Exception

        End Try
        picClose.BackColor = graphBackcolor
    End Sub

    Private Sub ctlGraph_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The menu is built on the first right-click, with ticks taken from the mode at that
            ' moment; later ticks are kept in step by checkAllContext. Assigning to the tsi fields
            ' hooks their Handles click handlers.
            If menu.Items.Count = 0 Then
                tsiScore = menu.Items.Add(tr("Score"))
                tsiScore.Checked = scoreGraphMode = enScoreGraphMode.sgScore
                tsiDepth = menu.Items.Add(tr("Depth"))
                tsiDepth.Checked = scoreGraphMode = enScoreGraphMode.sgDepth
                tsiThinkTime = menu.Items.Add(tr("Think time"))
                tsiThinkTime.Checked = scoreGraphMode = enScoreGraphMode.sgThinktime
                tsiTimeUsed = menu.Items.Add(tr("Time used"))
                tsiTimeUsed.Checked = scoreGraphMode = enScoreGraphMode.sgTimeUsed
                tsiEvalrate = menu.Items.Add(tr("Evaluation rate"))
                tsiEvalrate.Checked = scoreGraphMode = enScoreGraphMode.sgEvalrate
                tsiAlloctime = menu.Items.Add(tr("Time allocated"))
                tsiAlloctime.Checked = scoreGraphMode = enScoreGraphMode.sgAllocTime
            End If
            menu.Show(Me, e.Location)
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Same axis as drawgraph, so a click maps to the move drawn under it.
            Dim maxMoveNumber = 100
            If curGame.graph.Count > maxMoveNumber Then
                maxMoveNumber = curGame.graph.Count
            End If
            ' The division is floating point and is rounded on conversion to Integer. For example,
            ' with width 400 and 100 moves, a click at X=203 gives 50.75, which becomes move 51.
            Dim mn As Integer = e.X / Me.Width * maxMoveNumber
            RaiseEvent selectNode(mn)
            frmInterface.sendDragon("jumptonode " + CStr(mn))
        End If
    End Sub

    Private Sub ctlGraph_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim penGray As New Pen(New SolidBrush(Color.FromArgb(160, 160, 160)))
        Dim midFont As New Font(Me.Font, FontStyle.Bold)
        Dim midBrush As New SolidBrush(Color.FromArgb(255, 64, 64, 192))
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        e.Graphics.Clear(graphBackcolor)
        ' winChance is 0.5 at score 0 and about 0.198 or 0.802 at -1000 or +1000. The centre line
        ' and the two grey lines sit at those fractions of the height.
        If scoreGraphMode = enScoreGraphMode.sgScore Then
            'Draw horizontal center line
            e.Graphics.DrawLine(New Pen(Brushes.Black),
                                New Point(0, winChance(0) * Me.Height),
                                New Point(Me.Width - 1, winChance(0) * Me.Height))
            e.Graphics.DrawLine(penGray,
                                New Point(90, winChance(-1000) * Me.Height),
                                New Point(Me.Width - 1, winChance(-1000) * Me.Height))
            e.Graphics.DrawLine(penGray,
                                New Point(90, winChance(1000) * Me.Height),
                                New Point(Me.Width - 1, winChance(1000) * Me.Height))

            'Draw white win region
            Dim y As Integer = (1 - winChance(1000)) * Me.Height
            ' By symmetry, 1-winChance(1000) equals winChance(-1000), so each label lands on a
            ' grey line. The single measurement is reused to centre both labels vertically.
            Dim midSize As PointF = e.Graphics.MeasureString(tr("%1 for white", "+1.00"), midFont)
            e.Graphics.DrawString(tr("%1 for white", "+1.00"), midFont, New SolidBrush(Color.FromArgb(255, 64, 64, 192)),
                                  New Point(4, y - midSize.Y * 0.5))

            'Draw winning for black region
            y = (1 - winChance(-1000)) * Me.Height
            e.Graphics.DrawString(tr("%1 for white", "-1.00"), midFont, midBrush,
                                  New Point(4, y - midSize.Y * 0.5))
            'Draw X at 20% and 80% (useful during playouts)
            e.Graphics.DrawLine(New Pen(New SolidBrush(Color.FromArgb(50, 160, 160, 160))),
                        New Point(90, winChance(-1000) * Me.Height),
                        New Point(0, winChance(-1000) * Me.Height))
            e.Graphics.DrawLine(New Pen(New SolidBrush(Color.FromArgb(50, 160, 160, 160))),
                        New Point(90, winChance(1000) * Me.Height),
                        New Point(0, winChance(1000) * Me.Height))

            'Draw winrate
            drawgraph(e.Graphics,
                      Function(mn)
                          ' The curve uses 1-winChance, so a positive score plots above the centre
                          ' line.
                          Dim sc As Integer = curGame.graph(mn).score
                          ' The two values ±32345 get no win chance; -1 makes drawgraph drop the
                          ' point.
                          If sc <> 32345 And sc <> -32345 Then
                              Return 1.0 - winChance(sc)
                          Else
                              Return -1
                          End If
                      End Function)
        ElseIf scoreGraphMode = enScoreGraphMode.sgDepth Then
            ' Gridlines are drawn at 5, 10, 15 and 20 plies, where y=(1-i/25)·Height puts 25 plies
            ' at the top.
            For i = 5 To 24 Step 5
                Dim y As Single = (1 - i / 25) * Me.Height
                Dim size As PointF = e.Graphics.MeasureString("W", midFont)
                e.Graphics.DrawLine(penGray, 50, y, Me.Width, y)
                e.Graphics.DrawString(tr("%1 ply", i), midFont, midBrush,
                                      New Point(4, y - size.Y * 0.5))
            Next
            drawgraph(e.Graphics,
                      Function(mn)
                          If curGame.graph(mn).depth <= 0 Then Return -1
                          ' Depth is divided by 100 before scaling to 25. For example, a depth of
                          ' 1000 gives 10, so the point sits at 0.6·Height, on the 10-ply
                          ' gridline. Depths of 0 or less are skipped.
                          Return 1.0 - curGame.graph(mn).depth / 100 / 25
                      End Function)
        ElseIf scoreGraphMode = enScoreGraphMode.sgThinktime Then
            ' Scanning starts at entry 1, as drawgraph does, so entry 0 never affects the maximum.
            Dim thinkmax As Single = 0
            For i = 1 To curGame.graph.Count - 1
                If curGame.graph(i).thinktime > thinkmax Then thinkmax = curGame.graph(i).thinktime
            Next
            e.Graphics.DrawString(tr("Thinking time, max=%1 s", Format(thinkmax, "0.0")), midFont, midBrush,
                                  New Point(4, 0))
            ' A zero maximum would divide by zero, so nothing is plotted. Passing False drops
            ' moves whose value is 0, since those map to exactly 1.
            If thinkmax <> 0 Then
                drawgraph(e.Graphics,
                          Function(mn)
                              Return 1.0 - curGame.graph(mn).thinktime / thinkmax
                          End Function, False)
            End If
        ElseIf scoreGraphMode = enScoreGraphMode.sgTimeUsed Then
            Dim thinkmax As Single = 0
            For i = 1 To curGame.graph.Count - 1
                If curGame.graph(i).timeUsed > thinkmax Then thinkmax = curGame.graph(i).timeUsed
            Next
            e.Graphics.DrawString(tr("Total time, max=%1 s", Format(thinkmax, "0.0")), midFont, midBrush,
                                  New Point(4, 0))
            If thinkmax <> 0 Then
                drawgraph(e.Graphics,
                          Function(mn)
                              Return 1.0 - curGame.graph(mn).timeUsed / thinkmax
                          End Function, False)
            End If
        ElseIf scoreGraphMode = enScoreGraphMode.sgEvalrate Then
            Dim max As Single = 0
            For i = 1 To curGame.graph.Count - 1
                If curGame.graph(i).evalrate > max Then max = curGame.graph(i).evalrate
            Next
            ' The label divides by 1000 to show knps, but the curve is scaled on the raw maximum.
            e.Graphics.DrawString(tr("Evaluation rate, max=%1 knps", Format(max / 1000, "0")), midFont, midBrush,
                                  New Point(4, 0))
            If max <> 0 Then
                drawgraph(e.Graphics,
                          Function(mn)
                              Return 1.0 - curGame.graph(mn).evalrate / max
                          End Function, False)
            End If
        ElseIf scoreGraphMode = enScoreGraphMode.sgAllocTime Then
            Dim max As Single = 0
            For i = 1 To curGame.graph.Count - 1
                If curGame.graph(i).alloctime > max Then max = curGame.graph(i).alloctime
            Next
            e.Graphics.DrawString(tr("Allocated time per move, max=%1 s", Format(max, "0.0")), midFont, midBrush,
                                  New Point(4, 0))
            If max <> 0 Then
                drawgraph(e.Graphics,
                          Function(mn)
                              Return 1.0 - curGame.graph(mn).alloctime / max
                          End Function, False)
            End If
        End If
        'Draw current move number
        Dim maxMoveNumber = 100
        If curGame.graph.Count > maxMoveNumber Then
            maxMoveNumber = curGame.graph.Count
        End If
        ' A negative currentMn means no current move, so no vertical cursor is drawn.
        If curGame.currentMn >= 0 Then
            Dim penCross As New Pen(New SolidBrush(Color.FromArgb(200, 0, 0, 0)))
            ' Same x mapping as drawgraph, so the cursor lines up with that move's point.
            Dim x As Single = (curGame.currentMn / maxMoveNumber) * Me.Width
            e.Graphics.DrawLine(penCross, x, 0, x, Me.Height)
            penCross.Dispose()
        End If
        penGray.Dispose()
        midFont.Dispose()
        midBrush.Dispose()
    End Sub
    ''' <summary>
    ''' A logistic curve with slope factor 0.0014. For example, sc=1000 gives 1/(1+e^-1.4) ≈ 0.802,
    ''' and sc=0 gives exactly 0.5.
    ''' </summary>
    Private Function winChance(ByRef sc As Double) As Double
        Return 1 / (1 + Math.Exp(-0.0014 * sc))
    End Function
    ''' <summary>
    ''' Only invalidates the control; the drawing happens in the Paint handler that follows.
    ''' </summary>
    Sub render()
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Collects one point per move from 1 up, at x=i/maxMoveNumber·Width and y=yPos(i)·Height, and
    ''' joins them with a 3-pixel red pen. Skipped moves leave no gap: their neighbours are joined
    ''' directly.
    ''' </summary>
    Private Sub drawgraph(ByVal graphics As Drawing.Graphics,
                          ByVal yPos As Func(Of Integer, Double),
                          Optional ByVal drawZero As Boolean = True)
        Dim maxMoveNumber = 100
        Dim x As Single, y As Single
        Dim lastx As Single = -1, lasty As Single = -1
        ' The array starts with one slot and grows by one for each kept point, so when num>1 it
        ' holds exactly num points.
        Dim points(0) As PointF
        Dim num As Integer = 0
        Dim p As New Pen(Brushes.Red)
        p.Width = 3
        If curGame.graph.Count > maxMoveNumber Then
            maxMoveNumber = curGame.graph.Count
        End If
        For i = 1 To curGame.graph.Count - 1
            x = i / maxMoveNumber * Me.Width
            y = yPos(i)
            ' With drawZero False, a y of exactly 1 (a zero value on the bottom edge) is left out.
            ' With drawZero True, only -1 is left out.
            If drawZero Or y <> 1 Then
                If y <> -1 Then
                    ReDim Preserve points(num)
                    points(num) = New PointF(x, y * Me.Height)
                    num += 1
                End If
            End If
        Next
        ' DrawLines needs at least two points, so a single kept point is not drawn.
        If num > 1 Then
            graphics.DrawLines(p, points)
        End If
        p.Dispose()
    End Sub

    ''' <summary>
    ''' t is the clicked item, or Nothing when called from Load. Every call saves the mode and
    ''' repaints, even when the mode has not changed.
    ''' </summary>
    Sub checkAllContext(ByVal t As ToolStripMenuItem, ByVal mode As enScoreGraphMode)
        If t IsNot Nothing Then
            ' t is only non-Nothing after the menu has been built, so all six items exist here.
            Dim bItems = New List(Of ToolStripMenuItem) From {tsiDepth, tsiScore, tsiThinkTime, tsiTimeUsed, tsiEvalrate, tsiAlloctime}
            bItems.ForEach(Sub(tsi)
                               tsi.Checked = tsi Is t
                           End Sub)
        End If
        scoreGraphMode = mode
        settings.setValue("graph", "mode", scoreGraphMode.ToString)
        render()
    End Sub

    ''' <summary>
    ''' Raised when picClose is clicked; closing is left to whoever handles this event.
    ''' </summary>
    Public Event mainClose()

    Private Sub tsiDepth_Click(sender As Object, e As EventArgs) Handles tsiDepth.Click
        checkAllContext(sender, enScoreGraphMode.sgDepth)
    End Sub

    Private Sub tsiScore_Click(sender As Object, e As EventArgs) Handles tsiScore.Click
        checkAllContext(sender, enScoreGraphMode.sgScore)
    End Sub

    Private Sub tsiThinkTime_Click(sender As Object, e As EventArgs) Handles tsiThinkTime.Click
        checkAllContext(sender, enScoreGraphMode.sgThinktime)
    End Sub

    Private Sub tsiTimeUsed_Click(sender As Object, e As EventArgs) Handles tsiTimeUsed.Click
        checkAllContext(sender, enScoreGraphMode.sgTimeUsed)
    End Sub

    Private Sub tsiEvalrate_Click(sender As Object, e As EventArgs) Handles tsiEvalrate.Click
        checkAllContext(sender, enScoreGraphMode.sgEvalrate)
    End Sub

    Private Sub tsiAlloctime_Click(sender As Object, e As EventArgs) Handles tsiAlloctime.Click
        checkAllContext(sender, enScoreGraphMode.sgAllocTime)
    End Sub

    ''' <summary>
    ''' Carries the move number worked out from a left click, on the same axis as the plot.
    ''' </summary>
    Event selectNode(ByVal movenumber As Integer)
    Private Sub ctlGraph_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Keeps the close button in the top-right corner, with the top offset scaled by dpiFactor.
        ' dpiFactor makes a window handle: before the control is placed that handle would be made
        ' without its parent, and under Mono the graph then never shows.
        If Not IsHandleCreated Then Exit Sub
        picClose.Location = New Point(Me.ClientRectangle.Right - picClose.Width, 2 * dpiFactor(Me))
    End Sub
    ''' <summary>
    ''' Only raises mainClose; this control does not hide or dispose of itself.
    ''' </summary>
    Private Sub picClose_Click(sender As Object, e As EventArgs) Handles picClose.Click
        RaiseEvent mainClose()
    End Sub
End Class
