Imports DevComponents.DotNetBar
Imports Microsoft.Win32

''' <summary>The colour scheme the user picked, kept in the registry and applied to a style manager.</summary>
Public Class DotNetBarColorSchemeType
    Public Const DefaultColorSchemeType As eStyle = eStyle.Office2007Blue
    Private Const SchemeValue As String = "ColorScheme"

    Public Shared Property ColorSchemeType As eStyle
        Get
            Dim stored As String = MyClsREG_SZ.GetRegValue(Registry.CurrentUser, SoftwareInfo.SettingsKey, SchemeValue, "")
            Dim scheme As eStyle
            ' Text that TryParse can't read, such as the empty default when nothing is stored,
            ' falls back to DefaultColorSchemeType.
            Return If([Enum].TryParse(stored, scheme), scheme, DefaultColorSchemeType)
        End Get
        Set(ByVal value As eStyle)
            ' Stored as the member's name, the form the getter's TryParse reads back.
            MyClsREG_SZ.SetRegValue(Registry.CurrentUser, SoftwareInfo.SettingsKey, SchemeValue, value.ToString())
        End Set
    End Property

    Public Shared Sub SetDotNetBarColorSchemeStyle(ByVal styleManager As StyleManager)
        ' Reads the registry on each call, so a scheme set earlier takes effect here.
        styleManager.ManagerStyle = ColorSchemeType
    End Sub
End Class
