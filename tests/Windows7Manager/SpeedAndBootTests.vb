Imports Microsoft.Win32
Imports Windows7Manager
Imports Windows_7_Manager

''' <summary>The System Speed screen (frmSysSpeed) and the boot manager (frmBCD, frmBCDAdd).</summary>
Public Class SpeedAndBootTests
    Implements IDisposable

    ''' <summary>
    ''' Paths of the keys the speed screen reads and writes. The constructor clears the first two so
    ''' each test starts from their defaults.
    ''' </summary>
    Private Const Desktop As String = "Control Panel\Desktop"
    Private Const CrashControl As String = "SYSTEM\CurrentControlSet\Control\CrashControl"
    Private Const SearchService As String = "SYSTEM\CurrentControlSet\Services\WSearch"

    Public Sub New()
        Licence.StartFreshTrial()
        Registry.CurrentUser.DeleteSubKeyTree(Desktop, False)
        ' The speed screen writes values into the Memory Management key, so the key must exist
        ' first (see the IoPageLockLimit check).
        Registry.LocalMachine.DeleteSubKeyTree(CrashControl, False)
        ' Windows always has this key; the tests' empty registry gets it here.
        Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    <Fact>
    Public Sub SystemSpeedButton_OpensTheScreen_FilledFromTheRegistry()
        ' HungAppTimeout 1500 must appear on the slider as 3, and saving 4 gives "2000" below.
        ' Both fit steps of 500 per slider notch.
        Registry.CurrentUser.CreateSubKey(Desktop).SetValue("HungAppTimeout", "1500")
        ' AutoReboot 0 shows as a ticked "disable auto reboot" box.
        Registry.LocalMachine.CreateSubKey(CrashControl).SetValue("AutoReboot", 0, RegistryValueKind.DWord)
        Dim main As frmMain = MainWindow.Open()
        main.MainTabControl.SelectedTabIndex = 1
        Dim hung As Integer, noReboot As Boolean
        ' Exactly one window opens, the speed screen; the handler reads its controls and closes
        ' it.
        Assert.Single(Answering(Sub() main.btnXSystemSpeed.PerformClick(),
                                Sub(f)
                                    Dim screen As frmSysSpeed = DirectCast(f, frmSysSpeed)
                                    hung = screen.tbHungAppTime.Value
                                    noReboot = screen.chkDisableAutoReboot.Checked
                                    f.Close()
                                End Sub))
        Assert.Equal(3, hung)
        Assert.True(noReboot)
    End Sub

    <Fact>
    Public Sub Save_WritesEveryTab_AndRestoreAsksThenPutsTheDefaultsBack()
        ' A Start value of 4 shows the search service as disabled. Unticking it and saving writes
        ' 2.
        Registry.LocalMachine.CreateSubKey(SearchService).SetValue("Start", 4, RegistryValueKind.DWord)
        Dim screen As New frmSysSpeed
        screen.Show()
        Assert.True(screen.chkWindowsSearchServiceDisable.Checked, "the Search Indexer is disabled")
        screen.chkWindowsSearchServiceDisable.Checked = False
        screen.chkDisableAutoReboot.Checked = True
        screen.tbHungAppTime.Value = 4
        screen.chkEnablePrefetcher.Checked = True
        screen.chkAutoRestartShell.Checked = True
        screen.rad512Up1G.Checked = True
        ' Saving shows exactly one message, answered OK.
        Assert.Single(Answering(Sub() screen.BtnSaveSysSpeed.PerformClick(), Press("OK")))
        ' Windows reads both from the machine's keys, the lock limit only as a DWORD.
        Assert.Equal(1, Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\Winlogon").GetValue("AutoRestartShell"))
        Assert.Equal(RegistryValueKind.DWord, Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management").GetValueKind("IoPageLockLimit"))
        Dim speed As New MyCls.MyClsSysSpeed
        Assert.True(speed.DisableAutoReboot)
        Assert.Equal("2000", speed.HungAppTimeout)
        Assert.Equal(0, speed.EnablePrefetcher)
        Assert.Equal(2, Registry.LocalMachine.OpenSubKey(SearchService).GetValue("Start"))

        ' Answering No to the restore question leaves the saved settings in place.
        Answering(Sub() screen.btnDefault.PerformClick(), Press("No"))
        Assert.True(speed.DisableAutoReboot)
        ' The question window is answered Yes; it is recognised by "Question" in its title or by a
        ' No button. Every later report is answered OK, and afterwards the defaults are back: 5000
        ' for the timeout and 3 for the prefetcher.
        Answering(Sub() screen.btnDefault.PerformClick(), Sub(f) Press(If(f.Text.Contains("Question") OrElse AllControls(f).Any(Function(c) c.Text = "No"), "Yes", "OK"))(f))
        Assert.False(speed.DisableAutoReboot)
        Assert.Equal("5000", speed.HungAppTimeout)
        Assert.Equal(3, speed.EnablePrefetcher)
    End Sub

    <Fact>
    Public Sub FreeUpMemory_StartsTheFreeMemoryProgramBesideIt()
        Dim screen As New frmSysSpeed
        screen.Show()
        Dim before As Integer = Programs.Running("FreeMemory")
        Dim oldDirectory As String = Environment.CurrentDirectory
        ' The click runs with the current directory set to the folder of frmMain's assembly, where
        ' the test expects FreeMemory to be found. The old directory is put back in Finally even
        ' if the click throws.
        Environment.CurrentDirectory = IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        Try
            screen.btnFreeMemory.PerformClick()
        Finally
            Environment.CurrentDirectory = oldDirectory
        End Try
        ' The count is checked straight after the click, without pumping. The test expects exactly
        ' one more copy, then stops it.
        Assert.Equal(before + 1, Programs.Running("FreeMemory"))
        Programs.Stop("FreeMemory")
    End Sub

    <Fact>
    Public Sub BcdButton_OpensTheBootManager_WhichSaysWhenBcdeditIsMissing()
        Dim main As frmMain = MainWindow.Open()
        main.MainTabControl.SelectedTabIndex = 1
        Dim opened As New List(Of String)
        ' The handler records the type of each window in order. frmBCD is kept open briefly by
        ' pumping so that the message it raises, answered OK, can follow it.
        Dim asked As List(Of String) = Answering(Sub() main.btnXBCD.PerformClick(),
                                                 Sub(f)
                                                     opened.Add(f.GetType().Name)
                                                     If TypeOf f Is frmBCD Then
                                                         Pump(500)
                                                         f.Close()
                                                     Else
                                                         Press("OK")(f)
                                                     End If
                                                 End Sub)
        Assert.Equal({"frmBCD", "MessageBoxForm"}, opened)
        ' The system folder holds no bcdedit here (the host).
        Assert.Contains(asked, Function(a) a.Contains("BCDEdit"))
    End Sub

    <Fact>
    Public Sub BootManager_ListsTheEntries_AddsRenamesMovesDeletes_SavesThemWithOneDefault_AndRestoresABackup()
        Dim bcdedit As New FakeBcdedit()
        ' The boot object is pointed at the script written by FakeBcdedit, so every bcdedit call
        ' below runs that script and is logged.
        SetField(BCD.objBoot, "BcdeditFile", bcdedit.Program)
        Dim boot As New frmBCD
        ' Showing the screen raises one message, answered OK, before the screen is joined to
        ' frmBCDAdd by hand.
        Answering(Sub() boot.Show(), Press("OK"))
        ' Load joins frmBCDAdd to this screen only once it has found bcdedit in the system folder.
        frmBCDAdd.ObjfrmBCD = boot
        boot.RefreshButton.PerformClick()
        ' The timeout of 7 and both loaders come from the fake's printed store. {current} is
        ' listed first and checked as the default, following the displayorder lines.
        Assert.Equal(7D, boot.TimeoutUpDown.Value)
        Assert.Equal({"Windows 7|C:\Windows\system32\winload.exe|Default Boot|{current}|True",
                      "Windows 8|D:\Windows\system32\winload.exe|Other Boot|{a1}|False"}, Texts(boot.BootList))

        Answering(Sub() boot.AddButton.PerformClick(), Sub(f)
                                                            DirectCast(f, frmBCDAdd).txtCaption.Text = "Test entry"
                                                            CallPrivate(f, "btnSave_Click", Nothing, EventArgs.Empty)
                                                        End Sub)
        ' The log lines are the arguments joined by spaces, so the caption's quoting is lost. The
        ' fake reads the caption as one argument and prints it back as the description.
        Assert.Contains("/create /d Test entry -application osloader", bcdedit.Calls)
        Assert.Contains("/set {new} device partition=", bcdedit.Calls)
        ' The created entry is read back from the fake's store as {new} on E:. It is not the
        ' default.
        Assert.Equal("Test entry|E:\Windows\system32\winload.exe|Other Boot|{new}|False", Texts(boot.BootList).Last())

        boot.BootList.Items(2).Selected = True
        ' Deleting asks exactly one question, and its text names the entry. Answered Yes, it
        ' removes the third row.
        Assert.Contains("确定要删除" & ChrW(&H201C) & "Test entry" & ChrW(&H201D) & "吗", Assert.Single(Answering(Sub() boot.DeleteButton.PerformClick(), Press("Yes"))))
        ' Checking the second row makes it the only default: its type becomes isDefault and the
        ' first row loses both its check and its type. The first row is then renamed and moved
        ' down, and the timeout lowered.
        boot.BootList.Items(1).Checked = True
        boot.BootList.Items(0).Text = "Seven"
        boot.BootList.SelectedItems.Clear()
        boot.BootList.Items(0).Selected = True
        boot.DownButton.PerformClick()
        boot.TimeoutUpDown.Value = 5
        Assert.Equal({"Windows 8|D:\Windows\system32\winload.exe|isDefault|{a1}|True",
                      "Seven|C:\Windows\system32\winload.exe||{current}|False"}, Texts(boot.BootList))

        ' Any question is answered No and every report OK; the save raises three windows in all.
        ' The log then shows one call per change: rename, new order, the deleted entry, timeout
        ' and default.
        Dim asked As List(Of String) = Answering(Sub() boot.SaveButton.PerformClick(), Sub(f) Press(If(AllControls(f).Any(Function(c) c.Text = "No"), "No", "OK"))(f))
        Assert.Equal(3, asked.Count)
        For Each saved As String In {"/set {current} Description Seven", "/displayorder {a1},{current}", "/delete {new}", "/timeout 5", "/default {a1}"}
            Assert.Contains(saved, bcdedit.Calls)
        Next

        ' Restore is reported as done only when bcdedit imports the backup.
        Dim backup As String = IO.Path.GetTempFileName()
        ' GetTempFileName leaves an empty file, and the fake's import exits non-zero for an empty
        ' file. RestoreBoot therefore gives False, and True once the file has content.
        Assert.False(BCD.objBoot.RestoreBoot(backup), "an empty file is no backup")
        IO.File.WriteAllText(backup, "store")
        Assert.True(BCD.objBoot.RestoreBoot(backup))
        ' A bcdedit that cannot be started is shown, and the save is not said to be done.
        SetField(BCD.objBoot, "BcdeditFile", bcdedit.Program & ".missing")
        asked = Answering(Sub() boot.SaveButton.PerformClick(), Sub(f) Press(If(AllControls(f).Any(Function(c) c.Text = "No"), "No", "OK"))(f))
        Assert.DoesNotContain(asked, Function(a) a.Contains("设置已完成"))
    End Sub

    ''' <summary>
    ''' Gives each row as its columns joined by "|" followed by "|True" or "|False" for its check.
    ''' For example: "Windows 7|C:\Windows\system32\winload.exe|Default Boot|{current}|True". ToList
    ''' fixes the rows at the time of the call.
    ''' </summary>
    Private Shared Function Texts(ByVal list As ListView) As IEnumerable(Of String)
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text)) & "|" & i.Checked).ToList()
    End Function

    ''' <summary>
    ''' A stand-in, for the tests only, of the Windows bcdedit program: it prints the boot manager
    ''' and two loaders in bcdedit's text, adds a loader on /create, imports only a non-empty
    ''' file, and writes down each call.
    ''' </summary>
    Private Class FakeBcdedit
        Public ReadOnly Program As String
        Private ReadOnly log As String

        Public Sub New()
            ' A random folder under the temp path keeps the script, its store and its log apart
            ' from other runs.
            Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
            IO.Directory.CreateDirectory(folder)
            Program = IO.Path.Combine(folder, "bcdedit")
            log = IO.Path.Combine(folder, "calls")
            Dim store As String = IO.Path.Combine(folder, "store")
            ' The store holds bcdedit's listing text: the boot manager with its default, display
            ' order and timeout, then two loaders. Each block ends with a blank line.
            IO.File.WriteAllText(store, String.Join(vbLf, {"", "Windows Boot Manager", "--------------------",
                "identifier              {bootmgr}", "device                  partition=C:", "description             Windows Boot Manager",
                "locale                  en-US", "default                 {current}", "displayorder            {current}",
                "                        {a1}", "timeout                 7", "",
                "Windows Boot Loader", "-------------------", "identifier              {current}", "device                  partition=C:",
                "path                    \Windows\system32\winload.exe", "description             Windows 7", "locale                  en-US", "",
                "Windows Boot Loader", "-------------------", "identifier              {a1}", "device                  partition=D:",
                "path                    \Windows\system32\winload.exe", "description             Windows 8", ""}) & vbLf)
            ' The script appends each call's arguments to the log, then acts on the first
            ' argument. With none it prints the store. /create appends a loader block, using $3 as
            ' the description, and prints the created message. /import succeeds only for a
            ' non-empty file. Any other command is only logged and exits 0.
            IO.File.WriteAllText(Program, "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & log & "'" & vbLf &
                "case ""$1"" in" & vbLf &
                "'') cat '" & store & "' ;;" & vbLf &
                "/create) printf 'Windows Boot Loader\n-------------------\nidentifier              {new}\ndevice                  partition=E:\npath                    \\Windows\\system32\\winload.exe\ndescription             %s\n\n' ""$3"" >> '" & store & "'" & vbLf &
                "  echo 'The entry {new} was successfully created.' ;;" & vbLf &
                "/import) [ -s ""$2"" ] ;;" & vbLf &
                "esac" & vbLf)
            ' The file must be executable so that it can be started directly through its #!/bin/sh
            ' line.
            Process.Start("chmod", "+x " & Program).WaitForExit()
        End Sub

        Public ReadOnly Property Calls As String()
            Get
                ' Reads one line per call made so far. The log file exists only once the script
                ' has run at least once.
                Return IO.File.ReadAllLines(log)
            End Get
        End Property
    End Class
End Class
