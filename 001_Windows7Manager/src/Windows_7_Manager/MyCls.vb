' Exposes Windows tuning switches as properties of MyClsSysSpeed, each one reading or writing
' registry values or a service startup type. Many Boolean and Integer properties only pass a hive,
' a key path and a value name to the helper classes MyClsBlnREG_DWORD, MyClsBlnREG_SZ and
' MyClsREG_DWORD. The disk cache, zip/cab, search service, msahci, IoPageLockLimit and IDE
' properties work on the registry directly instead. The module-level ObjRK key is reused by
' several of these accessors, and each one replaces it with the key it opened last. The IDE getter
' needs blnIDE1 to run before it reads the blnNone flags. Many accessors swallow exceptions, so a
' failed read falls back to the type's default value (or "" for IDE), and a failed write stops
' wherever the exception was raised.
Imports Microsoft.Win32
Imports W7MPCL
Imports ServiceControllerExtended

Namespace Windows_7_Manager
Partial Module MyCls

    ''' <summary>
    ''' Module-level key shared by msahci, IoPageLockLimit, the IDE setter and blnIDE1, so it always
    ''' holds whichever key was opened last. CacheIsPowerProtected and DelSecondLevelDataCache
    ''' declare their own local ObjRK, which hides this one.
    ''' </summary>
    Private ObjRK As RegistryKey

    Partial Public Class MyClsSysSpeed

#Region "磁盘"

        ''' <summary>
        ''' Reports True only when every instance under the first Enum\IDE subkey whose name starts
        ''' with "disk" has Device Parameters\Disk with CacheIsPowerProtected equal to 1. The setter
        ''' applies the change to every "disk" subkey.
        ''' </summary>
        Public Property CacheIsPowerProtected As Boolean
            Get
                Try
                    Dim strSubKey1, strSubKey2 As String
                    ' The name test lowercases the subkey name, so "Disk..." and "DISK..." both
                    ' match. If no subkey matches, or an exception is caught, the Get ends without
                    ' a Return and VB yields False.
                    For Each strSubKey1 In Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Enum\IDE").GetSubKeyNames
                        If strSubKey1.ToLower.StartsWith("disk") Then
                            For Each strSubKey2 In Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Enum\IDE\" & strSubKey1).GetSubKeyNames
                                Dim ObjRK As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Enum\IDE\" & strSubKey1 & "\" & strSubKey2 & "\Device Parameters\Disk")
                                ' A single instance that lacks the Disk key makes the whole
                                ' property False, even if other instances are set.
                                If ObjRK Is Nothing Then Return False
                                ' A missing value comes back as Nothing, which the late-bound
                                ' comparison treats as 0, so it also returns False. For example,
                                ' with instances A=1 and B absent, the result is False.
                                If ObjRK.GetValue("CacheIsPowerProtected") <> 1 Then
                                    Return False
                                End If
                            Next
                            ' Returns as soon as the first matching disk subkey has passed, so any
                            ' later "disk" subkeys are never examined by the getter.
                            Return True
                        End If
                    Next
                Catch ex As Exception

                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    Dim strSubKey1, strSubKey2 As String
                    ' Unlike the getter, this loop continues through every "disk" subkey, so each
                    ' of their instances is written.
                    For Each strSubKey1 In Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Enum\IDE").GetSubKeyNames
                        If strSubKey1.ToLower.StartsWith("disk") Then
                            For Each strSubKey2 In Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Enum\IDE\" & strSubKey1).GetSubKeyNames
                                ' CreateSubKey opens the key for writing and creates Device
                                ' Parameters\Disk if it is absent, so the value can be set even
                                ' where the getter would have returned False for a missing key.
                                Dim ObjRK As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Enum\IDE\" & strSubKey1 & "\" & strSubKey2 & "\Device Parameters\Disk")
                                If value = True Then
                                    ObjRK.SetValue("CacheIsPowerProtected", 1, RegistryValueKind.DWord)
                                Else
                                    ' Turning the setting off removes the value rather than
                                    ' writing 0. The False argument keeps DeleteValue quiet when
                                    ' the value is already gone.
                                    ObjRK.DeleteValue("CacheIsPowerProtected", False)
                                End If
                                ObjRK.Close()
                            Next
                        End If
                    Next
                Catch ex As Exception

                End Try
            End Set
        End Property
