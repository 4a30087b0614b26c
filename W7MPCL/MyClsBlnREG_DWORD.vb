Imports Microsoft.Win32

''' <summary>
''' An on/off setting kept as a registry DWORD: 1 is on, 0 or a missing value is off. With
''' <c>inverse</c> the value stores the opposite (a Hide* value behind a Show* setting): 0 is on.
''' </summary>
Public Class MyClsBlnREG_DWORD
    Public Shared Function RegIsSeted(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String) As Boolean
        Return ReadDword(hive, subKey, valueName).GetValueOrDefault() = 1
    End Function

    Public Shared Function RegIsSeted(ByVal hive As RegistryKey, ByVal inverse As Boolean, ByVal subKey As String, ByVal valueName As String) As Boolean
        If Not inverse Then Return RegIsSeted(hive, subKey, valueName)
        Dim value As Integer? = ReadDword(hive, subKey, valueName)
        Return value.HasValue AndAlso value.Value = 0
    End Function

    Public Shared Sub SetRegValue(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String, ByVal value As Boolean)
        Using key As RegistryKey = hive.CreateSubKey(subKey)
            key.SetValue(valueName, If(value, 1, 0), RegistryValueKind.DWord)
        End Using
    End Sub

    Public Shared Sub SetRegValue(ByVal hive As RegistryKey, ByVal inverse As Boolean, ByVal subKey As String, ByVal valueName As String, ByVal value As Boolean)
        SetRegValue(hive, subKey, valueName, value Xor inverse)
    End Sub

    ''' <summary>The value as a number; Nothing when the key or value is missing or not a number.</summary>
    Friend Shared Function ReadDword(ByVal hive As RegistryKey, ByVal subKey As String, ByVal valueName As String) As Integer?
        Using key As RegistryKey = hive.OpenSubKey(subKey)
            If key Is Nothing Then Return Nothing
            Dim value As Object = key.GetValue(valueName)
            If TypeOf value Is Integer Then Return CInt(value)
            Return Nothing
        End Using
    End Function
End Class
