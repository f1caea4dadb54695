' The rules of international draughts (10x10) for the stand-in engine.
' A position is 50 characters, square 1 first: b/w man, B/W king, e empty. Side 0 = white, 1 = black.
' White men move towards square 1, black men towards square 50.

''' <summary>One move: from, to and the captured squares in the order they are taken.</summary>
Public Class Mv
    Public Fr As Integer
    Public Tx As Integer
    Public Caps As New List(Of Integer)

    Public Sub New(f As Integer, t As Integer, Optional c As IEnumerable(Of Integer) = Nothing)
        Fr = f
        Tx = t
        If c IsNot Nothing Then Caps.AddRange(c)
    End Sub

    ''' <summary>clsMove form: "from to n cap1 .. capn 0".</summary>
    Public Function Str() As String
        Dim sb As New StringBuilder()
        sb.Append(Fr & " " & Tx & " " & Caps.Count)
        For Each c In Caps
            sb.Append(" " & c)
        Next
        sb.Append(" 0")
        Return sb.ToString()
    End Function

    ''' <summary>Notation: 32-28 or 28x19.</summary>
    Public Function Text() As String
        Return Fr & If(Caps.Count > 0, "x", "-") & Tx
    End Function

    ''' <summary>Same from, same to and the same set of captured squares.</summary>
    Public Function SameAs(o As Mv) As Boolean
        If o Is Nothing OrElse o.Fr <> Fr OrElse o.Tx <> Tx OrElse o.Caps.Count <> Caps.Count Then Return False
        Dim a = Caps.OrderBy(Function(x) x).ToList()
        Dim b = o.Caps.OrderBy(Function(x) x).ToList()
        Return a.SequenceEqual(b)
    End Function

    ''' <summary>Reads a clsMove string; Nothing when it cannot be read.</summary>
    Public Shared Function Parse(s As String) As Mv
        Dim f = s.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        If f.Length < 2 Then Return Nothing
        Dim n As Integer = If(f.Length > 2, CInt(Val(f(2))), 0)
        If f.Length < 3 + n Then Return Nothing
        Dim m As New Mv(CInt(Val(f(0))), CInt(Val(f(1))))
        For i = 0 To n - 1
            m.Caps.Add(CInt(Val(f(3 + i))))
        Next
        Return m
    End Function
End Class

Public Module Rules
    Public Const StartPosition As String = "bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww"
    Private ReadOnly Dirs As Integer(,) = {{-1, -1}, {-1, 1}, {1, -1}, {1, 1}}

    Public Function RowOf(f As Integer) As Integer
        Return (f - 1) \ 5
    End Function

    Public Function ColOf(f As Integer) As Integer
        Return 2 * ((f - 1) Mod 5) + If(RowOf(f) Mod 2 = 0, 1, 0)
    End Function

    ''' <summary>The square at row r, column c, or 0 off the board or on a light square.</summary>
    Public Function Sq(r As Integer, c As Integer) As Integer
        If r < 0 OrElse r > 9 OrElse c < 0 OrElse c > 9 OrElse (r + c) Mod 2 = 0 Then Return 0
        Return r * 5 + c \ 2 + 1
    End Function

    Public Function IsOwn(p As Char, side As Integer) As Boolean
        If side = 0 Then Return p = "w"c OrElse p = "W"c
        Return p = "b"c OrElse p = "B"c
    End Function

    ''' <summary>All legal moves of side in pos: the longest captures (one move per from, to and
    ''' captured set), or else the plain moves.</summary>
    Public Function LegalMoves(pos As String, side As Integer) As List(Of Mv)
        Dim b = pos.ToCharArray()
        Dim caps As New List(Of Mv)
        For f = 1 To 50
            If IsOwn(b(f - 1), side) Then
                SearchCaptures(b, side, f, f, Char.IsUpper(b(f - 1)), New List(Of Integer), caps)
            End If
        Next
        Dim result As New List(Of Mv)
        If caps.Count > 0 Then
            Dim most = caps.Max(Function(m) m.Caps.Count)
            For Each m In caps
                If m.Caps.Count = most AndAlso Not result.Any(Function(x) x.SameAs(m)) Then result.Add(m)
            Next
            Return result
        End If
        For f = 1 To 50
            If Not IsOwn(b(f - 1), side) Then Continue For
            Dim king = Char.IsUpper(b(f - 1))
            For d = 0 To 3
                ' men step forward only: white towards row 0, black towards row 9
                If Not king AndAlso Dirs(d, 0) <> If(side = 0, -1, 1) Then Continue For
                Dim r = RowOf(f) + Dirs(d, 0), c = ColOf(f) + Dirs(d, 1)
                Do While Sq(r, c) <> 0 AndAlso b(Sq(r, c) - 1) = "e"c
                    result.Add(New Mv(f, Sq(r, c)))
                    If Not king Then Exit Do
                    r += Dirs(d, 0)
                    c += Dirs(d, 1)
                Loop
            Next
        Next
        Return result
    End Function

    ' A square is free for the moving piece when it is empty or is the square the piece left.
    ' Captured pieces stay on the board until the sequence ends, so they block and cannot be
    ' jumped twice.
    Private Function Free(b As Char(), s As Integer, origin As Integer) As Boolean
        Return s = origin OrElse b(s - 1) = "e"c
    End Function

    Private Sub SearchCaptures(b As Char(), side As Integer, origin As Integer, cur As Integer, king As Boolean,
                               taken As List(Of Integer), found As List(Of Mv))
        Dim goesOn = False
        For d = 0 To 3
            Dim r = RowOf(cur) + Dirs(d, 0), c = ColOf(cur) + Dirs(d, 1)
            If king Then
                Do While Sq(r, c) <> 0 AndAlso Free(b, Sq(r, c), origin)
                    r += Dirs(d, 0)
                    c += Dirs(d, 1)
                Loop
            End If
            Dim v = Sq(r, c)
            If v = 0 OrElse v = origin OrElse b(v - 1) = "e"c OrElse IsOwn(b(v - 1), side) OrElse taken.Contains(v) Then Continue For
            r += Dirs(d, 0)
            c += Dirs(d, 1)
            Do While Sq(r, c) <> 0 AndAlso Free(b, Sq(r, c), origin)
                goesOn = True
                taken.Add(v)
                SearchCaptures(b, side, origin, Sq(r, c), king, taken, found)
                taken.RemoveAt(taken.Count - 1)
                If Not king Then Exit Do
                r += Dirs(d, 0)
                c += Dirs(d, 1)
            Loop
        Next
        If Not goesOn AndAlso taken.Count > 0 Then found.Add(New Mv(origin, cur, taken))
    End Sub

    ''' <summary>The position after move m; a man that ends on the far row becomes a king.</summary>
    Public Function Apply(pos As String, m As Mv) As String
        Dim b = pos.ToCharArray()
        Dim p = b(m.Fr - 1)
        b(m.Fr - 1) = "e"c
        For Each c In m.Caps
            b(c - 1) = "e"c
        Next
        If p = "w"c AndAlso m.Tx <= 5 Then p = "W"c
        If p = "b"c AndAlso m.Tx >= 46 Then p = "B"c
        b(m.Tx - 1) = p
        Return New String(b)
    End Function

    ''' <summary>Reads a PDN FEN such as W:W31,32,K45:B1,2,K3 (ranges like 31-35 too).
    ''' Returns False when it cannot be read.</summary>
    Public Function ParseFen(fen As String, ByRef pos As String, ByRef side As Integer) As Boolean
        Dim t = fen.Replace("""", "").Replace("[", "").Replace("]", "").Replace(" ", "").TrimEnd("."c)
        If t.StartsWith("FEN", StringComparison.OrdinalIgnoreCase) Then t = t.Substring(3)
        Dim parts = t.Split(":"c)
        If parts.Length < 1 OrElse parts(0).Length < 1 Then Return False
        Dim first = Char.ToUpper(parts(0)(0))
        If first <> "W"c AndAlso first <> "B"c Then Return False
        side = If(first = "W"c, 0, 1)
        Dim b = New String("e"c, 50).ToCharArray()
        For i = 1 To parts.Length - 1
            If parts(i).Length = 0 Then Continue For
            Dim col = Char.ToUpper(parts(i)(0))
            If col <> "W"c AndAlso col <> "B"c Then Continue For
            For Each item In parts(i).Substring(1).Split(","c)
                Dim it = item.Trim()
                If it = "" Then Continue For
                Dim king = Char.ToUpper(it(0)) = "K"c
                If king Then it = it.Substring(1)
                Dim lo As Integer, hi As Integer
                Dim rng = it.Split("-"c)
                lo = CInt(Val(rng(0)))
                hi = If(rng.Length > 1, CInt(Val(rng(1))), lo)
                For s = lo To hi
                    If s < 1 OrElse s > 50 Then Return False
                    b(s - 1) = If(col = "W"c, If(king, "W"c, "w"c), If(king, "B"c, "b"c))
                Next
            Next
        Next
        pos = New String(b)
        Return True
    End Function
End Module
