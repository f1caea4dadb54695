''' <summary>
''' Draws a draughts game tree into one bitmap shown by picGame1, turns mouse clicks on that bitmap
''' into navigation and menu actions, and writes the same tree out as PDN, HTML or printable HTML.
''' Each visible token is a lightweight virtlab record in lblMove rather than a real control.
''' renderGameTree clears the bitmap and walks curGame.plGameTree from node 0 through
''' recurseRenderNode, which calls addLbl once per token in increasing index order, because each
''' label is placed relative to the one before it. showGameTree first parses an incoming
''' pipe-separated message into the tree. Export runs the parallel recursion recurseExportNode, and
''' every export step appends through addExport to the shared pdnString.
''' </summary>
Public Class ctlGame
    ''' <summary>
    ''' When True, showAsTable returns False, so variations are drawn inline even if the table
    ''' option is checked.
    ''' </summary>
    Public forceShowVariants As Boolean
    ''' <summary>
    ''' Index of the next free slot in lblMove during a render. It is reset to 0 in renderGameTree1
    ''' and replaced by the n + 1 that each addLbl call returns.
    ''' </summary>
    Dim nLbl As Integer

#Region "class virtlab"
    ''' <summary>
    ''' Stores position, text, colours and measured size for one token painted on the shared bitmap.
    ''' There is no window per token: hit-testing and repainting are done by scanning these records.
    ''' </summary>
    Private Class virtlab
        'these values are written in the "drawing" command for speed optimization.
        'therefore variables are not checked for changes here. Variable changes must be done 
        'by the caller.

        Public Shared bm As Bitmap 'the bitmap the virtual label is drawn on (static for all labels) the calling instance must set this value once
        ''' <summary>
        ''' Highest lblMove index filled by the current render. It is set to -1 before a render
        ''' starts. Mouse hit-testing and Refresh calls never look past it, so records left over
        ''' from a longer earlier render are ignored.
        ''' </summary>
        Public Shared lastVisible As Integer
        Public Top As Integer
        Public Left As Integer
        Public Height As Integer = 20
        Public Text As String
        Public Width As Integer = 0
        Public NodeInfo As lblInfo
        Public Font As Font
        Public bold As Boolean
        Public myTag As String
        ''' <summary>
        ''' Cleared whenever the text or weight changes, or by onChangeGraphicOptions. addLbl then
        ''' picks the font again and measures the width again. While it is True, those cached values
        ''' are reused.
        ''' </summary>
        Public computedFieldsValid As Boolean  'font, computed width and height
        Public ForeColor As Color
        Public BackColor As Color
        Public Property Location As Point
            Get
                Return New Point(Left, Top)
            End Get
            Set(value As Point)
                Left = value.X
                Top = value.Y
            End Set
        End Property
        Public Sub move(x1 As Integer, y1 As Integer)
            Left = x1
            Top = y1
        End Sub
        ''' <summary>
        ''' Repaints only this label's rectangle, background first and then text, straight into the
        ''' shared bitmap. selectLabel uses it to change one highlight without a full re-render. The
        ''' shared bm must already be assigned, or FromImage has nothing to draw on.
        ''' </summary>
        Public Sub Refresh()
            Dim g As Graphics
            g = Graphics.FromImage(ctlGame.virtlab.bm)
            Dim stringBrush As New SolidBrush(Me.ForeColor)
            Dim backBrush As New SolidBrush(Me.BackColor)
            g.FillRectangle(backBrush, Me.Left, Me.Top, Me.Width, Me.Height)
            g.DrawString(Me.Text, Me.Font, stringBrush, New Point(Me.Left, Me.Top))
            stringBrush.Dispose()
            backBrush.Dispose()
            g.Dispose()
        End Sub
    End Class
#End Region
    Private Class clsPdnInfo
        Public description As String
        Public value As String
        Public tp As clsGame.pdnTypeEnum
    End Class
    ''' <summary>
    ''' Index of the label under the last mouse press. It stays -1 until the first hit.
    ''' mnuComment_Click uses it to place the comment window under that label.
    ''' </summary>
    Private lastClickedLabel As Integer = -1
#Region "Class lblInfo"
    ''' <summary>
    ''' Links a drawn label back to its game-tree node. Negative treenode values are the
    ''' treeNodeSpecial markers for header rows, or -1 for punctuation and comments.
    ''' </summary>
    Public Class lblInfo
        Public color As Color
        Public treenode As Integer
        Public selected As Boolean = False
        Public index As Integer
        Friend pdnType As clsGame.pdnTypeEnum = clsGame.pdnTypeEnum.none
        Public Sub New(treenode As Integer, color As Color, index As Integer)
            Me.treenode = treenode
            Me.color = color
            Me.index = index
        End Sub
    End Class
#End Region
    ''' <summary>
    ''' Reused from one render to the next. addLbl extends it one slot at a time and never shrinks
    ''' it, so only entries up to virtlab.lastVisible belong to the current picture.
    ''' </summary>
    Private lblMove() As virtlab
    ''' <summary>
    ''' Index of the currently highlighted label. selectLabel restores this entry's normal colours
    ''' before it highlights a new one.
    ''' </summary>
    Private lastLbl As Integer = -1 '-1 means no current label

    'these colors are for storage-purposes only (tree nodes may have been deleted)
    Dim lastlblcolor As Color
    Private pdnString As String
    Private currentLabel As Integer
    Private exportClosingDiv As String = ""
    Private mouseisdown As Boolean = False
    ''' <summary>
    ''' Negative node ids mark the PDN header rows. Because of them a click on a header can never be
    ''' taken for a real tree node, which always has an index of zero or more.
    ''' </summary>
    Private Enum treeNodeSpecial
        pdnInfoDescription = -1
        pdnInfoValue = -2
    End Enum

    Public Event mainAfterRenderGame()
    '-----------------------------------------
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The same Bitmap object is both displayed by picGame1 and drawn into by every virtlab, so
        ' both references must be set before any label is refreshed.
        picGame1.Image = bm
        virtlab.bm = bm

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Public Event mainDelVariant(sender As System.Object, e As System.EventArgs)
    Public Event mainPromote(sender As System.Object, e As System.EventArgs)
    Public Event mainComment(sender As System.Object, e As System.EventArgs)
    Public Event mainCheckAnalyse()

    ''' <summary>
    ''' Starting canvas. increaseBitmapSize replaces it whenever the picture box grows past its
    ''' size.
    ''' </summary>
    Dim bm As New Bitmap(500, 1000, Imaging.PixelFormat.Format32bppArgb)
    Private Sub ctlGame_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Left Then
            frmMain.mnuBack_Click(sender, New EventArgs)
            e.Handled = True
        End If

        If e.KeyCode = Keys.Right Then
            frmMain.mnuForward_Click(sender, New EventArgs)
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Arrow keys are normally used for focus navigation and never reach KeyDown. Returning True
    ''' for Left and Right lets ctlGame_KeyDown turn them into back and forward moves.
    ''' </summary>
    Protected Overrides Function IsInputKey(keyData As Keys) As Boolean
        Return keyData = Keys.Left Or keyData = Keys.Right Or MyBase.IsInputKey(keyData)
    End Function
    ''' <summary>
    ''' Creates a new, empty bitmap; nothing is copied from the old one. It sets resizeFlag, which
    ''' makes the retry loop in showGameTree render again on the larger canvas. A non-positive size
    ''' leaves the old bitmap in place.
    ''' </summary>
    Private Sub increaseBitmapSize(newWidth As Integer, newHeight As Integer)
        If newHeight <= 0 Then Exit Sub
        If newWidth <= 0 Then Exit Sub
        bm = New Bitmap(newWidth, newHeight, Imaging.PixelFormat.Format32bppArgb)
        picGame1.Image = bm
        virtlab.bm = bm
        resizeFlag = True
    End Sub
    Private Sub ctlGame_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Grows the canvas 10 pixels beyond the picture box, so small differences do not force
        ' another resize right away.
        If bm.Width < picGame1.Width Or bm.Height < picGame1.Height Then
            increaseBitmapSize(picGame1.Width + 10, picGame1.Height + 10)
        End If


        ' Three sizes, each in regular and bold, indexed by frmOptions.cmbFontsize.SelectedIndex
        ' (0, 1 or 2). Slot 3 of each array stays Nothing.
        fonts(0) = New Font(lblFontLarge.Font.FontFamily.Name, 12.0!, FontStyle.Regular)
        fontsB(0) = New Font(lblFontLarge.Font.FontFamily.Name, 12.0!, FontStyle.Bold)
        fonts(1) = New Font(lblFontLarge.Font.FontFamily.Name, 13.25!, FontStyle.Regular)
        fontsB(1) = New Font(lblFontLarge.Font.FontFamily.Name, 13.25!, FontStyle.Bold)
        fonts(2) = New Font(lblFontLarge.Font.FontFamily.Name, 18.0!, FontStyle.Regular)
        fontsB(2) = New Font(lblFontLarge.Font.FontFamily.Name, 18.0!, FontStyle.Bold)
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim s As New SizeF
        ' Each line height is the measured height of a short move string plus one pixel, rounded
        ' by CInt. A measured 18.4 becomes 19.
        s = g.MeasureString("1-2", fonts(0))
        lineHeights(0) = CInt(s.Height + 1.0!)

        s = g.MeasureString("1-2", fonts(1))
        lineHeights(1) = CInt(s.Height + 1.0!)

        s = g.MeasureString("1-2", fonts(2))
        lineHeights(2) = CInt(s.Height + 1.0!)

    End Sub
    Private Sub ctlGame_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ' Leaves room for Panel1's vertical scrollbar, so labels that wrap at picGame1.Width are
        ' not hidden under it.
        picGame1.Width = Me.Width - SystemInformation.VerticalScrollBarWidth

        If bm.Width < picGame1.Width Or bm.Height < picGame1.Height Then
            increaseBitmapSize(picGame1.Width + 10, picGame1.Height + 10)
        End If



        ' A width change alters where addLbl wraps lines, so the whole tree is laid out again.
        renderGameTree()
    End Sub
    ''' <summary>
    ''' Wipes the bitmap with the background colour from option slot 1. It does nothing until the
    ''' options form and that colour label exist, because otherwise there is no colour to use.
    ''' </summary>
    Friend Sub clear()
        Dim g As Graphics
        If bm Is Nothing Then Exit Sub
        If frmOptions Is Nothing Then Exit Sub
        If frmOptions.lblColor(1) Is Nothing Then Exit Sub
        g = Graphics.FromImage(Me.bm)
        g.Clear(frmOptions.lblColor(1).BackColor)

    End Sub
    Private lineHeight As Integer = 16
    ''' <summary>
    ''' Filled in ctlGame_Load for font indexes 0 to 2. showGameTree copies the selected entry into
    ''' lineHeight before rendering.
    ''' </summary>
    Private lineHeights(3) As Integer
    Private fonts(3) As Font
    Private fontsB(3) As Font
    'NOTE: the following parameter newlineIndent must be <0. The other values are dontcare
    Private Enum labelPositionEnum
        ''' <summary>
        ''' CInt(True) is -1 in VB, so a Boolean option converted with CInt gives newlineIndent when
        ''' True and normal (0) when False. recurseRenderNode relies on this when it passes checkbox
        ''' tests as positions.
        ''' </summary>
        newlineIndent = -1
        normal = 0
        newline = 1
        indent = 2 '    increment x with 20 pixel
        halfline = 3 'start at position below current line, but at start coordinate
    End Enum
    ''' <summary>
    ''' Stores one token in lblMove(n), positions it after label n - 1, draws its text on the bitmap
    ''' and returns n + 1. Callers must pass n in sequence from 0, because the position is derived
    ''' from lblMove(n - 1), and label 0 is always the anchor at (4, 4).
    ''' </summary>
    Private Function addLbl(ByRef n As Integer, ByRef text As String, ByRef color As Color, ByRef bold As Boolean, ByRef treenode As Integer, Optional ByRef forceNewline As labelPositionEnum = labelPositionEnum.normal,
                            Optional minimumPositionLeft As Integer = 0, Optional myTag As String = "") As Integer
        'minimumPositionLeft forces the label to not be positioned at x-Coordinate less than  
        'minimumPositionLeft
        'in order to mimic tables in output, this allows to encode the table alignment within the nodes.
        Dim recomputeWidth As Boolean = True
        Dim pc As Boolean
        Dim g As Graphics = Graphics.FromImage(Me.bm)
        Dim textBrush As New SolidBrush(color)
        Dim curx As Integer
        Dim cury As Integer
        'check if this label is in lblMove array
        If lblMove Is Nothing OrElse n > lblMove.GetUpperBound(0) Then
            ReDim Preserve lblMove(n)
            lblMove(n) = New virtlab
        End If
        'fast code for computed class 
        If lblMove(n).Height <> lineHeight Then
            lblMove(n).Height = lineHeight
            pc = True
        End If
        ' Changing either the text or the weight voids the cached font and width, so the block
        ' below runs again.
        If lblMove(n).Text <> text OrElse lblMove(n).bold <> bold Then
            lblMove(n).computedFieldsValid = False
        End If
        If Not lblMove(n).computedFieldsValid Then
            Dim style As FontStyle = FontStyle.Regular
            If bold Then style = FontStyle.Bold

            If Not bold Then
                ' The font is taken from the arrays filled in ctlGame_Load, using the current
                ' font-size choice. Labels therefore need that form and Load to have run.
                lblMove(n).Font = fonts(frmOptions.cmbFontsize.SelectedIndex)
            Else
                lblMove(n).Font = fontsB(frmOptions.cmbFontsize.SelectedIndex)
            End If

            lblMove(n).Text = text
            lblMove(n).bold = bold

            'For speed-optimization, the fields font, text and width 
            'are only recomputed, if the underlying text has changed.
            If text <> lblMove(n).Text Then
                pc = True
            End If

            ' recomputeWidth is True, so the width is measured each time the cached fields are
            ' rebuilt. Reuse happens only when the cache is still valid.
            If pc Or recomputeWidth Then
                Dim s As New SizeF(0.0!, 0.0!)
                s = g.MeasureString(text, lblMove(n).Font)
                lblMove(n).Width = s.Width
            End If
            'width has to be set too (depending on font-size)
            lblMove(n).computedFieldsValid = True
        End If
        If n > 0 Then
            ' Places the label 4 pixels after the end of the previous one on the same row. For
            ' example, a previous label at Left 38 and Width 30 gives curx 72. minimumPositionLeft
            ' can then push it further right, which is how table columns line up.
            curx = lblMove(n - 1).Left + lblMove(n - 1).Width + 4

            curx = Math.Max(curx, minimumPositionLeft)
            cury = lblMove(n - 1).Top

            ' Wraps when the label would cross the picture's right edge, or when the caller asks
            ' for newline, newlineIndent or halfline. The new row starts at label 0's Left, which
            ' is 4.
            If curx + lblMove(n).Width > picGame1.Width OrElse forceNewline = labelPositionEnum.newlineIndent Or forceNewline = labelPositionEnum.newline Or forceNewline = labelPositionEnum.halfline Then
                curx = lblMove(0).Left
                ' newlineIndent starts the row at 24, 20 pixels in. halfline moves down only
                ' lineHeight / 2. Every other wrap moves down lineHeight + 2, which is 21 with a
                ' line height of 19.
                If forceNewline = labelPositionEnum.newlineIndent Then curx = lblMove(0).Left + 20
                If forceNewline = labelPositionEnum.halfline Then
                    cury = lblMove(n - 1).Top + lineHeight / 2
                Else
                    cury = lblMove(n - 1).Top + lineHeight + 2
                End If
            End If
            ' indent pushes the label to at least x = 80 after any wrapping. The PDN value column
            ' instead passes a minimum of 140.
            If forceNewline = labelPositionEnum.indent Then curx = Math.Max(curx, 80)
            If lblMove(n).Location.X <> curx OrElse lblMove(n).Location.Y <> cury Then
                lblMove(n).Location = New Point(curx, cury)
            End If
        Else
            lblMove(0).Location = New Point(4, 4)
        End If
        ' Reused records get every NodeInfo field reset, including pdnType and selected. A caller
        ' that needs pdnType must set it after the call, as the header code does.
        If lblMove(n).NodeInfo Is Nothing Then
            lblMove(n).NodeInfo = New lblInfo(treenode, color, n)
        Else
            lblMove(n).NodeInfo.treenode = treenode
            lblMove(n).NodeInfo.color = color
            lblMove(n).NodeInfo.index = n
            lblMove(n).NodeInfo.pdnType = clsGame.pdnTypeEnum.none
            lblMove(n).NodeInfo.selected = False
        End If

        lblMove(n).myTag = myTag

        ' Only the last label added counts as visible, so lastVisible rises with each call during
        ' a render.
        virtlab.lastVisible = n
        addLbl = n + 1

        ' Draws the text only. The background is whatever clear painted, and a highlight
        ' background is added later by Refresh.
        g.DrawString(text, lblMove(n).Font, textBrush, lblMove(n).Location)
        textBrush.Dispose()
        g.Dispose()
    End Function
    ''' <summary>
    ''' Renders one node and, when recurse is True, the rest of its line. On each level the main
    ''' continuation's move is printed first, then each side variation in parentheses, then the
    ''' continuation's own subtree with showmove False so its move is not printed twice. mainLine
    ''' controls bold for flagged moves and whether score-graph data is collected.
    ''' </summary>
    Private Sub recurseRenderNode(ByRef node As Integer, ByRef mainLine As Boolean, ByRef recurse As Boolean, ByRef showmove As Boolean, startOnNewline As labelPositionEnum, ByRef treeLevel As Integer, ByRef showGraph As Boolean)
        Dim wrongmove As Boolean
        Dim nextvar As Integer
        Dim varlist As New clsList
        Dim firstvar As Integer
        Dim temp As String
        Dim c As Color
        Dim cp As Color
        Dim f As String
        Dim mn As Integer
        Dim i1 As Short
        Dim varIndex As Integer
        Dim columnLeft As Integer

        ' A node record is one string of separator-delimited fields. Split gives zero-based
        ' indexes, and records with fewer than 16 fields are skipped as broken.
        Dim d() As String = Split(curGame.plGameTree(node), curGame.plGameTree.separator)
        fe.lastCodeID = &H27D9
        If d.GetUpperBound(0) < 15 Then Exit Sub 'broken tree

        ' Green used for the "variant" headers drawn further down.
        c = Color.FromArgb(0, 128, 0)
        If Val(d(7)) = 1 Then wrongmove = True


        fe.lastCodeID = &H27DA

        If showmove Then
            ' Ply number for this node: the stored ply plus the colour of the first move. Odd
            ' values are the first move of a move pair.
            mn = CInt(Val(d(11)) + curGame.colorOfFirstMove)
            If mainLine And showGraph Then
                cp = frmOptions.lblColor(2).BackColor
                fe.lastCodeID = &H27DB

                'make the array list with graph info long enough
                Do While Not mn < curGame.graph.Count
                    curGame.graph.Add(New graphInfo)
                Loop


                ' The stored score is negated on even plies, so both sides' values plot on a
                ' common scale.
                If mn Mod 2 = 0 Then
                    curGame.graph.Item(mn).score = -CInt(Val(d(8)))
                Else
                    curGame.graph.Item(mn).score = CInt(Val(d(8)))
                End If
                fe.lastCodeID = &H27DC
                curGame.graph.Item(mn).depth = d(9)
                curGame.graph.Item(mn).timeUsed = d(12)

                curGame.graph.Item(mn).evalrate = Val(d(14))
                curGame.graph.Item(mn).alloctime = Val(d(15))
                ' Takes the text between "%egt " and the next "]" in the comment and turns h:m:s
                ' into seconds. For example, 0:01:30 gives 0 + 60 + 30 = 90.
                f = Piece(Piece(d(10), "%egt ", 2, 0), "]", 1, 0)
                curGame.graph.Item(mn).thinktime = (3600 * Val(Piece(f, ":", 1, 0))) + (60 * Val(Piece(f, ":", 2, 0))) + (Val(Piece(f, ":", 3, 0)))
            Else
                cp = frmOptions.lblColor(2).BackColor
            End If
            ' In comment display mode 2, a comment longer than 20 characters forces the move onto
            ' its own row.
            If Len(d(10)) > 20 And frmOptions.cmbComment.SelectedIndex = 2 Then
                startOnNewline = labelPositionEnum.newline
            End If
            fe.lastCodeID = &H27DD
            ' Odd plies get a move-number label, (mn + 1) / 2. Ply 1 gives "1." and ply 5 gives
            ' "3.". Ply 1 always starts a new row, and in table mode every move number does.
            If mn Mod 2 = 1 Then
                If mn > 1 And showAsTable() Then startOnNewline = labelPositionEnum.newline
                If mn = 1 Then startOnNewline = labelPositionEnum.newline

                nLbl = addLbl(nLbl, ((mn + 1) / 2) & ".", cp, wrongmove And mainLine,
                              node, startOnNewline, , "NOMOUSEMOVE")
                startOnNewline = labelPositionEnum.normal
            End If
            columnLeft = 0
            ' In table mode the second move of a pair is pushed to a fixed column: 130 pixels, or
            ' 12 times lblFontLarge's size when a larger font size is chosen. At size 14 that is
            ' 168.
            If showAsTable() And mn Mod 2 = 0 Then
                columnLeft = 130
                If frmOptions.cmbFontsize.SelectedIndex >= 1 Then
                    columnLeft = 12 * lblFontLarge.Font.Size
                End If
            End If
            ' When the second move of a pair starts a new row, "..." stands in for the missing
            ' first move, so the column still reads correctly.
            If startOnNewline <> labelPositionEnum.normal And mn Mod 2 = 0 Then
                nLbl = addLbl(nLbl, "...", frmOptions.lblColor(3).BackColor, wrongmove And mainLine, node, startOnNewline, columnLeft)
                startOnNewline = labelPositionEnum.normal
            End If
            nLbl = addLbl(nLbl, curGame.plGameTree(node, 2), frmOptions.lblColor(3).BackColor, wrongmove And mainLine,
                          node, startOnNewline, columnLeft)
            startOnNewline = labelPositionEnum.normal

            ' Remembers which label shows the current node, so renderGameTree1 can highlight it
            ' after drawing. On the main line it also records that ply in curGame.currentMn.
            If node = curGame.currentGameTreeNode Then
                If i1 = 0 Then currentLabel = nLbl - 1
                If mainLine Then curGame.currentMn = mn
            End If
            If d(10) <> "" Then
                ' Display mode 2 keeps the machine "[%...]" tags that visualComment otherwise
                ' removes.
                temp = visualComment(clsGame.comment2unicode(d(10)), i1, frmOptions.cmbComment.SelectedIndex = 2)
                If temp <> "" And i1 = 1 Then temp = "{" + temp + "}"
                ' Long comments become one label per space-separated word. addLbl can then wrap
                ' them word by word instead of pushing one wide label onto a new row.
                If i1 = 0 And Len(temp) > 40 Then
                    'split temp after 30th blank
                    Dim i As Integer, j As Integer
                    j = pieceLen(temp, " ")
                    For i = 1 To j
                        nLbl = addLbl(nLbl, Piece(temp, " ", i, 0), frmOptions.lblColor(4).BackColor, wrongmove And mainLine, node)
                    Next i
                Else
                    nLbl = addLbl(nLbl, temp, frmOptions.lblColor(4).BackColor, wrongmove And mainLine, node)
                End If
            End If
        End If


        fe.lastCodeID = &H3EA
        ' With recurse False only this node's move is drawn. The caller then draws the variations
        ' and comes back for the subtree.
        If Not recurse Then Exit Sub 'this is the first element of a subbranch

        fe.lastCodeID = &H3EB
        firstvar = Val(d(5))
        ' -1 means no child moves, so the line ends here.
        If firstvar = -1 Then Exit Sub

        fe.lastCodeID = &H3EC
        nextvar = -1
        If firstvar >= 0 Then
            temp = CStr(firstvar)
            ' Walks the sibling chain of children through field 5 until it gives a negative value.
            ' The child with flag field 8 equal to 1 becomes the main continuation; every other
            ' child is queued as a variation, paired with its field 9.
            Do While (Val(temp) >= 0)
                'temp is List of nodes which are varnodes to the current node
                'these are sorted descending and we stop at the first (largest)
                'main line move (i.e. which is not a sub-variation itself)
                If temp = "" Then
                    MsgBox("Broken Tree")
                    Exit Sub
                End If
                If Val(curGame.plGameTree(CInt(Val(temp)), 8)) = 1 Then
                    nextvar = CInt(temp)
                Else
                    varlist.addItem(temp & varlist.separator & curGame.plGameTree(CInt(Val(temp)), 9))
                End If
                temp = curGame.plGameTree(CInt(Val(temp)), 5)
            Loop
        End If

        'first: print all subvariations, if any
        fe.lastCodeID = &H3ED
        ' In table mode, nodes with side variations take the Else branch, so variations are not
        ' drawn there.
        If varlist.listCount > 0 And Not showAsTable() Then
            ' Draws only the main continuation's move, before the bracketed alternatives that
            ' branch off at the same point.
            If nextvar >= 0 Then recurseRenderNode(nextvar, wrongmove And mainLine, False, True, labelPositionEnum.normal, treeLevel, showGraph)
            ' The opening bracket starts an indented row only at the top level and only when the
            ' analysis-newline option is on. See the CInt note on labelPositionEnum.
            nLbl = addLbl(nLbl, "(", frmOptions.lblColor(3).BackColor, False, -1, CInt(frmOptions.chkAnalyseNewline.CheckState = CheckState.Checked And treeLevel = 0))

            ' Letters label the variations when there are several: the first is "A", and later
            ' ones use Chr(65 + index) for "B", "C" and so on.
            If varlist.listCount > 1 Then nLbl = addLbl(nLbl, ModTranslate.tr("variant %1", "A", "", "", "", "", ""), c, False, -1)
            'label creation must not(!!!) depend on current value of connected conditions
            'Otherwise there is some black magic to solve
            For varIndex = 0 To varlist.listCount - 1
                If varIndex > 0 Then nLbl = addLbl(nLbl, ModTranslate.tr("; variant %1", Chr(65 + varIndex), "", "", "", "", ""), c, False, -1, CInt(frmOptions.chkAnalyseNewline.CheckState = CheckState.Checked And treeLevel = 0))
                ' Each variation is rendered in full, one level deeper and with mainLine False, so
                ' bold flags and graph data stay on the main line.
                recurseRenderNode(CInt(varlist(varIndex, 1)), False, True, True, labelPositionEnum.normal, treeLevel + 1, showGraph)
            Next varIndex
            nLbl = addLbl(nLbl, ")", frmOptions.lblColor(3).BackColor, False, -1)

            ' Continues the main line on a new indented row after the closing bracket. showmove is
            ' False because its move was already drawn above.
            If nextvar >= 0 Then recurseRenderNode(nextvar, wrongmove And mainLine, True, False, labelPositionEnum.newlineIndent, treeLevel, showGraph)
        Else
            ' -startOnNewline And (treeLevel = 0) passes -startOnNewline at the top level and 0
            ' (normal) deeper down. For example, newline (1) becomes -1, which is newlineIndent.
            recurseRenderNode(nextvar, wrongmove And mainLine, True, True, -startOnNewline And (treeLevel = 0), treeLevel, showGraph)
            startOnNewline = labelPositionEnum.normal
        End If

        fe.lastCodeID = &H3EE


    End Sub
    ''' <summary>
    ''' Hides a header row whose value is empty, "?" or "*", unless the show-all option is checked.
    ''' Surrounding spaces are ignored.
    ''' </summary>
    Private Function showV(pdn As String) As Boolean
        If frmOptions.chkPDNShowAll.CheckState = CheckState.Checked Then Return True
        pdn = Trim(pdn)
        If pdn <> "?" And pdn <> "" And pdn <> "*" Then Return True
        Return False
    End Function
    Public Shared Function visualComment(comment As String, displaymode As Integer, includeMachineComments As Boolean) As String
        fe.lastCodeID = &H93C
        ' Comment mode 0 hides comments only for callers passing displaymode 0. Any other
        ' displaymode still gets the comment.
        If frmOptions.cmbComment.SelectedIndex = 0 And displaymode = 0 Then
            comment = ""
        Else
            fe.lastCodeID = &H93D
            clsNag.nagToString(comment)
            fe.lastCodeID = &H93E

            If Not includeMachineComments Then
                ' Removes each "[%...]" machine tag, including the brackets. "good [%clk 0:01]
                ' move" becomes "good  move". An opening "[%" with no closing "]" cuts the comment
                ' off at that point.
                While InStr(comment, "[%") > 0
                    Dim i As Integer = InStr(comment, "[%")
                    Dim j As Integer = InStr(i, comment, "]")

                    If j = 0 Then
                        comment = Strings.Left(comment, i - 1)
                        Exit While
                    End If
                    comment = Strings.Left(comment, i - 1) + Mid(comment, j + 1)
                End While
            End If
        End If


        fe.lastCodeID = &H93B

        Return comment
    End Function
    Private resizeFlag As Boolean
    ''' <summary>
    ''' Renders, then checks the picture height that the render set from its last label. If that
    ''' height exceeds the bitmap, it enlarges the bitmap with 500 pixels spare and renders once
    ''' more, because the first pass drew past the old canvas.
    ''' </summary>
    Public Sub renderGameTree()
        If frmOptions Is Nothing OrElse frmOptions.lblColor(1) Is Nothing Then Exit Sub
        renderGameTree1()
        If picGame1.Height > bm.Height Then
            'if bm.height expands, the control is not rendered correctly. Therefore,
            'repeat the rendering
            increaseBitmapSize(picGame1.Width, picGame1.Height + 500)
            renderGameTree1()
        End If
    End Sub

    Public Sub renderGameTree1()
        Dim first As Boolean = True


        'temporary code until ctlGame.bmp is increased
        If bm.Width < picGame1.Width Or bm.Height < picGame1.Height Then
            increaseBitmapSize(picGame1.Width, picGame1.Height)
        End If

        picGame1.SuspendLayout()

        clear()

        fe.lastCodeID = &H47E3

        ' Marks every old label invisible, so hit-testing during the render cannot reach stale
        ' records.
        virtlab.lastVisible = -1

        picGame1.BackColor = frmOptions.lblColor(1).BackColor
        Panel1.BackColor = frmOptions.lblColor(1).BackColor
        ' Resizes the reference labels whose font size sets the table column width in
        ' recurseRenderNode.
        If frmOptions.cmbFontsize.SelectedIndex = 1 Then
            lblFontLarge.Font = New Font(lblFontLarge.Font.FontFamily.Name, 14)
            lblFontLargeBold.Font = New Font(lblFontLargeBold.Font.FontFamily.Name, 14)
        End If
        If frmOptions.cmbFontsize.SelectedIndex = 2 Then
            lblFontLarge.Font = New Font(lblFontLarge.Font.FontFamily.Name, 16)
            lblFontLargeBold.Font = New Font(lblFontLargeBold.Font.FontFamily.Name, 16)
        End If

        nLbl = 0
        If curGame.plGameTree.listCount <= 0 Then
            cleanUp()
        Else
            ' Header rows come first: for each field, a grey description on a new row and a bold
            ' value in the column at x = 140. The value label records which PDN tag it shows, so
            ' clicking it can edit that tag.
            If showPdnInfo Then
                Dim d As String

                Dim info As New List(Of clsPdnInfo)
                If showV(curGame.pdnWhite) Then
                    info.Add(New clsPdnInfo With {.description = ModTranslate.tr("White", "", "", "", "", "", ""), .value = curGame.pdnWhite,
                             .tp = clsGame.pdnTypeEnum.pdnTwhite})
                End If
                If showV(curGame.pdnBlack) Then
                    info.Add(New clsPdnInfo With {.description = ModTranslate.tr("Black", "", "", "", "", "", ""), .value = curGame.pdnBlack,
                             .tp = clsGame.pdnTypeEnum.pdnTblack})
                End If
                If showV(curGame.pdnResult) Then
                    info.Add(New clsPdnInfo With {.description = ModTranslate.tr("Result", "", "", "", "", "", ""), .value = curGame.pdnResult,
                             .tp = clsGame.pdnTypeEnum.pdnTresult})
                End If

                If showV(curGame.pdnDate) Then
                    info.Add(New clsPdnInfo With {.description = ModTranslate.tr("Date", "", "", "", "", "", ""), .value = translatePdnDate(curGame.pdnDate),
                             .tp = clsGame.pdnTypeEnum.pdnTDate})
                End If
                If showV(curGame.pdnEvent) Then
                    info.Add(New clsPdnInfo With {.description = ModTranslate.tr("Event", "", "", "", "", "", ""), .value = curGame.pdnEvent,
                             .tp = clsGame.pdnTypeEnum.pdnTEvent})
                End If
                If showV(curGame.pdnSite) Then
                    info.Add(New clsPdnInfo With {.description = ModTranslate.tr("Site", "", "", "", "", "", ""), .value = curGame.pdnSite,
                             .tp = clsGame.pdnTypeEnum.pdnTSite})
                End If
                If showV(curGame.pdnRound) Then
                    info.Add(New clsPdnInfo With {.description = ModTranslate.tr("Round", "", "", "", "", "", ""), .value = curGame.pdnRound,
                             .tp = clsGame.pdnTypeEnum.pdnTRound})
                End If

                For Each tmp As clsPdnInfo In info
                    If first Or tmp.value <> "" Then
                        d = tmp.value
                        ' An empty value is drawn as spaces, which gives it a clickable width.
                        If Len(d) = 0 Then d = "              "
                        nLbl = addLbl(nLbl, tmp.description & ":", Color.FromArgb(80, 80, 80), False, treeNodeSpecial.pdnInfoDescription, labelPositionEnum.newline)
                        nLbl = addLbl(nLbl, d, Color.FromArgb(0, 128, 64), True, treeNodeSpecial.pdnInfoValue, labelPositionEnum.indent, 140)
                        lblMove(nLbl - 1).NodeInfo.pdnType = tmp.tp
                    End If
                Next

                ' An empty label on a half row leaves a small gap between the header and the
                ' moves.
                nLbl = addLbl(nLbl, "", Color.FromArgb(0, 128, 64), True, treeNodeSpecial.pdnInfoDescription, labelPositionEnum.halfline)
            End If

            curGame.colorOfFirstMove = CInt(Val((curGame.plGameTree(0, 3))))

            ' When black moves first, a leading "..." fills the white half of the first move pair.
            If curGame.colorOfFirstMove = enGameColor.black Then nLbl = addLbl(nLbl, "...", Color.Black, False, treeNodeSpecial.pdnInfoDescription, labelPositionEnum.newline)

            ' The root node's comment is shown before the first move. A long one is split into
            ' word labels, with only the first word starting a new row.
            Dim temp As String = visualComment(clsGame.comment2unicode(curGame.plGameTree(0, 11)), 0, frmOptions.cmbComment.SelectedIndex = 2)
            If temp <> "" Then
                If Len(temp) > 40 Then 'split lines
                    Dim i As Integer, j As Integer
                    Dim newline As labelPositionEnum = labelPositionEnum.normal
                    j = pieceLen(temp, " ")
                    For i = 1 To j
                        newline = labelPositionEnum.normal
                        If i = 1 Then newline = labelPositionEnum.newline
                        nLbl = addLbl(nLbl, Piece(temp, " ", i, 0), frmOptions.lblColor(4).BackColor, False, -1, newline)
                    Next i
                Else
                    nLbl = addLbl(nLbl, temp, frmOptions.lblColor(4).BackColor, False, -1, labelPositionEnum.newline)
                End If
            End If

            currentLabel = -1

            ' The root holds the starting position, not a move, so showmove is False. Rendering
            ' begins with its children, at top level and on the main line.
            recurseRenderNode(0, True, True, False, labelPositionEnum.normal, 0, frmMain.mnuScoreGraf.Checked)

            cleanUp()
            ' Fits the picture height to the bottom of the last label plus 6 pixels, so Panel1
            ' scrolls over just the drawn content.
            If nLbl > 0 Then picGame1.Height = lblMove(nLbl - 1).Top + lblMove(nLbl - 1).Height + 6
            ' Highlights the current node's label if this render produced one.
            If currentLabel >= 0 And currentLabel <= virtlab.lastVisible Then selectLabel(currentLabel)
            picGame1.ResumeLayout()

            picGame1.Invalidate()
            RaiseEvent mainAfterRenderGame()
        End If
    End Sub
    Private Sub cleanUp()
        If lblMove Is Nothing Then Exit Sub
    End Sub
    ''' <summary>
    ''' Loads a new tree from a "|"-separated message and redraws it. Field 1 is the current node.
    ''' Each later field is a "~"-separated node record keyed by its first piece; empty fields and
    ''' "xx" are skipped. The 14th piece of field 2 supplies the starting position.
    ''' </summary>
    Public Sub showGameTree(ByRef message As String)
        Dim temp() As String
        Dim c As Integer

        If frmOptions.cmbFontsize.SelectedIndex >= 0 Then
            ' The line height must match the font-size choice before addLbl positions anything.
            lineHeight = lineHeights(frmOptions.cmbFontsize.SelectedIndex)
        End If


        curGame.plGameTree.clear()

        curGame.graph.Clear()

        ' This exit comes after the tree and graph were cleared, so a call made before the control
        ' is ready leaves both empty.
        If lblFontLarge.Font Is Nothing Then Exit Sub ' not running yet

        curGame.currentMn = -1
        temp = Split(message, "|")
        curGame.currentGameTreeNode = CInt(temp(1))
        For c = 2 To UBound(temp)
            If temp(c) <> "" And temp(c) <> "xx" Then
                curGame.plGameTree(CInt(Val(Piece(temp(c), "~", 1, 0)))) = temp(c)
            End If
            If c = 2 Then curGame.firstPosition = Piece(temp(c), "~", 14, 0)
        Next c

        ' Renders again for as long as a render had to enlarge the bitmap, capped at 100 passes.
        ' Any exception turns the background red and stops, leaving currentMove unchanged.
        For c = 1 To 100

            resizeFlag = False
            Try
                renderGameTree()
            Catch ex As Exception
                picGame1.BackColor = Color.Red
                Exit Sub
            End Try
            If Not resizeFlag Then Exit For
        Next c
        curGame.currentMove = ""
        ' Walks the current node's children through fields 6 and 5. The move text of the last
        ' child flagged as main continuation becomes currentMove; with no such child it stays "".
        If curGame.currentGameTreeNode <> -1 And curGame.plGameTree(curGame.currentGameTreeNode, 6) <> "" Then
            Dim ii As Integer = curGame.plGameTree(curGame.currentGameTreeNode, 6)
            Do While ii >= 0
                If Val(curGame.plGameTree(ii, 8)) = 1 Then
                    curGame.currentMove = curGame.plGameTree(ii, 2)
                End If
                ii = curGame.plGameTree(ii, 5)
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Only double-clicks on a PDN value label do anything: they open the tag editor. Nothing
    ''' happens unless frmInterface is connected.
    ''' </summary>
    Private Sub lblMove_DoubleClick(eventSender As Object, eventArgs As MouseEventArgs)
        'the passed index is to count the moves as new labels can be created
        Dim n As virtlab = eventSender
        Dim tmpInfo As lblInfo = n.NodeInfo
        If Not frmInterface.connected Then Exit Sub
        Dim treenode As Integer = tmpInfo.treenode
        If treenode = treeNodeSpecial.pdnInfoValue Then
            mnuComment_Click(eventSender, eventArgs)
        End If
    End Sub
    Private Sub lblMove_MouseDown(eventSender As Object, eventArgs As MouseEventArgs)
        'the passed index is to count the moves as new labels can be created
        Dim tmptreeNode As Integer
        Dim n As virtlab = eventSender
        Dim tmpInfo As lblInfo = n.NodeInfo
        If Not frmInterface.connected Then Exit Sub
        tmptreeNode = tmpInfo.treenode
        Dim index As Integer = tmpInfo.index
        ' Label 0 always maps to the root node, whatever node is stored in it.
        If index = 0 Then tmptreeNode = 0
        ' The middle button asks for a small preview of the node. Other buttons jump to it,
        ' including negative header values, and then raise mainCheckAnalyse.
        If eventArgs.Button = Windows.Forms.MouseButtons.Middle Then

            frmInterface.sendDragon("showsmall " & tmptreeNode)
        Else
            frmInterface.sendDragon("jumptonode " & tmptreeNode)

            RaiseEvent mainCheckAnalyse()
            If eventArgs.Button = Windows.Forms.MouseButtons.Right Then
                ' A right-click on a label with node -1 shows no menu. On header values (-2) the
                ' menu opens with the tree-only items hidden, which leaves the comment item for
                ' editing the tag.
                If tmptreeNode <> -1 Then
                    mnuPromote.Visible = (tmptreeNode >= 0)
                    mnuDelVariant.Visible = (tmptreeNode >= 0)
                    mnuShowDebugBoard.Visible = (tmptreeNode >= 0)
                    menu.Show(picGame1, eventArgs.Location)
                Else
                End If
            Else
            End If

        End If
    End Sub

    ''' <summary>
    ''' Moves the highlight: it restores the old label's colours from NodeInfo, paints the new one
    ''' white on blue, and scrolls Panel1 when the label is out of view.
    ''' </summary>
    Private Sub selectLabel(ByRef Index As Integer)
        If lastLbl >= 0 Then
            lblMove(lastLbl).ForeColor = lblMove(lastLbl).NodeInfo.color
            lblMove(lastLbl).BackColor = picGame1.BackColor
            lblMove(lastLbl).NodeInfo.selected = False
            If lastLbl <= virtlab.lastVisible Then lblMove(lastLbl).Refresh()
        End If
        lastLbl = Index

        lblMove(Index).BackColor = Color.FromArgb(64, 96, 255)
        lblMove(Index).ForeColor = Color.White
        lblMove(Index).NodeInfo.selected = True
        If lastLbl <= virtlab.lastVisible Then lblMove(Index).Refresh()
        If picGame1.Height > Panel1.Height Then
            Dim visibleTop As Integer = Panel1.VerticalScroll.Value
            Dim visibleBottom As Integer = visibleTop + Panel1.Height
            If lblMove(Index).Top + lblMove(Index).Height > visibleBottom Or lblMove(Index).Top < visibleTop Then
                ' Puts the label about halfway down the view, clamped to the scroll range. For
                ' example, Top 800 with a 400-pixel panel scrolls to 600.
                Panel1.VerticalScroll.Value = Math.Min(Math.Min(Math.Max(0, lblMove(Index).Top - 0.5 * Panel1.Height), picGame1.Height), Panel1.VerticalScroll.Maximum)
            End If
        End If
        picGame1.Refresh()
    End Sub

    Public Function rescueFile() As String
        rescueFile = getDataDir() & "\" & ModTranslate.tr("lastGame.pdn", "", "", "", "", "", "")
    End Function

    ''' <summary>
    ''' Writes the game to the rescue file without a dialog: machine comments kept, file
    ''' overwritten, Unicode text.
    ''' </summary>
    Public Function saveRescue() As Boolean
        Dim fileName As String = rescueFile()
        saveRescue = True
        saveRescue = saveGame(fileName, True, False, True, False)

    End Function

    'this must be a string, because it is also used by frmAnalyseGame
    Public Function getPDNString(ByVal fm As String, Optional ByRef saveMachineComments As Boolean = True, Optional compatibilityMode As Boolean = False)
        ' pdnString is shared with addExport and recurseExportNode, so it must be reset here
        ' before any export step appends to it.
        pdnString = ""
        If fm = "HTML" Or fm = "PRINT" Then
            pdnString = pdnString & "<!-- exported by dragon draughts-->" & vbCrLf
        End If
        If curGame.pdnResult = "" Then curGame.pdnResult = "*"


        Dim fen As String
        ' PRINT writes plain translated "label: value" lines. PDN and HTML write tag pairs, using
        ' "????.??.??" and "?" when the date or round is empty.
        If fm = "PRINT" Then
            addExport(ModTranslate.tr("White", "", "", "", "", "", "") & ": " & curGame.pdnWhite, fm, False, False, True)
            addExport(ModTranslate.tr("Black", "", "", "", "", "", "") & ": " & curGame.pdnBlack, fm, False, False, True)
            addExport(ModTranslate.tr("Result", "", "", "", "", "", "") & ": " & curGame.pdnResult, fm, False, False, True)
        Else
            addExport("[White """ & curGame.pdnWhite & """]", fm, False, False, True)
            addExport("[Black """ & curGame.pdnBlack & """]", fm, False, False, True)
            If curGame.pdnResult = "" Then curGame.pdnResult = "*"
            addExport("[Result """ & curGame.pdnResult & """]", fm, False, False, True)
            If curGame.pdnDate <> "" Then
                addExport("[Date """ & curGame.pdnDate & """]", fm, False, False, True)
            Else
                addExport("[Date ""????.??.??""]", fm, False, False, True)
            End If
            If curGame.pdnTime <> "" Then
                addExport("[Time """ & curGame.pdnTime & """]", fm, False, False, True)
            End If
            addExport("[Event """ & curGame.pdnEvent & """]", fm, False, False, True)
            addExport("[Site """ & curGame.pdnSite & """]", fm, False, False, True)
            If curGame.pdnRound <> "" Then
                addExport("[Round """ & curGame.pdnRound & """]", fm, False, False, True)
            Else
                addExport("[Round ""?""]", fm, False, False, True)
            End If
        End If
        Dim j As Short, k As Short
        'Export FEN

        If curGame.firstPosition <> "bbbbbbbbbbbbbbbbbbbbeeeeeeeeeewwwwwwwwwwwwwwwwwwww" Then
            fen = ""
            If curGame.colorOfFirstMove = enGameColor.white Then fen = "W"
            If curGame.colorOfFirstMove = enGameColor.black Then fen = "B"

            ' Lists white squares, then black squares, in square order. For example, a white man
            ' on 31 and a white king on 45 give ":W31,K45". The string begins with the side to
            ' move, "W" or "B".
            For j = 0 To 1
                Dim o As Boolean = False
                If j = 0 Then fen = fen & ":W"
                If j = 1 Then fen = fen & ":B"
                For k = 1 To 50
                    Dim ch As String = Mid(curGame.firstPosition, k, 1)
                    If (ch = "w" Or ch = "W") And j = 0 Or (ch = "b" Or ch = "B") And j = 1 Then
                        If o Then fen = fen & ","
                        o = True
                        If ch = "W" Or ch = "B" Then
                            fen = fen & "K"
                        End If
                        fen = fen & k

                    End If
                Next k


            Next j

            addExport("[Fen """ & fen & """]", fm, False, False, True)
            ' When the root is the current node, PRINT output gets a diagram placeholder here.
            ' print or saveGame later replace it.
            If curGame.currentGameTreeNode = 0 And fm = "PRINT" Then
                addExport("*DIAGRAM*", fm, False, False, False)
            End If
        End If

        If saveMachineComments Then
        End If


        Dim sComment As String
        sComment = visualComment(clsGame.comment2unicode(curGame.plGameTree(0, 11)), 0, saveMachineComments)
        If sComment <> "" Then
            addExport(sComment, fm, True, False, False)
        End If


        'if there is no game to save, then omit the recursion
        If curGame.plGameTree.listCount > 0 Then recurseExportNode(0, True, True, False, fm, 0, saveMachineComments)


        ' The move text ends with "*". Compatibility mode writes the actual result instead.
        If Not compatibilityMode Then
            'normal pdn notation
            addExport("*", fm, False, False, False)
        Else
            addExport(curGame.pdnResult, fm, False, False, False)
        End If
        If fm = "PDN" Then
            pdnString = pdnString & vbCrLf
            pdnString = pdnString & vbCrLf
        ElseIf fm = "HTML" Or fm = "PRINT" Then
            pdnString = pdnString & "<br>" & vbCrLf
            pdnString = pdnString & "<br>" & vbCrLf
        End If
        Return pdnString
    End Function

    ''' <summary>
    ''' Saves PDN, or HTML when the name ends in .html or .htm. With no name it asks through the
    ''' save dialog, or in batch-analysis mode uses the analysis form's output name. It returns
    ''' False if there is no position, the dialog is cancelled or opening or writing fails; on
    ''' success the file is added to the recent list.
    ''' </summary>
    Public Function saveGame(ByRef filename As String, Optional ByRef saveMachineComments As Boolean = True, Optional ByRef append As Boolean = False, Optional ByVal exportUnicode As Boolean = True, Optional compatibilityMode As Boolean = False) As Boolean
        If curGame.firstPosition = "" Then Return False
        Dim fm As String = "PDN"
        If filename = "" Then
            If Not batchAnalyseMode Then
                frmMain.dialogSave.CheckPathExists = True
                frmMain.dialogSave.OverwritePrompt = False
                frmMain.dialogSave.Filter = ModTranslate.tr("Draughts game", "", "", "", "", "", "") & " (*.pdn)|*.pdn|" & ModTranslate.tr("Webpage", "", "", "", "", "", "") & " (*.html)|*.html"
                If frmMain.dialogSave.ShowDialog() <> DialogResult.OK Then Return False
                filename = frmMain.dialogSave.FileName
            Else
                filename = frmAnalyseGame.lblOutfile.Text
            End If
        End If
        If filename = "" Then Return False
        If Strings.Right(LCase(filename), 5) = ".html" Or Strings.Right(LCase(filename), 4) = ".htm" Then
            fm = "HTML"
        End If

        pdnString = getPDNString(fm, saveMachineComments, compatibilityMode)

        'Remove the internal diagram marker
        pdnString = Replace(pdnString, "*DIAGRAM*", "")

        If exportUnicode Then
            Try
                My.Computer.FileSystem.WriteAllText(filename, pdnString, append)
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
        Else

            ' This path writes with the VB file-number functions, adding a trailing blank line
            ' that the Unicode path does not add.
            Dim fnum As Short = FreeFile()
            Try
                If append Then
                    FileOpen(fnum, filename, OpenMode.Append)
                Else
                    FileOpen(fnum, filename, OpenMode.Output)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                Return False
            End Try
            PrintLine(fnum, pdnString)
            PrintLine(fnum, "")
            FileClose(fnum)
        End If

        addToRecent(filename)
        Return True
    End Function
    ''' <summary>
    ''' Builds a six-digit upper-case hex colour, padding each channel to two digits. RGB(0, 128,
    ''' 64) gives "008040".
    ''' </summary>
    Private Function hexcol(ByRef c As Color) As String
        Dim s As String
        s = c.R.ToString("X")
        If Len(s) = 1 Then s = "0" & s
        hexcol = s

        s = c.G.ToString("X")
        If Len(s) = 1 Then s = "0" & s
        hexcol = hexcol & s

        s = c.B.ToString("X")
        If Len(s) = 1 Then s = "0" & s
        hexcol = hexcol & s
    End Function

    ''' <summary>
    ''' Appends one token and a space to pdnString. In PDN, comments are wrapped in braces. In HTML
    ''' and PRINT, each token is wrapped in a font tag: option colour 2 for move numbers, 4 for
    ''' comments, 3 for everything else. addnewline then adds CRLF, or "&lt;br&gt;" plus CRLF.
    ''' </summary>
    Private Sub addExport(s As String, ByRef fm As String, ByRef iscomment As Boolean, ByRef ismovenumber As Boolean, Optional ByRef addnewline As Boolean = False)
        If iscomment And s <> "" Then
            If fm = "PDN" Then
                s = "{" & s & "}"
            End If
        End If

        If fm = "HTML" Or fm = "PRINT" Then
            'now we need to translate things to html code
            If ismovenumber Then
                s = "<font color=#" & hexcol(frmOptions.lblColor(2).BackColor) & ">" & s & "</font>"
            ElseIf iscomment Then
                s = "<font color=#" & hexcol(frmOptions.lblColor(4).BackColor) & ">" & s & "</font>"
            Else
                s = "<font color=#" & hexcol(frmOptions.lblColor(3).BackColor) & ">" & s & "</font>"
            End If
        End If

        If fm = "PDN" Then
            pdnString = pdnString & s & " "
        End If

        If fm = "HTML" Or fm = "PRINT" Then
            pdnString = pdnString & s & " "
        End If

        If addnewline Then
            If fm = "PDN" Then pdnString = pdnString & vbCrLf
            If fm = "HTML" Or fm = "PRINT" Then pdnString = pdnString & "<br>" & vbCrLf


        End If
    End Sub
    ''' <summary>
    ''' Mirrors recurseRenderNode for export. It reads fields with plGameTree(node, k) instead of
    ''' splitting, and it writes the bracketed variations only when the export-variations option is
    ''' checked.
    ''' </summary>
    Private Sub recurseExportNode(ByRef node As Integer, ByRef mainLine As Boolean, ByRef recurse As Boolean, ByRef showmove As Boolean, ByRef fm As String, ByRef treeLevel As Integer, ByRef saveMachineComments As Boolean)
        Dim wrongmove As Boolean
        Dim varlist As New clsList
        Dim firstvar As Integer
        Dim temp As String
        Dim nextvar As Integer
        Dim f As String
        Dim varIndex As Integer
        Dim tagStart As Short
        Dim tagEnd As Short
        Dim exportShahahFlag As Boolean
        ' Enables the position links and position tags below whenever the "-shahcom" command
        ' option is present.
        exportShahahFlag = (checkCommand("-shahcom") <> "undeF")


        If Val(curGame.plGameTree(node, 8)) = 1 Then wrongmove = True
        Dim mn As Integer
        Dim moveposition As String
        If showmove Then
            mn = CInt(Val((curGame.plGameTree(node, 12))) + (curGame.colorOfFirstMove))
            ' PRINT lays out each move pair as a floated half-width block. Each first move closes
            ' the previous row and opens a new one.
            If fm = "PRINT" And mn Mod 2 = 1 Then
                'export is a n column format.
                exportClosingDiv = "<div style='clear: both;'>"
                pdnString += exportClosingDiv
                pdnString += "<div style='float: left; width:50%; clear:both;'>"
            ElseIf fm = "HTML" Then
                pdnString += "<div style=''>"
            Else
                'strange.
            End If
            ' At the top level, plies 9, 17, 25 and so on start a new text line, which gives four
            ' full moves per line.
            If mn Mod 8 = 1 And mn > 1 And treeLevel = 0 Then pdnString = pdnString & vbCrLf
            If mn Mod 2 = 1 Then
                addExport((mn + 1) / 2 & ".", fm, False, True)
            End If
            f = curGame.plGameTree(node, 2)
            If exportShahahFlag And fm = "HTML" Then
                'translate move into Shashi-Code
                moveposition = curGame.plGameTree(node, 14)
                moveposition = Replace(moveposition, "B", "X")
                moveposition = Replace(moveposition, "b", "x")
                moveposition = Replace(moveposition, "W", "O")
                moveposition = Replace(moveposition, "w", "o")
                moveposition = Replace(moveposition, "e", "-")

                f = "<a href=http://www.fmjd.org/dias2/diafun.php?design=shashki&position=" & moveposition & " target=board>" & curGame.plGameTree(node, 2) & "</a>"
                addExport(f, fm, False, False, False)
            Else
                addExport(f, fm, False, False, False)
            End If
            If exportShahahFlag And fm = "HTML" Then pdnString += "</a>"
            f = ""
            If curGame.plGameTree(node, 11) <> "" Then
                f = clsGame.comment2unicode(curGame.plGameTree(node, 11))
                ' Uses the same "[%...]" tag removal as visualComment, applied to the raw comment.
                If Not saveMachineComments Then
                    'remove pixel information from comment
                    Do While InStr(f, "[%") > 0
                        tagStart = InStr(f, "[%")
                        tagEnd = InStr(tagStart, f, "]")
                        If tagEnd = 0 Then
                            f = Strings.Left(f, tagStart - 1)
                            Exit Do
                        End If
                        f = Strings.Left(f, tagStart - 1) & Mid(f, tagEnd + 1)
                    Loop
                End If
            End If

            'Patch for machine-generated analyses with clk information:
            If Val(curGame.plGameTree(node, 13)) >= 0 And frmOptions.chkExportEngine.CheckState = CheckState.Checked And fm = "PDN" Then
                If InStr(f, "[%clk ") <= 0 Then
                    f = "[%clk " & asClock(curGame.plGameTree(node, 13)) & "]" & f
                End If

            End If

            If exportShahahFlag And fm = "PDN" And frmOptions.chkExportEngine.CheckState = CheckState.Checked Then
                moveposition = curGame.plGameTree(node, 14)
                moveposition = Replace(moveposition, "B", "X")
                moveposition = Replace(moveposition, "b", "x")
                moveposition = Replace(moveposition, "W", "O")
                moveposition = Replace(moveposition, "w", "o")
                moveposition = Replace(moveposition, "e", "-")
                f = "[%diapos " & moveposition & "]" & f
            End If
            If f <> "" Then
                addExport(f, fm, True, False, False)
            End If

            If fm = "PRINT" Then
                pdnString += "</div>" 'next column
            End If

            ' For the current node in PRINT, a diagram placeholder closes the cell. On the first
            ' move of a pair the pending row-clearing div follows it.
            If node = curGame.currentGameTreeNode And fm = "PRINT" Then
                If mn Mod 2 = 0 Then
                    pdnString += "</div>*DIAGRAM*"
                Else
                    pdnString += "</div>*DIAGRAM*" & exportClosingDiv
                End If

            Else
                ' For HTML and PRINT, the second move of a pair closes its block here.
                If (mn + 1) Mod 2 = 1 And (fm = "HTML" Or fm = "PRINT") Then
                    pdnString += "</div>" & vbCrLf
                End If
            End If

            'either the end of the table or a single cell
        End If

        If Not recurse Then Exit Sub 'this is the first element of a subbranch
        firstvar = Val(curGame.plGameTree(node, 6))
        If firstvar = -1 Then Exit Sub

        nextvar = -1
        If firstvar >= 0 Then
            temp = CStr(firstvar)
            Do While (Val(temp) >= 0)
                'collect list of nodes which are varnodes to the current node
                If temp = "" Then
                    MsgBox("Broken Tree")
                    Exit Sub
                End If
                If Val(curGame.plGameTree(CInt(Val(temp)), 8)) = 1 Then
                    nextvar = CInt(temp)
                Else
                    varlist.addItem(temp & varlist.separator & curGame.plGameTree(CInt(Val(temp)), 9))
                End If
                temp = curGame.plGameTree(CInt(Val(temp)), 5)
            Loop
        End If

        'first: print all subvariations, if any

        If varlist.listCount > 0 Then
            ' As in rendering, the continuation's move is written before its alternatives, and its
            ' subtree after them. This still happens when variations are not exported.
            If nextvar >= 0 Then recurseExportNode(nextvar, wrongmove And mainLine, False, True, fm, treeLevel, saveMachineComments)


            If frmOptions.chkExportVar.CheckState = CheckState.Checked Then

                addExport("(", fm, False, False, False)

                'label creation must not(!!!) depend on current value of connected conditions
                'Otherwise there is some black magic to solve

                For varIndex = 0 To varlist.listCount - 1
                    ' From the second variation on, the brackets are closed and reopened, so each
                    ' alternative is its own parenthesised group.
                    If varIndex > 0 Then
                        temp = ") ("
                        addExport(ModTranslate.tr(temp, Chr(65 + varIndex), "", "", "", "", ""), fm, False, False, False)
                    End If

                    recurseExportNode(CInt(varlist(varIndex, 1)), False, True, True, fm, treeLevel + 1, saveMachineComments)
                Next varIndex
                addExport(")", fm, False, False, False)
            End If
            If nextvar >= 0 Then recurseExportNode(nextvar, wrongmove And mainLine, True, False, fm, treeLevel, saveMachineComments)
        Else
            recurseExportNode(nextvar, wrongmove And mainLine, True, True, fm, treeLevel, saveMachineComments)
        End If

    End Sub
    ''' <summary>
    ''' Splits seconds into zero-padded h:m:s. For example, 3725 gives h = 1, m = 2, s = 5, written
    ''' "01:02:05".
    ''' </summary>
    Private Function asClock(ByRef v As Single) As String
        Dim h As Short, m As Short, s As Short
        h = CInt(Int(v / 3600))
        m = CInt(Int((v - 3600 * h) / 60))
        s = CInt(Int(v - 3600 * h - 60 * m))
        asClock = Format(h, "00") & ":" & Format(m, "00") & ":" & Format(s, "00")
    End Function

    Private Sub txtOutput_MouseDown(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub mnuShowDebugBoard_Click(sender As Object, e As EventArgs) Handles mnuShowDebugBoard.Click
        Dim tmptreeNode As Integer
        ' Uses lastLbl, which picGame1_MouseDown set to the label under the click.
        Dim tmpInfo As lblInfo = lblMove(lastLbl).NodeInfo
        If Not frmInterface.connected Then Exit Sub
        tmptreeNode = tmpInfo.treenode
        frmInterface.sendDragon("showsmall " & tmptreeNode)
    End Sub

    Private Sub mnuDelVariant_Click(sender As System.Object, e As System.EventArgs) Handles mnuDelVariant.Click
        RaiseEvent mainDelVariant(sender, e)
    End Sub

    Private Sub mnuPromote_Click(sender As System.Object, e As System.EventArgs) Handles mnuPromote.Click
        RaiseEvent mainPromote(sender, e)
    End Sub

    Private Sub mnuComment_Click(sender As System.Object, e As System.EventArgs) Handles mnuComment.Click
        ' Opens the editor just below the clicked label and keeps it inside the screen's working
        ' area.
        Dim p As Point = picGame1.PointToScreen(New Point(lblMove(lastClickedLabel).Left, lblMove(lastClickedLabel).Top + lblMove(lastClickedLabel).Height + 2))
        frmComment.StartPosition = FormStartPosition.Manual
        frmComment.Location = p
        If frmComment.Right > Screen.FromPoint(p).WorkingArea.Width Then
            frmComment.Left = Screen.FromPoint(p).WorkingArea.Width - frmComment.Width
        End If
        If frmComment.Bottom > Screen.FromPoint(p).WorkingArea.Height Then
            frmComment.Top = Screen.FromPoint(p).WorkingArea.Height - frmComment.Height
        End If
        ' For header values the editor loads and stores that PDN tag directly, then redraws the
        ' tree and the board. Every other label raises mainComment to the owning form.
        If lblMove(lastLbl).NodeInfo.treenode = treeNodeSpecial.pdnInfoValue Then
            Dim t As String = curGame.getPdnTag(lblMove(lastLbl).NodeInfo.pdnType)
            frmComment.Text1.Text = t
            frmComment.Text1.SelectAll()

            frmComment.ShowDialog()
            'handle event
            curGame.setPdnTag(lblMove(lastLbl).NodeInfo.pdnType, Trim(frmComment.comment))
            renderGameTree()
            board.drawBoard(False)
        Else
            RaiseEvent mainComment(sender, e)
        End If
    End Sub

    Private Sub picGame1_Click(sender As Object, e As EventArgs) Handles picGame1.Click

    End Sub

    Private Sub menu_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles menu.Opening

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    Private Sub Panel1_Scroll(sender As Object, e As ScrollEventArgs) Handles Panel1.Scroll

    End Sub

    Private Property showPdnInfo As Boolean = True
    ''' <summary>
    ''' A date with three dot-separated parts is read as year.month.day and shown in the current
    ''' culture's short date format. The unknown placeholder becomes "?", parts that do not form a
    ''' date give "", and any other text is passed through unchanged.
    ''' </summary>
    Private Function translatePdnDate(pdnDate As String) As String
        'translate the date into another format

        Dim tmpdate As Date
        If pdnDate = "????.??.??" Then
            translatePdnDate = "?"
            Exit Function
        End If
        If pieceLen(pdnDate, ".") = 3 Then
            Try
                tmpdate = New Date(CInt(Piece(pdnDate, ".", 1, 0)), CInt(Piece(pdnDate, ".", 2, 0)), CInt(Piece(pdnDate, ".", 3, 0)))
            Catch ex As Exception
                translatePdnDate = ""
                Exit Function
            End Try
            translatePdnDate = tmpdate.ToString("d")

            Exit Function
        Else
            translatePdnDate = pdnDate
        End If

    End Function
    Private Function showAsTable() As Boolean
        'print as simple table with increased font size
        If forceShowVariants Then Return False
        Return frmOptions.chkPdnAsTable.Checked
    End Function
    ''' <summary>
    ''' Builds a printable page around the PRINT export and writes it to a temp file. Each diagram
    ''' placeholder becomes an image of the board saved to a temp PNG. The page is then sent to the
    ''' shell "Print" verb, and a result of 32 or less counts as failure and offers to open the page
    ''' instead.
    ''' </summary>
    Public Sub print()
        Dim s As String, t As String = ""
        Dim s1 As String = IO.Path.GetTempFileName + ".png"
        s = getPDNString("PRINT", False, False)
        t = "<html><body><div style='width:50%;'>" & s
        t = t & "</div>"
        t = t & "</body></html>"

        t = Replace(t, "*DIAGRAM*", "<div style='clear: both; padding-top: 10px;  padding-bottom: 10px;'>" &
                      "<img width=100% src=""" & New Uri(s1).AbsoluteUri & """>" &
                      "</div>")

        board.bd.saveToFile(s1)
        Dim tmphtm As String = IO.Path.GetTempFileName + ".htm"
        Try
            My.Computer.FileSystem.WriteAllText(tmphtm, t, False)
            If frmMain.ShellExecute(IntPtr.Zero, "Print", tmphtm, "", IO.Directory.GetDirectoryRoot(tmphtm), 2).ToInt32() <= 32 Then
                If MsgBox(ModTranslate.tr("Printing failed. Open file in browser?", "", "", "", "", "", ""), MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Process.Start(tmphtm)
                End If
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub picGame1_DoubleClick(sender As Object, e As EventArgs) Handles picGame1.DoubleClick
        ' Only indexes above 0 and no higher than lastLbl go on to the double-click handler.
        If lastClickedLabel > 0 And lastClickedLabel <= lastLbl Then
            lblMove_DoubleClick(lblMove(lastClickedLabel), e)
        End If
    End Sub
    Private Sub picGame1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picGame1.MouseDown
        ' Takes focus so later arrow keys reach ctlGame_KeyDown.
        Focus()
        'find the label under the cursor:
        For i = 0 To virtlab.lastVisible
            If e.X >= lblMove(i).Left And e.X < lblMove(i).Left + lblMove(i).Width _
              AndAlso e.Y >= lblMove(i).Top And e.Y <= lblMove(i).Top + lblMove(i).Height Then
                lastClickedLabel = i
                lastLbl = lastClickedLabel
                lblMove_MouseDown(lblMove(i), e)
            End If
        Next


        If e.Button = MouseButtons.Left Then mouseisdown = True

    End Sub
    Private Sub picGame1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picGame1.MouseMove
        ' While the left button is held, moving over a label acts as pressing it, so dragging
        ' across moves steps through them.
        If mouseisdown Then
            'find the label under the cursor 
            Dim i As Integer
            For i = 0 To virtlab.lastVisible
                If e.X >= lblMove(i).Left And e.X < lblMove(i).Left + lblMove(i).Width _
                  AndAlso e.Y >= lblMove(i).Top And e.Y <= lblMove(i).Top + lblMove(i).Height Then
                    lblMove_MouseDown(lblMove(i), e)
                End If
            Next
        End If
    End Sub
    Private Sub picGame1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picGame1.MouseUp
        mouseisdown = False
    End Sub

    '########################################################
    Private Sub cmdVert_Click(sender As Object, e As EventArgs) Handles cmdVert.Click
        frmOptions.chkPdnAsTable.Checked = True
        frmOptions.saveOrientation()
        showOrientation()
    End Sub
    ''' <summary>
    ''' The framed button shows the saved orientation. The MouseMove handlers frame a button while
    ''' it is hovered, and MouseLeave puts back the saved state.
    ''' </summary>
    Private Sub showOrientation()
        If frmOptions.chkPdnAsTable.Checked Then
            cmdVert.BorderStyle = BorderStyle.FixedSingle
            cmdHor.BorderStyle = BorderStyle.None
        Else
            cmdVert.BorderStyle = BorderStyle.None
            cmdHor.BorderStyle = BorderStyle.FixedSingle
        End If

    End Sub
    Private Sub cmdHor_Click(sender As Object, e As EventArgs) Handles cmdHor.Click
        frmOptions.chkPdnAsTable.Checked = False
        frmOptions.saveOrientation()
        showOrientation()

    End Sub
    Private Sub cmdVert_MouseLeave(sender As Object, e As EventArgs) Handles cmdVert.MouseLeave
        showOrientation()
    End Sub
    Private Sub cmdVert_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdVert.MouseMove
        cmdVert.BorderStyle = BorderStyle.FixedSingle
    End Sub

    Private Sub cmdHor_MouseLeave(sender As Object, e As EventArgs) Handles cmdHor.MouseLeave
        showOrientation()
    End Sub
    Private Sub cmdHor_MouseMove(sender As Object, e As MouseEventArgs) Handles cmdHor.MouseMove
        cmdHor.BorderStyle = BorderStyle.FixedSingle
    End Sub

    ''' <summary>
    ''' Marks every cached font and width as stale, so the next render measures each label again
    ''' with the current fonts.
    ''' </summary>
    Public Sub onChangeGraphicOptions()
        If lblMove Is Nothing Then Exit Sub
        For Each n In lblMove
            n.computedFieldsValid = False
        Next
    End Sub
End Class
