Partial Public Class ctlAskTime
End Class
