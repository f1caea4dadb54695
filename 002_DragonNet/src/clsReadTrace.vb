''' <summary>
''' Scans a trace file for cases where a level-1 score near zero falls by more than half a point and
''' deeper levels do not win it back, writing the 512 lines before each case, with its round number,
''' to traceselect.txt. A ring buffer holds recent lines, and the flag good carries a candidate from
''' one level-1 line to the next.
''' </summary>
Public Class clsReadTrace

    Public Shared Sub read(filename As String)
        Dim linebuf(512) As String
        Dim line, command As String
        Dim level, prevLevel As Integer, score, prevScore As Single
        Dim badlines As Integer = 0
        Dim good As Boolean
        Dim t As Single
        Dim roundnr As Integer = 0
        Dim idx As Integer = 0

        Console.WriteLine("femke is lief")
        Dim handle = FreeFile()
        FileOpen(handle, "traceselect.txt", OpenMode.Output)
        Dim reader As IO.StreamReader = Nothing
        Try
            reader = New IO.StreamReader(filename, True)
            While Not reader.EndOfStream
                line = reader.ReadLine()
                ' Ring buffer of the last 512 lines: only slots 0 to 511 are used, and slots stay
                ' Nothing until that many lines are read.
                linebuf(idx Mod 512) = line

                command = vpiece(line, 1, 0)
                If command = ">new" Then
                    roundnr += 1
                End If

                If command = "<PV" Then
                    level = Val(vpiece(line, 2, 0))
                    score = Val(vpiece(line, 3, 0))

                    ' A deeper score above the baseline t minus 0.5 means the drop was recovered,
                    ' so the candidate is discarded.
                    If level > 1 And score > t - 0.5 Then good = False
                    ' A level-1 line after a deeper one starts a new search, so the previous
                    ' candidate is judged before good and t are reset.
                    If level = 1 And prevLevel < 20 Then
                        If good Then
                            Dim from As Integer
                            PrintLine(handle, "")
                            PrintLine(handle, "")
                            PrintLine(handle, "round " & roundnr - 1)
                            Console.WriteLine(prevLevel & " " & prevScore & " " & line)
                            ' Prints the buffer oldest first, ending with the current line: for
                            ' idx 1000 it reads slots 489 to 511, then 0 to 488, labelled 489 to
                            ' 1000.
                            For from = (idx + 1) To (idx + 512)
                                PrintLine(handle, from - 512 & " " & linebuf(from Mod 512))
                            Next
                            badlines += 1
                        End If
                        good = False
                        t = prevScore
                        ' For example, a previous score of 0.1 followed by a level-1 score of -0.5
                        ' qualifies, since -0.5 < 0.1 - 0.5.
                        If prevScore > -0.2 And prevScore < 0.2 And level = 1 And score < prevScore - 0.5 Then
                            good = True
                        End If
                    End If

                    prevLevel = level
                    prevScore = score
                End If
                idx += 1
            End While
            FileClose(handle)
            reader.Close()
        Catch e As Exception
            MsgBox(e.Message)
            FileClose(handle)
            If reader IsNot Nothing Then reader.Close()
            Return
        End Try

        MsgBox(badlines)

    End Sub

End Class
