' Exposes Windows tweaks as Boolean or String properties backed by the registry, so a caller reads
' the current state through Get and applies a change through Set. MyClsNet covers a compatibility
' flag for Windows Live Messenger, the Wcmsvc service key's permissions, administrative shares,
' anonymous access, a network policy and a lock icon override. MailProperty toggles Windows Mail
' options, and MyClsRegConfig stores the application's own preferences under one per-application
' key. Most accessors swallow exceptions, so a missing key or denied access reads as off and a
' failed write is silent. Several properties reuse the shared ObjRK key variable, opening and
' closing it within one accessor, so their calls should not overlap.
Imports System.Security.AccessControl
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Security.Principal
Imports System.Reflection
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Data
Imports System.Diagnostics
Imports System.Management
Imports System.IO.Ports
Imports W7MPCL
Imports System.Net.Sockets


Namespace Windows7Manager
Partial Module Moudle_Function
   Partial Public Class MyClsNet
      ''' <summary>
      ''' Reports true only when the value under IE_REG whose name is Messenger's full executable
      ''' path holds the string "RUNASINVOKER".
      ''' </summary>
      Public Property WLMNotifyIcon() As Boolean
         Get
            Dim Str As String
            If Detect_x86orx64.Detect_x86x64 = "x86" Then
               Str = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToString & "\Windows Live\Messenger\msnmsgr.exe"
            Else
               ' On 64-bit Windows, ProgramW6432 gives the native Program Files folder even in a
               ' 32-bit process, where SpecialFolder.ProgramFiles would resolve to the x86 folder.
               Str = Environment.GetEnvironmentVariable("ProgramW6432").ToString & "\Windows Live\Messenger\msnmsgr.exe"
            End If
            Try
               Using reg As RegistryKey = Registry.CurrentUser.OpenSubKey(IE_REG)
                  ' If the key is missing, reg is Nothing and the call throws; the exception is
                  ' caught and the getter falls through to False.
                  If reg.GetValue(Str, "").ToString() = "RUNASINVOKER" Then
                     Return True
                  End If
               End Using
            Catch ex As Exception
            End Try
            Return False
         End Get
         Set(ByVal value As Boolean)
            Dim FileName As String
            If Detect_x86orx64.Detect_x86x64 = "x86" Then
               FileName = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToString & "\Windows Live\Messenger\msnmsgr.exe"
            Else
               FileName = Environment.GetEnvironmentVariable("ProgramW6432").ToString & "\Windows Live\Messenger\msnmsgr.exe"
            End If
            Dim pro As Process
            Try
               ' Every running msnmsgr process is ended first, waiting up to 5000 ms for each; any
               ' failure here is ignored and the registry step still runs.
               For Each pro In Process.GetProcessesByName("msnmsgr")
                  pro.Kill()
                  pro.WaitForExit(5000)
               Next
            Catch ex As Exception
            End Try
            Try
               If value = True Then
                  ' CreateSubKey makes the key when absent, and the value name is the full
                  ' executable path that the getter looks up.
                  Using reg As RegistryKey = Registry.CurrentUser.CreateSubKey(IE_REG)
                     reg.SetValue(FileName, "RUNASINVOKER")
                  End Using
               Else
                  ' DeleteValue without a flag throws when the value is already gone; that
                  ' exception, or a missing key, is caught and ignored.
                  Using reg As RegistryKey = Registry.CurrentUser.OpenSubKey(IE_REG, True)
                     reg.DeleteValue(FileName)
                  End Using
               End If
            Catch ex As Exception
            End Try
         End Set
      End Property
      Public Property DisableViewWirelessPWD() As Boolean
         Get
            ' Counts as disabled when the current user can no longer delete the Wcmsvc key, which
            ' is the stripped-permission state produced by the setter.
            Return Not RegistryPermission.CanDeleteRegistryKey("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Wcmsvc")
         End Get
         Set(ByVal value As Boolean)
            ' Enabling strips permissions only after ownership has passed to administrators;
            ' disabling restores the permissions first and only then hands ownership back to
            ' TrustedInstaller.
            If value = True Then
               If RegistryPermission.SetToAdminOwener("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Wcmsvc") Then
                  RegistryPermission.RemoveAllPermissions("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Wcmsvc")
               End If
            Else
               If RegistryPermission.RestoreKeyPermission("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Wcmsvc") Then
                  RegistryPermission.SetToTrustInstallerOwener("HKEY_LOCAL_MACHINE\System\CurrentControlSet\Services\Wcmsvc")
               End If
            End If
         End Set
      End Property
      Public Property LocalAccountTokenFilterPolicy() As Boolean
         Get
            ' A single DWORD flag under REG_SYSTEM in HKLM, read and written through the shared
            ' DWORD helper.
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, REG_SYSTEM, "LocalAccountTokenFilterPolicy")
         End Get
         Set(ByVal value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, REG_SYSTEM, "LocalAccountTokenFilterPolicy", value)
         End Set
      End Property
      Public Property NoAutoShare() As Boolean
         Get
            Try
               ObjRK = Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\LanmanServer\Parameters")
               ' Both AutoShareServer and AutoShareWks must be 0; the default -1 makes a missing
               ' value read as "-1", so one absent value is enough to report False.
               If ObjRK.GetValue("AutoShareServer", -1).ToString = "0" AndAlso ObjRK.GetValue("AutoShareWks", -1).ToString = "0" Then
                  Return True
               Else
                  Return False
               End If
            Catch
               ' A missing key leaves ObjRK as Nothing, and the resulting exception lands here as
               ' False.
               Return False
            Finally
               If ObjRK IsNot Nothing Then ObjRK.Close()
            End Try
         End Get
         Set(ByVal value As Boolean)
            Try
               ObjRK = Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\LanmanServer\Parameters", True)
               If value = True Then
                  ObjRK.SetValue("AutoShareServer", 0)
                  ObjRK.SetValue("AutoShareWks", 0)
               Else
                  ' Turning the setting off removes both values rather than writing 1; passing
                  ' False means already-absent values raise no error.
                  ObjRK.DeleteValue("AutoShareServer", False)
                  ObjRK.DeleteValue("AutoShareWks", False)
               End If
            Catch
            Finally
               If ObjRK IsNot Nothing Then ObjRK.Close()
            End Try
         End Set
      End Property
      Public Property RestrictAnonymous() As Boolean
         Get
            ' GetValue without a default returns Nothing for a missing value, so ToString throws
            ' and the Catch reports False; only the string "1" counts as set.
            ObjRK = Registry.LocalMachine.OpenSubKey(LSA_REG)
            Try
               If ObjRK.GetValue("restrictanonymous").ToString = "1" Then
                  Return True
               Else
                  Return False
               End If
            Catch
               Return False
            Finally
               If ObjRK IsNot Nothing Then ObjRK.Close()
            End Try
         End Get
         Set(ByVal value As Boolean)
            Try
               ObjRK = Registry.LocalMachine.OpenSubKey(LSA_REG, True)
               If value = True Then
                  ObjRK.SetValue("restrictanonymous", 1)
               Else
                  ObjRK.DeleteValue("restrictanonymous", False)
               End If
            Catch
            Finally
               If ObjRK IsNot Nothing Then ObjRK.Close()
            End Try
         End Set
      End Property
      Public Property NoRecentDocsNetHood() As Boolean
         Get
            ' Same rule as RestrictAnonymous: only a stored "1" counts, and a missing key or value
            ' ends in the Catch and returns False.
            ObjRK = Registry.CurrentUser.OpenSubKey(Poliby_REG)
            Try
               If ObjRK.GetValue("NoRecentDocsNetHood").ToString = "1" Then
                  Return True
               End If
            Catch
            End Try
            Return False
         End Get
         Set(ByVal value As Boolean)
            Try
               ' If the policy key does not exist, it is created only when the setting is turned
               ' on.
               ObjRK = Registry.CurrentUser.OpenSubKey(Poliby_REG, True)
               If value = True Then
                  If ObjRK Is Nothing Then ObjRK = Registry.CurrentUser.CreateSubKey(Poliby_REG)
                  ObjRK.SetValue("NoRecentDocsNetHood", 1)
               Else
                  ' When turning off and the policy key does not exist, ObjRK is Nothing and the
                  ' exception is swallowed, leaving nothing to delete.
                  ObjRK.DeleteValue("NoRecentDocsNetHood", False)
               End If
            Catch
            End Try
         End Set
      End Property
      Public Property NoLockIcon() As Boolean
         Get
            Try
               ' The lock icon counts as hidden when the LIKON_REG override key does not exist at
               ' all.
               If Registry.LocalMachine.OpenSubKey(LIKON_REG) Is Nothing Then
                  Return True
               End If
            Catch ex As Exception
            End Try
            Return False
         End Get
         Set(ByVal value As Boolean)
            Try
               If value = True Then
                  ' Enabling deletes the override key; on x64 the copy under Wow6432Node, which
                  ' 32-bit programs see, is deleted too.
                  Registry.LocalMachine.DeleteSubKey(LIKON_REG)
                  If Detect_x86orx64.Detect_x86x64 = "x64" Then
                     Registry.LocalMachine.DeleteSubKey("SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Shell Icons")
                  End If
               Else
                  ' Disabling recreates the key and stores the resource string as its default
                  ' (empty-named) value, mirrored into the Wow6432Node view on x64.
                  Dim regK1 As RegistryKey = Registry.LocalMachine.CreateSubKey(LIKON_REG)
                  regK1.SetValue("", My.Resources.shell32_BLOCK_GUI_LOCK_ICON)
                  If Detect_x86orx64.Detect_x86x64 = "x64" Then
                     Dim regK2 As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Shell Icons")
                     regK2.SetValue("", My.Resources.shell32_BLOCK_GUI_LOCK_ICON)
                  End If
               End If
            Catch ex As Exception
            End Try
         End Set
      End Property
   End Class
   ''' <summary>
   ''' Declaration order gives Sleep, Hibernate and Shutdown the values 0, 1 and 2.
   ''' </summary>
   Public Enum PowerButtonActions
      Sleep
      Hibernate
      Shutdown
   End Enum
   ''' <summary>
   ''' Each property maps one DWORD flag under HKCU Windows Mail keys onto the shared helper,
   ''' reading and writing the same name and path.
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
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows Mail\Usenet", "DisableMC")
         End Get
         Set(ByVal value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows Mail\Usenet", "DisableMC", value)
         End Set
      End Property
      Public Property DisableCheckMailonStartup() As Boolean
         Get
            ' Uses the helper overload that takes an extra True argument together with REG_MAIL32,
            ' as does DisableBlockExternalContent.
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, REG_MAIL32, "DisableCheckMailonStartup")
         End Get
         Set(ByVal value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, REG_MAIL32, "DisableCheckMailonStartup", value)
         End Set
      End Property
      Public Property BlockExeAttachments() As Boolean
         Get
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows Mail\Security", "Safety")
         End Get
         Set(ByVal value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows Mail\Security", "Safety", value)
         End Set
      End Property
      Public Property DisableBlockExternalContent() As Boolean
         Get
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, REG_MAIL32, "DisableBlockExternalContent")
         End Get
         Set(ByVal value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, REG_MAIL32, "DisableBlockExternalContent", value)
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
End Module
Module Moudle_Other
   ''' <summary>
   ''' Single style manager created when the module initializes and shared by whatever forms
   ''' reference it.
   ''' </summary>
   Public objStyleManager As New DevComponents.DotNetBar.StyleManager
   Public IsRegistered As Boolean
   Public RemainDays As String
   Public OpenFolderIcon As Bitmap
   Public Line As Bitmap
   Public Class MyClsRegConfig
      ''' <summary>
      ''' Built once at type initialization from REG_SOFTWARE plus the assembly's company name and
      ''' title, so every setting below shares one HKCU key; changing either attribute moves where
      ''' settings are read and written.
      ''' </summary>
      Private Shared RegistryLocation As String = REG_SOFTWARE & My.Application.Info.CompanyName & "\" & My.Application.Info.Title
      Public Shared Property DisableStartupLiveUpdate() As Boolean
         Get
            ' Startup and tray flags are DWORD values read and written through the same helper as
            ' the system tweaks.
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, RegistryLocation, "DisableStartupLiveUpdate")
         End Get
         Set(ByVal value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, RegistryLocation, "DisableStartupLiveUpdate", value)
         End Set
      End Property
      Public Shared Property CreateRestorePoint() As Boolean
         Get
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, RegistryLocation, "CreateRestorePoint")
         End Get
         Set(ByVal value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, RegistryLocation, "CreateRestorePoint", value)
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
      Public Shared Property DisableBallboonTip() As Boolean
         Get
            Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, RegistryLocation, "DisableBallboonTip")
         End Get
         Set(ByVal value As Boolean)
            MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, RegistryLocation, "DisableBallboonTip", value)
         End Set
      End Property
      Public Shared Property NetworkType() As String
         Get
            ' String settings return an empty string when the value has never been stored.
            Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, RegistryLocation, "NetworkType", "")
         End Get
         Set(ByVal value As String)
            MyClsREG_SZ.SetRegValue(Registry.CurrentUser, RegistryLocation, "NetworkType", value)
         End Set
      End Property
      Public Shared Property OriginalNicNameDNS() As String
         Get
            Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, RegistryLocation, "OriginalNicNameDNS", "")
         End Get
         Set(ByVal value As String)
            MyClsREG_SZ.SetRegValue(Registry.CurrentUser, RegistryLocation, "OriginalNicNameDNS", value)
         End Set
      End Property
      Public Shared Property BackupFirewallDirectory() As String
         Get
            ' Both backup folders fall back to the application's startup folder until a path has
            ' been saved.
            Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, RegistryLocation, "BackupFirewallDirectory", Application.StartupPath)
         End Get
         Set(ByVal value As String)
            MyClsREG_SZ.SetRegValue(Registry.CurrentUser, RegistryLocation, "BackupFirewallDirectory", value)
         End Set
      End Property
      Public Shared Property BackupGPODirectory() As String
         Get
            Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, RegistryLocation, "BackupGPODirectory", Application.StartupPath)
         End Get
         Set(ByVal value As String)
            MyClsREG_SZ.SetRegValue(Registry.CurrentUser, RegistryLocation, "BackupGPODirectory", value)
         End Set
      End Property
   End Class
   ''' <summary>
   ''' Declaration order gives Copy, Move and DoNothing the values 0, 1 and 2.
   ''' </summary>
   Public Enum EnumCopyMoveDoNothing
      Copy
      Move
      DoNothing
   End Enum
   ''' <summary>
   ''' Starts a program by its path relative to the application's startup folder, showing a wait
   ''' cursor on the given form meanwhile.
   ''' </summary>
   Public Sub RunSeparateProgram(ByVal FormName As Form, ByVal FileName As String)
      FormName.Cursor = Cursors.WaitCursor
      Try
         Process.Start(IO.Path.Combine(Application.StartupPath, FileName))
      Catch ex As Exception
         ' A start failure is only shown as a message; since nothing is rethrown, the cursor is
         ' always reset afterwards.
         MessageBox.Show(ex.Message)
      End Try
      FormName.Cursor = Cursors.Default
   End Sub
   Public Sub SaveAsk()
      ' On Yes only RefreshSettings.RestartExplorer is called; on No nothing happens and the
      ' changes wait for the next restart.
      Dim result As DialogResult = MessageBox.Show("Changes after restart will take effect. Reboot?", "Reboot System?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
      If result = DialogResult.Yes Then
         RefreshSettings.RestartExplorer()
      End If
   End Sub
End Module
End Namespace
