' Reads and writes Windows logon, account, update, error-reporting, BitLocker and drive-access
' settings. Most of them live in registry values under HKLM or HKCU, and the rest go through
' net.exe or WMI's Win32_UserAccount class. Most properties are getter/setter pairs that pass a
' key path and value name to the MyClsREG_SZ, MyClsREG_DWORD, MyClsBlnREG_DWORD or MyClsBlnREG_SZ
' helpers. The other members open keys themselves through the shared field ObjRK, and each one
' reassigns it, so the field holds whichever key the last such call opened. EnableAdministrator
' chains isShownUser and UserDisabled for reading, and the private HideUser overload and
' EnableDisableUser for writing.
Imports Microsoft.Win32
Imports System.IO
Imports W7MPCL

Namespace Windows_7_Manager
Partial Module MyCls
    Partial Public Class MyClsSysSecurity

        ''' <summary>
        ''' 获取或设置要显示的登录标题
        ''' </summary>
        Public Property WinlogonLegalNoticeCaption() As String
            Get
                ' Reads the LegalNoticeCaption string under the HKLM Winlogon key, passing an
                ' empty string as the helper's last argument.
                Dim Caption As String = MyClsREG_SZ.GetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeCaption", "")
                Return Caption
            End Get
            Set(ByVal value As String)
                ' Writes under HKLM, which Windows normally allows only for an elevated process.
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeCaption", value)
            End Set
        End Property
        ''' <summary>
        ''' 获取或者设置要显示的登录说明文字
        ''' </summary>
        Public Property WinlogonLegalNoticeText() As String
            Get
                ' Same pattern as the caption, applied to the LegalNoticeText value; the local
                ' named Caption holds the notice text.
                Dim Caption As String = MyClsREG_SZ.GetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeText", "")
                Return Caption
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "LegalNoticeText", value)
            End Set
        End Property
        ''' <summary>
        ''' 获取或者设置时  屏幕保护是否选同时请求密码
        ''' </summary>
        Public Property ScreenSaverIsSecure() As Boolean
            Get
                ' This is a policy value under HKCU, so it affects only the user running the
                ' program.
                Dim Ex As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure")
                Return Ex
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure", value)
            End Set
        End Property
        ''' <summary>
        ''' Win7中名称略有差别！
        ''' </summary>
        Public Property DontDisplayLastUserName() As Boolean
            Get
                ' Uses the HKLM Policies\System key, the same key that DisableShutdownWithoutLogon
                ' and DisplayLastLogonInfo use.
                Dim Returns As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DontDisplayLastUserName")
                Return Returns
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DontDisplayLastUserName", value)
            End Set
        End Property

        ''' <summary>
        ''' 允许或者禁止 在没有注销时关闭计算机
        ''' </summary>
        Public Property DisableShutdownWithoutLogon() As Boolean
            Get
                ' Maps the value inversely: 0 or a missing value (the -1 passed to GetValue) gives
                ' True, and any other value gives False. For example, ShutdownWithoutLogon=1 gives
                ' False. If the key cannot be opened, ObjRK is Nothing and the call throws. The
                ' catch swallows it and the getter ends without a Return, so it yields the Boolean
                ' default, False.
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System")
                    ' GetValue is called twice, once for each comparison. The Object-to-Integer
                    ' comparison relies on VB's late conversion.
                    If ObjRK.GetValue("ShutdownWithoutLogon", -1) = 0 OrElse ObjRK.GetValue("ShutdownWithoutLogon", -1) = -1 Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                End Try
            End Get
            Set(ByVal value As Boolean)
                ' Opens the key writable, with no Try, so a missing key or denied access surfaces
                ' to the caller. The mapping True→0 and False→1 mirrors the getter, so a value
                ' written here reads back the same.
                ObjRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", True)
                If value Then
                    ObjRK.SetValue("ShutdownWithoutLogon", 0)
                Else
                    ObjRK.SetValue("ShutdownWithoutLogon", 1)
                End If
            End Set
        End Property
        ''' <summary>
        ''' 登录后显示将最后一次登录信息
        ''' </summary>
        Public Property DisplayLastLogonInfo() As Boolean
            Get
                Dim Returns As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DisplayLastLogonInfo")
                Return Returns
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DisplayLastLogonInfo", value)
            End Set
        End Property

        ''' <summary>
        ''' 获取或者设置 启用或停用CAD
        ''' </summary>
        Public Property EnableDisableCAD() As Boolean
            Get
                ' Calls the helper overload that takes an extra True argument, reading DisableCAD
                ' under Winlogon; the setter below uses the same overload.
                Dim Returns As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "DisableCAD")
                Return Returns
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "DisableCAD", value)
            End Set
        End Property
        ''' <summary>
        ''' 获取或者设置用户锁定的阈值
        ''' </summary>
        Public Property AccountLockoutThreshold() As Integer
            Get
                ' Runs "net accounts" and reads its standard output line by line. The lockout
                ' threshold is taken from the sixth line, as the text after its first colon. For
                ' example, a sixth line "Lockout threshold:   5" yields 5. If that text is
                ' "Never", CInt throws and N6 keeps its initial 0, which passes the range check,
                ' so the getter returns 0.
                Dim N, N6 As Integer
                Dim TempStr As String
                Dim Proc As New Process()
                ' UseShellExecute must be False for RedirectStandardOutput to work.
                Proc.StartInfo.UseShellExecute = False
                Proc.StartInfo.RedirectStandardOutput = True
                Proc.StartInfo.CreateNoWindow = True
                ' Starts net.exe by its full System32 path instead of relying on a PATH lookup.
                Proc.StartInfo.FileName = System.Environment.SystemDirectory + "\net.exe"
                Proc.StartInfo.Arguments = "accounts"
                Proc.Start()
                Dim Rd As StreamReader = Proc.StandardOutput
                While Not Rd.EndOfStream
                    TempStr = Rd.ReadLine()
                    ' N counts lines from 1, so only the sixth output line is parsed.
                    N = N + 1
                    If N = 6 Then
                        Try
                            N6 = CInt(TempStr.Split(":")(1).Trim())
                        Catch ex As Exception
                        End Try
                        ' Accepts only results from 0 to 999; otherwise reading continues, and
                        ' later lines are never parsed because N has passed 6.
                        If N6 >= 0 AndAlso N6 <= 999 Then
                            Rd.Close()
                            Proc.Close()
                            Return N6
                        End If
                    End If
                End While
                Rd.Close()
                Proc.Close()
                ' Reached when the output has fewer than six lines or the sixth gives no value in
                ' range.
                Return 0
            End Get
            Set(ByVal value As Integer)
                Try
                    Dim Proc As New Process()
                    Proc.StartInfo.UseShellExecute = False
                    Proc.StartInfo.CreateNoWindow = True
                    Proc.StartInfo.FileName = System.Environment.SystemDirectory + "\net.exe"
                    ' The integer is concatenated into the argument, so 5 becomes "accounts
                    ' /lockoutthreshold:5". The output is not read, and WaitForExit gives the
                    ' process at most one second before the setter returns. Exceptions are
                    ' swallowed.
                    Proc.StartInfo.Arguments = "accounts /lockoutthreshold:" & value
                    Proc.Start()
                    Proc.WaitForExit(1000)
                Catch ex As Exception
                End Try
            End Set
        End Property
        ''' <summary>
        ''' 在欢迎窗口显示最后的登录用户，0为不显示，1为显示
        ''' </summary>
        Public Property DontDisplayLockedUserId() As Integer
            Get
                ' Reads DontDisplayLockedUserId with 1 as the helper's last argument, and the
                ' setter passes the same 1.
                Dim Retu As Integer = MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DontDisplayLockedUserId", 1)
                Return Retu
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DontDisplayLockedUserId", value, 1)
            End Set
        End Property

        ''' <summary>
        ''' 获取所有用户账号
        ''' </summary>
        Public Function GetAllAccounts() As ArrayList
            Try
                ' Queries every Win32_UserAccount through System.Management and collects the names
                ' of accounts that are not disabled. The inner Try skips any account whose
                ' properties fail to read. The outer Try returns Nothing on a query failure, so
                ' callers must tell Nothing apart from an empty list.
                Dim oWMIQuery As New Management.ManagementObjectSearcher("SELECT * From Win32_UserAccount")
                Dim rList As New ArrayList
                For Each obj As Management.ManagementObject In oWMIQuery.Get()
                    Try
                        If CBool(obj("Disabled")) Then
                            Continue For
                        End If
                        rList.Add(obj("Name"))
                    Catch
                    End Try
                Next
                Return rList
            Catch ex As Exception
            End Try
            Return Nothing
        End Function
        ''' <summary>
        ''' 检测用户是否被隐藏
        ''' </summary>
        ''' <param name="UserName">用户名</param>
        ''' <returns>True为被隐藏False为没有被隐藏</returns>
        Public Function isHiddenUser(ByVal UserName As String) As Boolean
            Try
                ' Opens the UserList key read-only and scans its value names for an exact match.
                ' The user counts as hidden only when that value is 0, so a value of 1 or no entry
                ' gives False. If the key is absent, ObjRK is Nothing and GetValueNames throws;
                ' the catch swallows it and the function returns the Boolean default, False.
                ObjRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", False)
                Dim I As Integer
                Dim voName As String
                Dim vaName As String() = ObjRK.GetValueNames
                For I = 0 To vaName.Length - 1
                    voName = vaName(I)
                    If voName = UserName Then
                        If ObjRK.GetValue(voName) = 0 Then
                            Return True '是隐藏
                        End If
                    End If
                Next
                Return False '未隐藏
            Catch ex As System.Exception
            Finally
                ' Finally also runs after either Return, so the shared key is always closed here.
                If ObjRK IsNot Nothing Then ObjRK.Close()
            End Try
        End Function
        ''' <summary>
        ''' 隐藏用户
        ''' </summary>
        ''' <param name="HideUserName">要隐藏的用户</param>
        Public Sub HideUser(ByVal HideUserName As String)
            Try
                ' CreateSubKey creates the UserList key if it is absent. The 0 written is the
                ' value isHiddenUser reports as hidden. Any failure is silently ignored.
                ObjRK = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList")
                ObjRK.SetValue(HideUserName, 0)
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' 撤销隐藏
        ''' </summary>
        ''' <param name="HideUserName">要撤销隐藏的用户名</param>
        Public Sub DelHideUser(ByVal HideUserName As String)
            Try
                ObjRK = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList")
                ' Keeps the entry but sets it to 1, which isHiddenUser reports as not hidden and
                ' isShownUser accepts as shown.
                ObjRK.SetValue(HideUserName, 1)
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' 这属性用左键看，右键修改
        ''' </summary>
        Public Property EnableAdministrator() As Boolean
            Get
                ' Delegates to isShownUser, which combines the UserList entry with the account's
                ' disabled state from WMI.
                Return isShownUser("Administrator")
            End Get
            Set(ByVal value As Boolean)
                ' Enabling first writes a UserList entry of 1 for Administrator and then activates
                ' the account. Disabling deletes the entry instead of writing 0, unlike the public
                ' HideUser, and then deactivates the account.
                If value Then
                    HideUser("Administrator", False)
                    EnableDisableUser("Administrator", True)
                Else
                    HideUser("Administrator", True)
                    EnableDisableUser("Administrator", False)
                End If
            End Set
        End Property
        ''' <summary>
        ''' 查看用户是否显示
        ''' </summary>
        ''' <param name="UserName">用户名</param>
        Private Function isShownUser(ByVal UserName As String) As Boolean
            Try
                ' Matches names case-insensitively by lowercasing both sides. It returns True at
                ' once when the entry is 1 and the account is enabled. Otherwise it falls back to
                ' whether the account is enabled, so an enabled account with no entry, or with an
                ' entry of 0, also yields True. Any exception yields the default, False.
                ObjRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList")
                Dim I As Integer
                Dim voName As String
                Dim vaName As String() = ObjRK.GetValueNames
                For I = 0 To vaName.Length - 1
                    voName = vaName(I)
                    If voName.ToLower = UserName.ToLower Then
                        If ObjRK.GetValue(voName) = 1 AndAlso UserDisabled(voName) = False Then
                            Return True '是显示 并且是启用
                        End If
                    End If
                Next
                Return Not UserDisabled(UserName)
            Catch ex As Exception
            End Try
        End Function

        ''' <summary>
        ''' 检测是否为禁用用户
        ''' </summary>
        Private Function UserDisabled(ByVal UserName As String) As Boolean
            ' Uses a late-bound WMI moniker through GetObject, which needs late binding to be
            ' allowed. It walks every account and returns the Disabled flag of the first name that
            ' matches case-insensitively. With no match, the function ends without a Return and
            ' yields False.
            Dim Objv As Object = GetObject("WinMgmts:/root/cimv2")
            Dim Objs As Object = Objv.ExecQuery("SELECT * From Win32_UserAccount")
            Dim obj As Object
            For Each obj In Objs
                If obj.Name.ToString.ToLower = UserName.ToLower Then
                    Return obj.Disabled
                End If
            Next
        End Function
        ''' <summary>
        ''' 此方法只为隐藏、撤销隐藏服务，非权威方法。
        ''' </summary>
        ''' <param name="UserName">用户名参数</param>
        Private Sub HideUser(ByVal UserName As String, ByVal hide As Boolean)
            ' With hide set, the value is deleted from the writable UserList key. DeleteValue
            ' throws if the value is absent, or OpenSubKey returns Nothing if the key is absent,
            ' and the catch swallows either. Otherwise the key is created if needed and a DWORD 1
            ' is written.
            Try
                If hide Then
                    Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList", True).DeleteValue(UserName)
                Else
                    Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon\SpecialAccounts\UserList").SetValue(UserName, 1, RegistryValueKind.DWord)
                End If
            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' 此方法只为启用，停用服务,非权威方法
        ''' </summary>
        Private Sub EnableDisableUser(ByVal UserName As String, ByVal Enable As Boolean)
            ' Runs "net user Administrator /Active:yes" or "/Active:no" in a hidden window. Shell
            ' waits up to 5000 ms for it to finish.
            If Enable Then
                Shell("net user Administrator /Active:yes", AppWinStyle.Hide, True, 5000)
            Else
                Shell("net user Administrator /Active:no", AppWinStyle.Hide, True, 5000)
            End If
        End Sub

