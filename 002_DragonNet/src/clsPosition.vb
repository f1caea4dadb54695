''' <summary>
''' The side to move and the clocks: the seconds each side has used, the side to move counting on
''' from the moment its clock was last set.
''' </summary>
Friend Class clsPosition
    Public gameColor As enGameColor = enGameColor.white
    Private clock(1) As Double
    Private clockSince As Date = Now

    Public Sub setClocks(white As Double, black As Double, toMove As enGameColor)
        clock(enGameColor.white) = white
        clock(enGameColor.black) = black
        gameColor = toMove
        clockSince = Now
    End Sub

    Public Function getClock(color As enGameColor) As Double
        If color = gameColor Then Return clock(color) + (Now - clockSince).TotalSeconds
        Return clock(color)
    End Function

    ''' <summary>The clock as h:mm:ss, for example 3725 seconds gives "1:02:05".</summary>
    Public Function getClockAsFormattedString(color As enGameColor) As String
        Dim t As Integer = Int(getClock(color))
        Return (t \ 3600) & ":" & Format((t \ 60) Mod 60, "00") & ":" & Format(t Mod 60, "00")
    End Function
End Class
