' Draws two side-by-side player panels, white on picName0 and black on picName1, each showing the
' player's name and formatted clock over a background image that marks whether that colour is to
' move. Names come from curGame and the clocks and side to move from curPos, so callers must call
' forceUpdate after those change. The Resize handler sizes and centres the panels, and forceresize
' reruns that layout on demand. Clicking a panel raises the clock event for that panel's colour.
Imports System.Drawing.Drawing2D
Public Class ctlPlayerInfo

    Public Event whiteClockClicked(sender As Object, e As System.EventArgs)
    Public Event blackClockClicked(sender As Object, e As System.EventArgs)

    Private Sub picName1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles picName1.Paint
        paintPlayerName(False, e)
    End Sub
    Private Sub picName0_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles picName0.Paint
        paintPlayerName(True, e)
    End Sub
    Private sep As Integer
    Private defaultPicWidth As Integer
    ''' <summary>
    ''' bottomPlayer True paints white into picName0, and False paints black into picName1.
    ''' </summary>
    Private Sub paintPlayerName(bottomPlayer As Boolean, e As System.Windows.Forms.PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim color As modMain.enGameColor = enGameColor.white
        Dim name As String
        Dim fName As New Font(Font.FontFamily, 10)
        Dim fClock As New Font(Font.FontFamily, 14)
        Dim pic As PictureBox
        Dim brush As Brush

        If bottomPlayer = False Then color = enGameColor.black

        If color = enGameColor.white Then
            name = curGame.pdnWhite
            pic = picName0
        Else
            name = curGame.pdnBlack
            pic = picName1
        End If

        ' The background image tells the user whose turn it is by comparing this panel's colour
        ' with curPos.gameColor.
        If color = curPos.gameColor Then
            g.DrawImage(Me.pictureToMove.Image, New Rectangle(0, 0, pic.Width, pic.Height))
            brush = Brushes.White
        Else
            g.DrawImage(Me.pictureNotToMove.Image, New Rectangle(0, 0, pic.Width, pic.Height))
            brush = Brushes.White
        End If

        Dim playerNameSize As SizeF = g.MeasureString(name, fName)

        ' The name is first shrunk from 10 to 8 points and is only cut short if it still does not
        ' fit.
        If playerNameSize.Width >= pic.Width Then
            fName.Dispose()
            fName = New Font(Font.FontFamily, 8)
            playerNameSize = g.MeasureString(name, fName)
        End If

        ' Any name still too wide keeps its first 16 characters plus "...", and it is measured
        ' again so the centring below uses the shortened width.
        If playerNameSize.Width >= pic.Width Then name = Strings.Left(name, 16) & "..."

        playerNameSize = g.MeasureString(name, fName)

        g.DrawString(name, fName, brush, New Point((pic.Width - playerNameSize.Width) / 2, 7))

        Dim nsize As SizeF = g.MeasureString(curPos.getClockAsFormattedString(color), fClock)
        ' The clock goes just below the name: its top is the name's measured height plus 8 pixels,
        ' and it is centred across the panel.
        g.DrawString(curPos.getClockAsFormattedString(color), fClock, brush, New Point((pic.Width - nsize.Width) / 2, playerNameSize.Height + 8))
        fName.Dispose()
        fClock.Dispose()
    End Sub
    Public Sub forceUpdate()
        picName0.Invalidate()
        picName1.Invalidate()
    End Sub

    Private Sub ctlPlayerInfo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Both sizes scale with the display DPI, so at a factor of 1.5 the default width is 216
        ' and the gap is 18.
        defaultPicWidth = 144 * dpiFactor(Me)
        sep = 12 * dpiFactor(Me)

    End Sub

    Private Sub ctlPlayerInfo_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        ' Panels shrink only when both default widths plus three gaps do not fit. At width 300
        ' with the defaults of 144 and 12, 324 exceeds 300, so each panel becomes (300 - 36) / 2 =
        ' 132, and the left edge is (300 - 276) / 2 = 12.
        If Me.Width < 3 * sep + 2 * defaultPicWidth Then
            picName0.Width = (Me.Width - 3 * sep) / 2
            picName1.Width = (Me.Width - 3 * sep) / 2
        Else
            picName0.Width = defaultPicWidth
            picName1.Width = defaultPicWidth
        End If
        picName0.Height = 0.8 * Me.Height
        picName1.Height = 0.8 * Me.Height

        picName0.Left = (Me.Width - (picName0.Width + picName1.Width + sep)) / 2

        picName1.Left = picName0.Right + sep

        picName0.Top = (Me.Height - picName0.Height) / 2

        picName1.Top = (Me.Height - picName1.Height) / 2

        forceUpdate()
    End Sub
    Public Sub forceresize()
        ' The handler ignores its arguments, so passing Nothing is enough to rerun the layout.
        ctlPlayerInfo_Resize(Nothing, Nothing)
    End Sub

    Private Sub picName0_Click(sender As Object, e As EventArgs) Handles picName0.Click
        RaiseEvent whiteClockClicked(sender, e)
    End Sub
    Private Sub picName1_Click(sender As Object, e As EventArgs) Handles picName1.Click
        RaiseEvent blackClockClicked(sender, e)
    End Sub
End Class
