' Turns text made of bracketed tag lines and move text into clsGame objects added to a list the
' caller supplies. The caller calls init with the list and an optional callback, feeds text
' through addLine, then calls done to add the last game. Class fields hold the tag values and move
' text of the game being read, and mode records whether move text has started. A tag line that
' arrives after move text closes the current game. Each finished game is added to the list before
' it is passed to the callback.
Option Strict On
Option Explicit On

Public Class clsParseGame

    ''' <summary>
    ''' Caller's list; init empties it, and every finished game is appended here.
    ''' </summary>
    Dim games As List(Of clsGame)
    ''' <summary>
    ''' Optional callback run with each game just after it is added to the list; Nothing means no
    ''' callback.
    ''' </summary>
    Dim onAddSub As onAddDelegate

    Dim pdnWhite As String = ""
    Dim pdnBlack As String = ""
    Dim pdnGameType As String = ""
    Dim pdnDate As String = ""
    Dim pdnTime As String = ""
    Dim pdnResult As String = ""
    Dim pdnEvent As String = ""
    Dim pdnSite As String = ""
    Dim pdnRound As String = ""
    Dim pdnFen As String = ""
    Dim isPdn As Boolean
    Dim pdnGame As String = ""
    Dim isHeader As Boolean
    ''' <summary>
    ''' Number of games closed inside addLine; done reads it but does not increase it.
    ''' </summary>
    Dim cnt As Integer
    ''' <summary>
    ''' Working values for the line being parsed, kept as fields and overwritten on each line.
    ''' </summary>
    Dim rl As String
    Dim v As String
    Dim res As String
    Dim validL As Boolean
    Dim p As Short

    ''' <summary>
    ''' header: reading tags, or nothing read yet. ingame: move text has started, so the next tag
    ''' line ends the game.
    ''' </summary>
    Private Enum modeEnum
        header = 0
        ingame = 1
    End Enum
    Dim mode As modeEnum
    Dim g As clsGame

    Friend Delegate Sub onAddDelegate(ByVal g As clsGame)

    ''' <summary>
    ''' Must run before addLine or done, since those use the list it stores. It clears the list and
    ''' resets the counter and mode, but leaves the tag fields as they are.
    ''' </summary>
    Friend Sub init(ByVal games As List(Of clsGame), Optional ByVal onAddSub As onAddDelegate = Nothing)

        Me.games = games
        Me.onAddSub = onAddSub


        cnt = 0
        mode = modeEnum.header
        games.Clear()

    End Sub

    ''' <summary>
    ''' Adds a game built from the current fields whatever the mode, so it should be called once
    ''' after the last addLine.
    ''' </summary>
    Sub done()
        g = New clsGame(True, pdnGame, pdnWhite, pdnBlack, pdnSite, pdnDate, pdnResult, pdnEvent, pdnRound, pdnGameType, pdnFen)
        games.Add(g)
        If onAddSub IsNot Nothing Then onAddSub(g)
        ' Sets the round to Int(cnt / 7) + 1, stored as text. For example, with cnt = 15, 15 / 7
        ' is about 2.14, Int gives 2, and the round is "3". This runs after the game is built, so
        ' that game keeps its earlier round.
        pdnRound = CStr(Int(cnt / 7) + 1)
    End Sub

    ''' <summary>
    ''' May be called with one line or with many lines at once. State carries over between calls, so
    ''' a game can span several calls.
    ''' </summary>
    Sub addLine(ByVal rLine As String)
        Dim hName As String
        rLine = Trim(rLine)
        ' Handles each vbLf-separated piece on its own; tabs become spaces so later splits on " "
        ' also work on tab-separated tags.
        For ll As Integer = 1 To pieceLen(rLine, vbLf)
            rl = Piece(rLine, vbLf, ll, 0)


            rl = Replace(rl, vbTab, " ")

            ' Lines starting with % and empty lines are skipped completely and do not change the
            ' mode.
            If Left(rl, 1) <> "%" And rl <> "" Then

                isHeader = False
                If Left(rl, 1) = "[" Then
                    isHeader = True
                    ' Move text was already read, so this tag starts a new game. The previous game
                    ' is built, counted and added first. The fields are then cleared, so tags from
                    ' the new game do not mix with the old ones.
                    If mode = modeEnum.ingame Then
                        mode = modeEnum.ingame
                        g = New clsGame(True, pdnGame, pdnWhite, pdnBlack, pdnSite, pdnDate, pdnResult, pdnEvent, pdnRound, pdnGameType, pdnFen)
                        games.Add(g)

                        cnt = cnt + 1
                        pdnWhite = ""
                        pdnBlack = ""
                        pdnGameType = ""
                        pdnDate = ""
                        pdnTime = ""
                        pdnResult = ""
                        pdnEvent = ""
                        pdnSite = ""
                        pdnGame = ""
                        pdnRound = ""
                        pdnFen = ""
                        isPdn = True
                        If onAddSub IsNot Nothing Then onAddSub(g)
                    End If
                    ' Back to header mode, so further tag lines before the moves do not close
                    ' another game.
                    mode = modeEnum.header
                    ' The tag name is the first space-separated piece without its leading "["; the
                    ' value is cut at the first "]" and loses one leading and one trailing double
                    ' quote.
                    hName = Mid(Piece(rl, " ", 1, 0), 2)
                    v = Piece(Piece(rl, " ", 2, 99), "]", 1, 0)
                    If Left(v, 1) = """" Then
                        v = Mid(v, 2)
                    End If
                    If Right(v, 1) = """" Then
                        v = Left(v, Len(v) - 1)
                    End If
                    ' Names match without regard to case. Unknown tag names are ignored, and a
                    ' repeated tag overwrites the earlier value.
                    If LCase(hName) = "white" Then
                        pdnWhite = v
                    End If
                    If LCase(hName) = "black" Then
                        pdnBlack = v
                    End If
                    If LCase(hName) = "gametype" Then
                        pdnGameType = v
                    End If
                    If LCase(hName) = "date" Then
                        pdnDate = v
                    End If
                    If LCase(hName) = "time" Then
                        pdnTime = v
                    End If
                    If LCase(hName) = "result" Then
                        pdnResult = v
                    End If
                    If LCase(hName) = "event" Then
                        pdnEvent = v
                    End If
                    If LCase(hName) = "site" Then
                        pdnSite = v
                    End If
                    If LCase(hName) = "round" Then
                        pdnRound = v
                    End If
                    If LCase(hName) = "fen" Then
                        pdnFen = v
                    End If
                    ' Checked after every tag line. [White "A"] followed by [GameType "21"] gives
                    ' "20" after the first line and "21" after the second.
                    If pdnGameType = "" Then
                        pdnGameType = "20"
                    End If
                End If
                If rl = "" Then
                    isHeader = True
                    If mode = modeEnum.ingame Then
                        g = New clsGame(True, pdnGame, pdnWhite, pdnBlack, pdnSite, pdnDate, pdnResult, pdnEvent, pdnRound, pdnGameType, pdnFen)
                        games.Add(g)

                        cnt = cnt + 1
                        pdnWhite = ""
                        pdnBlack = ""
                        pdnGameType = ""
                        pdnDate = ""
                        pdnTime = ""
                        pdnResult = ""
                        pdnEvent = ""
                        pdnSite = ""
                        pdnGame = ""
                        pdnRound = ""
                        pdnFen = ""
                        isPdn = False
                        If onAddSub IsNot Nothing Then onAddSub(g)
                    End If
                    mode = modeEnum.header
                    hName = Mid(Piece(rl, " ", 1, 0), 2)
                    pdnResult = "*"
                    v = Piece(Piece(rl, " ", 2, 99), "]", 1, 0)
                    If Left(v, 1) = """" Then
                        v = Mid(v, 2)
                    End If
                    If Right(v, 1) = """" Then
                        v = Left(v, Len(v) - 1)
                    End If
                    If InStr(rl, "1-1 ") > 0 Then
                        pdnResult = "1/2-1/2"
                        res = "1-1"
                    End If
                    If InStr(rl, "2-0 ") > 0 Then
                        pdnResult = "1-0"
                        res = "2-0"
                    End If
                    If InStr(rl, "0-2 ") > 0 Then
                        pdnResult = "0-1"
                        res = "0-2"
                    End If
                    If InStr(rl, "3-0 ") > 0 Then
                        pdnResult = "1-0"
                        res = "3-0"
                    End If
                    If InStr(rl, "0-3 ") > 0 Then
                        pdnResult = "0-1"
                        res = "0-3"
                    End If
                    pdnWhite = Trim(Piece(Piece(rl, res, 1, 0), "-", 1, 0))
                    pdnBlack = Trim(Piece(Piece(rl, res, 1, 0), "-", 2, 0))
                    If LCase(hName) = "gametype" Then
                        pdnGameType = v
                    End If
                    If LCase(hName) = "date" Then
                        pdnDate = v
                    End If
                    If LCase(hName) = "time" Then
                        pdnTime = v
                    End If
                    If LCase(hName) = "result" Then
                        pdnResult = v
                    End If
                    If LCase(hName) = "event" Then
                        pdnEvent = v
                    End If
                    If LCase(hName) = "site" Then
                        pdnSite = v
                    End If
                    If LCase(hName) = "round" Then
                        pdnRound = v
                    End If
                    If LCase(hName) = "fen" Then
                        pdnFen = v
                    End If
                    If pdnGameType = "" Then
                        pdnGameType = "20"
                    End If
                End If
                ' A line that is not a tag. Before any move text, it is kept only if it holds a
                ' digit or "{", so stray text between games is dropped. Mode becomes ingame only
                ' with a kept line, so every later line is kept.
                If Not isHeader Then
                    validL = False
                    If mode = modeEnum.ingame Then
                        validL = True
                    Else
                        ' Before the moves, "Notes" would be dropped but "1. 11-15" is kept
                        ' because it holds a digit.
                        For p = 0 To 9
                            If InStr(rl, CStr(p)) > 0 Then validL = True
                        Next
                        If InStr(rl, "{") > 0 Then validL = True
                    End If
                    If validL Then
                        ' Each kept line is followed by a space, so "1. 11-15" and then "2. 9-13"
                        ' give "1. 11-15 2. 9-13 ".
                        pdnGame = pdnGame & rl & " "
                        mode = modeEnum.ingame
                    End If
                End If
            End If
        Next

    End Sub


End Class