#End Region

#Region "附件"
        ''' <summary>
        ''' Thin wrapper: the read and write both go to the Winlogon key in HKLM through
        ''' MyClsBlnREG_DWORD, which decides how the Boolean maps to the DWORD.
        ''' </summary>
        Public Property AutoRestartShell() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "Software\Microsoft\Windows NT\CurrentVersion\Winlogon", "AutoRestartShell", value)
            End Set
        End Property
#End Region

#Region " 系统设置 "

        Public Property AlwaysUnloadDll As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Windows\CurrentVersion\Explorer", "AlwaysUnloadDll")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "Software\Microsoft\Windows\CurrentVersion\Explorer", "AlwaysUnloadDll", value)
            End Set
        End Property

        ''' <summary>
        ''' Passes the extra True argument to the helper on both read and write, so the getter and
        ''' setter interpret AutoReboot in the same way.
        ''' </summary>
        Public Property DisableAutoReboot As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Control\CrashControl", "AutoReboot")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Control\CrashControl", "AutoReboot", value)
            End Set
        End Property

#End Region


#Region "笔记本系统"

        ''' <summary>
        ''' True when the WSearch service's startup type is the string "Disabled". Any other type,
        ''' or an exception while reading it, gives False.
        ''' </summary>
        Public Property WindowsSearchServiceDisable As Boolean
            Get
                Try
                    ' A new controller is created on every access, so the startup type is read
                    ' fresh each time rather than cached.
                    Dim ServicesRunDemandEx As New ServiceControllerEx("WSearch")
                    If ServicesRunDemandEx.StartupType = "Disabled" Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception

                End Try
            End Get
            Set(value As Boolean)
                Try
                    Dim ServicesRunDemandEx As New ServiceControllerEx("WSearch")
                    ' Clearing the flag always sets the service to "Automatic", whatever its
                    ' startup type was before it was disabled.
                    If value = False Then
                        ServicesRunDemandEx.StartupType = "Automatic"
                    Else
                        ServicesRunDemandEx.StartupType = "Disabled"
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        ''' <summary>
        ''' True when the two shell CLSID keys (served by zipfldr.dll and cabview.dll in the setter)
        ''' are absent. Setting it to True deletes those keys; setting it to False writes them back
        ''' in full.
        ''' </summary>
        Public Property CloseZipCAB As Boolean
            Get
                Try
                    ' Detect_x86x64 returns a string. Only "x86" limits the check to HKCR; any
                    ' other result also requires both keys to be absent under Wow6432Node\Classes.
                    If Detect_x86orx64.Detect_x86x64 = "x86" Then
                        If Registry.ClassesRoot.OpenSubKey("CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}") Is Nothing AndAlso Registry.ClassesRoot.OpenSubKey("CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}") Is Nothing Then
                            Return True
                        Else
                            Return False
                        End If
                    Else
                        If Registry.ClassesRoot.OpenSubKey("CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}") Is Nothing AndAlso Registry.ClassesRoot.OpenSubKey("CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}") Is Nothing AndAlso Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}") Is Nothing AndAlso Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Classes\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}") Is Nothing Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                Catch ex As Exception

                End Try
            End Get

            Set(value As Boolean)
                Try
                    If value = True Then
                        ' The two permission calls are nested, so neither key is deleted unless
                        ' both calls return True. This avoids removing one handler while leaving
                        ' the other in place.
                        If RegistryPermission.ChangeRegistrKeyPermission(Registry.ClassesRoot, "CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}", False) Then
                            If RegistryPermission.ChangeRegistrKeyPermission(Registry.ClassesRoot, "CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}", False) Then
                                Registry.ClassesRoot.DeleteSubKeyTree("CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}")
                                Registry.ClassesRoot.DeleteSubKeyTree("CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}")
                            End If
                        End If

                        ' The 32-bit view under Wow6432Node is handled separately and gets the
                        ' same permission check before its two keys are deleted.
                        If Detect_x86orx64.Detect_x86x64 = "x64" Then
                            If RegistryPermission.ChangeRegistrKeyPermission(Registry.LocalMachine, "SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}", False) Then
                                If RegistryPermission.ChangeRegistrKeyPermission(Registry.LocalMachine, "SOFTWARE\Wow6432Node\Classes\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}", False) Then
                                    Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}")
                                    Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Wow6432Node\Classes\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}")
                                End If
                            End If
                        End If
                    Else
                        ' Registry.SetValue with a full path creates any missing subkeys. The keys
                        ' are rebuilt value by value: default name, icon, category key, in-process
                        ' server with Apartment threading, ProgID and ShellFolder values.
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}", "", "CompressedFolder")
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\DefaultIcon", "", "%SystemRoot%\system32\zipfldr.dll", RegistryValueKind.ExpandString)
                        Registry.ClassesRoot.CreateSubKey("CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\Implemented Categories\{00021490-0000-0000-C000-000000000046}").Close()
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\InProcServer32", "", "%SystemRoot%\system32\zipfldr.dll", RegistryValueKind.ExpandString)
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\InProcServer32", "ThreadingModel", "Apartment")
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\ProgID", "", "CompressedFolder")
                        ' Attributes is written as a fixed DWORD. UseDropHandler is written as an
                        ' empty string, which is enough for the value to exist.
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\ShellFolder", "Attributes", 536871328, RegistryValueKind.DWord)
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\ShellFolder", "UseDropHandler", "")

                        ' On "x64" the same set of values is repeated under the Wow6432Node class
                        ' root, so 32-bit callers see the handler as well.
                        If Detect_x86orx64.Detect_x86x64 = "x64" Then
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}", "", "CompressedFolder")
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\DefaultIcon", "", "%SystemRoot%\system32\zipfldr.dll", RegistryValueKind.ExpandString)
                            Registry.LocalMachine.CreateSubKey("SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\Implemented Categories\{00021490-0000-0000-C000-000000000046}").Close()
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\InProcServer32", "", "%SystemRoot%\system32\zipfldr.dll", RegistryValueKind.ExpandString)
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\InProcServer32", "ThreadingModel", "Apartment")
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\ProgID", "", "CompressedFolder")
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\ShellFolder", "Attributes", 536871328, RegistryValueKind.DWord)
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{E88DCCE0-B7B3-11d1-A9F0-00AA0060FA31}\ShellFolder", "UseDropHandler", "")
                        End If

                        ' The cabinet handler gets a shorter set of values with no DefaultIcon or
                        ' ProgID, and its own fixed Attributes DWORD.
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}", "", "Cabinet Shell Folder")
                        Registry.ClassesRoot.CreateSubKey("CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}\Implemented Categories\{00021490-0000-0000-C000-000000000046}").Close()
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}\InProcServer32", "", "%SystemRoot%\system32\cabview.dll", RegistryValueKind.ExpandString)
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}\InProcServer32", "ThreadingModel", "Apartment")
                        Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}\ShellFolder", "Attributes", 1744830880, RegistryValueKind.DWord)

                        If Detect_x86orx64.Detect_x86x64 = "x64" Then
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}", "", "Cabinet Shell Folder")
                            Registry.LocalMachine.CreateSubKey("SOFTWARE\Wow6432Node\Classes\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}\Implemented Categories\{00021490-0000-0000-C000-000000000046}").Close()
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}\InProcServer32", "", "%SystemRoot%\system32\cabview.dll", RegistryValueKind.ExpandString)
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}\InProcServer32", "ThreadingModel", "Apartment")
                            Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\Classes\CLSID\{0CD7A5C0-9F37-11CE-AE65-08002B2E1262}\ShellFolder", "Attributes", 1744830880, RegistryValueKind.DWord)
                        End If
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        ''' <summary>
        ''' Stored under HKCU, so the setting is per user, unlike the HKLM properties around it.
        ''' </summary>
        Public Property DisablePCA As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\AppCompat", "DisablePCA")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\AppCompat", "DisablePCA", value)
            End Set
        End Property

