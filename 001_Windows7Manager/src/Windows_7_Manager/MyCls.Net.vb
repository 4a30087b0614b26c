' Exposes Windows settings as typed properties: each getter reads one registry value under
' HKEY_CURRENT_USER or HKEY_LOCAL_MACHINE and each setter writes it back. Most properties go
' through the helper classes MyClsREG_SZ for strings, MyClsREG_DWORD for integers with a fallback
' default, and MyClsBlnREG_DWORD for on/off flags. A few open a RegistryKey themselves through
' ObjRK, which several properties assign in turn, and one runs netsh instead of reading the
' registry. Getters fall back to a default when nothing can be read, and some clamp the value or
' convert its units. DisableAutoTuning and MyClsRegConfig both write into the application's own
' key, built from CompanyName and ProductName.
Imports Microsoft.Win32
Imports W7MPCL
Namespace Windows_7_Manager
Partial Module MyCls
    Partial Public Class MyClsPersonalSet

        ''' <summary>
        ''' Stores the plain concatenation of both arguments as sTimeFormat, with no separator
        ''' added, so "h:mm" and ":ss" are saved as "h:mm:ss".
        ''' </summary>
        Public Sub SetsTimeFormat(ByVal TimeText As String, ByVal TimeFormat As String)
            MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\International", "sTimeFormat", TimeText + TimeFormat)
        End Sub
        Public Property sShortDate() As String
            Get
                ' Returns an empty string when the value cannot be read, so callers must handle ""
                ' as well as a real pattern.
                Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\International", "sShortDate", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\International", "sShortDate", value)
            End Set
        End Property
        Public Property DisablePreviewDesktop() As Boolean
            Get
                ' The flag helpers return only a Boolean, so the exact DWORD stored behind the
                ' flag is not visible here.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisablePreviewDesktop")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisablePreviewDesktop", value)
            End Set
        End Property
        Public Property DesktopLivePreviewHoverTime() As Int32
            Get
                ' Falls back to 1000 when the value is absent, then clamps the result to the range
                ' the caller expects.
                Dim lngVal As Integer = MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DesktopLivePreviewHoverTime", 1000)
                ' Values above 3000 are capped, so a stored 5000 reads back as 3000. Negative
                ' values read back as the 1000 default, so a stored -1 gives 1000.
                If lngVal > 3000 Then
                    Return 3000
                ElseIf lngVal < 0 Then
                    Return 1000
                Else
                    Return lngVal
                End If
            End Get
            Set(ByVal value As Int32)
                ' The setter does no clamping, so an out-of-range value is written as given and
                ' only the getter hides it.
                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DesktopLivePreviewHoverTime", value, -2)
            End Set
        End Property
    End Class

    Public Class MyClsNet
        Public Property MTU() As Int32
            Get
                ' Reads the Interfaces key itself rather than a per-adapter subkey, and gives 1500
                ' when the value is absent.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Interfaces", "MTU", 1500)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters\Interfaces", "MTU", value, -2)
            End Set
        End Property
        Public Property DefaultTTL() As Int32
            Get
                ' Gives 32 when the value is absent.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DefaultTTL", 32)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DefaultTTL", value, -2)
            End Set
        End Property
        Public Property NameSrvQueryTimeout() As Int32
            Get
                ' Gives 0 when the value is absent.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "System\CurrentControlSet\Services\VxD\MSTCP", "NameSrvQueryTimeout", 0)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "System\CurrentControlSet\Services\VxD\MSTCP", "NameSrvQueryTimeout", value, -2)
            End Set
        End Property
        Public Property EnablePMTUDiscovery() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUDiscovery")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUDiscovery", value)
            End Set
        End Property
        Public Property EnablePMTUBHDetect() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUBHDetect")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUBHDetect", value)
            End Set
        End Property
        Public Property SackOpts() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "SackOpts")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "SackOpts", value)
            End Set
        End Property
        ''' <summary>
        ''' Only the exact value 3 counts as on, so 1 or 2 read back as False, and the setter writes
        ''' only 3 or 0.
        ''' </summary>
        Public Property Tcp1323Opts() As Boolean
            Get
                Try
                    ' If the key is missing, OpenSubKey returns Nothing and GetValue throws; the
                    ' Catch turns that into False. An absent value also compares unequal to 3 and
                    ' gives False.
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters")
                    If ObjRK.GetValue("Tcp1323Opts") = 3 Then Return True Else Return False
                Catch
                    Return False
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' CreateSubKey opens the key for writing and creates it if missing. Any
                    ' failure is swallowed, so the write silently does nothing.
                    ObjRK = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\Tcpip\Parameters")
                    If value = True Then
                        ObjRK.SetValue("Tcp1323Opts", 3)
                    Else
                        ObjRK.SetValue("Tcp1323Opts", 0)
                    End If
                    ObjRK.Close()
                Catch
                End Try
            End Set
        End Property
        ''' <summary>
        ''' Gets its state from netsh output rather than the registry. The setter also records the
        ''' value under the application's key, but the getter never reads that record back.
        ''' </summary>
        Public Property DisableAutoTuning() As Boolean
            Get
                Dim strbuff As String
                Dim pro As New Process
                Dim streamrd As System.IO.StreamReader
                Try
                    ' UseShellExecute must be False for .NET to allow RedirectStandardOutput.
                    ' CreateNoWindow keeps a console from appearing.
                    pro.StartInfo.UseShellExecute = False
                    pro.StartInfo.RedirectStandardOutput = True
                    pro.StartInfo.CreateNoWindow = True
                    ' Builds the full path from the system directory, so the lookup does not
                    ' depend on PATH.
                    pro.StartInfo.FileName = Environment.SystemDirectory + "\netsh.exe"
                    pro.StartInfo.Arguments = "interface tcp show global"
                    pro.Start()
                    streamrd = pro.StandardOutput
                    While Not streamrd.EndOfStream
                        strbuff = streamrd.ReadLine()
                        ' The dashed line is the table underline. The loop reads five more lines,
                        ' so strbuff ends on the fifth line after the dashes, and the getter
                        ' depends on netsh printing the auto-tuning row there.
                        If strbuff.Contains("----") Then
                            For i As Int16 = 0 To 4
                                strbuff = streamrd.ReadLine()
                            Next
                            ' Takes the text after the first colon, trimmed and lowercased. Only
                            ' "disabled" gives True; any other level gives False.
                            If Trim(strbuff.Split(":")(1)).ToLower() = "disabled" Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    End While
                Catch ex As Exception
                Finally
                    ' Runs on every path, including the early Returns. If the output ends without
                    ' a dashed line, or an exception is caught, the property returns its default
                    ' False.
                    If streamrd IsNot Nothing Then streamrd.Close()
                    pro.Close()
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value = True Then
                        ' Shell hides the window and waits up to 5000 ms for netsh. After the
                        ' timeout execution goes on whether or not the command has finished.
                        Shell("netsh int tcp set global autotuninglevel=disable", AppWinStyle.Hide, True, 5000)
                    Else
                        Shell("netsh int tcp set global autotuninglevel=normal", AppWinStyle.Hide, True, 5000)
                    End If
                    ' Writes the requested value under the application's key after netsh is run;
                    ' an exception from either call skips the rest silently.
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\" + My.Application.Info.CompanyName + "\" + My.Application.Info.ProductName, "DisableAutoTuning", value)
                Catch ex As Exception
                End Try
            End Set
        End Property
        Public Property NetworkThrottlingIndex() As Int32
            Get
                ' Gives 10 when the value is absent; the setter passes the same 10 as its extra
                ' argument.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile", "NetworkThrottlingIndex", 10)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile", "NetworkThrottlingIndex", value, 10)
            End Set
        End Property
        Public Property NonBestEffortLimit() As Int32
            Get
                ' Gives 20 when the value is absent; the setter passes the same 20 as its extra
                ' argument.
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\Psched", "NonBestEffortLimit", 20)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\Psched", "NonBestEffortLimit", value, 20)
            End Set
        End Property
        Public Property DisableTaskOffload() As Boolean
            Get
                ' Uses the RegIsSeted and SetRegValue overloads that take an extra True. The same
                ' pair appears for fDenyTSConnections and several mail properties, so keep getter
                ' and setter on matching overloads.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DisableTaskOffload")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DisableTaskOffload", value)
            End Set
        End Property
        Public Property EnableConnectionRateLimiting() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnableConnectionRateLimiting")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnableConnectionRateLimiting", value)
            End Set
        End Property
        Public Property HiddenServerName() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\LanmanServer\Parameters", "Hidden")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\LanmanServer\Parameters", "Hidden", value)
            End Set
        End Property
        Public Property NoEntireNetwork() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Network", "NoEntireNetwork")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Network", "NoEntireNetwork", value)
            End Set
        End Property
        Public Property NoNetCrawling() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "NoNetCrawling")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "NoNetCrawling", value)
            End Set
        End Property
        Public Property fDenyTSConnections() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SYSTEM\ControlSet001\Control\Terminal Server", "fDenyTSConnections")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SYSTEM\ControlSet001\Control\Terminal Server", "fDenyTSConnections", value)
            End Set
        End Property
        Public Property DisableHomeGroup() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\HomeGroup", "DisableHomeGroup")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\HomeGroup", "DisableHomeGroup", value)
            End Set
        End Property
        Public Property SpecialPollInterval() As Int32
            Get
                ' The registry holds seconds, while the property works in whole days. The default
                ' of 604800 seconds gives 604800 / 24 / 60 / 60 = 7 days.
                Dim lngVal As Int32 = MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\W32Time\TimeProviders\NtpClient", "SpecialPollInterval", 604800)
                Try
                    ' CInt rounds to the nearest whole number with ties to even. So 43200 seconds
                    ' (0.5 day) gives 0, and 129600 seconds (1.5 days) gives 2.
                    lngVal = CInt(lngVal / 24 / 60 / 60)
                Catch ex As Exception
                End Try
                ' Clamps to 1..100 days, so 0 from rounding reads back as 1 and anything over 100
                ' days reads back as 100.
                If lngVal > 100 Then
                    Return 100
                ElseIf lngVal < 1 Then
                    Return 1
                Else
                    Return lngVal
                End If
            End Get
            Set(ByVal value As Int32)
                ' Converts days back to seconds, so 7 is written as 604800. Keep the input within
                ' the getter's 1..100 range: from 24856 days up, the Int32 product overflows and
                ' throws, since this setter has no Try.
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\W32Time\TimeProviders\NtpClient", "SpecialPollInterval", value * 24 * 60 * 60, -2)
            End Set
        End Property
        Public Property MaxConnectionTime() As Int32
            Get
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services", "MaxConnectionTime", 0)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services", "MaxConnectionTime", value, -2)
            End Set
        End Property
        Public Property MaxIdleTime() As Int32
            Get
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services", "MaxIdleTime", 0)
            End Get
            Set(ByVal value As Int32)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services", "MaxIdleTime", value, -2)
            End Set
        End Property
        Public Property WLMMultipleInstances() As Boolean
            Get
                ' Any result from Detect_x86x64 other than "x86" selects the Wow6432Node key.
                ' Getter and setter repeat the same test, so they always address the same key.
                If Detect_x86orx64.Detect_x86x64() = "x86" Then
                    Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows Live\Messenger", "MultipleInstances")
                Else
                    Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Wow6432Node\Microsoft\Windows Live\Messenger", "MultipleInstances")
                End If
            End Get
            Set(ByVal value As Boolean)
                If Detect_x86orx64.Detect_x86x64() = "x86" Then
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows Live\Messenger", "MultipleInstances", value)
                Else
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Wow6432Node\Microsoft\Windows Live\Messenger", "MultipleInstances", value)
                End If
            End Set
        End Property
        Public Property WLMNotifyIcon() As Boolean
            Get
                ' The value name in the Layers key is the full path of msnmsgr.exe. The path is
                ' built the same way in the getter and setter so both use the same name.
                Dim MSNFullPath As String
                If Detect_x86orx64.Detect_x86x64() = "x86" Then
                    MSNFullPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToString() + "\Windows Live\Messenger\msnmsgr.exe"
                Else
                    MSNFullPath = Environment.GetEnvironmentVariable("ProgramFiles(x86)").ToString() + "\Windows Live\Messenger\msnmsgr.exe"
                End If
                Try
                    Dim lmdrk As Microsoft.Win32.RegistryKey
                    lmdrk = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers")
                    ' True only when the stored layer string is exactly "VISTARTM". A missing key
                    ' makes OpenSubKey return Nothing, the call throws, and the result falls
                    ' through to False.
                    If lmdrk.GetValue(MSNFullPath, "") = "VISTARTM" Then
                        Return True
                    End If
                Catch ex As Exception
                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Dim MSNFullPath As String
                If Detect_x86orx64.Detect_x86x64() = "x86" Then
                    MSNFullPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToString() + "\Windows Live\Messenger\msnmsgr.exe"
                Else
                    MSNFullPath = Environment.GetEnvironmentVariable("ProgramFiles(x86)").ToString() + "\Windows Live\Messenger\msnmsgr.exe"
                End If
                Try
                    ' Stops every running msnmsgr process and waits up to 5000 ms for each one
                    ' before the registry is changed. Errors here do not stop the registry step
                    ' below.
                    For Each crtProcess As Process In Process.GetProcessesByName("msnmsgr")
                        crtProcess.Kill()
                        crtProcess.WaitForExit(5000)
                    Next
                Catch ex As Exception
                End Try

                Try
                    ' Enabling creates the key if needed. Disabling opens it writable and deletes
                    ' the value; DeleteValue without a second argument throws when the value is
                    ' absent, and the Catch swallows that.
                    If value = True Then
                        Dim rkLm As Microsoft.Win32.RegistryKey
                        rkLm = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers")
                        rkLm.SetValue(MSNFullPath, "VISTARTM")
                    Else
                        Dim rkLm As Microsoft.Win32.RegistryKey
                        rkLm = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers", True)
                        rkLm.DeleteValue(MSNFullPath)
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property
        Public Property NoAutoShare() As Boolean
            Get
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\lanmanserver\parameters")
                    ' True only when both AutoShareWks and AutoShareServer are 0. A missing value
                    ' defaults to -1, so having just one of them set to 0 still reads False.
                    If ObjRK.GetValue("AutoShareWks", -1) = 0 AndAlso ObjRK.GetValue("AutoShareServer", -1) = 0 Then Return True Else Return False
                Catch
                    Return False
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\lanmanserver\parameters", True)
                    If value = True Then
                        ' Enabling writes 0 to both values. Disabling deletes both with
                        ' throwOnMissing False, so values that are already absent cause no error.
                        ' A missing key leaves ObjRK as Nothing, and the Catch ends the call.
                        ObjRK.SetValue("AutoShareWks", 0)
                        ObjRK.SetValue("AutoShareServer", 0)
                    Else
                        ObjRK.DeleteValue("AutoShareWks", False)
                        ObjRK.DeleteValue("AutoShareServer", False)
                    End If
                Catch
                End Try
            End Set
        End Property
        Public Property RestrictAnonymous() As Boolean
            Get
                ObjRK = Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Control\Lsa")
                Try
                    ' Only the value 1 counts as on. A missing key or value falls into the Catch
                    ' or compares unequal, and gives False.
                    If ObjRK.GetValue("RestrictAnonymous") = 1 Then Return True Else Return False
                Catch
                    Return False
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Control\Lsa", True)
                    If value = True Then
                        ObjRK.SetValue("RestrictAnonymous", 1)
                    Else
                        ' Turning off deletes the value rather than writing 0, so the getter then
                        ' sees it as absent and returns False.
                        ObjRK.DeleteValue("RestrictAnonymous", False)
                    End If
                Catch
                End Try
            End Set
        End Property
        ''' <summary>
        ''' Only the value 1 counts as on. An absent key or value reads as False, as in
        ''' RestrictAnonymous.
        ''' </summary>
        Public Property NoRecentDocsNetHood() As Boolean
            Get
                ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer")
                Try
                    If ObjRK.GetValue("NoRecentDocsNetHood") = 1 Then Return True Else Return False
                Catch
                    Return False
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True)
                    If value = True Then
                        ' The Policies\Explorer key may not exist, so it is created only when
                        ' enabling. When disabling with no key, the DeleteValue call fails inside
                        ' the Try and the value stays absent.
                        If ObjRK Is Nothing Then ObjRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer")
                        ObjRK.SetValue("NoRecentDocsNetHood", 1)
                    Else
                        ObjRK.DeleteValue("NoRecentDocsNetHood", False)
                    End If
                Catch
                End Try
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Groups the mail-client flags. Each property pairs a RegIsSeted read with a SetRegValue write
    ''' on the same key and value name.
    ''' </summary>
    Public Class MailProperty
        Public Property NoSplash() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows Mail", "NoSplash")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows Mail", "NoSplash", value)
            End Set
        End Property
        Public Property DisableCommunities() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows Mail", "DisableCommunities")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows Mail", "DisableCommunities", value)
            End Set
        End Property
        Public Property DisableCheckMailonStartup() As Boolean
            Get
                ' "Check Mail on Startup" and "Block External Content" are addressed through the
                ' overloads with the extra True argument. The other mail flags here use the plain
                ' overloads.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows Mail\Mail", "Check Mail on Startup")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows Mail\Mail", "Check Mail on Startup", value)
            End Set
        End Property
        Public Property BlockExeAttachments() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Outlook Express", "BlockExeAttachments")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Outlook Express", "BlockExeAttachments", value)
            End Set
        End Property
        Public Property DisableBlockExternalContent() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows Mail\Mail", "Block External Content")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows Mail\Mail", "Block External Content", value)
            End Set
        End Property
        Public Property SpellCheckOnSend() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows Mail", "SpellCheckOnSend")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows Mail", "SpellCheckOnSend", value)
            End Set
        End Property
    End Class
    Partial Public Class MyClsRegConfig
        ''' <summary>
        ''' Built once, when the class is first used, from CompanyName and ProductName. It is the
        ''' same path the DisableAutoTuning setter writes to, so all of these flags share one key
        ''' under HKEY_CURRENT_USER.
        ''' </summary>
        Private Shared RegistryLocation As String = "Software\" + My.Application.Info.CompanyName + "\" + My.Application.Info.ProductName
        ''' <summary>
        ''' Shared properties, read and written without an instance. Each maps one flag to a value
        ''' under RegistryLocation.
        ''' </summary>
        Public Shared Property DisableStartupLiveUpdate() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, RegistryLocation, "DisableStartupLiveUpdate")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, RegistryLocation, "DisableStartupLiveUpdate", value)
            End Set
        End Property
        Public Shared Property CreateRestorePoint() As Boolean
            Get
                ' The property name and the stored value name differ: this flag is kept as
                ' "CreateSR".
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, RegistryLocation, "CreateSR")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, RegistryLocation, "CreateSR", value)
            End Set
        End Property
        Public Shared Property MinToTray() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, RegistryLocation, "MinToTray")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, RegistryLocation, "MinToTray", value)
            End Set
        End Property

    End Class
End Module
End Namespace
