''' <summary>
''' Builds a vertical menu of clickable labels, one per option, and tracks one label as the
''' selection. addOption stacks each new label under the last and grows the control to fit it.
''' Hovering, clicking, selectItem, selectUp and selectDown all route through repaint to recolour
''' every row. Clicks and the up/down moves raise itemSelected with the row's tag, while selectItem
''' changes the selection without raising it.
''' </summary>
Public Class ctlOptionMenu
    Dim Count As Integer
    Dim labelHeight As Integer
    Dim lbl As New List(Of Label)
    Public selectedItem As Label = Nothing
    Public Event itemSelected(id As String)

    Sub addOption(Text As String, tag As String)
        Dim l As New Label
        labelHeight = 22 * modMain.dpiFactor(Me)
        lbl.Add(l)
        l.Text = "    " & Text
        l.Tag = tag


        l.Left = 0
        ' Rows are spaced labelHeight plus one pixel apart, so with a dpiFactor of 1 the third row
        ' starts at 2 * 23 = 46.
        l.Top = (lbl.Count - 1) * (labelHeight + 1)
        l.Height = labelHeight
        l.Width = Me.Width
        l.Visible = True
        l.Font = Me.Font
        l.ForeColor = Color.White
        l.BackColor = Color.Gray
        ' This font replaces the control's font assigned a few lines above.
        l.Font = New Font("Verdana", 12, FontStyle.Bold)
        l.TextAlign = ContentAlignment.MiddleLeft
        Me.Height = l.Bottom
        Me.Controls.Add(l)

        AddHandler l.MouseMove, AddressOf label_mousemove
        AddHandler l.MouseLeave, AddressOf label_mouseleave
        AddHandler l.Click, AddressOf label_click
    End Sub

    Private Sub label_mousemove(sender As Object, e As MouseEventArgs)
        repaint(sender)

    End Sub


    Private Sub label_mouseleave(sender As Object, e As EventArgs)
        repaint(Nothing)
    End Sub

    Private Sub repaint(sender As Object)
        For i = 0 To lbl.Count - 1
            ' The selected row stays orange even under the mouse, the hovered row turns light
            ' gray, and every other row is mid gray.
            If selectedItem Is lbl(i) Then
                lbl(i).BackColor = Color.FromArgb(192, 112, 64)
            ElseIf sender Is lbl(i) Then
                lbl(i).BackColor = Color.FromArgb(192, 192, 192)
            Else
                lbl(i).BackColor = Color.FromArgb(128, 128, 128)
            End If
        Next
    End Sub

    Sub selectItem(Tag As String)
        For i = 0 To lbl.Count - 1
            ' If tags repeat, the last match wins; if none matches, the old selection stays.
            If Tag = lbl(i).Tag Then
                selectedItem = lbl(i)
            End If
        Next
        repaint(Nothing)
    End Sub


    Private Sub label_click(sender As Object, e As EventArgs)
        ' As in selectUp, the clicked row is selected and painted before handlers of itemSelected run.
        selectedItem = sender
        repaint(sender)
        RaiseEvent itemSelected(sender.tag)
    End Sub

    Sub selectUp()

        Dim previousTag As String = ""
        Dim previousObject As Label = Nothing
        For Each l In lbl
            ' Nothing changes when the first row is selected or nothing is selected.
            If l Is selectedItem Then
                If previousTag <> "" Then
                    selectedItem = previousObject
                    repaint(Nothing)
                    RaiseEvent itemSelected(previousTag)
                    Exit Sub
                End If

            End If
            previousTag = l.Tag
            previousObject = l
        Next


    End Sub

    Sub selectDown()

        Dim goNext As Boolean = False

        For Each l In lbl
            ' goNext is set on the previous pass, so the row after the selected one is chosen; the
            ' last row or no selection does nothing.
            If goNext Then
                selectedItem = l
                repaint(Nothing)
                RaiseEvent itemSelected(l.Tag)
                Exit Sub
            End If
            If l Is selectedItem Then
                goNext = True
            End If
        Next

    End Sub


    Private Sub ctlOptionMenu_LostFocus(sender As Object, e As EventArgs) Handles Me.LostFocus
        ' Repainting with no sender clears the hover colour but keeps the selection colour.
        repaint(Nothing)
    End Sub

    Private Sub ctlOptionMenu_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        repaint(Nothing)
    End Sub
End Class
