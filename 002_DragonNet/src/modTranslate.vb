' Translates user-interface text at run time. initTrans loads the translation file from guiPath
' into colTrans, keyed by the lower-cased English text with ampersands removed, and tr looks up
' that key for every string, falling back to English. translateControl walks a form's control tree
' and menus and passes each caption through tr, so initTrans has to run first or every lookup
' misses. In progMode, strings with no entry are appended to newstrings.txt in the same
' en:/du:/fr:/lt:/ru:/xx: block layout that initTrans reads. addLanguage and mergeTranslations
' rewrite the translation file on fixed paths.
Imports System.IO
Module ModTranslate
	''' <summary>
	''' File number of newstrings.txt: -1 means not yet opened, -2 means opening failed, so no
	''' further attempts are made.
	''' </summary>
	Dim fnNewStrings As Integer = -1
	''' <summary>
	''' Maps the normalised English key to the five translation columns du|fr|lt|ru|xx, in that
	''' order.
	''' </summary>
	Dim colTrans As New Dictionary(Of String, String)

    'returns the text for the given language
    Public Function tr(ByRef v As String, Optional ByRef a1 As String = "", Optional ByRef a2 As String = "", Optional ByRef a3 As String = "", Optional ByRef a4 As String = "", Optional ByRef a5 As String = "", Optional ByRef a6 As String = "") As String
        Dim lres As String
        Dim lv As String

        ' v may carry several |-separated variants indexed by language number, and a missing or
        ' empty piece falls back to the first one.
        lres = Piece(v, "|", language)
        If lres = "" Then
            'use English as the fallback language
            lres = Piece(v, "|", 1)
        End If
        If language <> enLanguage.english Then
            ' The key is built exactly as in initTrans, lower case with ampersands removed, so
            ' "&Open" and "open" share one entry.
            lv = Replace(LCase(Piece(v, "|", 1)), "&", "")
            If lv <> "" Then
                If colTrans.ContainsKey(lv) Then
                    ' The stored value starts at the du column, so the language number is shifted
                    ' down by one to pick its piece, and an empty column falls through to the
                    ' English fallback below.
                    lres = Piece(colTrans(lv), "|", CInt(language) - 1)
                Else
                    'we do not yet have the translation
                    'if we are in edit mode, that is if we are running from inside VS Studio
                    'create a file with the strings to be translated for the lazy translators
                    If progMode Then
                        ' Opened lazily on the first missing string and kept open for the rest of
                        ' the run.
                        If fnNewStrings = -1 Then
                            Try
								fnNewStrings = FreeFile()
								FileOpen(fnNewStrings, guiPath & "\newstrings.txt", OpenMode.Output)
                            Catch ex As Exception
                                fnNewStrings = -2
                            End Try
                        End If
                        ' Strings of zero or one character are not listed but still get a
                        ' placeholder entry, and because the key is then added to colTrans, each
                        ' missing string is written at most once per run.
                        If Len(v) > 1 And fnNewStrings >= 0 Then
                            PrintLine(fnNewStrings, "en:" & v)
                            PrintLine(fnNewStrings, "du:")
                            PrintLine(fnNewStrings, "fr:")
                            PrintLine(fnNewStrings, "lt:")
                            PrintLine(fnNewStrings, "ru:")
                            PrintLine(fnNewStrings, "xx:")
                            PrintLine(fnNewStrings, "")
                        End If
                        'we use english as the translated text until it is updated
                        colTrans.Add(lv, v & "|" & v & "|" & v)
                    End If
                End If
            End If
            ' Covers both a stored but empty column and a key that was never found outside
            ' progMode.
            If lres = "" Then
                'use English as the fallback language
                lres = Piece(v, "|", 1)
            End If
        End If

        'return text from list
        'if we return text in the appropriate language
        'expand the '\n' characters to newline characters
        lres = Replace(lres, "\n", vbCrLf)
        'expand message placeholders
        If Not IsNothing(a1) Then lres = Replace(lres, "%1", a1)
        ' Optional arguments default to an empty string, so unused %n markers are removed; for
        ' example tr("Saved %1", "a.txt") gives "Saved a.txt".
        If Not IsNothing(a2) Then lres = Replace(lres, "%2", a2)
        If Not IsNothing(a3) Then lres = Replace(lres, "%3", a3)
        If Not IsNothing(a4) Then lres = Replace(lres, "%4", a4)
        If Not IsNothing(a5) Then lres = Replace(lres, "%5", a5)
        If Not IsNothing(a6) Then lres = Replace(lres, "%6", a6)

		tr = lres
    End Function
	
	'adds the xx transaltion for strings that do not have one yet
	Public Sub addLanguage()
		'open the file translation-unicode.txt
		Dim srIn As New StreamReader("c:\docs\dragon4\gui\translation-unicode.txt", System.Text.Encoding.Unicode)
		' Output goes to a separate file, so the source file is left unchanged.
		Dim swOut As New StreamWriter("c:\translation-unicode-new.txt", False, System.Text.Encoding.Unicode)
		Dim s As String
		Dim strEn As String = ""
		Dim cTrans As New Dictionary(Of String, String)
		Dim sLast As String = ""
		
		While Not srIn.EndOfStream
			'read a line
			s = Trim(srIn.ReadLine)
			'if the last line had content and this line is empty than add the xx: line
			If Trim(s) = "" And InStr(sLast, ":") > 0 And Left(sLast, 3) <> "xx:" Then
				swOut.WriteLine("xx:")
			End If
			swOut.WriteLine(s)
			
			' Lines are trimmed before writing, so the copy loses leading and trailing spaces, and
			' a blank after an xx: line gets no second xx:.
			sLast = s
		End While
		swOut.Close()
		srIn.Close()
	End Sub
	
	Public Sub mergeTranslations()
		'open the file translation-unicode.txt
		Dim srIn As New StreamReader("c:\docs\dragon4\gui\translation-unicode.txt", System.Text.Encoding.Unicode)
		Dim srInNew As New StreamReader("c:\translation-unicode.txt", System.Text.Encoding.Unicode)
		Dim swOut As New StreamWriter("c:\translation-unicode-new.txt", False, System.Text.Encoding.Unicode)
		Dim s As String
		Dim strEn As String = ""
		Dim cTrans As New Dictionary(Of String, String)

		' First pass indexes the new sheet: each ru: line is stored whole, prefix included, under
		' the English text of the en: line before it, and a repeated English text makes Add throw.
		While Not srInNew.EndOfStream
			s = Trim(srInNew.ReadLine)
			If Left(s, 3) = "en:" Then
				strEn = Mid(s, 4)
			End If
			If Left(s, 3) = "ru:" Then
				cTrans.Add(strEn, s)
			End If
		End While

		'merge the translations for new entries
		While Not srIn.EndOfStream
			s = Trim(srIn.ReadLine)
			If Left(s, 3) = "en:" Then
				strEn = Mid(s, 4)
			End If
			' Only en: lines whose text appears in the new sheet are touched, and the stored ru:
			' line is then written directly after them.
			If Left(s, 3) = "en:" And cTrans.ContainsKey(strEn) Then
				'compare the ru:
				If s <> cTrans(strEn) Then
					' Piece on ":" yields the text after the en: prefix up to any next colon, so
					' an en: line with no English gets nothing appended.
					If Piece(s, ":", 2) <> "" Then
					'At Least the English is Translated, thus we take all remaining languages from the new strings sheet
						s = s & vbCrLf & cTrans(strEn)
                    End If
				End If
			End If
			swOut.WriteLine(s)
		End While
		swOut.Close()
		srIn.Close()
        srInNew.Close()
    End Sub

    'reads the translation dictionary
    Public Sub initTrans()
        'open the file translation-unicode.txt
        Dim srIn As StreamReader
        Dim s, sv As String
        Dim cols(6) As String
        Dim bIns As Boolean
        Dim strEn As String = ""
        Try
            srIn = New StreamReader(guiPath & "\translation-unicode.txt", System.Text.Encoding.Unicode)
            While Not srIn.EndOfStream
                s = srIn.ReadLine
                ' Lines starting with # are skipped, and every other line is dispatched on its
                ' three-character prefix, with sv holding the rest.
                If Left(s, 1) <> "#" Then
                    sv = Mid(s, 4)
                    If Left(s, 3) = "en:" Then
                        ' A new en: line closes the previous block, which is stored only if at
                        ' least one translation line was seen; the columns are then cleared for
                        ' the next block.
                        If bIns Then
                            colTrans.Add(LCase(Replace(strEn, "&", "")), cols(2) & "|" & cols(3) & "|" & cols(4) & "|" & cols(5) & "|" & cols(6))
                        End If
                        strEn = sv
                        cols(2) = ""
                        cols(3) = ""
                        cols(4) = ""
                        cols(5) = ""
                        cols(6) = ""
                        bIns = False
                    ElseIf Left(s, 3) = "du:" Then
                        cols(2) = sv
                        bIns = True
                    ElseIf Left(s, 3) = "fr:" Then
                        cols(3) = sv
                        bIns = True
                    ElseIf Left(s, 3) = "lt:" Then
                        cols(4) = sv
                        bIns = True
                    ElseIf Left(s, 3) = "ru:" Then
                        cols(5) = sv
                        bIns = True
                    ElseIf Left(s, 3) = "xx:" Then
                        cols(6) = sv
                        bIns = True
                    End If
                End If
            End While
            srIn.Close()
            ' The last block has no following en: line, so it is flushed here.
            If bIns Then
                colTrans.Add(LCase(Replace(strEn, "&", "")), cols(2) & "|" & cols(3) & "|" & cols(4) & "|" & cols(5) & "|" & cols(6))
            End If
        Catch ex As Exception
            ' A missing file or a duplicate English key lands here, and entries added before the
            ' error stay in colTrans.
            MsgBox(ex.Message)
            If srIn IsNot Nothing Then srIn.Close()
        End Try
    End Sub
	
	'translates all label on a form
	Public Sub translateControl(ByRef ctl As Control)
		Dim childControl As Control
		Dim v As String
		' TypeName gives the runtime class name, so only these exact types match, and a derived
		' control type keeps its text while its children are still visited.
		v = TypeName(ctl)
		
		
		If v = "Label" Then
            With CType(ctl, Label)
                .Text = tr(.Text)
            End With
		End If
		
		If v = "CheckBox" Then
            With CType(ctl, CheckBox)
                .Text = tr(.Text)
            End With
		End If
		If v = "RadioButton" Then
            With CType(ctl, RadioButton)
                .Text = tr(.Text)
            End With
		End If
		If v = "GroupBox" Then
            With CType(ctl, GroupBox)
                .Text = tr(.Text)
            End With
		End If
		If v = "LinkLabel" Then
            With CType(ctl, LinkLabel)
                .Text = tr(.Text)
            End With
		End If
		If v = "Button" Then
            With CType(ctl, Button)
                .Text = tr(.Text)
            End With
		End If
		' Form classes are recognised by a frm name prefix, and their caption also loses any &
		' characters.
		If Left(v, 3) = "frm" Then
            With ctl
                .Text = Replace(tr(.Text), "&", "")
            End With
		End If
		If v = "MenuStrip" Then
			Dim m As MenuStrip
			m = ctl
			Dim itm As ToolStripMenuItem
			' Top-level items are translated here, and their drop-down trees are handled
			' recursively by translateToolStripMenuItem.
			For Each itm In m.Items
                With itm
                    itm.Text = tr(.Text)
                End With
				If itm.HasDropDownItems Then
					translateToolStripMenuItem(itm)
				End If
			Next
		End If
		If v = "ToolStrip" Then
			Dim tls As ToolStrip = ctl
			Dim itm As Object
			For Each itm In tls.Items
				' Only ToolStripButton items are translated, and other tool strip items keep their
				' text.
				If TypeOf itm Is ToolStripButton Then
                    With CType(itm, ToolStripButton)
                        .Text = tr(.Text)
                    End With
			End If
			Next
		End If

        If v = "StatusStrip" Then
            Dim itm As ToolStripStatusLabel
            For Each itm In DirectCast(ctl, StatusStrip).Items
                With itm
                    .Text = tr(.Text)
                End With
            Next
        End If

        ' Recurses into the children of every control type, so the contents of panels and other
        ' containers are reached even when the container itself is not translated.
        If ctl.Controls.Count > 0 Then
			For Each childControl In ctl.Controls
				translateControl(childControl)
			Next childControl
		End If
	End Sub


	'translates a menu strip
	Private Sub translateToolStripMenuItem(ByRef m As ToolStripMenuItem)
		Dim i As Integer
		' Translates every drop-down item, separators included, and descends only into
		' ToolStripMenuItem entries that have their own drop-down items.
		For i = 0 To m.DropDownItems.Count - 1
			With m.DropDownItems(i)
                m.DropDownItems(i).Text = tr(.Text)
            End With
			If TypeOf m.DropDownItems(i) Is ToolStripMenuItem Then
				Dim itm As ToolStripMenuItem
				itm = m.DropDownItems(i)
				If itm.HasDropDownItems Then
					translateToolStripMenuItem(m.DropDownItems(i))
				End If
			End If
		Next
	End Sub

End Module
