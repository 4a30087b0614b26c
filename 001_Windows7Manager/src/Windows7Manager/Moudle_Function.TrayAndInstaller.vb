' Reads and writes the per-user and machine-wide registry values behind the taskbar,
' notification-area, time-format and security options of two settings classes. Most properties map
' one registry value to a getter and setter by passing the root key, key path, value name and a
' default to the shared DWORD, boolean or string helper classes. A few properties open the key
' themselves through the shared ObjRK variable and swallow every exception, so a failed read
' yields a fixed result and a failed write changes nothing. Some members depend on each other: the
' time format is split by one method and rejoined by another, and two installer properties use the
' same DisableMSI value.
Imports W7MPCL

Namespace Windows7Manager
Partial Module Moudle_Function

    Partial Public Class MyClsPersonalSet

        ''' <summary>
        ''' 缩略图预览大小(像素)
        ''' </summary>
        Public Property TaskbarThumbnailSize() As Integer
            Get
                ' Any failure here falls through to the default of 200, such as a missing key
                ' leaving ObjRK as Nothing or a value that cannot convert to Integer.
                Try
                    ObjRK = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced")
                    Dim ThumbnailSize As Integer = ObjRK.GetValue("MinWidth", 0)
                    Dim ThumbnailSize2 As Integer = ObjRK.GetValue("MinWidth2", 0)
                    ' The larger of the two widths wins, and an absent value counts as 0. For
                    ' example, MinWidth 150 with MinWidth2 absent gives 150, and both absent gives
                    ' 0, which drops to the default.
                    Dim ThumbnailSizeA As Integer = Math.Max(ThumbnailSize, ThumbnailSize2)
                    If ThumbnailSizeA <> 0 Then
                        Return ThumbnailSizeA
                    End If
                Catch ex As Exception
                End Try

                ' &HC8 is 200, the same number the setter treats as the default size.
                Return &HC8
            End Get
            Set(ByVal value As Integer)
                Try
                    ' OpenSubKey does not create the key. If the key is missing, ObjRK is Nothing,
                    ' the next call throws, and the Catch leaves the registry unchanged.
                    ObjRK = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", True)
                    ' MinWidth2 is removed on every write so the getter's Math.Max reflects only
                    ' MinWidth from then on.
                    ObjRK.DeleteValue("MinWidth2", False)
                    ' Writing 200 removes MinWidth instead of storing it, so a later read finds
                    ' both values absent and returns 200 through the fallback.
                    If value = &HC8 Then
                        ObjRK.DeleteValue("MinWidth", False)
                    Else
                        ObjRK.SetValue("MinWidth", value)
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property

        ''' <summary>
        ''' 缩略图水平间距
        ''' </summary>
        Public Property ThumbSpacingXPx() As Integer
            Get
                ' The same &H10 is passed as the read default and as the setter's last argument,
                ' and the vertical spacing and thumbnail count properties follow the same pattern.
                Return MyClsREG_DWORD.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ThumbSpacingXPx", &H10)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ThumbSpacingXPx", value, &H10)
            End Set
        End Property

        ''' <summary>
        ''' 缩略图垂直间距
        ''' </summary>
        Public Property ThumbSpacingYPx() As Integer
            Get
                Return MyClsREG_DWORD.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ThumbSpacingYPx", &H10)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ThumbSpacingYPx", value, &H10)
            End Set
        End Property

        ''' <summary>
        ''' 缩略图数量
        ''' </summary>
        Public Property NumThumbnails() As Integer
            Get
                Return MyClsREG_DWORD.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "NumThumbnails", &HA)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "NumThumbnails", value, &HA)
            End Set
        End Property

        ''' <summary>
        ''' 闪烁数量(默认7)
        ''' </summary>
        Public Property ForegroundFlashCount() As Integer
            Get
                Return MyClsREG_DWORD.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "ForegroundFlashCount", 7)
            End Get
            Set(ByVal value As Integer)
                ' The setter's last argument is -2 rather than the getter's default of 7, as in
                ' the other Control Panel properties below.
                MyClsREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "ForegroundFlashCount", value, -2)
            End Set
        End Property

        ''' <summary>
        ''' 允许窗口闪烁(默认200)
        ''' </summary>
        Public Property ForegroundLockTimeout() As Integer
            Get
                Return MyClsREG_DWORD.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "ForegroundLockTimeout", &HC8)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Desktop", "ForegroundLockTimeout", value, -2)
            End Set
        End Property

        '  重建Windows7上几乎全部“任务栏通知区域管理器”所具有的功能
        '  "允许图标"隐藏任务栏通知区域图标		            	DisableNotificationIcon+程序名		(0x0000000ef)
        '  "只显示通知"隐藏任务栏通知区域图标		            NoAutoTrayNotify	                (0x0000003e6)
        '  "自定义通知区域图标"隐藏任务栏通知区域图标		    EnableAutoTray	                    (0x00000045f)
        '  "仅显示通知"隐藏任务栏应用程序通知和操作中心通知	          TaskbarNoNotification         (0x000000547)
        '  "关闭系统图标"隐藏任务栏时钟		            HideClock	                        (0x0000005a9)
        '  "隐藏托盘项目"显示		                             NoTrayItemsDisplay	                (0x000001475)

        Public Property DisableNotificationIcon(ByVal RegistryValueName As String) As Boolean
            Get
                ' Indexed by the registry value name, so each name the caller builds is a separate
                ' flag under the same policy key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", RegistryValueName)
            End Get
            Set(ByVal Value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", RegistryValueName, Value)
            End Set
        End Property

        Public Property NoAutoTrayNotify() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoAutoTrayNotify")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoAutoTrayNotify", value)
            End Set
        End Property

        Public Property EnableAutoTray() As Boolean
            Get
                ' This property uses the helper overload with an extra True argument and a
                ' non-policy key, unlike the other notification-area flags around it.
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "EnableAutoTray")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "EnableAutoTray", value)
            End Set
        End Property

        Public Property NoTrayItemsDisplay() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayItemsDisplay")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayItemsDisplay", value)
            End Set
        End Property

        Public Property HideClock() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "HideClock")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "HideClock", value)
            End Set
        End Property

        Public Property TaskbarNoNotification() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoNotification")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoNotification", value)
            End Set
        End Property

        Public Property MessageDuration() As Integer
            Get
                ' A default of 5 is passed for reading, while the setter passes -2 as its last
                ' argument.
                Return MyClsREG_DWORD.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility", "MessageDuration", 5)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\Accessibility", "MessageDuration", value, -2)
            End Set
        End Property

        ''' <summary>
        ''' Splits the stored sTimeFormat into free text for the text box and a known time pattern
        ''' for the combo box. SetsTimeFormat reverses the split.
        ''' </summary>
        Public Sub GetsTimeFormat(ByVal TextBoxName As TextBox, ByVal ComboBoxName As ComboBox)
            ' If the value is empty, or if none of the patterns below match, both controls keep
            ' whatever they showed before.
            Dim TimeFormat As String = MyClsREG_SZ.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\International", "sTimeFormat", "")
            If TimeFormat <> "" Then
                ' The order of tests matters because the shorter patterns are substrings of the
                ' longer ones. "h:mm:ss" is inside "hh:mm:ss", and both are inside the "tt" forms,
                ' so the longest and most specific forms are checked first.
                If TimeFormat.ToLower.Contains("tt hh:mm:ss") Then
                    TextBoxName.Text = TimeFormat.Replace("tt hh:mm:ss", "")
                    ComboBoxName.Text = "tt hh:mm:ss"
                ElseIf TimeFormat.ToLower.Contains("tt h:mm:ss") Then
                    TextBoxName.Text = TimeFormat.Replace("tt h:mm:ss", "")
                    ComboBoxName.Text = "tt h:mm:ss"
                ElseIf TimeFormat.ToLower.Contains("hh:mm:ss tt") Then
                    TextBoxName.Text = TimeFormat.Replace("hh:mm:ss tt", "")
                    ComboBoxName.Text = "hh:mm:ss tt"
                ElseIf TimeFormat.ToLower.Contains("h:mm:ss tt") Then
                    TextBoxName.Text = TimeFormat.Replace("h:mm:ss tt", "")
                    ComboBoxName.Text = "h:mm:ss tt"
                ElseIf TimeFormat.ToLower.Contains("hh:mm:ss") Then
                    TextBoxName.Text = TimeFormat.Replace("HH:mm:ss", "")
                    ComboBoxName.Text = "HH:mm:ss"
                ElseIf TimeFormat.ToLower.Contains("h:mm:ss") Then
                    TextBoxName.Text = TimeFormat.Replace("H:mm:ss", "")
                    ComboBoxName.Text = "H:mm:ss"
                End If
            End If
        End Sub

        ''' <summary>
        ''' Stores the text first and the pattern second. For example, "x" and "HH:mm:ss" are stored
        ''' as "xHH:mm:ss", which GetsTimeFormat splits back into "x" and "HH:mm:ss".
        ''' </summary>
        Public Sub SetsTimeFormat(ByVal TimeText As String, ByVal TimeFormat As String)
            MyClsREG_SZ.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\International", "sTimeFormat", TimeText & TimeFormat)
        End Sub

        Public Property sShortDate() As String
            Get
                ' An empty string is passed as the default for when the value is absent.
                Return MyClsREG_SZ.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\International", "sShortDate", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Control Panel\International", "sShortDate", value)
            End Set
        End Property

        Public Property DisablePreviewDesktop() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisablePreviewDesktop")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisablePreviewDesktop", value)
            End Set
        End Property

        Public Property DesktopLivePreviewHoverTime() As Integer
            Get
                ' The stored value is clamped on reading. Above 3000 reads as 3000, a negative
                ' value reads as 1000 instead of 0, and 0 through 3000 pass through unchanged. For
                ' example, 5000 gives 3000 and -1 gives 1000.
                Dim HoverTime As Integer = MyClsREG_DWORD.GetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DesktopLivePreviewHoverTime", 1000)
                If HoverTime > 3000 Then
                    Return 3000
                End If
                If HoverTime < 0 Then
                    Return 1000
                End If
                Return HoverTime
            End Get
            Set(ByVal value As Integer)
                ' The setter writes the value as given, without the clamping the getter applies.
                MyClsREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DesktopLivePreviewHoverTime", value, -2)
            End Set
        End Property

    End Class


    Partial Public Class MyClsSysSecurity

        Private ILCP As New ImageList
        Private ILRestrictExe As New ImageList
        ''' <summary>
        ''' A Visual Basic string has no backslash escapes, so each doubled backslash stays as two
        ''' characters in this constant.
        ''' </summary>
        Private Const DefaultTempLocation As String = "%USERPROFILE%\\AppData\\Local\\Temp"

        ''' <summary>
        ''' 拒绝未指定要使用的Windows Installe(阻止用户安装软件)
        ''' </summary>
        Public Property DenyUnspecified() As Boolean
            Get
                ' This property reads the same DisableMSI value in the same key as the DisableMSI
                ' property below, so setting either one changes what the other reads.
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "Software\Policies\Microsoft\Windows\Installer", "DisableMSI")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "Software\Policies\Microsoft\Windows\Installer", "DisableMSI", value)
            End Set
        End Property

        ''' <summary>
        ''' 禁用 Windows Installe(阻止用户安装软件)
        ''' </summary>
        Public Property DisableMSI() As Boolean
            Get
                Try
                    ObjRK = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows\Installer")

                    ' The value is compared as text, so only 2 reads as True. Any other number,
                    ' such as 1, reads as False. A missing key throws and also ends in False.
                    If ObjRK.GetValue("DisableMSI", 0).ToString = "2" Then

                        Return True

                    End If
                Catch ex As Exception

                End Try

                Return False

            End Get
            Set(ByVal value As Boolean)
                Try
                    If value = True Then
                        Dim subKey As Microsoft.Win32.RegistryKey
                        ' CreateSubKey opens the key or creates it, so enabling works even when
                        ' the policy key does not exist yet. The value is written explicitly as a
                        ' DWORD of 2.
                        subKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Policies\Microsoft\Windows\Installer")
                        subKey.SetValue("DisableMSI", &H2, Microsoft.Win32.RegistryValueKind.DWord)
                    Else
                        ' Clearing removes only the DisableMSI value, so other values in the
                        ' Installer policy key stay. A missing key throws, and the Catch then
                        ' leaves everything as it is.
                        Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows\Installer", True).DeleteValue("DisableMSI", False)
                    End If
                Catch ex As Exception

                End Try

            End Set
        End Property

        ''' <summary>
        ''' 移除默认桌面小工具
        ''' </summary>
        Public Property TurnOffUserInstalledGadgets() As Boolean
            Get
                ' The value is written under a CurrentUser policy path, so it affects only the
                ' current user.
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Windows\Windows Sidebar\Gadgets", "TurnOffUserInstalledGadgets")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Windows\Windows Sidebar\Gadgets", "TurnOffUserInstalledGadgets", value)
            End Set
        End Property


        ''' <summary>
        ''' 只允许运行指定的Windows应用程序
        ''' </summary>
        Public Property RestrictToPermittedSnapins() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "RestrictToPermittedSnapins")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "RestrictToPermittedSnapins", value)
            End Set
        End Property


        ''' <summary>
        ''' 关机时清理虚拟内存页面文件(可以防止重要信息泄漏给其他用户)
        ''' </summary>
        Public Property ClearPageFileAtShutdown() As Boolean
            Get
                ' This value and the NTFS and Boptimization values below sit under LocalMachine,
                ' and writing there normally needs administrator rights.
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "System\CurrentControlSet\Control\Session Manager\Memory Management", "ClearPageFileAtShutdown")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "System\CurrentControlSet\Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", value)
            End Set
        End Property

        ''' <summary>
        ''' 显示所有文件(包括隐藏文件、受保护的系统文件等)
        ''' </summary>
        Public WriteOnly Property ShowSuperHidden() As Boolean

            Set(ByVal value As Boolean)

                ' The property is write-only, so callers cannot read the current state back
                ' through it. It uses the same True overload as EnableAutoTray.
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowSuperHidden", value)

            End Set
        End Property

        ''' <summary>
        ''' 禁止REG文件导入
        ''' </summary>
        Public Property DisableRegFile() As Boolean
            Get
                Try
                    ObjRK = My.Computer.Registry.ClassesRoot.OpenSubKey("regfile\Shell\Open\command")

                    ' Only the command the setter writes to disable import reads as True. A missing
                    ' key or an empty default value throws and reads as False.
                    If ObjRK.GetValue("").ToString <> """C:\WINDOWS\Mt.exe""" Then

                        Return False

                    Else

                        Return True

                    End If

                Catch ex As Exception

                    Return False

                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' CreateSubKey is used for both directions, so the command key exists after
                    ' any successful write, whichever value is written.
                    ObjRK = My.Computer.Registry.ClassesRoot.CreateSubKey("regfile\Shell\Open\command")

                    If value Then

                        ObjRK.SetValue("", """C:\WINDOWS\Mt.exe""")

                    Else

                        ' Turning the option off writes a regedit command with the file argument
                        ' "%1" as the default value of the key.
                        ObjRK.SetValue("", """C:\WINDOWS\regedit.exe""  ""%1""")

                    End If

                Catch ex As Exception

                End Try
            End Set
        End Property

        ''' <summary>
        ''' 禁止CMD和BAT文件的直接执行
        ''' </summary>
        Public Property DisableCMDAndBAT() As Boolean
            Get
                Try
                    ObjRK = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Policies\Microsoft\Windows\System")

                    ' GetValue returns Nothing when the value is absent. ToString then throws and
                    ' the Catch reports False, so absent and any value other than 1 both read as
                    ' False.
                    If (ObjRK.GetValue("DisableCMD").ToString = "1") Then

                        Return True

                    Else

                        Return False

                    End If

                Catch ex As Exception

                    Return False

                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' The key is opened or created even when disabling. A False write can
                    ' therefore leave an empty System policy key behind.
                    ObjRK = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Policies\Microsoft\Windows\System")

                    If value Then
                        ObjRK.SetValue("DisableCMD", &H1)
                    Else
                        ' The False passed to DeleteValue means a value that is already absent
                        ' does not throw, so clearing twice is harmless.
                        ObjRK.DeleteValue("DisableCMD", False)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        ''' <summary>
        ''' 禁止NTFS加密(将阻止已经开启的NTFS加密使用)
        ''' </summary>
        Public Property NtfsDisableEncryption() As Boolean
            Get
                ' The encryption and compression flags are separate values in the same FileSystem
                ' key and are set independently.
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "System\CurrentControlSet\Control\FileSystem", "NtfsDisableEncryption")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "System\CurrentControlSet\Control\FileSystem", "NtfsDisableEncryption", value)
            End Set
        End Property

        ''' <summary>
        ''' 禁止NTFS压缩
        ''' </summary>
        Public Property NtfsDisableCompression() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "System\CurrentControlSet\Control\FileSystem", "NtfsDisableCompression")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "System\CurrentControlSet\Control\FileSystem", "NtfsDisableCompression", value)
            End Set
        End Property

        ''' <summary>
        ''' 点击使用标准的WINNT SHIFT处理来删除文件
        ''' </summary>
        Public Property IgnoreShiftOveride() As Boolean
            Get
                ' The key path and value name are used exactly as spelled here, so the getter and
                ' setter must keep matching spellings.
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "System\CurrentControlSet\Control\Boptimization", "IgnoreShiftOveride")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "System\CurrentControlSet\Control\Boptimization", "IgnoreShiftOveride", value)
            End Set
        End Property

    End Class

End Module
End Namespace
