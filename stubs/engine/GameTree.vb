' The game tree of the stand-in engine: node 0 is the root (the start position), every other node
' is a move. Children are linked through FirstChild and NextSib; one child per parent has Main = 1.

Public Class Node
    Public Move As Mv               ' Nothing at the root
    Public MoveText As String = ""
    Public Parent As Integer = -1
    Public NextSib As Integer = -1
    Public FirstChild As Integer = -1
    Public Main As Integer = 1
    Public Score As Integer = 0
    Public Depth As Integer = 0
    Public Comment As String = ""
    Public Ply As Integer = 0
    Public Clock As Integer = -1
    Public Pos As String            ' position after the move (root: start position)
    Public Side As Integer          ' colour to move in Pos
    Public EvalRate As Integer = 0
    Public AllocTime As Integer = 0
End Class

Public Class GameTree
    Public Nodes As New List(Of Node)
    Public Current As Integer = 0

    Public Sub New(pos As String, side As Integer)
        Nodes.Add(New Node With {.Pos = pos, .Side = side})
    End Sub

    Public ReadOnly Property Cur As Node
        Get
            Return Nodes(Current)
        End Get
    End Property

    Public Function Valid(n As Integer) As Boolean
        Return n >= 0 AndAlso n < Nodes.Count
    End Function

    Public Function Children(n As Integer) As List(Of Integer)
        Dim l As New List(Of Integer)
        Dim c = Nodes(n).FirstChild
        Do While c >= 0
            l.Add(c)
            c = Nodes(c).NextSib
        Loop
        Return l
    End Function

    ''' <summary>The child of parent for move m: the existing one, or a new last child (main line
    ''' when it is the only child, else a side line).</summary>
    Public Function AddChild(parent As Integer, m As Mv) As Integer
        Dim kids = Children(parent)
        For Each k In kids
            If m.SameAs(Nodes(k).Move) Then Return k
        Next
        Dim p = Nodes(parent)
        Dim nd As New Node With {.Move = m, .MoveText = m.Text(), .Parent = parent, .Ply = p.Ply + 1,
                                 .Pos = Rules.Apply(p.Pos, m), .Side = 1 - p.Side, .Main = If(kids.Count = 0, 1, 0)}
        Nodes.Add(nd)
        Dim idx = Nodes.Count - 1
        If kids.Count = 0 Then p.FirstChild = idx Else Nodes(kids.Last()).NextSib = idx
        Return idx
    End Function

    ''' <summary>The main-line child of n, or -1.</summary>
    Public Function MainChild(n As Integer) As Integer
        For Each k In Children(n)
            If Nodes(k).Main = 1 Then Return k
        Next
        Return -1
    End Function

    Public Function MainLineEnd() As Integer
        Dim n = 0
        Do While MainChild(n) >= 0
            n = MainChild(n)
        Loop
        Return n
    End Function

    ''' <summary>Makes n the main-line child among its siblings, and so up to the root.</summary>
    Public Sub Promote(n As Integer)
        Do While n > 0
            For Each k In Children(Nodes(n).Parent)
                Nodes(k).Main = If(k = n, 1, 0)
            Next
            n = Nodes(n).Parent
        Loop
    End Sub

    ''' <summary>Deletes node n (n > 0) and its subtree; the indices of the other nodes close up.</summary>
    Public Sub Delete(n As Integer)
        If n <= 0 OrElse n >= Nodes.Count Then Exit Sub
        Dim gone As New HashSet(Of Integer)
        Dim todo As New Stack(Of Integer)
        todo.Push(n)
        Do While todo.Count > 0
            Dim k = todo.Pop()
            gone.Add(k)
            For Each c In Children(k)
                todo.Push(c)
            Next
        Loop
        Dim parent = Nodes(n).Parent
        Dim kids = Children(parent)
        kids.Remove(n)
        If Nodes(n).Main = 1 AndAlso kids.Count > 0 Then Nodes(kids(0)).Main = 1
        Relink(parent, kids)
        If gone.Contains(Current) Then Current = parent
        ' close up the indices
        Dim map(Nodes.Count - 1) As Integer
        Dim kept As New List(Of Node)
        For i = 0 To Nodes.Count - 1
            If gone.Contains(i) Then
                map(i) = -1
            Else
                map(i) = kept.Count
                kept.Add(Nodes(i))
            End If
        Next
        Dim remap = Function(x As Integer) If(x < 0, -1, map(x))
        For Each nd In kept
            nd.Parent = remap(nd.Parent)
            nd.NextSib = remap(nd.NextSib)
            nd.FirstChild = remap(nd.FirstChild)
        Next
        Nodes = kept
        Current = map(Current)
    End Sub

    Private Sub Relink(parent As Integer, kids As List(Of Integer))
        Nodes(parent).FirstChild = If(kids.Count > 0, kids(0), -1)
        For i = 0 To kids.Count - 1
            Nodes(kids(i)).NextSib = If(i + 1 < kids.Count, kids(i + 1), -1)
        Next
    End Sub

    ''' <summary>The tree message: x|current|record|record|...</summary>
    Public Function Message() As String
        Dim sb As New StringBuilder("x|" & Current)
        For i = 0 To Nodes.Count - 1
            Dim nd = Nodes(i)
            sb.Append("|").Append(String.Join("~", New String() {
                CStr(i), nd.MoveText, If(i = 0, CStr(nd.Side), ""), CStr(nd.Parent), CStr(nd.NextSib),
                CStr(nd.FirstChild), "0", CStr(nd.Main), CStr(nd.Score), CStr(nd.Depth), nd.Comment,
                CStr(nd.Ply), CStr(nd.Clock), nd.Pos, CStr(nd.EvalRate), CStr(nd.AllocTime)}))
        Next
        Return sb.ToString()
    End Function
End Class
