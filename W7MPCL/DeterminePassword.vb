Imports System.Security.Cryptography
Imports System.Text
Imports Microsoft.Win32

''' <summary>The startup password, kept in the registry as a SHA-256 hash.</summary>
Public NotInheritable Class DeterminePassword
    Private Const PasswordValue As String = "Password"

    ''' <summary>True when the password matches the stored one; with none stored, only an empty one does.</summary>
    Public Shared Function PwdIsRight(ByVal password As String) As Boolean
        ' With no hash stored, or an empty value, only the empty password passes, so the check
        ' lets everyone in until WriteRegPwd has run.
        If Not IsSet() Then Return password = ""
        ' Both sides come from Hash, so a stored value in any other form never matches.
        Return StoredHash() = Hash(password)
    End Function

    Public Shared Sub WriteRegPwd(ByVal password As String)
        ' CreateSubKey opens the key or creates it, so this works before the key exists.
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(SoftwareInfo.LicenceKey)
            key.SetValue(PasswordValue, Hash(password))
        End Using
    End Sub

    Public Shared Sub RemoveRegPwd()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(SoftwareInfo.LicenceKey)
            ' False makes removing an absent value no error; afterwards IsSet gives False.
            key.DeleteValue(PasswordValue, False)
        End Using
    End Sub

    Friend Shared Function IsSet() As Boolean
        Return StoredHash() <> ""
    End Function

    Private Shared Function StoredHash() As String
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(SoftwareInfo.LicenceKey)
            If key Is Nothing Then Return ""
            Return CStr(key.GetValue(PasswordValue, ""))
        End Using
    End Function

    Private Shared Function Hash(ByVal password As String) As String
        Using sha As SHA256 = SHA256.Create()
            ' The SHA-256 of the UTF-8 bytes as 64 uppercase hex digits, with BitConverter's
            ' dashes removed.
            Return BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(password))).Replace("-", "")
        End Using
    End Function
End Class
