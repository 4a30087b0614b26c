Imports Microsoft.Win32

''' <summary>A number kept as a registry DWORD, with a default that means "not set".</summary>
Public Class MyClsREG_DWORD
    Public Enum GetRegValueKind
        ''' <summary>No default: a missing value reads as -2, and every value is written.</summary>
        [Default] = -2
    End Enum

    ''' <summary>The value, or the given default when the key or value is missing or not a number.</summary>
    Public Shared Function GetRegValue(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal defaultValue As Integer) As Integer
        Return MyClsBlnREG_DWORD.ReadDword(hive, subKey, valueName).GetValueOrDefault(defaultValue)
    End Function

    ''' <summary>Writes the value; the default value is written by deleting the value (-2: none, always write).</summary>
    Public Shared Sub SetRegValue(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal value As Integer, ByVal defaultValue As Integer)
        Using key As RegistryKey = hive.CreateSubKey(subKey)
            If value = defaultValue AndAlso defaultValue <> GetRegValueKind.Default Then
                key.DeleteValue(valueName, False)
            Else
                key.SetValue(valueName, value, RegistryValueKind.DWord)
            End If
        End Using
    End Sub
End Class
