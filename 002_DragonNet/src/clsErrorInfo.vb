''' <summary>
''' What the program did last (the code spot, the position, the engine traffic and the level), for
''' the error report.
''' </summary>
Public Class clsErrorInfo
    Public lastCodeID As Integer
    Public lastPosition As String = ""
    Public lastMessageFromEngine As String = ""
    Public lastMessageToEngine As String = ""
    Public lastSetTime As String = ""
End Class