#End Region

#Region " 硬盘 "

        ''' <summary>
        ''' True when the msahci service Start value is 0. This property has no Try, so a missing
        ''' service key makes GetValue on Nothing throw back to the caller.
        ''' </summary>
        Public Property msahci As Boolean
            Get
                ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\services\msahci")
                ' When the Start value is absent the default 3 is used, so a missing value reads
                ' as False.
                If ObjRK.GetValue("Start", 3) = 0 Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(value As Boolean)
                If value = True Then
                    ' CreateSubKey opens the key writable and creates it if absent. Both branches
                    ' write the value explicitly as a DWORD: 0 when set, 3 when cleared.
                    ObjRK = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\services\msahci")
                    ObjRK.SetValue("Start", 0, RegistryValueKind.DWord)
                Else
                    ObjRK = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\services\msahci")
                    ObjRK.SetValue("Start", 3, RegistryValueKind.DWord)

                End If
            End Set
        End Property

        ''' <summary>
        ''' The Get converts the stored value to text and VB converts that text back to UInteger. A
        ''' stored negative DWORD such as -1 cannot convert, so the Catch is hit and the Get returns
        ''' 0.
        ''' </summary>
        Public Property IoPageLockLimit As UInteger
            Get
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", True)
                    Return ObjRK.GetValue("IoPageLockLimit").ToString
                Catch
                End Try
            End Get
            Set(ByVal value As UInteger)
                ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", True)
                ' RegistryKey stores DWORDs as Int32, so the unsigned value is reinterpreted bit
                ' for bit. For example, 3000000000 becomes -1294967296, which lands in the
                ' registry as 0xB2D05E00.
                ObjRK.SetValue("IoPageLockLimit", BitConverter.ToInt32(BitConverter.GetBytes(value), 0), RegistryValueKind.DWord)
            End Set
        End Property

        ''' <summary>
        ''' Both directions pass -2 to MyClsREG_DWORD with the same path and value name, so reads
        ''' and writes of SecondLevelDataCache go through matching helper calls.
        ''' </summary>
        Public Property SecondLevelDataCache As Integer
            Get
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "SecondLevelDataCache", -2)
            End Get
            Set(value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "SecondLevelDataCache", value, -2)
            End Set
        End Property

        ''' <summary>
        ''' Removes SecondLevelDataCache outright instead of writing a number. A missing value is
        ''' ignored because of the False argument, and any other failure is swallowed.
        ''' </summary>
        Public Sub DelSecondLevelDataCache()
            Try
                Dim ObjRK As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", True)
                ObjRK.DeleteValue("SecondLevelDataCache", False)
            Catch ex As Exception

            End Try
        End Sub


#End Region

#Region " 内核在修复蓝屏时将信息写入事件日志 "

        ''' <summary>
        ''' Reads and writes ControlSet001 directly rather than CurrentControlSet, unlike
        ''' DisableAutoReboot, which works on the same CrashControl value set.
        ''' </summary>
        Public Property LogEvent As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, True, "SYSTEM\ControlSet001\Control\CrashControl", "LogEvent")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, True, "SYSTEM\ControlSet001\Control\CrashControl", "LogEvent", value)
            End Set
        End Property

#End Region

#Region " 预读文件功能  "

        ''' <summary>
        ''' Integer passthrough to MyClsREG_DWORD for PrefetchParameters, with the same -2 argument
        ''' on read and write.
        ''' </summary>
        Public Property EnablePrefetcher() As Integer
            Get
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", -2)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management\PrefetchParameters", "EnablePrefetcher", value, -2)
            End Set
        End Property

#End Region

#Region " 隐藏启动 "

        ''' <summary>
        ''' Uses the string-value helper, passing "0" as the string compared against and written for
        ''' ReportBootOk.
        ''' </summary>
        Public Property ReportBootOk As Boolean
            Get
                Return MyClsBlnREG_SZ.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "ReportBootOk", "0")
            End Get
            Set(value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon", "ReportBootOk", "0", value)
            End Set
        End Property

#End Region

#Region " IDE DMI "

        ''' <summary>
        ''' Returns "None", "True", "False" or "" as text. The setter takes the same "True"/"False"
        ''' text, and any text CBool cannot parse is swallowed by the Catch.
        ''' </summary>
        Public Property IDE As String
            Get
                Try
                    ' These first calls discard their results. They are needed because blnIDE1 is
                    ' what sets blnNone1 before the flags are tested.
                    Call blnIDE1()
                    Call blnIDE2()
                    ' "None" is returned when both flags are True. For channel 0001, blnNone1 is
                    ' True when both its device types are nonzero.
                    If Me.blnNone1 = True And Me.blnNone2 = True Then
                        Return "None"
                    End If
                    ' When one side has its flag set, the result depends only on the other side.
                    ' The Boolean True is converted to the string "True" for the return.
                    If (Me.blnNone1 = True And blnIDE2() = True) Or (blnIDE1() = True And Me.blnNone2 = True) Then
                        Return True
                    End If
                    ' Otherwise both functions run again and their And is returned as "True" or
                    ' "False". The registry is therefore read a second time.
                    Return blnIDE1() And blnIDE2()
                Catch ex As Exception

                End Try
                ' Reached only after an exception is caught, so callers see an empty string.
                Return ""
            End Get
            Set(ByVal value As String)
                Try
                    ' For each of keys 0001 and 0002, UserMasterDeviceType is set to 3 when
                    ' MasterDeviceType is 0. Only when the master is nonzero is the slave checked,
                    ' so each key gets at most one new value.
                    If CBool(value) = True Then
                        ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0001", True)
                        ' A missing MasterDeviceType comes back as Nothing and compares equal to 0
                        ' here, so it takes the master branch.
                        If ObjRK.GetValue("MasterDeviceType") = 0 Then
                            ' SetValue is given no kind, so the Integer 3 is stored as a DWORD.
                            ' This is the value that blnIDE1 later compares with 3.
                            ObjRK.SetValue("UserMasterDeviceType", 3)
                        ElseIf ObjRK.GetValue("SlaveDeviceType") = 0 Then
                            ObjRK.SetValue("UserSlaveDeviceType", 3)
                        End If
                        ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0002", True)
                        If ObjRK.GetValue("MasterDeviceType") = 0 Then
                            ObjRK.SetValue("UserMasterDeviceType", 3)
                        ElseIf ObjRK.GetValue("SlaveDeviceType") = 0 Then
                            ObjRK.SetValue("UserSlaveDeviceType", 3)
                        End If
                    Else
                        ' Clearing deletes both user values from both keys. The False argument
                        ' means values that were never written cause no error.
                        ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0001", True)
                        ObjRK.DeleteValue("UserMasterDeviceType", False)
                        ObjRK.DeleteValue("UserSlaveDeviceType", False)
                        ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0002", True)
                        ObjRK.DeleteValue("UserMasterDeviceType", False)
                        ObjRK.DeleteValue("UserSlaveDeviceType", False)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        ''' <summary>
        ''' Returns True when key 0001 has a zero device type whose matching User value is 3,
        ''' mirroring what the setter writes. When both device types are nonzero it sets blnNone1
        ''' instead and falls through, so VB returns False.
        ''' </summary>
        Private Function blnIDE1() As Boolean
            Try
                ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0001")
                ' VB's And and Or do not short-circuit, so every GetValue in each condition is
                ' evaluated. Missing User values default to 0 and therefore never match 3.
                If ObjRK.GetValue("MasterDeviceType") <> 0 And ObjRK.GetValue("SlaveDeviceType") <> 0 Then
                    Me.blnNone1 = True
                ElseIf (ObjRK.GetValue("MasterDeviceType") = 0 And ObjRK.GetValue("UserMasterDeviceType", 0) = 3) Or (ObjRK.GetValue("SlaveDeviceType") = 0 And ObjRK.GetValue("UserSlaveDeviceType", 0) = 3) Then
                    Return True
                Else
                    Return False
                End If

            Catch ex As Exception

            End Try
        End Function
        ''' <summary>
        ''' Flags shared between the IDE getter and the blnIDE functions. blnIDE1 sets blnNone1 to
        ''' True, and nothing shown here sets either flag back to False.
        ''' </summary>
        Private blnNone1, blnNone2 As Boolean

#End Region

    End Class

End Module
End Namespace
