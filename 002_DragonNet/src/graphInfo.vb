''' <summary>One move's values for the score graph.</summary>
Public Class graphInfo
    Public score As Integer
    Public depth As Integer
    Public timeUsed As Double
    Public evalrate As Double
    Public alloctime As Double
    Public thinktime As Double
End Class
