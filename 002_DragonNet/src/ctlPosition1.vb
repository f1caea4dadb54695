Imports cSharpDragon

''' <summary>
''' The main board: hosts the C# board control bd, fills it with the engine's position and legal
''' moves, and sends the user's move to the engine.
''' </summary>
Public Class ctlPosition1
    Inherits UserControl

    Public WithEvents bd As New ctlBoard With {.Dock = DockStyle.Fill}
    Public Property engineInterface As ctlInterface
    Public Property fullScreenMode As Boolean
    Private shownPosition As String = "bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww"
    Friend setupColor As enGameColor

    Public Sub New()
        Controls.Add(bd)
    End Sub

    ''' <summary>The position shown, 50 characters (b, w, B, W, e) from field 1; setting it redraws.</summary>
    Public Property position As String
        Get
            Return shownPosition
        End Get
        Set(value As String)
            shownPosition = value
            drawBoard(False)
        End Set
    End Property

    Public Property setupMode As Boolean
        Get
            Return bd.setupMode
        End Get
        Set(value As Boolean)
            Dim leaving As Boolean = bd.setupMode And Not value
            bd.setupMode = value
            If leaving Then engineInterface.sendDragon("setup " & shownPosition & " " & CInt(setupColor))
        End Set
    End Property

    ''' <summary>The brush for the field numbers on a background: "" is the plain board.</summary>
    Public Shared Function fieldNumberBrush(value As String) As SolidBrush
        If value = "" Then Return New SolidBrush(Color.FromArgb(60, 255, 255, 255))
        Return New SolidBrush(Color.FromArgb(200, 255, 255, 255))
    End Function

    ''' <summary>Takes the engine's "p|position|colour|move|move..." message.</summary>
    Public Sub showPosition(message As String)
        Dim f() As String = Split(message, "|")
        shownPosition = f(1)
        curPos.gameColor = Val(f(2))
        bd.movelist.clear()
        For i As Integer = 3 To f.GetUpperBound(0)
            If f(i) <> "" Then bd.movelist.add(f(i))
        Next
        drawBoard(False)
    End Sub

    ''' <summary>Animates the engine's move on the board before its new position arrives.</summary>
    Public Sub showEngineMove(move As String)
        bd.movelist.clear()
        bd.showMove(move)
    End Sub

    ''' <summary>Puts the position on the board with the options' colours and field numbers and redraws.</summary>
    Public Sub drawBoard(force As Boolean)
        For i As Integer = 1 To 50
            Select Case Mid(shownPosition, i, 1)
                Case "w" : bd.brd(i) = piecetype.whiteMan
                Case "W" : bd.brd(i) = piecetype.whiteKing
                Case "b" : bd.brd(i) = piecetype.blackMan
                Case "B" : bd.brd(i) = piecetype.blackKing
                Case Else : bd.brd(i) = piecetype.empty
            End Select
        Next
        If frmOptions.lblColor(5) IsNot Nothing Then
            bd.visuals.showFieldNumbers = frmOptions.chkFieldNumbers.Checked
            bd.highLightLastmove = frmOptions.chkHighLight.Checked
            bd.visuals.backColor = frmOptions.lblColor(0).BackColor
        End If
        bd.Invalidate()
    End Sub

    ''' <summary>Setup mode (ctlShowHelp's legend): the left button puts white man, king, empty in turn,
    ''' the right button black man, king, empty, the wheel browses through all pieces.</summary>
    Private Sub bd_fieldMouseDown(sender As Object, e As MouseEventArgs, fieldNr As Integer, ByRef cancelDrag As Boolean) Handles bd.fieldMouseDown, bd.fieldMouseWheel
        If Not setupMode Or fieldNr < 1 Then Exit Sub
        Dim cycle As String = "ewWbB"
        If e.Delta < 0 Then cycle = "BbWwe"
        If e.Delta = 0 Then cycle = If(e.Button = MouseButtons.Right, "bBe", "wWe")
        Mid(shownPosition, fieldNr, 1) = Mid(cycle & cycle, InStr(cycle, Mid(shownPosition, fieldNr, 1)) + 1, 1)
        drawBoard(False)
    End Sub

    Private Sub bd_moveDone(sender As Object, e As ctlBoard.moveEventArgs) Handles bd.moveDone
        engineInterface.sendDragon("move " & e.move.strMove)
    End Sub
End Class
