Imports Microsoft.Win32

''' <summary>A text kept as a registry string.</summary>
Public Class MyClsREG_SZ
    ''' <summary>The value as text, or the default when the key or value is missing.</summary>
    Public Shared Function GetRegValue(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal defaultValue As String) As String
        Using key As RegistryKey = hive.OpenSubKey(subKey)
            If key Is Nothing Then Return defaultValue
            Dim value As Object = key.GetValue(valueName)
            Return If(value Is Nothing, defaultValue, value.ToString())
        End Using
    End Function

    Public Shared Sub SetRegValue(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal value As String)
        Using key As RegistryKey = hive.CreateSubKey(subKey)
            key.SetValue(valueName, value, RegistryValueKind.String)
        End Using
    End Sub
End Class
