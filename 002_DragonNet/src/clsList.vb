''' <summary>
''' A list of text records indexed from 0, each record split into pieces by separator ("~").
''' Writing past the end makes the list longer; reading past the end gives "".
''' </summary>
Public Class clsList
    Public separator As String = "~"
    Private items As New List(Of String)

    Public ReadOnly Property listCount As Integer
        Get
            Return items.Count
        End Get
    End Property

    Public Sub addItem(value As String)
        items.Add(value)
    End Sub

    Public Sub clear()
        items.Clear()
    End Sub

    Default Public Property Item(index As Integer) As String
        Get
            If index < 0 Or index >= items.Count Then Return ""
            Return items(index)
        End Get
        Set(value As String)
            While items.Count <= index
                items.Add("")
            End While
            items(index) = value
        End Set
    End Property

    ''' <summary>Piece p (from 1) of record index.</summary>
    Default Public ReadOnly Property Item(index As Integer, p As Integer) As String
        Get
            Return Piece(Item(index), separator, p)
        End Get
    End Property
End Class
