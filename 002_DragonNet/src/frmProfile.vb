''' <summary>
''' Keeps a list of profile names as one "|"-joined string under the "profile" section of the
''' application's settings. Load splits it into ListBox1, Add and Delete change the list in memory,
''' and Save joins it back and writes it. Delete also calls settings.deleteProfile at once for the
''' removed name, without waiting for Save.
''' </summary>
Public Class frmProfile
    Private WithEvents formbase As New clsFormBase(Me, True)

    Private Sub frmProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Empty parts, such as those left by doubled separators, are skipped below.
        Dim s() As String = Split(GetSetting(My.Application.Info.Title, "profile", "list", ""), "|")

        ListBox1.Items.Clear()

        For i As Integer = 0 To s.GetUpperBound(0)
            If s(i) <> "" Then
                ListBox1.Items.Add(s(i))
            End If
        Next i

        If ListBox1.Items.Count > 0 Then
            ListBox1.SelectedIndex = 0
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim idx As Integer = ListBox1.SelectedIndex
        Dim s As String

        If ListBox1.SelectedIndex >= 0 Then
            s = CStr(ListBox1.Items(ListBox1.SelectedIndex))
            ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
            settings.deleteProfile(s)
        End If
        ' idx is read before removal, so the item that moves up into that slot becomes selected.
        ' Deleting the last of three items leaves idx 2 equal to Count 2, so nothing is selected.
        If idx < ListBox1.Items.Count Then
            ListBox1.SelectedIndex = idx
        End If

    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' "|" separates the names in the stored list, so a name holding it is not added.
        If Trim(txtAdd.Text) <> "" And InStr(txtAdd.Text, "|") = 0 Then
            ListBox1.Items.Add(txtAdd.Text)
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim o As String
        Dim l As String = ""

        ' Items "a" and "b" give "a|b". An empty list stores an empty string.
        For Each o In ListBox1.Items
            If l <> "" Then
                l = l & "|"
            End If
            l = l & o
        Next o
        SaveSetting(My.Application.Info.Title, "profile", "list", l)
        ' Ends ShowDialog (a modal form hidden with Hide leaves its owner disabled under Mono); the
        ' form instance is kept.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub TableLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class
