''' <summary>
''' A game: its PDN tags and move text (as read from a file), and for the game shown, the engine's
''' game tree, the score graph and the current node.
''' </summary>
Public Class clsGame
    Public Enum pdnTypeEnum
        none
        pdnTwhite
        pdnTblack
        pdnTresult
        pdnTDate
        pdnTEvent
        pdnTSite
        pdnTRound
    End Enum

    Public isPdn As Boolean
    Public pdnMoves As String = ""
    Public pdnWhite As String = ""
    Public pdnBlack As String = ""
    Public pdnSite As String = ""
    Public pdnDate As String = ""
    Public pdnTime As String = ""
    Public pdnResult As String = ""
    Public pdnEvent As String = ""
    Public pdnRound As String = ""
    Public pdnGameType As String = ""
    Public pdnFen As String = ""

    ''' <summary>The engine's game tree, one "~"-separated record per node.</summary>
    Public plGameTree As New clsList
    Public graph As New List(Of graphInfo)
    Public currentGameTreeNode As Integer
    Public currentMn As Integer = -1
    Public currentMove As String = ""
    Public colorOfFirstMove As Integer
    Public firstPosition As String = ""

    Public Sub New()
    End Sub

    Public Sub New(isPdn As Boolean, moves As String, white As String, black As String, site As String, [date] As String,
                   result As String, [event] As String, round As String, gameType As String, fen As String)
        Me.isPdn = isPdn
        pdnMoves = moves
        pdnWhite = white
        pdnBlack = black
        pdnSite = site
        pdnDate = [date]
        pdnResult = result
        pdnEvent = [event]
        pdnRound = round
        pdnGameType = gameType
        pdnFen = fen
    End Sub

    Public Function getPdnTag(tp As pdnTypeEnum) As String
        Select Case tp
            Case pdnTypeEnum.pdnTwhite : Return pdnWhite
            Case pdnTypeEnum.pdnTblack : Return pdnBlack
            Case pdnTypeEnum.pdnTresult : Return pdnResult
            Case pdnTypeEnum.pdnTDate : Return pdnDate
            Case pdnTypeEnum.pdnTEvent : Return pdnEvent
            Case pdnTypeEnum.pdnTSite : Return pdnSite
            Case pdnTypeEnum.pdnTRound : Return pdnRound
        End Select
        Return ""
    End Function

    Public Sub setPdnTag(tp As pdnTypeEnum, value As String)
        Select Case tp
            Case pdnTypeEnum.pdnTwhite : pdnWhite = value
            Case pdnTypeEnum.pdnTblack : pdnBlack = value
            Case pdnTypeEnum.pdnTresult : pdnResult = value
            Case pdnTypeEnum.pdnTDate : pdnDate = value
            Case pdnTypeEnum.pdnTEvent : pdnEvent = value
            Case pdnTypeEnum.pdnTSite : pdnSite = value
            Case pdnTypeEnum.pdnTRound : pdnRound = value
        End Select
    End Sub

    ''' <summary>
    ''' A comment as the engine sends it, with characters outside ASCII written as "&amp;#n;", in
    ''' Unicode: "caf&amp;#233;" gives "café".
    ''' </summary>
    Public Shared Function comment2unicode(comment As String) As String
        Return Text.RegularExpressions.Regex.Replace(comment, "&#(\d+);", Function(m) ChrW(CInt(m.Groups(1).Value)))
    End Function
End Class
