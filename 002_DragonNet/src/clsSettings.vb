' Reads and stores values through the Visual Basic registry settings functions under the
' application title, naming each section profile-section, such as "test-options" for profile test
' and section options.
Imports Microsoft.VisualBasic.ApplicationServices

Public Class clsSettings

    ''' Each profile keeps its settings in its own sections, so test profiles can be removed again.
    Public Property profile As String

    Public Sub New(Optional profile As String = "default")
        Me.profile = profile
    End Sub

    Public Function getValue(section As String, key As String, Optional defaultValue As String = "") As String
        Return GetSetting(My.Application.Info.Title, profile & "-" & section, key, defaultValue)
    End Function

    Public Sub setValue(section As String, key As String, value As String)
        SaveSetting(My.Application.Info.Title, profile & "-" & section, key, value)
    End Sub

    Public Sub deleteProfile(profilename)
        Dim s(,) As String = GetAllSettings(My.Application.Info.Title, profilename & "-options")
        ' GetAllSettings gives Nothing when the section holds no values; only the options section
        ' is cleared, and s(i, 0) is each key name.
        If s Is Nothing Then Return
        For i = 0 To s.GetUpperBound(0)
            DeleteSetting(My.Application.Info.Title, profilename & "-options", s(i, 0))
        Next

    End Sub

End Class
