Imports Microsoft.Win32
Imports Windows7Manager
Imports Windows_7_Manager
Imports W7MPCL

''' <summary>The Security screens: System Security, Drives and Programs, Files and Folders.</summary>
Public Class SecurityTests
    Implements IDisposable

    ''' <summary>
    ''' These registry paths are shared by the tests below; the Explorer policies key is used under
    ''' both the user and the machine hives.
    ''' </summary>
    Private Const ExplorerPolicies As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
    Private Const Winlogon As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Winlogon"
    Private Const InstallerPolicies As String = "SOFTWARE\Policies\Microsoft\Windows\Installer"
    Private Const Ifeo As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\Image File Execution Options"

    ''' <summary>
    ''' Each test starts from a fresh trial. Dispose below closes the forms but does not reset the
    ''' trial again.
    ''' </summary>
    Public Sub New()
        Licence.StartFreshTrial()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub SystemSecurity_TabsFillFromTheRegistry_SaveWritesThem_RestorePutsTheDefaultsBack()
        ' Its logon tab reads the lockout threshold from "net accounts", a Windows program that is
        ' not here, so the screen's Load stops there; the other tabs are filled as Load fills them.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\System").SetValue("DisableTaskMgr", 1, RegistryValueKind.DWord)
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System").SetValue("EnableLUA", 0, RegistryValueKind.DWord)
        Registry.LocalMachine.CreateSubKey("System\CurrentControlSet\Control\Boptimization").SetValue("IgnoreShiftOveride", 1, RegistryValueKind.DWord)
        Dim installer As RegistryKey = Registry.LocalMachine.CreateSubKey(InstallerPolicies)
        installer.SetValue("DisableMSI", 2, RegistryValueKind.DWord)
        installer.SetValue("DisableRollback", 1, RegistryValueKind.DWord)
        Dim security As New frmSysSecurity
        ' The routines are called by name, by reflection, on a form that is never shown. They fill
        ' every tab that Load fills except the logon tab.
        For Each init As String In {"InitSysSecurity", "IninSystemComponent", "InitUAC", "InitErrorReportUpdates"}
            CallPrivate(security, init)
        Next
        Assert.True(security.chkDisableTaskMgr.Checked)
        Assert.True(security.chkDisableUAC.Checked)
        Assert.True(security.chkIgnoreShiftOveride.Checked, "skipping Startup Programs is disabled")
        Assert.False(security.grbUAC.Enabled)
        Assert.True(security.chkDisableMSI.Checked)
        security.chkDisableMSI.Checked = False
        security.chkNoWinKeys.Checked = True
        security.chkDisableCMDAndBAT.Checked = True
        security.chkDisableSystemKeys.Checked = True
        security.cboDisableSystemKeys.SelectedValue = "caps"
        security.chkAutoAdminLogon.Checked = True
        Assert.True(security.txtDefaultPassword.Enabled)
        security.txtDefaultUserName.Text = "bob"
        security.txtDefaultPassword.Text = "secret"
        ' PressAny answers every window the save raises with No, so any question the save asks is
        ' declined.
        Answering(Sub() CallPrivate(security, "BtnSaveSysSecurity_Click", Nothing, EventArgs.Empty), PressAny("No"))
        ' Allowing Windows Installer again takes only its own value out of the policy key.
        Assert.Equal({"DisableRollback"}, Registry.LocalMachine.OpenSubKey(InstallerPolicies).GetValueNames())
        ' The saved choices are read back through the program's own classes as well as the raw
        ' registry. Two different MyClsSysSecurity classes are used, and both read the same keys.
        Assert.True(New MyCls.MyClsSysSecurity().NoWinKeys)
        ' 1 stops batch files as well as the command prompt.
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey("Software\Policies\Microsoft\Windows\System").GetValue("DisableCMD"))
        Assert.True(New Moudle_Function.MyClsSysSecurity().IgnoreShiftOveride)
        Assert.Equal("caps", New MyCls.MyClsSysSecurity().DisableSysKeys)
        Assert.Equal("1", Registry.LocalMachine.OpenSubKey(Winlogon).GetValue("AutoAdminLogon"))
        Assert.Equal("bob", Registry.LocalMachine.OpenSubKey(Winlogon).GetValue("DefaultUserName"))
        ' Viewing the password gives exactly one message, and it holds the password that was just
        ' saved.
        Assert.Contains("The logon password: secret", Assert.Single(Answering(Sub() CallPrivate(security, "btnViewPWD_Click", Nothing, EventArgs.Empty), PressAny("OK"))))

        ' Restore's save also re-enables the Administrator account through "net user", another
        ' Windows program; the steps before it are saved.
        Assert.Throws(Of IO.FileNotFoundException)(Sub() Answering(Sub() CallPrivate(security, "BtnRestoreSysSecurity_Click", Nothing, EventArgs.Empty), PressAny("Yes", "OK")))
        ' The defaults that Restore writes before "net user" fails are already both on screen and
        ' in the registry.
        Assert.False(security.chkDisableTaskMgr.Checked)
        Assert.False(New MyCls.MyClsSysSecurity().DisableTaskMgr)
        security.Dispose()
    End Sub

    <Fact>
    Public Sub SystemSecurity_CompatibilityManager_ListsAndDeletesCompatibilitySettings()
        ' The Layers value is named by the program's path, and its data is the compatibility mode.
        Dim layers As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers")
        layers.SetValue("/apps/old.exe", "WINXPSP3")
        Dim security As New frmSysSecurity
        Dim listed As New List(Of String)
        ' The link opens the compatibility manager. The handler records each row as name=mode,
        ' deletes the first row and closes the window.
        Answering(Sub() CallPrivate(security, "llCompatibleManager_LinkClicked", Nothing, Nothing),
                  Sub(f)
                      Dim manager As frmCompatibleManager = DirectCast(f, frmCompatibleManager)
                      listed.AddRange(manager.livCompatible.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "=" & i.SubItems(1).Text))
                      manager.livCompatible.Items(0).Selected = True
                      manager.btnDelete.PerformClick()
                      f.Close()
                  End Sub)
        Assert.Equal({"/apps/old.exe=WINXPSP3"}, listed)
        Dim after As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers")
        ' After the only entry is deleted, the Layers key may be gone or merely empty; either
        ' passes.
        Assert.True(after Is Nothing OrElse after.GetValueNames().Length = 0)
        security.Dispose()
    End Sub

    <Fact>
    Public Sub DrivesAndPrograms_HidesDrives_DeniesRemovableStorage_AndKeepsTheProgramLists()
        ' Opening through the main window first shows that the button opens exactly one window.
        ' The screen is then built directly so the test can drive it.
        Dim main As frmMain = MainWindow.Open()
        main.MainTabControl.SelectedTab = main.FirstTabItem
        Assert.Single(Answering(Sub() main.btnXDrivesAndPrograms.PerformClick(), Sub(f) f.Close()))

        ' A drive the machine denies is shown for a user with no Explorer policies of his own.
        Registry.CurrentUser.DeleteSubKeyTree(ExplorerPolicies, False)
        ' NoViewOnDrive is a bit mask of drives where 1 is A, 2 is B and 4 is C. That is why the
        ' C:\ row shows Yes in column 5, the machine column.
        Registry.LocalMachine.CreateSubKey(ExplorerPolicies).SetValue("NoViewOnDrive", 4, RegistryValueKind.DWord)
        Dim screen As New frmSecDrvProgram
        screen.Show()
        Dim driveC As ListViewItem = screen.livNoDrivesOrNoViewOnDrive.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "C:\")
        Assert.Equal("Yes", driveC.SubItems(5).Text)
        driveC.Selected = True
        ' The hide button works by a mouse click that opens the CMSUser menu. Picking the current
        ' user there marks column 2, and the menu is then closed.
        CallPrivate(screen, "btnHide_MouseClick", screen.btnHide, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        screen.TSMICurrentUser.PerformClick()
        screen.CMSUser.Close()
        Assert.Equal("Yes", driveC.SubItems(2).Text)
        ' Applying writes the hidden drives as the user's NoDrives mask: 4, for C: alone.
        Answering(Sub() CallPrivate(screen, "btnApply_Click", Nothing, EventArgs.Empty), PressAny("No"))
        Assert.Equal(4, Registry.CurrentUser.OpenSubKey(ExplorerPolicies).GetValue("NoDrives"))

        screen.chkCDDVD.Checked = True
        ' The box is found by its label, and ticking it denies reading for the current user.
        ' Saving stores that as Deny_Read under the device class key below, and Restore clears it
        ' again.
        DirectCast(screen.cbcbCDDVD.CheckBoxItems("Current User - Deny Reading"), CheckBox).Checked = True
        Answering(Sub() CallPrivate(screen, "btnSaveRemovableStorage_Click", Nothing, EventArgs.Empty), PressAny("OK"))
        Dim cdDvd As String = "Software\Policies\Microsoft\Windows\RemovableStorageDevices\{53f56308-b6bf-11d0-94f2-00a0c91efb8b}"
        Assert.True(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, cdDvd, "Deny_Read"))
        Answering(Sub() CallPrivate(screen, "btnRestoreRemovableStorage_Click", Nothing, EventArgs.Empty), PressAny("Yes", "OK"))
        Assert.False(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, cdDvd, "Deny_Read"))

        ' Both rows repeat the file name in the name and path columns. After saving, a new screen
        ' reloads them, and they are sorted because the order in the registry is not fixed.
        screen.livRestrictExe.Items.Add(New ListViewItem({"game.exe", "game.exe"}))
        screen.livRestrictExe.Items.Add(New ListViewItem({"chat.exe", "chat.exe"}))
        Answering(Sub() CallPrivate(screen, "btnSaveRestrictExe_Click", Nothing, EventArgs.Empty), PressAny("OK"))
        Dim again As New frmSecDrvProgram
        again.Show()
        Assert.Equal({"chat.exe", "game.exe"}, again.livRestrictExe.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t))
        ' Reading Handle makes the list create its window before an item is selected and removed.
        Assert.NotEqual(IntPtr.Zero, again.livRestrictExe.Handle)
        again.livRestrictExe.Items(0).Selected = True
        CallPrivate(again, "btnRemoveRestrictExe_Click", Nothing, EventArgs.Empty)
        Assert.Single(again.livRestrictExe.Items)

        ' The allowed list is saved with only file names as values. The program's own executable
        ' is stored beside the added editor.exe. The values are ordered by their value names
        ' before being compared.
        Call New MyCls.MyClsSysSecurity().AddCanRunLivItem(again.livRunExe, "/apps/editor.exe")
        Answering(Sub() CallPrivate(again, "btnSaveRunExe_Click", Nothing, EventArgs.Empty), PressAny("No"))
        Dim allowed As RegistryKey = Registry.CurrentUser.OpenSubKey(ExplorerPolicies & "\RestrictRun")
        Assert.Equal({"Windows7Manager.exe", "editor.exe"}, allowed.GetValueNames().OrderBy(Function(n) n).Select(Function(n) CStr(allowed.GetValue(n))))
        again.Dispose()
    End Sub

    <Fact>
    Public Sub DrivesAndPrograms_ImageHijacks_AreListedAddedAndDeleted()
        ' Both image names get a Debugger value. Only evil.exe is listed after the refresh, and it
        ' is listed checked, while the ntsd entry is left out of the list.
        Registry.LocalMachine.CreateSubKey(Ifeo & "\evil.exe").SetValue("Debugger", "/tmp/catch.exe")
        Registry.LocalMachine.CreateSubKey(Ifeo & "\harmless.exe").SetValue("Debugger", "ntsd -d")
        Dim screen As New frmSecDrvProgram
        screen.Show()
        Answering(Sub() CallPrivate(screen, "btnRefreshImageFile_Click", Nothing, EventArgs.Empty), PressAny("OK"))
        Assert.Equal({"evil.exe"}, screen.livImageFile.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        Assert.True(screen.livImageFile.Items(0).Checked)

        ' The add dialog writes a new image name with its debugger, and the list then shows it
        ' next to evil.exe.
        Answering(Sub() CallPrivate(screen, "btnAddImageHiJack_Click", Nothing, EventArgs.Empty),
                  Sub(f)
                      Dim add As frmAddImageFile = DirectCast(f, frmAddImageFile)
                      add.txtImageName.Text = "blocked.exe"
                      add.txtDebugger.Text = "/bin/true"
                      add.btnOK.PerformClick()
                  End Sub)
        Assert.Equal({"blocked.exe", "evil.exe"}, screen.livImageFile.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t))

        ' With Yes, the delete empties the list and removes the evil.exe key. The unlisted
        ' harmless.exe key stays.
        Answering(Sub() CallPrivate(screen, "btnDelete_Click", Nothing, EventArgs.Empty), PressAny("Yes"))
        Assert.Empty(screen.livImageFile.Items)
        Assert.Null(Registry.LocalMachine.OpenSubKey(Ifeo & "\evil.exe"))
        Assert.NotNull(Registry.LocalMachine.OpenSubKey(Ifeo & "\harmless.exe"))
    End Sub

    <Fact>
    Public Sub FilesAndFolders_ListsTheKnownFolders_AndMovesOneWithItsFiles()
        ' A Documents folder holding one file is made under the user's home, with an empty target
        ' elsewhere. The User Shell Folders value with this id is pointed at that folder.
        Dim home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        Dim documents As String = IO.Path.Combine(home, "Documents")
        Dim target As String = IO.Path.Combine(home, "Elsewhere", "Documents")
        IO.Directory.CreateDirectory(documents)
        IO.Directory.CreateDirectory(target)
        IO.File.WriteAllText(IO.Path.Combine(documents, "letter.txt"), "hello")
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders").SetValue("{FDD39AD0-238F-46AF-ADB4-6C85480369C7}", documents)

        Dim main As frmMain = MainWindow.Open()
        main.MainTabControl.SelectedTab = main.FirstTabItem
        Assert.Single(Answering(Sub() main.btnXFilesAndFolder.PerformClick(), Sub(f) f.Close()))

        Dim screen As New frmFileFolderSec
        screen.Show()
        ' Reading Handle makes the known-folder list create its window. The row is then found by
        ' its path column, and its first column shows the display name.
        Assert.NotEqual(IntPtr.Zero, screen.LivKnownFolder.Handle)
        Dim row As ListViewItem = screen.LivKnownFolder.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems(1).Text = documents)
        Assert.Equal("Documents", row.Text)
        row.Selected = True
        ' The click handler's name is used as it stands. Selecting a row and firing it enables
        ' both Change and Open.
        CallPrivate(screen, "LivKnownFolderr_Click", Nothing, EventArgs.Empty)
        Assert.True(screen.btnChange.Enabled AndAlso screen.btnOpen.Enabled)

        ' Every window other than the move confirmation is answered Yes, or OK where there is no
        ' Yes. The confirmation is checked to show the current path, then set to move into the
        ' target and accepted.
        Dim shown As List(Of String) = Answering(Sub() CallPrivate(screen, "btnChange_Click", Nothing, EventArgs.Empty),
                                                 Sub(f)
                                                     If TypeOf f IsNot frmMoveSysFolderConfirm Then
                                                         PressAny("Yes", "OK")(f)
                                                         Return
                                                     End If
                                                     Dim confirm As frmMoveSysFolderConfirm = DirectCast(f, frmMoveSysFolderConfirm)
                                                     Assert.Equal(documents, confirm.lblOriginalPath.Text)
                                                     confirm.radMSFCMove.Checked = True
                                                     confirm.txtTargetPath.Text = target
                                                     confirm.btnOK.PerformClick()
                                                 End Sub)
        ' The last message reports success. The file has moved, the known folder now resolves to
        ' the target, and the list shows the new path.
        Assert.Contains("Done successfully!", shown.Last())
        Assert.True(IO.File.Exists(IO.Path.Combine(target, "letter.txt")))
        Assert.False(IO.File.Exists(IO.Path.Combine(documents, "letter.txt")))
        Assert.Equal(target, KnownFolder.GetKnownFolderPath("FDD39AD0-238F-46AF-ADB4-6C85480369C7"))
        Assert.Contains(screen.LivKnownFolder.Items.Cast(Of ListViewItem)(), Function(i) i.SubItems(1).Text = target)
    End Sub
End Class
