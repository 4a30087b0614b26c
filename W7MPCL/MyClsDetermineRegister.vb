Imports System.Globalization
Imports Microsoft.Win32

''' <summary>
''' The licence: a registration code that the licence server accepts, or else the trial, counted
''' from the first run and kept in the registry.
''' </summary>
Public NotInheritable Class MyClsDetermineRegister
    Friend Const Expired As String = "EXPLOSION"
    Private Const FirstRunValue As String = "FirstRun"
    Private Const CodeValue As String = "Code"
    Private Const NameValue As String = "Name"

    ''' <summary>
    ''' "UK" for a registration the licence server accepts; otherwise the trial state: the whole
    ''' days used so far, or "EXPLOSION" once the trial is over.
    ''' </summary>
    Public Shared Function DetermineRegistered() As String
        If StoredCode() <> "" AndAlso LicenceServer.Accepts(StoredCode(), GetRegName()) Then Return "UK"
        Return TrialState(Date.Today)
    End Function

    ''' <summary>Starts the trial on the first call; a first-run date that can't be read counts as expired.</summary>
    Friend Shared Function TrialState(ByVal today As Date) As String
        Dim firstRun As Date
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(SoftwareInfo.LicenceKey)
            Dim stored As Object = key.GetValue(FirstRunValue)
            If stored Is Nothing Then
                firstRun = today
                key.SetValue(FirstRunValue, today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
            ElseIf Not Date.TryParseExact(CStr(stored), "yyyy-MM-dd", CultureInfo.InvariantCulture, DateTimeStyles.None, firstRun) Then
                Return Expired
            End If
        End Using
        Dim used As Integer = (today.Date - firstRun).Days
        If used < 0 OrElse used >= TrialDays.GetTrialDays() Then Return Expired
        Return used.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Stores the code only when the licence server accepts it.</summary>
    Public Shared Function WriteRegisterCode(ByVal code As String, ByVal userName As String) As Boolean
        If Not LicenceServer.Accepts(code, userName) Then Return False
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(SoftwareInfo.LicenceKey)
            key.SetValue(CodeValue, code)
            key.SetValue(NameValue, userName)
        End Using
        Return True
    End Function

    ''' <summary>
    ''' Asks the licence server about the stored code; with no code stored there is nothing to ask.
    ''' A refused code is removed.
    ''' </summary>
    Public Shared Function VerifyCodeFromSever() As Boolean
        If StoredCode() = "" Then Return True
        If LicenceServer.Accepts(StoredCode(), GetRegName()) Then Return True
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(SoftwareInfo.LicenceKey)
            key.DeleteValue(CodeValue, False)
            key.DeleteValue(NameValue, False)
        End Using
        Return False
    End Function

    Public Shared Function GetRegName() As String
        Return StoredValue(NameValue)
    End Function

    Private Shared Function StoredCode() As String
        Return StoredValue(CodeValue)
    End Function

    Private Shared Function StoredValue(ByVal name As String) As String
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(SoftwareInfo.LicenceKey)
            If key Is Nothing Then Return ""
            Return CStr(key.GetValue(name, ""))
        End Using
    End Function
End Class
