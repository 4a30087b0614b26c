' Wraps Windows speed, appearance and security tweaks as Boolean, String and Byte() properties
' that read or write registry values and, for two settings, service startup types. Most members
' hand a hive, key path and value name to the MyClsBlnREG_DWORD, MyClsBlnREG_SZ and MyClsREG_SZ
' helpers. The rest open keys directly through the shared ObjRK field, and each of them reassigns
' it before use, so no member depends on a key left open by another. Members are independent and
' need no call order. Many getters fall back to a fixed answer and many setters swallow
' exceptions, so a failed write often raises no error to the caller.
Imports System.Management
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports ServiceControllerExtended
Imports W7MPCL


Namespace Windows_7_Manager
Partial Module MyCls
    Partial Public Class MyClsSysSpeed
        ''' <summary>
        ''' Reads instance 0002 under a device class key and reports whether a channel has a device
        ''' slot at 0 whose user-chosen type is 3. A missing key or any other exception lands in the
        ''' empty Catch, and the function then ends without a Return, giving the Boolean default
        ''' False.
        ''' </summary>
        Private Function blnIDE2() As Boolean
            Try
                ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0002")

                ' When both slots are non-zero, blnNone2 is set True and no Return follows, so
                ' this path also yields False.
                If ObjRK.GetValue("MasterDeviceType") <> 0 And ObjRK.GetValue("SlaveDeviceType") <> 0 Then
                    blnNone2 = True
                Else
                    ' And binds tighter than Or, so this reads (master 0 and user master 3) or
                    ' (slave 0 and user slave 3). The 0 passed as a default makes a missing User*
                    ' value fail its half. Example: Master=1, Slave=0, UserSlave=3 skips the first
                    ' branch, then gives False Or True, so True.
                    If ObjRK.GetValue("MasterDeviceType") = 0 And ObjRK.GetValue("UserMasterDeviceType", 0) = 3 Or ObjRK.GetValue("SlaveDeviceType") = 0 And ObjRK.GetValue("UserSlaveDeviceType", 0) = 3 Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Catch ex As Exception
            End Try
        End Function


        ''' <summary>
        ''' The getter checks only the machine value, but the setter writes both
        ''' SynchronousMachineGroupPolicy and SynchronousUserGroupPolicy under the same policies
        ''' key. The user value therefore follows the machine value only when it is set through this
        ''' property.
        ''' </summary>
        Public Property SynchronousMachineGroupPolicy() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "SynchronousMachineGroupPolicy")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "SynchronousMachineGroupPolicy", value)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\system", "SynchronousUserGroupPolicy", value)
            End Set
        End Property

        Public Property DisableStartupSound() As Boolean
            Get
                ' Machine-wide DWORD flag passed to the helper without the extra True argument
                ' that SynchronousMachineGroupPolicy and AllowBlockingAppsAtShutdown use.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Authentication\LogonUI\BootAnimation", "DisableStartupSound")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Authentication\LogonUI\BootAnimation", "DisableStartupSound", value)
            End Set
        End Property

        ''' <summary>
        ''' True means the first entry of the BootExecute multi-string is empty, so no boot-time
        ''' command is listed there. False means that entry holds text.
        ''' </summary>
        Public Property BootExecute() As Boolean
            Get
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager")
                    Dim obj As Object = ObjRK.GetValue("BootExecute")
                    ' obj is late-bound. A missing value gives Nothing, and indexing it throws, as
                    ' does indexing an empty array, so both cases land in the Catch and read as
                    ' True.
                    If obj(0) = "" Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return True
                End Try

            End Get
            Set(ByVal value As Boolean)
                Try
                    ' The setter writes a String array, which SetValue stores as REG_MULTI_SZ. It
                    ' replaces the whole list with one entry, so any other BootExecute commands
                    ' are dropped in either branch.
                    Dim ss(0) As String
                    If value = True Then
                        ss(0) = ""
                        ' OpenSubKey with writable True. A missing key or denied access throws,
                        ' and the empty Catch leaves the value unchanged.
                        Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager", True).SetValue("BootExecute", ss)
                    Else
                        ' False restores the single autochk entry, which is the command Windows
                        ' runs at boot to check disks.
                        ss(0) = "autocheck autochk *"
                        Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager", True).SetValue("BootExecute", ss)
                    End If

                Catch ex As Exception

                End Try
            End Set
        End Property

        Public Property WaitToKillServiceTimeout() As String
            Get
                ' The timeout stays text end to end. No parsing or range check is done here, so
                ' the setter stores whatever string it is given, for example "5000".
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, "System\CurrentControlSet\Control", "WaitToKillServiceTimeout", "")

            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, "System\CurrentControlSet\Control", "WaitToKillServiceTimeout", value)

            End Set
        End Property

        Public Property WaitToKillAppTimeout() As String
            Get
                ' Per-user timeout under Control Panel\Desktop, with the same string handling as
                ' WaitToKillServiceTimeout.
                Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "WaitToKillAppTimeout", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "WaitToKillAppTimeout", value)

            End Set
        End Property


        Public Property HungAppTimeout() As String
            Get
                ' Same per-user Desktop key and string handling as WaitToKillAppTimeout, so a
                ' non-numeric string is stored as given.
                Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "HungAppTimeout", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "HungAppTimeout", value)

            End Set
        End Property


        Public Property AutoEndTasks() As Boolean
            Get
                ' String flag. The helper is given "1" as the text that stands for on, unlike the
                ' DWORD flags, which take no such argument.
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "Control Panel\Desktop", "AutoEndTasks", "1")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "AutoEndTasks", "1", value)
            End Set
        End Property

        Public Property AllowBlockingAppsAtShutdown() As Boolean
            Get
                ' Policy flag read and written with the extra True argument, as also used by
                ' SynchronousMachineGroupPolicy, NotIconsOnly and ShowSuperHidden.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SOFTWARE\Policies\Microsoft\Windows\System", "AllowBlockingAppsAtShutdown")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SOFTWARE\Policies\Microsoft\Windows\System", "AllowBlockingAppsAtShutdown", value)
            End Set
        End Property

        Public Property UserPreferencesMask() As Byte()

            Get

                Dim rkey As RegistryKey
                Dim abytes() As Byte

                ' There is no Try here. If Control Panel\Desktop cannot be opened, rkey is Nothing
                ' and GetValue throws to the caller. If only the value is missing, the getter
                ' returns Nothing.
                rkey = Registry.CurrentUser.OpenSubKey("Control Panel\Desktop")
                abytes = rkey.GetValue("UserPreferencesMask")
                Return abytes

            End Get
            Set(ByVal value As Byte())
                ' Written as REG_BINARY. The array passed in becomes the entire value, so a
                ' shorter array drops the trailing bytes that were stored before.
                Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", True).SetValue("UserPreferencesMask", value, RegistryValueKind.Binary)
            End Set
        End Property

        '==============================================================================================================
        '==================================优化布局和外观====================================================
        '==============================================================================================================
        Public Property ListviewShadow() As Boolean
            Get

                ' Per-user Explorer\Advanced DWORD flag, handled the same way as
                ' ListviewAlphaSelect, ListviewWatermark, TaskbarAnimations and WebView further
                ' down.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewShadow")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewShadow", value)
            End Set
        End Property

        Public Property FontSmoothing() As Boolean
            Get
                ' The helper is given "2" as the string that stands for on, not the "1" used by
                ' the neighbouring Desktop string flags.
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "Control Panel\Desktop", "FontSmoothing", "2")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "FontSmoothing", "2", value)
            End Set
        End Property

        Public Property DragFullWindows() As Boolean
            Get
                ' String flag where "1" stands for on, the same form as AutoEndTasks and
                ' MinAnimate.
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "Control Panel\Desktop", "DragFullWindows", "1")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "DragFullWindows", "1", value)
            End Set
        End Property

        Public Property ListviewAlphaSelect() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewAlphaSelect", value)
            End Set
        End Property


        Public Property ListviewWatermark() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ListviewWatermark", value)
            End Set
        End Property

        Public Property MinAnimate() As Boolean
            Get
                ' Lives in WindowMetrics, one level below the Control Panel\Desktop key that the
                ' other string flags use.
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "Control Panel\Desktop\WindowMetrics", "MinAnimate", "1")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop\WindowMetrics", "MinAnimate", "1", value)
            End Set
        End Property

        Public Property TaskbarAnimations() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarAnimations")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarAnimations", value)
            End Set
        End Property

        Public Property WebView() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "WebView")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "WebView", value)
            End Set
        End Property

        Public Property NotIconsOnly() As Boolean
            Get
                ' The property is named NotIconsOnly, but the value it reads and writes is
                ' IconsOnly, passed with the extra True argument.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "IconsOnly")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "IconsOnly", value)
            End Set
        End Property

        Public Property ThemesServiceEnabled() As Boolean
            Get
                Dim C As New ServiceControllerEx("Themes")
                ' Any startup type string other than "Disabled" reads as enabled. The setter only
                ' changes the startup type and never starts or stops the service. With no Try
                ' here, an exception from ServiceControllerEx reaches the caller.
                If C.StartupType = "Disabled" Then
                    Return False
                Else
                    Return True
                End If
            End Get
            Set(ByVal value As Boolean)
                Dim C As New ServiceControllerEx("Themes")
                If value = True Then
                    C.StartupType = "Automatic"
                Else
                    C.StartupType = "Disabled"
                End If
            End Set
        End Property

        Public Property DisableDWM() As Boolean
            Get
                ' Inverse sense: True means the UxSms service is set to Disabled. Any exception
                ' while reading falls through to False.
                Try
                    Dim C As New ServiceControllerEx("UxSms")
                    If C.StartupType = "Disabled" Then
                        Return True
                    Else
                        Return False
                    End If

                Catch ex As Exception
                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    Dim C As New ServiceControllerEx("UxSms")
                    If value = True Then
                        C.StartupType = "Disabled"
                        ' DoEvents lets the form process pending messages between the startup-type
                        ' change and the stop request.
                        Application.DoEvents()
                        ' If Stop throws, the Catch keeps the Disabled startup type that was
                        ' already written.
                        C.Stop()
                    Else
                        ' The startup type must change before Start is called, because Windows
                        ' refuses to start a service whose startup type is Disabled.
                        C.StartupType = "Automatic"
                        Application.DoEvents()
                        C.Start()
                    End If
                Catch ex As Exception

                End Try

            End Set
        End Property

        Public Property ColorizationOpaqueBlend() As Boolean
            Get
                ' Per-user DWM flag outside the Policies branch, unlike the four Disallow flags
                ' below.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\DWM", "ColorizationOpaqueBlend")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\DWM", "ColorizationOpaqueBlend", value)

            End Set
        End Property

        '==============================================================================================================
        '=============================aero动画===================================================================
        '==============================================================================================================
        Public Property DisallowAnimations() As Boolean
            Get
                ' These DWM flags live under the per-user Policies key, which is separate from the
                ' Software\Microsoft\Windows\DWM key used by ColorizationOpaqueBlend and
                ' ForceEnableAero.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\DWM", "DisallowAnimations")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\DWM", "DisallowAnimations", value)
            End Set
        End Property

        Public Property DisallowComposition() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\DWM", "DisallowComposition")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\DWM", "DisallowComposition", value)
            End Set
        End Property

        Public Property DisallowFlip3D() As Boolean
            Get
                ' Registry paths ignore case, so "SOFTWARE" here names the same key as "Software"
                ' in the two properties above.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "SOFTWARE\Policies\Microsoft\Windows\DWM", "DisallowFlip3D")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "SOFTWARE\Policies\Microsoft\Windows\DWM", "DisallowFlip3D", value)
            End Set
        End Property

        Public Property DisallowColorizationColorChanges() As Boolean
            Get

                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "SOFTWARE\Policies\Microsoft\Windows\DWM", "DisallowColorizationColorChanges")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "SOFTWARE\Policies\Microsoft\Windows\DWM", "DisallowColorizationColorChanges", value)
            End Set
        End Property

        Public Property ForceEnableAero() As Boolean
            Get

                Try
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\DWM")
                    ' True only when CompositionPolicy is 2, and a missing value gives Nothing,
                    ' which does not equal 2. A missing key makes GetValue throw into the empty
                    ' Catch, and the getter then ends without a Return, giving False.
                    If ObjRK.GetValue("CompositionPolicy") = 2 Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception

                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value = True Then
                        ' OpenSubKey, not CreateSubKey, is used here. If the DWM key does not
                        ' exist it returns Nothing, SetValue throws, and nothing is written. The
                        ' False branch stores 0 rather than deleting the value.
                        ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\DWM", True)
                        ObjRK.SetValue("CompositionPolicy", 2, RegistryValueKind.DWord)
                    Else
                        ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\DWM", True)
                        ObjRK.SetValue("CompositionPolicy", 0, RegistryValueKind.DWord)
                    End If

                Catch ex As Exception

                End Try
            End Set
        End Property


    End Class

    Partial Public Class MyClsSysSecurity
        Dim ILCP As New ImageList
        Dim ILRestrictExe As New ImageList

        Public Property DisableMSI() As Boolean
            Get
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows\Installer")
                    ' True only for DisableMSI = 2. A missing value reads as 0 through the default
                    ' argument, and a missing key throws into the Catch, so both cases fall
                    ' through to False. Example: a stored 1 reads False.
                    If ObjRK.GetValue("DisableMSI", 0) = 2 Then
                        Return True
                    End If
                Catch ex As Exception

                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value = True Then
                        ' CreateSubKey makes the Installer policy key if it is absent, then writes
                        ' DWORD 2.
                        Registry.LocalMachine.CreateSubKey("SOFTWARE\Policies\Microsoft\Windows\Installer").SetValue("DisableMSI", 2, RegistryValueKind.DWord)
                    Else
                        ' Turning the restriction off deletes only the DisableMSI value, so other
                        ' values in the Installer policy key stay. A missing key throws, and the
                        ' catch leaves everything as it is.
                        Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows\Installer", True).DeleteValue("DisableMSI", False)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        Public Property TurnOffUserInstalledGadgets() As Boolean
            Get

                ' Per-user Sidebar policy flag, passed to the DWORD helper with no extra argument.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Windows\Sidebar", "TurnOffUserInstalledGadgets")

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Windows\Sidebar", "TurnOffUserInstalledGadgets", value)
            End Set
        End Property
        Public Property RestrictToPermittedSnapins() As Boolean
            Get
                ' Per-user policy under Software\Policies\Microsoft\MMC, handled like the other
                ' Boolean DWORD flags.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\MMC", "RestrictToPermittedSnapins")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\MMC", "RestrictToPermittedSnapins", value)
            End Set
        End Property
        Public Property ClearPageFileAtShutdown() As Boolean
            Get

                ' Machine-wide Memory Management flag, handled by the same DWORD helper without
                ' the extra True argument.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "ClearPageFileAtShutdown")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", value)
            End Set
        End Property
        '===============================================================================================
        '===============================隐藏文件、后缀名、隐藏的文件======================================
        '===============================================================================================
        Public Property NoShowAllHiddenFile() As Boolean
            Get

                Dim s As String
                Try
                    ' True when the machine-wide ShowAll key has no value named CheckedValue,
                    ' which the loop finds by scanning the value names. A missing key makes
                    ' GetValueNames throw, and the getter then falls through to False.
                    ObjRK = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced\Folder\Hidden\ShowAll")
                    For Each s In ObjRK.GetValueNames
                        If s = "CheckedValue" Then
                            Return False
                        End If
                    Next
                    Return True
                Catch ex As Exception

                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' Both keys are created if absent. The HKLM key is opened first, so if that
                    ' step fails the per-user Hidden value is not touched. Both values are
                    ' Integers, so SetValue stores them as REG_DWORD: True gives CheckedValue
                    ' absent and Hidden 2, and False gives CheckedValue 1 and Hidden 1.
                    ObjRK = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced\Folder\Hidden\ShowAll")
                    Dim objReg2 As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced")
                    If value Then
                        ObjRK.DeleteValue("CheckedValue", False)
                        objReg2.SetValue("Hidden", 2)
                    Else
                        ObjRK.SetValue("CheckedValue", 1)
                        objReg2.SetValue("Hidden", 1)
                    End If

                Catch ex As Exception

                End Try
            End Set
        End Property
        Public WriteOnly Property ShowSuperHidden() As Boolean
            Set(ByVal value As Boolean)
                ' Write-only: there is no getter, so callers cannot read the current state through
                ' this property.
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowSuperHidden", value)
            End Set
        End Property

        Public Property DisableRegFile() As Boolean
            Get
                Try
                    ObjRK = Registry.ClassesRoot.OpenSubKey(".reg")
                    ' True means .reg no longer maps to regfile, so any other default value reads
                    ' True. A missing .reg key throws and reads False.
                    If ObjRK.GetValue("") = "regfile" Then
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
                    ObjRK = Registry.ClassesRoot.CreateSubKey(".reg")
                    If value = True Then
                        ' Pointing .reg at txtfile makes the shell handle such files as text
                        ' instead of merging them; False restores regfile. CreateSubKey makes the
                        ' .reg key if it is missing.
                        ObjRK.SetValue("", "txtfile")
                    Else
                        ObjRK.SetValue("", "regfile")
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property


        Public Property DisableCMDAndBAT() As Boolean
            Get
                Try
                    ' The getter opens the key read-only, while the setter uses CreateSubKey, so
                    ' enabling works even when the per-user System policy key does not exist yet.
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Policies\Microsoft\Windows\System")
                    ' Only 1, which also stops batch files, reads as True. A missing key throws and
                    ' reads False.
                    If ObjRK.GetValue("DisableCMD") = 1 Then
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
                    ObjRK = Registry.CurrentUser.CreateSubKey("Software\Policies\Microsoft\Windows\System")
                    If value = True Then
                        ' Written as REG_DWORD 1, which stops the command prompt and batch files;
                        ' 2 would stop only the prompt. Clearing deletes just this value and
                        ' tolerates its absence.
                        ObjRK.SetValue("DisableCMD", 1)
                    Else
                        ObjRK.DeleteValue("DisableCMD", False)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property
    End Class


End Module
End Namespace
