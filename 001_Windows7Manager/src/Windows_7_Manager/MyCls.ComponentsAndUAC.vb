Imports Microsoft.Win32
Imports W7MPCL

Namespace Windows_7_Manager
Partial Module MyCls
    Partial Public Class MyClsSysSecurity
        Private Const Winlogon As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon"

        ''' <summary>Disable changing the settings of System Restore.</summary>
        Public Property DisableConfig() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore", "DisableConfig")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore", "DisableConfig", value)
            End Set
        End Property

        ''' <summary>Disable the Windows-key shortcuts.</summary>
        Public Property NoWinKeys() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoWinKeys")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoWinKeys", value)
            End Set
        End Property

        ''' <summary>Remove the Security tab.</summary>
        Public Property NoSecurityTab() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoSecurityTab")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoSecurityTab", value)
            End Set
        End Property

        ''' <summary>Remove the Themes tab.</summary>
        Public Property NoThemesTab() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoThemesTab")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoThemesTab", value)
            End Set
        End Property

        ''' <summary>Remove the Appearance page.</summary>
        Public Property NoDispAppearancePage() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoDispAppearancePage")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoDispAppearancePage", value)
            End Set
        End Property

        ''' <summary>Prevent changing the sound scheme.</summary>
        Public Property NoChangingSoundScheme() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Personalization", "NoChangingSoundScheme")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Personalization", "NoChangingSoundScheme", value)
            End Set
        End Property

        ''' <summary>Remove the Screen Saver page.</summary>
        Public Property NoDispScrSavPage() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoDispScrSavPage")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "NoDispScrSavPage", value)
            End Set
        End Property

        ''' <summary>Turn off Windows Defender.</summary>
        Public Property DisableAntiSpyware() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows Defender", "DisableAntiSpyware")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows Defender", "DisableAntiSpyware", value)
            End Set
        End Property

        ''' <summary>Turn off the Windows Sidebar and its gadgets.</summary>
        Public Property TurnOffSidebar() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\Windows\Sidebar", "TurnOffSidebar")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\Windows\Sidebar", "TurnOffSidebar", value)
            End Set
        End Property

        ''' <summary>Disable Windows SideShow.</summary>
        Public Property TurnOffSideShow() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\SideShow", "Disabled")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\SideShow", "Disabled", value)
            End Set
        End Property

        ''' <summary>Disable Windows Media Center.</summary>
        Public Property MediaCenter() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\WindowsMediaCenter", "MediaCenter")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\WindowsMediaCenter", "MediaCenter", value)
            End Set
        End Property

        ''' <summary>Remove the Mobility Center.</summary>
        Public Property NoMobilityCenter() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\MobilityCenter", "NoMobilityCenter")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\MobilityCenter", "NoMobilityCenter", value)
            End Set
        End Property

        ''' <summary>Disable the Sound Recorder.</summary>
        Public Property Soundrec() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\SoundRecorder", "Soundrec")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\SoundRecorder", "Soundrec", value)
            End Set
        End Property

        ''' <summary>Remove CD burning.</summary>
        Public Property NoCDBurning() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoCDBurning")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoCDBurning", value)
            End Set
        End Property

        ''' <summary>Disable the registry editor.</summary>
        Public Property DisableRegistryTools() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools", value)
            End Set
        End Property

        ''' <summary>Disable the Task Manager.</summary>
        Public Property DisableTaskMgr() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr", value)
            End Set
        End Property

        ''' <summary>Disable Backup.</summary>
        Public Property DisableBackupUI() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\Backup\Client", "DisableBackupUI")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\Backup\Client", "DisableBackupUI", value)
            End Set
        End Property

        ''' <summary>Hide "Turn Windows features on or off".</summary>
        Public Property NoWindowsFeatures() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Programs", "NoWindowsFeatures")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Programs", "NoWindowsFeatures", value)
            End Set
        End Property

        ''' <summary>Disable hibernation (HibernateEnabled 0).</summary>
        Public Property DisableHibernate() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Control\Power", "HibernateEnabled")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SYSTEM\CurrentControlSet\Control\Power", "HibernateEnabled", value)
            End Set
        End Property

        ''' <summary>Disable the Problem Steps Recorder.</summary>
        Public Property DisableUAR() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\AppCompat", "DisableUAR")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows\AppCompat", "DisableUAR", value)
            End Set
        End Property

        ''' <summary>Turn off System Restore.</summary>
        Public Property DisableSR() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore", "DisableSR")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore", "DisableSR", value)
            End Set
        End Property

        ''' <summary>Disable User Account Control (EnableLUA 0).</summary>
        Public Property DisableLUA() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA", value)
            End Set
        End Property

        ''' <summary>Disable the secure desktop when elevating (PromptOnSecureDesktop 0).</summary>
        Public Property PromptOnSecureDesktop() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "PromptOnSecureDesktop")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "PromptOnSecureDesktop", value)
            End Set
        End Property

        ''' <summary>Disable installer detection (EnableInstallerDetection 0).</summary>
        Public Property DisableEnableInstallerDetection() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "EnableInstallerDetection")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "EnableInstallerDetection", value)
            End Set
        End Property

        ''' <summary>
        ''' Disable the Open File Security Warning: the common file types are listed as low-risk
        ''' for the Attachment Manager.
        ''' </summary>
        Public Property LowRiskFileTypes() As Boolean
            Get
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Associations", "LowRiskFileTypes", LowRiskTypes)
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Associations", "LowRiskFileTypes", LowRiskTypes, value)
            End Set
        End Property
        Private Const LowRiskTypes As String = ".exe;.bat;.cmd;.com;.msi;.reg;.vbs;.zip;.rar;.txt;.htm;.html;"

        ''' <summary>
        ''' The system keys turned off through the keyboard's scan-code map: "win" for both Windows
        ''' keys, "caps" for Caps Lock, "" for none.
        ''' </summary>
        Public Property DisableSysKeys() As String
            Get
                Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey(KeyboardLayout)
                If key Is Nothing Then
                    Return ""
                End If
                Dim map As Byte() = TryCast(key.GetValue("Scancode Map"), Byte())
                key.Close()
                If map Is Nothing Then
                    Return ""
                ElseIf BitConverter.ToString(map) = BitConverter.ToString(ScancodeMap(&HE05B, &HE05C)) Then
                    Return "win"
                ElseIf BitConverter.ToString(map) = BitConverter.ToString(ScancodeMap(&H3A)) Then
                    Return "caps"
                Else
                    Return ""
                End If
            End Get
            Set(ByVal value As String)
                Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(KeyboardLayout)
                    Select Case value
                        Case "win"
                            key.SetValue("Scancode Map", ScancodeMap(&HE05B, &HE05C), RegistryValueKind.Binary)
                        Case "caps"
                            key.SetValue("Scancode Map", ScancodeMap(&H3A), RegistryValueKind.Binary)
                        Case Else
                            key.DeleteValue("Scancode Map", False)
                    End Select
                End Using
            End Set
        End Property
        Private Const KeyboardLayout As String = "SYSTEM\CurrentControlSet\Control\Keyboard Layout"

        ''' <summary>A scan-code map that turns each of the keys off (maps it to nothing).</summary>
        Private Shared Function ScancodeMap(ParamArray scanCodes() As Integer) As Byte()
            Dim map As New List(Of Byte)(New Byte(7) {})
            map.AddRange(BitConverter.GetBytes(scanCodes.Length + 1))
            For Each code As Integer In scanCodes
                map.AddRange({0, 0, CByte(code And &HFF), CByte(code >> 8)})
            Next
            map.AddRange(BitConverter.GetBytes(0))
            Return map.ToArray()
        End Function

        ''' <summary>Opens the AutoPlay page of the Control Panel.</summary>
        Public Sub AutoPlay()
            Try
                Process.Start(Environment.SystemDirectory & "\control.exe", "/name Microsoft.AutoPlay")
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>Require a password for Administrator: elevation asks for credentials (1) instead of consent (5).</summary>
        Public Property ConsentPromptBehaviorAdmin() As Boolean
            Get
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "ConsentPromptBehaviorAdmin", 5) = 1
            End Get
            Set(ByVal value As Boolean)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "ConsentPromptBehaviorAdmin", If(value, 1, 5), 5)
            End Set
        End Property

        ''' <summary>Log on automatically with the stored user name and password.</summary>
        Public Property AutoAdminLogon() As Boolean
            Get
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, Winlogon, "AutoAdminLogon", "1")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.LocalMachine, Winlogon, "AutoAdminLogon", "1", value)
            End Set
        End Property

        Public Property DefaultDomainName() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, Winlogon, "DefaultDomainName", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, Winlogon, "DefaultDomainName", value)
            End Set
        End Property

        Public Property AutoLogonDefaultUserName() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, Winlogon, "DefaultUserName", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, Winlogon, "DefaultUserName", value)
            End Set
        End Property

        Public Property AutoLogonDefaultPassword() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, Winlogon, "DefaultPassword", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, Winlogon, "DefaultPassword", value)
            End Set
        End Property

        ''' <summary>Log the user on again at once after a log-off.</summary>
        Public Property ForceAutoLogon() As Boolean
            Get
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, Winlogon, "ForceAutoLogon", "1")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.LocalMachine, Winlogon, "ForceAutoLogon", "1", value)
            End Set
        End Property

        ''' <summary>Ignore the Shift key that otherwise skips the automatic logon.</summary>
        Public Property IgnoreShiftOverride() As Boolean
            Get
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, Winlogon, "IgnoreShiftOverride", "1")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.LocalMachine, Winlogon, "IgnoreShiftOverride", "1", value)
            End Set
        End Property

        ''' <summary>How many automatic logons remain; 0 (no value) means no limit.</summary>
        Public Property AutoLogonCount() As Integer
            Get
                Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, Winlogon, "AutoLogonCount", 0)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, Winlogon, "AutoLogonCount", value, 0)
            End Set
        End Property
    End Class
End Module
End Namespace
