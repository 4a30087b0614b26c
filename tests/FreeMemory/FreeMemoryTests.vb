Imports App
Imports Microsoft.Win32

''' <summary>The FreeMemory program (002_App), driven through its MainForm and options dialog.</summary>
Public Class FreeMemoryTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each Fact, so every test gets its own MainForm
    ''' and the constructor and Dispose run around each one.
    ''' </summary>
    Private ReadOnly form As MainForm

    Public Sub New()
        ' Order matters: the trial is reset and StartMinimized cleared before the options are
        ' loaded and the form is built, so each test starts from a visible, licensed form with the
        ' stored options.
        Licence.StartFreshTrial()
        EntryModule.StartMinimized = False
        OptionStore.LoadSettings()
        form = New MainForm()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The tray icon is hidden before disposing, because several tests leave it shown; closing
        ' by the user only hides the form to the tray.
        form.TrayIcon.Visible = False
        form.Dispose()
    End Sub

    <Fact>
    Public Sub Start_NoArgumentOrLogonSwitchOpens_OtherArgumentEnds_SecondInstanceEnds()
        ' The real executable beside the test assembly runs as its own process, so the arguments
        ' are checked the way the program's entry point handles them.
        Dim exe As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(MainForm).Assembly.Location), "FreeMemory.exe")
        Using bogus As Process = Programs.Start(exe, "--bogus")
            Assert.True(bogus.WaitForExit(20000), "an unknown argument ends the program")
        End Using
        ' The empty argument and resource string 2271, the switch the logon task is given in the
        ' options test, must both keep the program running. Each time, a second start with no
        ' arguments must exit while the first is alive, and the first is killed before the next
        ' round.
        For Each args As String In {"", ResourceStrings.GetString(2271)}
            Using first As Process = Programs.Start(exe, args)
                ' WaitForExit returns False on its timeout, so still running after 5 seconds
                ' counts as opened.
                Assert.False(first.WaitForExit(5000), "the program keeps running with '" & args & "'")
                Using second As Process = Programs.Start(exe, "")
                    Assert.True(second.WaitForExit(20000), "a second instance ends at once")
                End Using
                first.Kill()
            End Using
        Next
    End Sub

    <Fact>
    Public Sub LogonStart_HidesTheWindowInTheTray()
        ' With StartMinimized set, the shown form starts fully transparent. The startup tick must
        ' hide it to the tray, set Opacity back to 1 and start the auto timer at IntervalSeconds ×
        ' 1000 ms; for example, 600 s gives 600000.
        EntryModule.StartMinimized = True
        form.Show()
        Assert.Equal(0.0, form.Opacity)
        CallPrivate(form, "StartupTimer_Tick", Nothing, EventArgs.Empty)
        Assert.False(form.Visible)
        Assert.True(form.TrayIcon.Visible)
        Assert.Equal(1.0, form.Opacity)
        Assert.Equal(OptionStore.IntervalSeconds * 1000, form.AutoTimer.Interval)
        Assert.True(form.AutoTimer.Enabled)
    End Sub

    <Fact>
    Public Sub Refresh_ShowsMemoryCpuAndTrayText()
        form.Show()
        Assert.True(form.GetDataTimer.Enabled)
        Assert.Equal(1000, form.GetDataTimer.Interval)
        ' The 8192 set here is shown as "Total: 8 MB", so the field holds kilobytes: 8192 / 1024 =
        ' 8.
        SetField(form, "totalMemory", 8192)
        ' The CPU meter reads the processors' load, so a busy half second shows above 0%.
        Dim busyUntil As Date = Now.AddMilliseconds(500)
        ' The empty loop spins the processor on purpose; a Sleep would leave it idle.
        Do While Now < busyUntil
        Loop
        ' The tick is called directly instead of waiting for the 1000 ms timer, so the assertions
        ' see exactly one refresh.
        CallPrivate(form, "GetDataTimer_Tick", Nothing, EventArgs.Empty)
        Assert.True(form.CpuTracker.Value > 0)
        ' The WMI stand-in has no memory figures, so the free memory is 0 of the 8 MB set above.
        Assert.Equal("0%", form.MemoryUsageLabel.Text)
        Assert.Equal("Total: 8 MB", form.PhysicalTotalLabel.Text)
        Assert.Equal("Free: 0 Bytes", form.PhysicalFreeLabel.Text)
        ' The memory graph gets the free percentage, 0 here, while the CPU label only has to be a
        ' whole percentage.
        Assert.Equal(0, form.MemoryTracker.Value)
        Assert.Equal("Free Memory: 0%", form.TrayIcon.Text)
        Assert.Matches("^\d+%$", form.CpuUsageLabel.Text)
        Assert.True(form.GetDataTimer.Enabled)
    End Sub

    <Fact>
    Public Sub Clean_RunsTheHelperForEveryProcessTwice_AndEmptiesTheClipboard()
        form.Show()
        ' EmptyClipboard is on and StopCleanOnBusy off, so the click cleans whatever the CPU load.
        OptionStore.EmptyClipboard = True
        OptionStore.StopCleanOnBusy = False
        Clipboard.SetDataObject("something")
        Dim runs As List(Of String) = FakeHelper.Run(Sub() form.StartButton.PerformClick())
        ' The runs are compared with the test process's id, so a helper run is given a process id
        ' as its argument; this process must appear exactly twice.
        Assert.Equal(2, runs.Where(Function(arg) arg = CStr(Process.GetCurrentProcess().Id)).Count())
        Assert.Equal("", Clipboard.GetText())
        ' After a clean, all three buttons are usable again and the auto timer is running.
        Assert.True(form.StartButton.Enabled AndAlso form.NotifyButton.Enabled AndAlso form.OptionsButton.Enabled)
        Assert.True(form.AutoTimer.Enabled)
    End Sub

    <Fact>
    Public Sub Clean_IsSkippedWhileTheCpuIsBusy_WhenThatOptionIsOn()
        form.Show()
        ' A counter value of 90 counts as a busy processor: with StopCleanOnBusy on, the click
        ' runs no helper, and with the option off the same 90 lets the clean run.
        SetField(form, "counterValue", 90)
        OptionStore.StopCleanOnBusy = True
        Assert.Empty(FakeHelper.Run(Sub() form.StartButton.PerformClick()))
        OptionStore.StopCleanOnBusy = False
        Assert.NotEmpty(FakeHelper.Run(Sub() form.StartButton.PerformClick()))
    End Sub

    <Fact>
    Public Sub AutoTimer_CleansBelowTheThreshold_OnlyWhenAutoCleanIsOn()
        form.Show()
        OptionStore.StopCleanOnBusy = False
        ' Threshold trace: CleanupPercent 15 with 15% free runs nothing, so free memory must be
        ' below the threshold, not equal to it. At 14%, nothing runs with AutoClean off, and a
        ' clean runs with it on.
        OptionStore.CleanupPercent = 15
        SetField(form, "freePercent", 15)
        OptionStore.AutoClean = True
        Assert.Empty(FakeHelper.Run(Sub() CallPrivate(form, "AutoTimer_Tick", Nothing, EventArgs.Empty)))
        SetField(form, "freePercent", 14)
        OptionStore.AutoClean = False
        Assert.Empty(FakeHelper.Run(Sub() CallPrivate(form, "AutoTimer_Tick", Nothing, EventArgs.Empty)))
        OptionStore.AutoClean = True
        Assert.NotEmpty(FakeHelper.Run(Sub() CallPrivate(form, "AutoTimer_Tick", Nothing, EventArgs.Empty)))
        ' The auto timer stays enabled after an automatic clean.
        Assert.True(form.AutoTimer.Enabled)
    End Sub

    <Fact>
    Public Sub Options_SavedToTheRegistry_ShownAgain_AndTheLogonTaskCreatedOnceAndDeleted()
        ' First pass: the options are set and OK saves them. Because AutoStartup is checked, OK
        ' also creates the logon task.
        Using dialog As New FreeMemory.frmOption
            CallPrivate(dialog, "frmOption_Load", Nothing, EventArgs.Empty)
            dialog.AutoStartupCheckBox.Checked = True
            dialog.StopCleanOnBusyCheckBox.Checked = False
            dialog.EmptyClipboardCheckBox.Checked = False
            dialog.CleanPercentUpDown.Value = 42
            dialog.AutoCleanCheckBox.Checked = False
            dialog.AutoCleanSecondsUpDown.Value = 600
            CallPrivate(dialog, "OkButton_Click", Nothing, EventArgs.Empty)
        End Using
        Dim tasks As New TaskScheduler.ScheduledTasks
        ' The task stub keeps one .job file per task, so exactly one must exist, and it must start
        ' this executable with the logon switch (resource 2271).
        Assert.Single(tasks.GetTaskNames())
        Dim task As TaskScheduler.Task = tasks.OpenTask(tasks.GetTaskNames()(0))
        Assert.Equal(Application.ExecutablePath, task.ApplicationName)
        Assert.Equal(ResourceStrings.GetString(2271), task.Parameters)

        ' Second pass: a new dialog loaded from storage shows the saved values. OK with
        ' AutoStartup still checked must not add a second task, and OK with it unchecked deletes
        ' the task.
        Using dialog As New FreeMemory.frmOption
            CallPrivate(dialog, "frmOption_Load", Nothing, EventArgs.Empty)
            Assert.True(dialog.AutoStartupCheckBox.Checked)
            Assert.False(dialog.StopCleanOnBusyCheckBox.Checked)
            Assert.False(dialog.EmptyClipboardCheckBox.Checked)
            Assert.Equal(42D, dialog.CleanPercentUpDown.Value)
            Assert.False(dialog.AutoCleanCheckBox.Checked)
            Assert.Equal(600D, dialog.AutoCleanSecondsUpDown.Value)
            CallPrivate(dialog, "OkButton_Click", Nothing, EventArgs.Empty)
            Assert.Single(tasks.GetTaskNames())
            dialog.AutoStartupCheckBox.Checked = False
            CallPrivate(dialog, "OkButton_Click", Nothing, EventArgs.Empty)
        End Using
        Assert.Empty(tasks.GetTaskNames())
    End Sub

    <Fact>
    Public Sub Options_DefaultRestoresTheDesignerValues_AutoCleanEnablesItsControls_CancelCloses()
        Using dialog As New FreeMemory.frmOption
            dialog.Show()
            dialog.AutoCleanCheckBox.Checked = False
            ' Unchecking AutoClean disables its seconds box and both of its labels.
            Assert.False(dialog.AutoCleanSecondsUpDown.Enabled OrElse dialog.SecondsLabel.Enabled OrElse dialog.CleanPromptLabel.Enabled)
            dialog.CleanPercentUpDown.Value = 50
            ' Default brings back 15% and 30 seconds and rechecks AutoClean, which enables its
            ' controls again.
            dialog.DefaultButton.PerformClick()
            Assert.True(dialog.AutoCleanSecondsUpDown.Enabled AndAlso dialog.SecondsLabel.Enabled AndAlso dialog.CleanPromptLabel.Enabled)
            Assert.Equal(15D, dialog.CleanPercentUpDown.Value)
            Assert.Equal(30D, dialog.AutoCleanSecondsUpDown.Value)
            dialog.CancelOptionButton.PerformClick()
            ' Cancel may either dispose or only hide the dialog; both are accepted.
            Assert.True(dialog.IsDisposed OrElse Not dialog.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Tray_NotifyAndCloseHideTheWindow_ShowAndDoubleClickBringItBack()
        form.Show()
        ' Notify hides the window to the tray with a balloon text starting "Free Memory: ". Show
        ' from the tray menu brings the window back and hides the icon.
        form.NotifyButton.PerformClick()
        Assert.False(form.Visible)
        Assert.True(form.TrayIcon.Visible)
        Assert.StartsWith("Free Memory: ", form.TrayIcon.BalloonTipText)
        form.ShowMenuItem.PerformClick()
        Assert.True(form.Visible)
        Assert.False(form.TrayIcon.Visible)

        form.NotifyButton.PerformClick()
        ' A left double click on the icon shows the window again in Normal state.
        CallPrivate(form, "TrayIcon_MouseDoubleClick", Nothing, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.True(form.Visible)
        Assert.Equal(FormWindowState.Normal, form.WindowState)

        form.Close()
        ' A close by the user only hides the form to the tray and leaves it undisposed.
        Assert.False(form.IsDisposed)
        Assert.False(form.Visible)
        Assert.True(form.TrayIcon.Visible)
        ' Logoff and shutdown are not held up.
        Dim shutdown As New FormClosingEventArgs(CloseReason.WindowsShutDown, False)
        ' A shutdown close is passed to the handler directly, and the handler must leave Cancel
        ' False.
        CallPrivate(form, "MainForm_FormClosing", form, shutdown)
        Assert.False(shutdown.Cancel)
    End Sub

    <Fact>
    Public Sub LoadSettings_LeavesTheOptionsAsTheyAre_WhenNothingIsStored()
        ' The False argument makes a missing key no error. With the whole key gone, CleanupPercent
        ' must keep 99, so LoadSettings overwrites only options it finds stored.
        Registry.CurrentUser.DeleteSubKeyTree(CStr(GetField(GetType(OptionStore), "registryPath")), False)
        OptionStore.CleanupPercent = 99
        OptionStore.LoadSettings()
        Assert.Equal(CByte(99), OptionStore.CleanupPercent)
    End Sub
End Class
