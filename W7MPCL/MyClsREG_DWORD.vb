Imports Microsoft.Win32

''' <summary>A number kept as a registry DWORD, with a default that Windows assumes when it is missing.</summary>
Public Class MyClsREG_DWORD
    ''' <summary>A default of -2 means none: every value is written, and a missing one reads as -2.</summary>
    Private Const NoDefault As Integer = -2

    Public Enum GetRegValueKind
        ''' <summary>Windows' usual default of such settings, 1.</summary>
        [Default] = 1
    End Enum

    ''' <summary>The value, or the given default when the key or value is missing or not a number.</summary>
    Public Shared Function GetRegValue(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal defaultValue As Integer) As Integer
        Return MyClsBlnREG_DWORD.ReadDword(hive, subKey, valueName).GetValueOrDefault(defaultValue)
    End Function

    ''' <summary>Writes the value; the default is written by deleting the value, so Windows assumes it again.</summary>
    Public Shared Sub SetRegValue(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal value As Integer, ByVal defaultValue As Integer)
        Using key As RegistryKey = hive.CreateSubKey(subKey)
            If value = defaultValue AndAlso defaultValue <> NoDefault Then
                key.DeleteValue(valueName, False)
            Else
                key.SetValue(valueName, value, RegistryValueKind.DWord)
            End If
        End Using
    End Sub
End Class