#Region "关闭系统自动更新"
        ''' <summary>
        ''' 关闭系统更新
        ''' </summary>
        Public Property AutoUpdates() As Boolean
            Get
                ' Reads the Start value of the wuauserv service key, where 4 is the Disabled start
                ' type. True therefore means automatic updates are switched off, and any failure
                ' reads as False.
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\wuauserv")
                    If ObjRK.GetValue("Start") = 4 Then
                        Return True
                    Else
                        Return False
                    End If
                Catch
                    Return False
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\wuauserv", True)
                    If value Then
                        ' Writes 4 (Disabled) or 2 (Automatic); errors such as denied access are
                        ' swallowed.
                        ObjRK.SetValue("Start", 4)
                    Else
                        ObjRK.SetValue("Start", 2)
                    End If
                Catch
                End Try
            End Set
        End Property
        ''' <summary>
        ''' 禁用 Windows User Access
        ''' </summary>
        Public Property DisableWindowsUpdateAccess() As Boolean
            Get
                ' A per-user policy under HKCU's Policies\WindowsUpdate key.
                Dim retu As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\WindowsUpdate", "DisableWindowsUpdateAccess")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\WindowsUpdate", "DisableWindowsUpdateAccess", value)
            End Set
        End Property
        ''' <summary>
        ''' 当有用户登录时不自动重新启动
        ''' </summary>
        Public Property NoAutoRebootWithLoggedOnUsers() As Boolean
            Get
                ' An HKLM policy under the WindowsUpdate\AU key, shared with RebootRelaunchTimeout
                ' below.
                Dim retu As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\WindowsUpdate\AU", "NoAutoRebootWithLoggedOnUsers")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\WindowsUpdate\AU", "NoAutoRebootWithLoggedOnUsers", value)
            End Set
        End Property
        ''' <summary>
        ''' 重新启动等待时间(以分钟计)
        ''' </summary>
        Public Property RebootRelaunchTimeout() As Integer
            Get
                ' Reads the timeout with -2 as the helper's last argument, the same number the
                ' setter passes.
                Dim retu As Integer = MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\WindowsUpdate\AU", "RebootRelaunchTimeout", -2)
                Return retu
            End Get
            Set(ByVal value As Integer)
                ' Sets RebootRelaunchTimeoutEnabled on every write, before storing the timeout
                ' itself.
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\WindowsUpdate\AU", "RebootRelaunchTimeoutEnabled", True)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\WindowsUpdate\AU", "RebootRelaunchTimeout", value, -2)
            End Set
        End Property
        ''' <summary>
        ''' 隐藏更新关机选项
        ''' </summary>
        Public Property NoAUShutdownOption() As Boolean
            Get
                ' Same AU policy path as above, but under HKCU, so it applies only to the current
                ' user.
                Dim retu As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\WindowsUpdate\AU", "NoAUShutdownOption")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\WindowsUpdate\AU", "NoAUShutdownOption", value)
            End Set
        End Property
#End Region '关闭系统自动更新

        ''' <summary>
        ''' 获取或者设置禁用 Watson 报告
        ''' </summary>
        Public Property IEWatsonDisabled() As Boolean
            Get
                ' The getter checks only IEWatsonDisabled. The setter also writes IEWatsonEnabled
                ' with the same Boolean, through the overload with the extra True argument.
                Dim retu As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Internet Explorer\Main", "IEWatsonDisabled")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "Software\Microsoft\Internet Explorer\Main", "IEWatsonDisabled", value)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "Software\Microsoft\Internet Explorer\Main", "IEWatsonEnabled", value)
            End Set
        End Property
        ''' <summary>
        ''' 禁用IE浏览器错误报告
        ''' </summary>
        Public Property DisableErrorReport() As Boolean
            Get
                ' Reads the Disabled value of the per-user Windows Error Reporting key.
                Dim retu As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\Windows Error Reporting", "Disabled")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\Windows Error Reporting", "Disabled", value)
            End Set
        End Property

        ''' <summary>
        ''' 获取或者设置Windows错误报告服务的启动状态
        ''' </summary>
        Public Property WerSvc() As Boolean
            Get
                ' Same Start-value mapping as AutoUpdates, applied to the WerSvc service: 4 reads
                ' as True. Here an exception ends the getter without a Return, giving False.
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\WerSvc")
                    If ObjRK.GetValue("Start") = 4 Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As System.Exception
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\WerSvc", True)
                    If value Then
                        ' Writes 4 (Disabled) or 2 (Automatic); exceptions are swallowed.
                        ObjRK.SetValue("Start", 4)
                    Else
                        ObjRK.SetValue("Start", 2)
                    End If
                Catch ex As System.Exception
                End Try
            End Set
        End Property
        ''' <summary>
        ''' Office XP禁用向导报告
        ''' </summary>
        Public Property OfficeXPReport() As Boolean
            Get
                ' The getter checks only DWNeverUpload, while the setter writes four DW* policy
                ' values with the same Boolean.
                Dim retu As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Office\10.0\Common", "DWNeverUpload")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Office\10.0\Common", "DWNeverUpload", value)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Office\10.0\Common", "DWNoExternalURL", value)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Office\10.0\Common", "DWNoFileCollection", value)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Office\10.0\Common", "DWNoSecondLevelCollection", value)
            End Set
        End Property
        ''' <summary>
        ''' 获取或设置禁用Microsoft Office 2003 报告
        ''' </summary>
        Public Property Office2003Report() As Boolean
            Get
                ' Only DWNeverUpload is read and written, under the PCHealth ErrorReporting\DW
                ' policy key.
                Dim retu As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\PCHealth\ErrorReporting\DW", "DWNeverUpload")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\PCHealth\ErrorReporting\DW", "DWNeverUpload", value)
            End Set
        End Property
        ''' <summary>
        ''' 关闭ICQ更新
        ''' </summary>
        Public Property ICQAutoUpdate() As Boolean
            Get
                ' Compares the "Auto Update" string against "No", so True means ICQ auto update is
                ' off.
                Dim retu As Boolean = MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "Software\Mirabilis\ICQ\DefaultPrefs", "Auto Update", "No")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    ' Writes the string values directly; CreateSubKey builds the key path if it is
                    ' absent. True stores "No" and False stores "Yes".
                    Registry.CurrentUser.CreateSubKey("Software\Mirabilis\ICQ\DefaultPrefs").SetValue("Auto Update", "No")
                Else
                    Registry.CurrentUser.CreateSubKey("Software\Mirabilis\ICQ\DefaultPrefs").SetValue("Auto Update", "Yes")
                End If
            End Set
        End Property
        ''' <summary>
        ''' 允许没有TMP下启动,默认值为未定义（禁用）
        ''' </summary>
        Public Property EnableNonTPM() As Boolean
            Get
                ' The getter checks only EnableBDEWithNoTPM, but the setter manages six values
                ' under the FVE policy key together.
                Dim retu As Boolean = MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\FVE", "EnableBDEWithNoTPM")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                ' CreateSubKey guarantees the key exists before writing. There is no Try, so
                ' access errors reach the caller.
                ObjRK = Registry.LocalMachine.CreateSubKey("SOFTWARE\Policies\Microsoft\FVE")
                If value Then
                    ObjRK.SetValue("UseAdvancedStartup", 1, RegistryValueKind.DWord)
                    ObjRK.SetValue("EnableBDEWithNoTPM", 1, RegistryValueKind.DWord)
                    ObjRK.SetValue("UseTPM", 2, RegistryValueKind.DWord)
                    ObjRK.SetValue("UseTPMPIN", 2, RegistryValueKind.DWord)
                    ObjRK.SetValue("UseTPMKey", 2, RegistryValueKind.DWord)
                    ObjRK.SetValue("UseTPMKeyPIN", 2, RegistryValueKind.DWord)
                Else
                    ' Passing False to DeleteValue makes a missing value a no-op, so clearing an
                    ' already-clear state does not throw.
                    ObjRK.DeleteValue("UseAdvancedStartup", False)
                    ObjRK.DeleteValue("EnableBDEWithNoTPM", False)
                    ObjRK.DeleteValue("UseTPM", False)
                    ObjRK.DeleteValue("UseTPMPIN", False)
                    ObjRK.DeleteValue("UseTPMKey", False)
                    ObjRK.DeleteValue("UseTPMKeyPIN", False)
                End If
            End Set
        End Property
        ''' <summary>
        ''' 获取或设置对光盘驱动器的访问
        ''' </summary>
        Public Property AllocateCDRoms() As Boolean
            Get
                ' A string value of "1" reads as True, and the setter passes the same "1" together
                ' with the Boolean.
                Dim retu As Boolean = MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Windows NT\CurrentVersion\WinLogon", "AllocateCDRoms", "1")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.LocalMachine, "Software\Microsoft\Windows NT\CurrentVersion\WinLogon", "AllocateCDRoms", "1", value)
            End Set
        End Property
        ''' <summary>
        ''' 获取或者设置软盘驱动器的访问
        ''' </summary>
        Public Property AllocateDASD() As Boolean
            Get
                ' Same string-flag pattern as AllocateCDRoms, applied to AllocateDASD under the
                ' same WinLogon key.
                Dim retu As Boolean = MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Windows NT\CurrentVersion\WinLogon", "AllocateDASD", "1")
                Return retu
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.LocalMachine, "Software\Microsoft\Windows NT\CurrentVersion\WinLogon", "AllocateDASD", "1", value)
            End Set
        End Property
    End Class
End Module
End Namespace
