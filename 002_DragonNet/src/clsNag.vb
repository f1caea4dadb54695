''' <summary>
''' PDN numeric annotation glyphs ($1 .. $6) and the signs they stand for.
''' </summary>
Public Class clsNag
    Private Shared ReadOnly signs() As String = {"", "!", "?", "!!", "??", "!?", "?!"}

    ''' <summary>Replaces each $n with its sign, for example "$1 good" becomes "! good"; other codes stay.</summary>
    Public Shared Sub nagToString(ByRef comment As String)
        comment = Text.RegularExpressions.Regex.Replace(comment, "\$(\d+)",
            Function(m) If(Val(m.Groups(1).Value) >= 1 And Val(m.Groups(1).Value) < signs.Length, signs(Val(m.Groups(1).Value)), m.Value))
    End Sub
End Class
