Imports Microsoft.Win32

Public Class RegistryKeyRename
    ''' <summary>Renames a key by copying it, with everything under it, to the new name and deleting the old one.</summary>
    Public Shared Function RenameSubKey(ByVal hive As RegistryKey, ByVal oldSubKey As String, ByVal newSubKey As String) As Boolean
        Try
            Using source As RegistryKey = hive.OpenSubKey(oldSubKey)
                If source Is Nothing Then Return False
                Using target As RegistryKey = hive.CreateSubKey(newSubKey)
                    CopyKey(source, target)
                End Using
            End Using
            ' The old key is deleted only after the whole copy has succeeded and both keys are
            ' closed, so a copy that fails leaves the old key in place.
            hive.DeleteSubKeyTree(oldSubKey)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Shared Sub CopyKey(ByVal source As RegistryKey, ByVal target As RegistryKey)
        For Each name As String In source.GetValueNames()
            ' Values are read without expanding environment names and written with their own kind,
            ' so an expandable string keeps its %VAR% text and a DWORD stays a DWORD.
            target.SetValue(name, source.GetValue(name, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), source.GetValueKind(name))
        Next
        ' Each subkey is created under the target and filled by recursion, so the whole tree is
        ' copied.
        For Each name As String In source.GetSubKeyNames()
            Using child As RegistryKey = source.OpenSubKey(name), copy As RegistryKey = target.CreateSubKey(name)
                CopyKey(child, copy)
            End Using
        Next
    End Sub
End Class
