Imports System.Runtime.InteropServices
Module modUtil
	Declare Function timeGetTime Lib "winmm.dll" () As Integer
	
	''' <summary>
	''' Returns "undeF" when arg is absent, "" when it is last or followed by another "-" option,
	''' else the next argument. Index 0, the program path, is skipped, and a repeated option yields
	''' its last value. Example: "prog -lang fr" gives "fr" for "-lang".
	''' </summary>
	Public Function checkCommand(ByRef arg As String) As String
		Dim cmd() As String
		Dim i As Integer
		'look for this argument in the command line
		'if present return the next argument when present else ""
		Dim v As String
		
		v = "undeF"
		cmd = System.Environment.GetCommandLineArgs
		For i = 1 To cmd.Length - 1
			If cmd(i) = arg Then
				v = ""
				If i < cmd.Length - 1 Then
					If Left(cmd(i + 1), 1) <> "-" Then
						v = cmd(i + 1)
					End If
				End If
			End If
		Next i
		checkCommand = v
	End Function

    Public Function vpiece(ByVal fullstr As String, ByVal p1 As Short, Optional ByVal p2 As Integer = 0) As String
        vpiece = Piece(fullstr, "|", p1, p2)
    End Function

	
	''' <summary>
	''' Example: Piece("a|b|c", "|", 2) is "b", Piece("a|b|c", "|", 2, 3) is "b|c", and piece 4 is
	''' "". A p1 below 1 counts as 1.
	''' </summary>
	Public Function Piece(ByVal fullstr As String, ByVal substr As String, ByVal p1 As Integer, Optional ByVal p2 As Integer = 0) As String
        'Delphi-style piece function
        'returns the pieces p1 .. p2
        Dim sublen As Integer
        Dim spos, beginpos, endpos, piecepos As Integer
				
        If (p1 < 1) Then
            p1 = 1
        End If
        If (p2 = 0) Then
            p2 = p1
        End If
        If (p1 > p2) Then
            Piece = ""
            Return Piece
        End If
				
        sublen = Len(substr)
        beginpos = Len(fullstr) + 1
        endpos = Len(fullstr)
        ' Starting one separator length before the string makes piece 1 begin at position 1.
        spos = -sublen + 1
        piecepos = 1
        Dim i As Integer = 1
				
        Do
            If i = p1 Then
                beginpos = spos + sublen
            End If
            If i = p2 + 1 Then
                endpos = spos - 1
                Exit Do
            End If
            spos = InStr(piecepos, fullstr, substr)
            If spos = 0 Then
                'substr not found in string
                Exit Do
            End If
            piecepos = spos + sublen
            i = i + 1
        Loop
        Piece = Mid(fullstr, beginpos, endpos - beginpos + 1)
    End Function

    'Delphi-style function
    'returns the piece size
    Public Function pieceLen(ByVal value As String, ByVal sep As String) As Short
        ' Counts separators plus one, so "" gives 1 and "a|b" gives 2.
        Dim spos As Integer
        spos = 1
        pieceLen = 0
        While spos > 0
            spos = InStr(spos, value, sep)
            pieceLen = pieceLen + 1
            If spos > 0 Then
                spos = spos + Len(sep)
            End If
        End While
    End Function

    Public Function isWindows64() As Boolean
		' -64bit is checked first and wins when both flags are given; without either flag the
		' system is asked.
		If checkCommand("-64bit") <> "undeF" Then
			isWindows64 = True
		Else
			If checkCommand("-32bit") <> "undeF" Then
				isWindows64 = False
			Else
				' we are here in the designer
				If System.Environment.Is64BitOperatingSystem Then
					isWindows64 = True
				Else
					' if we run from within Visual Studio 32bit and this is a 64bit system
					isWindows64 = Marshal.SizeOf(GetType(IntPtr)) = 8
				End If
			End If
		End If
	End Function

	Public Sub addToRecent(ByVal filename As String)
		' get the file list
		Dim s As String
		s = settings.getValue("recent", "files", "")
		Dim v As String = filename
		Dim i As Integer
		Dim nv As Integer = 0
		' initialize with the current value
		For i = 1 To pieceLen(s, "|")
			' do not copy the current filename into the new list
			' only copy first four entries
			If vpiece(s, i) <> "" And LCase(vpiece(s, i)) <> LCase(filename) And nv < 4 Then
				v = v & "|" & vpiece(s, i)
				nv = nv + 1
			End If
		Next i

		settings.setValue("recent", "files", v)
	End Sub
End Module
