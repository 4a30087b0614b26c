' Exposes Windows settings as properties of two nested classes. MyClsSysSecurity relocates known
' user folders, optionally copying or moving their contents, and holds the per-user lock on
' personal folder changes. MyClsNet reads and writes TCP/IP, file-sharing server, network
' browsing, remote desktop, HomeGroup, offline-files and Messenger settings. Most properties are a
' get/set pair over one registry value, delegated to MyClsREG_DWORD for numbers and
' MyClsBlnREG_DWORD for on/off flags. Tcp1323Opts uses the registry API directly, and
' DisableAutoTuning drives netsh.exe instead. No call order is required, but MaxConnectionTime and
' MaxIdleTime share one stored value.
Imports System.Management, System.Security.Principal
Imports System.Net.NetworkInformation.IPGlobalProperties
Imports System.Net.NetworkInformation.TcpState
Imports Microsoft.Win32, System.ServiceProcess
Imports System.Drawing, System.Linq, System.Text
Imports W7MPCL, ServiceControllerEx
Imports System.Security.AccessControl
Imports System.IO, Microsoft.VisualBasic
Imports System.Net.NetworkInformation
Imports System.Drawing.Drawing2D
Imports System.Net.Sockets, System.Environment
Namespace Windows7Manager
Partial Module Moudle_Function
    Partial Public Class MyClsSysSecurity
        ''' <summary>
        ''' 修改用户文件夹位置
        ''' </summary>
        ''' <param name="CopyMoveDoNothing">指定搬迁文件夹时，不处理／复制／移动到新指定的位置...</param>
        ''' <param name="GUID">如 New Guid("{AE50C081-EBD2-438A-8655-8A092E34987A}") GUID可在注册表中查看</param>
        ''' <param name="OriginalPath">原始路径....</param>
        ''' <param name="TargetPath">目标路径....</param>
        ''' <param name="TagValue">为 Nothing 时按 GUID 处理</param>
        ''' <returns></returns>
        Public Function ChangeKnownFolderToNewPath(ByVal CopyMoveDoNothing As EnumCopyMoveDoNothing, ByVal GUID As String, ByVal OriginalPath As String, ByVal TargetPath As String, ByVal TagValue As Object) As Boolean
            ' BlnIsOK reports only whether the new folder location was recorded. The later copy or
            ' move step never changes it, so True can come back even when no files were
            ' transferred.
            Dim BlnIsOK As Boolean = False
            Try
                ' A non-null tag bypasses the known-folder API. Only the two tag strings below are
                ' recognised, and for them TargetPath is stored in TempFolder under the tag text.
                ' Any other tag leaves BlnIsOK False, yet execution still falls through to the
                ' copy/move step.
                If TagValue IsNot Nothing Then
                    If TagValue.ToString = "路径" Then
                        TempFolder(TagValue.ToString) = TargetPath
                        BlnIsOK = True
                    ElseIf TagValue.ToString = "临时文件" Then
                        TempFolder(TagValue.ToString) = TargetPath
                        BlnIsOK = True
                    End If
                Else

                    Try
                        ' A malformed GUID string throws here and reaches the Catch below, which
                        ' returns False before any files are copied or moved.
                        Dim AppTips As New System.Guid(GUID)
                        ' The GUID selects the shell's registered known folder, and SetPath
                        ' redirects it to TargetPath. An exception from either the lookup or the
                        ' redirect counts as failure.
                        KnownFolderManager.GetKnownFolder(AppTips).SetPath(TargetPath, KnownFolderRetrievalOptions.DontUnexpand)
                        BlnIsOK = True
                    Catch ex As Exception
                        Return False
                    End Try
                End If

                Try
                    ' Files are transferred only when a transfer was requested and both folders
                    ' already exist. TargetPath is not created here, so a missing target skips the
                    ' transfer. Exceptions in this block are caught and ignored, so a failed copy
                    ' does not change the return value.
                    If CopyMoveDoNothing <> EnumCopyMoveDoNothing.DoNothing AndAlso Directory.Exists(OriginalPath) AndAlso Directory.Exists(TargetPath) Then

                        ' Copy leaves the original content in place, while Move takes it out of
                        ' OriginalPath.
                        If CopyMoveDoNothing = EnumCopyMoveDoNothing.Copy Then
                            '文件复制
                            FileOperate.ShellCopy(OriginalPath, TargetPath, True, False)
                        ElseIf CopyMoveDoNothing = EnumCopyMoveDoNothing.Move Then
                            '文件移动
                            FileOperate.ShellMove(OriginalPath, TargetPath, True, False)
                        End If
                    End If
                Catch ex As Exception

                End Try
            Catch ex As Exception

            End Try
            Return BlnIsOK
        End Function
        ''' <summary>
        ''' 禁止更改个人设置
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DisablePersonalDirChange() As Boolean
            Get
                ' Stored per user under NTUserStr. The getter reports whether the flag is set, and
                ' the setter writes it as an on/off DWORD.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, NTUserStr, "DisablePersonalDirChange")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, NTUserStr, "DisablePersonalDirChange", value)
            End Set
        End Property
        ''' <summary>
        ''' Chooses what ChangeKnownFolderToNewPath does with the existing folder content after the
        ''' location change. DoNothing skips the transfer step entirely.
        ''' </summary>
        Public Enum EnumCopyMoveDoNothing
            Copy
            Move
            DoNothing
        End Enum
        ''' <summary>
        ''' 以下两个值能够确定哪些驱动器不在“计算机”文件夹中显示，同时不再保留任何内容。
        ''' </summary>
        ''' <remarks></remarks>
        <FlagsAttribute()>
        Public Enum EnumNoDrivesOrNoViewOnDrive
            ''' <summary>
            ''' Each drive letter maps to one bit, from A at bit 0 to Z at bit 25, so values combine
            ''' with Or into a single mask. Hiding C and D gives 4 Or 8 = 12, and all 26 letters
            ''' give 67108863.
            ''' </summary>
            A = 1
            B = 2
            C = 4
            D = 8
            E = 16
            F = 32
            G = 64
            H = 128
            I = 256
            J = 512
            K = 1024
            L = 2048
            M = 4096
            N = 8192
            O = 16384
            P = 32768
            Q = 65536
            R = 131072
            S = 262144
            T = 524288
            U = 1048576
            V = 2097152
            W = 4194304
            X = 8388608
            Y = 16777216
            Z = 33554432
        End Enum
    End Class

    Partial Public Class MyClsNet
        '---MTU(最大传输单元)表示可接受的最大数据报文大小的度量，一般情况下互联网使用标准以太网的 MTU 1500。
        ''' <summary>
        ''' 设置MTU
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property MTU() As Int32
            Get
                ' Writing under HKLM needs administrative rights. Like the other numeric
                ' properties here, the read passes a default (here 1500) to
                ' MyClsREG_DWORD.GetRegValue, and the write passes a trailing argument (here -2)
                ' whose handling lives in that helper.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, TCPIP_Parameters, "MTU", 1500)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, TCPIP_Parameters, "MTU", value, -2)
            End Set
        End Property
        ''' <summary>
        ''' 默认TTL控制
        ''' </summary>
        ''' <remarks></remarks>
        Public Property DefaultTTL() As Int32
            Get
                ' Uses a literal path to the Tcpip Parameters key instead of the TCPIP_Parameters
                ' name used by MTU. 32 is the default passed for the read.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\services\Tcpip\Parameters", "DefaultTTL", 32)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\services\Tcpip\Parameters", "DefaultTTL", value, -2)
            End Set
        End Property
        ''' <summary>
        ''' 解析 DNS 查询超时时间 如果是 0 则是系统默认值
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NameSrvQueryTimeout() As Int32
            Get
                ' The read passes 0 as its default, the value the summary treats as the system
                ' default timeout.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, TCPIP_Parameters, "NameSrvQueryTimeout", 0)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, TCPIP_Parameters, "NameSrvQueryTimeout", value, -2)
            End Set
        End Property
        ''' <summary>
        ''' 禁止路径最大传输单元探测方式
        ''' </summary>
        ''' <remarks></remarks>
        Public Property EnablePMTUDiscovery() As Boolean
            Get
                ' Like the other Boolean properties, this maps one registry value to True or False
                ' through MyClsBlnREG_DWORD. True means RegIsSeted reports the EnablePMTUDiscovery
                ' value as set.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUDiscovery")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUDiscovery", value)
            End Set
        End Property
        ''' <summary>
        ''' 禁止探测 MTU 大小
        ''' </summary>
        ''' <remarks></remarks>
        Public Property EnablePMTUBHDetect() As Boolean
            Get
                ' Same pattern as EnablePMTUDiscovery, for the EnablePMTUBHDetect value under the
                ' same key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUBHDetect")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUBHDetect", value)
            End Set
        End Property
        ''' <summary>
        ''' 禁止带宽控制
        ''' </summary>
        ''' <remarks></remarks>
        Public Property SackOpts() As Boolean
            Get
                ' Maps the SackOpts value in the Tcpip Parameters key through the same Boolean
                ' helper.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "SackOpts")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "SackOpts", value)
            End Set
        End Property
        ''' <summary>
        ''' 加速带宽控制响应、加速网络
        ''' </summary>
        ''' <remarks></remarks>
        Public Property Tcp1323Opts() As Boolean
            Get
                Try
                    ' OpenSubKey opens the key read-only and returns Nothing if it is absent. That
                    ' case, and a missing Tcp1323Opts value (GetValue returns Nothing), throw on
                    ' ToString and are reported as False. ObjRK is reassigned on every call and
                    ' closed in Finally, so no handle stays open.
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters")
                    ' Only the exact value 3 counts as enabled. 0, 1 or 2 all read back as False.
                    If ObjRK.GetValue("Tcp1323Opts").ToString = "3" Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' CreateSubKey opens the key for writing and creates it if missing. SetValue
                    ' with an Integer stores a DWORD, 3 or 0, matching the getter's test.
                    ' Exceptions are ignored, so the caller gets no sign of a failed write.
                    ObjRK = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters")
                    If value = True Then
                        ObjRK.SetValue("Tcp1323Opts", 3)
                    Else
                        ObjRK.SetValue("Tcp1323Opts", 0)
                    End If
                Catch ex As Exception

                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
            End Set
        End Property
        ''' <summary>
        ''' 禁止Windows 的 TCP/IP 窗口大小调整(自动调节关闭)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property DisableAutoTuning() As Boolean
            Get
                Try
                    ' Reads the live state from netsh output rather than the registry, so the HKCU
                    ' copy written by the setter plays no part here.
                    Dim p As New Process()
                    Dim strr As String
                    p.StartInfo.UseShellExecute = False
                    p.StartInfo.RedirectStandardOutput = True
                    p.StartInfo.CreateNoWindow = True
                    ' netsh runs without a window, and only its standard output is captured.
                    p.StartInfo.FileName = System.Environment.SystemDirectory + "\Netsh.exe"
                    p.StartInfo.Arguments = "int tcp show global"
                    p.Start()

                    Dim readerr As System.IO.StreamReader = p.StandardOutput

                    While readerr.EndOfStream = False
                        strr = readerr.ReadLine()
                        ' The search keys on a Chinese word in netsh's localised output. On other
                        ' display languages no line matches, and the getter falls through to
                        ' False.
                        If strr.Contains("自动") Then
                            Dim _i As Int16 = 0
                            ' The loop reads five lines, because _i runs 1 to 5 before the test
                            ' fails. For a match on output line L, lines L+1 to L+5 are consumed
                            ' and L+5 is parsed.
                            Do
                                strr = readerr.ReadLine
                                _i = _i + 1
                            Loop While _i <= 4
                            ' The text after the first colon holds the setting, and "disabled" in
                            ' any letter case yields True. A line without a colon makes sValue(1)
                            ' throw, which the outer Catch turns into False.
                            Dim sValue As String() = strr.Split(":"c)
                            readerr.Close()
                            p.Close()
                            If Trim(sValue(1)).ToLower = "disabled" Then
                                Return True
                            Else

                                Return False
                            End If
                        End If

                    End While
                    readerr.Close()
                    p.Close()
                Catch ex As Exception

                End Try
                ' Reached when no line matches or any step throws.
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try

                    If value = True Then
                        ' Shell waits up to 5000 ms for netsh to finish. The result of netsh is
                        ' not checked.
                        Shell("netsh int tcp set global autotuninglevel=disabled", AppWinStyle.Hide, True, 5000)

                        ' The chosen state is also recorded under the application's own HKCU key,
                        ' built from the company name and title in the assembly info. The getter
                        ' never reads this copy.
                        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\" & My.Application.Info.CompanyName & "\" & My.Application.Info.Title, "DisableAutoTuning", value)
                    Else
                        Shell("netsh int tcp set global autotuninglevel=normal", AppWinStyle.Hide, True, 5000)

                        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\" & My.Application.Info.CompanyName & "\" & My.Application.Info.Title, "DisableAutoTuning", value)

                    End If

                Catch ex As Exception

                End Try
            End Set
        End Property
        ''' <summary>
        ''' 设置NetworkThrottlingIndex 值为10 ‘设置为默认又值10
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NetworkThrottlingIndex() As Int32
            Get
                ' Lives under the multimedia SystemProfile key. Both the read default and the
                ' trailing write argument are 10, the value the summary calls the default.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile", "NetworkThrottlingIndex", 10)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile", "NetworkThrottlingIndex", value, 10) '10(0000 000a)
            End Set
        End Property
        ''' <summary>
        ''' 设置NonBestEffortLimit 值为20 
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NonBestEffortLimit() As Int32
            Get
                ' A Psched policy value. 20 is passed both as the read default and as the trailing
                ' write argument.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\Psched", "NonBestEffortLimit", 20)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\Psched", "NonBestEffortLimit", value, 20)
            End Set
        End Property
        ''' <summary>
        ''' 禁止任务进程 对网络服务的
        ''' </summary>
        ''' <remarks></remarks>
        Public Property DisableTaskOffload() As Boolean
            Get
                ' Uses the helper overload with an extra True before the path, as
                ' fDenyTSConnections and NoActiveProbe also do.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DisableTaskOffload")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DisableTaskOffload", value)
            End Set
        End Property
        ''' <summary>
        ''' 关闭/开启溢出连接(溢出路由或网关)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property EnableConnectionRateLimiting() As Boolean
            Get
                ' An on/off flag, EnableConnectionRateLimiting, under the Tcpip Parameters key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnableConnectionRateLimiting")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnableConnectionRateLimiting", value)
            End Set
        End Property
        ''' <summary>
        ''' 隐藏主机不广播功能
        ''' </summary>
        ''' <remarks></remarks>
        Public Property HiddenServerName() As Boolean
            Get
                ' Maps to the "hidden" value in the LanmanServer service parameters.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\lanmanserver\Parameters", "hidden")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\lanmanserver\Parameters", "hidden", value)
            End Set
        End Property
        ''' <summary>
        ''' 禁止浏览整个网络
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NoEntireNetwork() As Boolean
            Get
                ' A per-user policy under HKCU, so unlike the HKLM settings above it affects only
                ' the current account.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Network", "NoEntireNetwork")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Network", "NoEntireNetwork", value)
            End Set
        End Property
        ''' <summary>
        ''' 禁止资源管理器检索网络中的打印机
        ''' </summary>
        ''' <remarks></remarks>
        Public Property NoNetCrawling() As Boolean
            Get
                ' Also per-user, under the Explorer key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "NoNetCrawling")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "NoNetCrawling", value)
            End Set
        End Property
        ''' <summary>
        ''' 关闭远程桌面
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property fDenyTSConnections() As Boolean
            Get
                ' True means the fDenyTSConnections value is set under the Terminal Server key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Control\Terminal Server", "fDenyTSConnections")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Control\Terminal Server", "fDenyTSConnections", value)
            End Set
        End Property
        ''' <summary>
        ''' 关闭家庭组功能
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DisableHomeGroup() As Boolean
            Get
                ' A machine-wide policy value under the HomeGroup policies key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\HomeGroup", "DisableHomeGroup")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\HomeGroup", "DisableHomeGroup", value)
            End Set
        End Property
        ''' <summary>
        ''' 关闭活动探测
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property NoActiveProbe() As Boolean
            Get
                ' Targets ControlSet001 directly instead of CurrentControlSet. The value read and
                ' written is EnableActiveProbing, and True is whatever RegIsSeted reports for it.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SYSTEM\ControlSet001\Services\NlaSvc\Parameters\Internet", "EnableActiveProbing")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SYSTEM\ControlSet001\Services\NlaSvc\Parameters\Internet", "EnableActiveProbing", value)
            End Set
        End Property
        ''' <summary>
        ''' 脱机文件同步间隔(天数，1~100)
        ''' </summary>
        ''' <remarks></remarks>
        Public Property SpecialPollInterval() As Int32
            Get
                ' The registry holds seconds. The read default of 604800 seconds converts to 7
                ' days.
                Dim ReInt As Int32 = MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\CscService\Parameters", "SpecialPollInterval", 604800)
                Try
                    ' Divides by 86400 and rounds with CInt, which rounds halves to even. 129600
                    ' seconds (1.5 days) gives 2, and 216000 seconds (2.5 days) also gives 2.
                    ReInt = CInt(ReInt / 24 / 60 / 60)
                Catch ex As Exception

                End Try

                ' Results are clamped to the summary's 1 to 100 days. 0 seconds reads as 1, and
                ' 10000000 seconds (about 115.7 days) reads as 100.
                If ReInt > 100 Then
                    Return 100
                ElseIf ReInt < 1 Then
                    Return 1
                End If
                Return ReInt
            End Get
            Set(ByVal value As Int32)
                ' Days are converted back to seconds, so 7 days stores 604800. The setter applies
                ' no range, and inputs above 24855 days push the product past Int32.MaxValue.
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\CscService\Parameters", "SpecialPollInterval", value * 24 * 60 * 60, -2)
            End Set
        End Property
        ''' <summary>
        ''' 每次会话最大连接时间
        ''' </summary>
        ''' <remarks></remarks>
        Public Property MaxConnectionTime() As Int32
            Get
                ' Registry value names are case-insensitive, so autodisconnect here and
                ' AutoDisconnect in MaxIdleTime are the same value. Setting either property
                ' changes what both return.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\services\LanmanServer\Parameters", "autodisconnect", 0)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\services\LanmanServer\Parameters", "autodisconnect", value, -2)
            End Set
        End Property
        ''' <summary>
        ''' 设置最大空闲时间
        ''' </summary>
        ''' <remarks></remarks>
        Public Property MaxIdleTime() As Int32
            Get
                ' Same stored value as MaxConnectionTime; see the note there.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\services\LanmanServer\Parameters", "AutoDisconnect", 0)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\services\LanmanServer\Parameters", "AutoDisconnect", value, -2)
            End Set
        End Property
        ''' <summary>
        ''' Windows Live Messenger 允许同时运行多个实例
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property WLMMultipleInstances() As Boolean
            Get
                ' On a 32-bit system the Messenger key is read at its native path. For any other
                ' result from Detect_x86x64, the Wow6432Node path is used, which is where 32-bit
                ' software keys live on 64-bit Windows.
                If Detect_x86orx64.Detect_x86x64() = OSArchitectureX86Str Then
                    Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows Live\Messenger", "MultipleInstances")
                Else
                    Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Wow6432Node\Microsoft\Windows Live\Messenger", "MultipleInstances")
                End If
            End Get
            Set(ByVal value As Boolean)
                ' The write follows the same architecture split as the getter, so both touch the
                ' same key.
                If Detect_x86orx64.Detect_x86x64() = OSArchitectureX86Str Then
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows Live\Messenger", "MultipleInstances", value)
                Else
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Wow6432Node\Microsoft\Windows Live\Messenger", "MultipleInstances", value)
                End If


            End Set
        End Property
    End Class
End Module
End Namespace
