Imports Microsoft.Win32

''' <summary>The name and icon the registry gives a shell class (HKEY_CLASSES_ROOT\CLSID\{id}).</summary>
Public Class GetClassInfoFromClassID
    ''' <summary>The class's localized name, else its default name; "" when the class is unknown.</summary>
    Public Shared Function GetClassName(ByVal classID As String) As String
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\" & classID)
            If key Is Nothing Then Return ""
            Dim localized As String = CStr(key.GetValue("LocalizedString", ""))
            If localized <> "" Then Return GetResourceStringFromFile.GetFriendlyTypeName(localized)
            Return CStr(key.GetValue("", ""))
        End Using
    End Function

    ''' <summary>The icon the class's DefaultIcon names; Nothing when it names none.</summary>
    Public Shared Function GetClassIcon(ByVal classID As String, ByVal large As Boolean) As Icon
        Using key As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\" & classID & "\DefaultIcon")
            If key Is Nothing Then Return Nothing
            Dim location As String = CStr(key.GetValue("", ""))
            If location = "" Then Return Nothing
            Dim parts() As String = MyClsIcon.SplitPathIndex(location)
            Return MyClsIcon.ExtractIcons(parts(0), CInt(parts(1)), Not large)
        End Using
    End Function
End Class
