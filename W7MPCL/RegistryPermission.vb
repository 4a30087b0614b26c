Imports System.Security.AccessControl
Imports System.Security.Principal
Imports Microsoft.Win32

''' <summary>
''' Access rights and owners of registry keys. Where the registry keeps no access control (as
''' Mono's does not), a key counts as accessible when it can be opened for writing.
''' </summary>
Public Class RegistryPermission
    ''' <summary>True when the key can be deleted (opened for writing).</summary>
    Public Shared Function CanDeleteRegistryKey(ByVal hive As RegistryKey, ByVal subKey As String) As Boolean
        Try
            Using key As RegistryKey = hive.OpenSubKey(subKey, True)
                Return key IsNot Nothing
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function CanDeleteRegistryKey(ByVal fullPath As String) As Boolean
        Dim subKey As String = Nothing
        Return CanDeleteRegistryKey(HiveOf(fullPath, subKey), subKey)
    End Function

    ''' <summary>Gives the current user full control of the key (or, with restore, takes it back); True when the key is then writable.</summary>
    Public Shared Function ChangeRegistrKeyPermission(ByVal hive As RegistryKey, ByVal subKey As String, ByVal restore As Boolean) As Boolean
        Dim rule As New RegistryAccessRule(WindowsIdentity.GetCurrent().Name, RegistryRights.FullControl, InheritanceFlags.ContainerInherit, PropagationFlags.None, AccessControlType.Allow)
        Try
            Using key As RegistryKey = hive.OpenSubKey(subKey, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.ChangePermissions Or RegistryRights.ReadKey)
                Dim security As RegistrySecurity = key.GetAccessControl()
                If restore Then security.RemoveAccessRule(rule) Else security.AddAccessRule(rule)
                key.SetAccessControl(security)
            End Using
        Catch ex As Exception
        End Try
        Return restore OrElse CanDeleteRegistryKey(hive, subKey)
    End Function

    Public Shared Function SetToAdminOwener(ByVal fullPath As String) As Boolean
        Return SetOwner(fullPath, New SecurityIdentifier(WellKnownSidType.BuiltinAdministratorsSid, Nothing))
    End Function

    Public Shared Function SetToTrustInstallerOwener(ByVal fullPath As String) As Boolean
        Return SetOwner(fullPath, New NTAccount("NT SERVICE", "TrustedInstaller"))
    End Function

    ''' <summary>Takes every access rule off the key, so no one can change it.</summary>
    Public Shared Function RemoveAllPermissions(ByVal fullPath As String) As Boolean
        Return ChangeSecurity(fullPath, Sub(security) security.SetAccessRuleProtection(True, False))
    End Function

    ''' <summary>Lets the key inherit its access rules from its parent again.</summary>
    Public Shared Function RestoreKeyPermission(ByVal fullPath As String) As Boolean
        Return ChangeSecurity(fullPath, Sub(security) security.SetAccessRuleProtection(False, False))
    End Function

    Private Shared Function SetOwner(ByVal fullPath As String, ByVal owner As IdentityReference) As Boolean
        Return ChangeSecurity(fullPath, Sub(security) security.SetOwner(owner))
    End Function

    Private Shared Function ChangeSecurity(ByVal fullPath As String, ByVal change As Action(Of RegistrySecurity)) As Boolean
        Dim subKey As String = Nothing
        Try
            Using key As RegistryKey = HiveOf(fullPath, subKey).OpenSubKey(subKey, RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryRights.ChangePermissions Or RegistryRights.TakeOwnership Or RegistryRights.ReadKey)
                Dim security As RegistrySecurity = key.GetAccessControl()
                change(security)
                key.SetAccessControl(security)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The hive a full path ("HKEY_LOCAL_MACHINE\...") starts with, and the rest of the path.</summary>
    Friend Shared Function HiveOf(ByVal fullPath As String, ByRef subKey As String) As RegistryKey
        Dim slash As Integer = fullPath.IndexOf("\"c)
        subKey = If(slash < 0, "", fullPath.Substring(slash + 1))
        Select Case (If(slash < 0, fullPath, fullPath.Substring(0, slash))).ToUpperInvariant()
            Case "HKEY_LOCAL_MACHINE", "HKLM" : Return Registry.LocalMachine
            Case "HKEY_CLASSES_ROOT", "HKCR" : Return Registry.ClassesRoot
            Case "HKEY_USERS", "HKU" : Return Registry.Users
            Case "HKEY_CURRENT_CONFIG" : Return Registry.CurrentConfig
            Case Else : Return Registry.CurrentUser
        End Select
    End Function
End Class
