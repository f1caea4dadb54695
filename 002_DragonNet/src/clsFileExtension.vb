''' <summary>
''' The association of a file extension with this program, in the user's part of the registry.
''' </summary>
Public Class clsFileExtension
    Private extension As String
    Private progId As String

    Public Sub New(extension As String)
        Me.extension = extension
        progId = My.Application.Info.Title & extension
    End Sub

    Public ReadOnly Property isOwnedByMe As Boolean
        Get
            Return CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Classes\" & extension, "", "")) = progId
        End Get
    End Property

    Public Sub claimExtension()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Classes\" & extension, "", progId)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Classes\" & progId & "\shell\open\command", "",
                                      """" & Application.ExecutablePath & """ ""%1""")
    End Sub
End Class
