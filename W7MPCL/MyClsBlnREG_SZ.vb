Imports Microsoft.Win32

''' <summary>An on/off setting kept as a registry string: on while it holds the given text, off while it is missing.</summary>
Public Class MyClsBlnREG_SZ
    Public Shared Function RegIsSeted(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal onValue As String) As Boolean
        Using key As RegistryKey = hive.OpenSubKey(subKey)
            If key Is Nothing Then Return False
            Dim value As Object = key.GetValue(valueName)
            Return value IsNot Nothing AndAlso String.Equals(value.ToString(), onValue, StringComparison.OrdinalIgnoreCase)
        End Using
    End Function

    ''' <summary>On writes the text; off deletes the value.</summary>
    Public Shared Sub SetRegValue(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal onValue As String, ByVal value As Boolean)
        Using key As RegistryKey = hive.CreateSubKey(subKey)
            If value Then
                key.SetValue(valueName, onValue, RegistryValueKind.String)
            Else
                key.DeleteValue(valueName, False)
            End If
        End Using
    End Sub
End Class
