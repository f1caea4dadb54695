''' <summary>
''' When OK is clicked, sets language to English, then to the checked option's language, so a later
''' checked option wins. It then saves that choice with SaveSetting under the application title's
''' "options" section, and closes the form.
''' </summary>
Friend Class frmSelectLanguage
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        language = enLanguage.english
        If optLang1.Checked Then language = enLanguage.english
        If optLang2.Checked Then language = enLanguage.dutch
        If optLang3.Checked Then language = enLanguage.french
        If optLang4.Checked Then language = enLanguage.lithuanian
        If optLang5.Checked Then language = enLanguage.russian
        SaveSetting(My.Application.Info.Title, "options", "language", language)
        Me.Close()
    End Sub

End Class
