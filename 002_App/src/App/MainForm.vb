' Shows free physical memory and total CPU load as meters and labels, can hide the window to the
' tray, and runs a cleanup that starts rundll32 once for every running process, either on demand
' or from a timer. Load runs the start-up checks, configures the CPU counter, reads total memory
' and settings, and fills the display once before starting GetDataTimer and a one-shot
' StartupTimer. StartupTimer then starts AutoTimer. RefreshData stores the latest free-memory and
' CPU percentages in fields. IsBusy, the automatic cleanup and the tray text all read those stored
' values.
Imports W7MPCL
Namespace App
Partial Class MainForm
    Inherits Form

    ''' <summary>
    ''' Set in Load to read "% Processor Time" over all processors. A PerformanceCounter returns 0
    ''' on its first NextValue, so the first CPU reading shows 0%.
    ''' </summary>
    Dim cpuCounter As New PerformanceCounter
    ''' <summary>
    ''' Last CPU percentage. IsBusy compares it against busyLimit.
    ''' </summary>
    Dim counterValue As Byte
    ''' <summary>
    ''' Last free-memory percentage. The manual and automatic cleanups, the tray tooltip and the
    ''' balloon all read it.
    ''' </summary>
    Dim freePercent As Byte
    Dim busyLimit As Byte = 80
    ''' <summary>
    ''' Both memory figures are multiplied by 1024 before formatting, so the labels treat them as
    ''' kilobyte counts.
    ''' </summary>
    Dim totalMemory As Long
    Dim availableMemory As Long
    Dim rundllPath As String = IO.Path.Combine(Environment.SystemDirectory, "rundll32.exe")

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the major and minor parts are shown, so version 2.3.1 gives the title "Title 2.3".
        Me.Text = ApplicationInfo.Info.Title & " " & ApplicationInfo.Info.Version.Major & "." & ApplicationInfo.Info.Version.Minor

        ' OrElse stops at the first failure, so the password check with its owner form runs only
        ' after the other two checks pass. Any failure ends the process before a timer starts.
        If (Not DetectWindowsVersion.WindowsVersionOK) OrElse InstanceRunning.InstanceRunning OrElse (Not RegisterPWDOK.RegisteredAndPasswordOK(Me)) Then
            End
        End If

        ' A zero opacity keeps the window unseen while it loads. StartupTimer hides the window and
        ' restores the opacity.
        If EntryModule.StartMinimized Then Me.Opacity = 0

        cpuCounter.CategoryName = "Processor" 'loại thông số
        cpuCounter.CounterName = "% Processor Time"
        cpuCounter.InstanceName = "_Total"
        ' Total memory is read once. Settings are loaded before RefreshData and the timers, which
        ' read them.
        totalMemory = OptionStore.GetTotalMemory
        OptionStore.LoadSettings()

        RefreshData()

        Me.GetDataTimer.Enabled = True
        Me.StartupTimer.Enabled = True

    End Sub

    Private Sub StartupTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartupTimer.Tick
        ' Disposing the timer stops it, so this handler runs only once.
        Me.StartupTimer.Dispose()

        '---------------------------
        If EntryModule.StartMinimized Then
            ' The form is hidden before opacity returns to 1, so it never flashes on screen.
            Me.Hide()
            Me.Opacity = 1
            Me.NotifyButton_Click(Nothing, Nothing)
        End If

        '-------------------------------------
        Me.AutoTimer.Interval = OptionStore.IntervalSeconds * 1000
        Me.AutoTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' The memory and CPU parts have separate Try blocks that swallow errors, so a failure in one
    ''' leaves its old values and the other still updates.
    ''' </summary>
    Private Sub RefreshData()
        Try
            availableMemory = OptionStore.GetAvailableMemory
            ' For example, 2,000,000 available of 8,000,000 gives 25. A total of zero gives a
            ' value a Byte cannot hold, and the Catch then skips the rest of the memory block.
            freePercent = (availableMemory / totalMemory) * 100

            Me.MemoryUsageLabel.ForeColor = ColorTranslator.FromOle(CInt(&HC000))
            Me.MemoryUsageLabel.Text = freePercent & "%"
            Application.DoEvents() 'lm hin th labe mt chp sang mu xanh khi ang x l
            ' Centers the label over its picture. With Left 10, Width 100 and a label 40 wide, the
            ' label's Left becomes 10 + 30 = 40.
            Me.MemoryUsageLabel.Left = Me.MemoryPicture.Left + (Me.MemoryPicture.Width - Me.MemoryUsageLabel.Width) / 2

            OptionStore.DrawMeter(CInt(freePercent), Me.MemoryPicture)

            Me.MemoryTracker.Value = freePercent
            ' FormatBytes returns a number at index 0 and a unit at index 1, and each label calls
            ' it twice.
            Me.PhysicalTotalLabel.Text = "Total: " & FormatUnit.FormatBytes(totalMemory * 1024)(0) & " " & FormatUnit.FormatBytes(totalMemory * 1024)(1)
            Me.PhysicalFreeLabel.Text = "Free: " & FormatUnit.FormatBytes(availableMemory * 1024)(0) & " " & FormatUnit.FormatBytes(availableMemory * 1024)(1)
        Catch

        End Try

        Try
            ' The Single reading is rounded into a Byte.
            counterValue = cpuCounter.NextValue

            OptionStore.DrawMeter(CInt(counterValue), Me.CpuPicture)
            Me.CpuUsageLabel.ForeColor = ColorTranslator.FromOle(CInt(&HC000))
            Me.CpuUsageLabel.Text = counterValue & "%"

            Application.DoEvents() 'lm hin th labe mt chp sang mu xanh khi ang x l
            Me.CpuUsageLabel.Left = Me.CpuPicture.Left + (Me.CpuPicture.Width - Me.CpuUsageLabel.Width) / 2
            Me.CpuTracker.Value = counterValue
        Catch

        End Try

        ' This line runs outside both Try blocks, so the tooltip always shows the last stored free
        ' percentage.
        Me.TrayIcon.Text = "Free Memory: " & freePercent & "%"
    End Sub

    Private Sub MainForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized Then
            NotifyButton_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A user's close is cancelled and the form goes to the tray instead, so only the Exit
        ' button and Exit menu item end the program, through End. Logoff and shutdown close it.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        ' The close is cancelled, and the form goes to the tray instead.
        e.Cancel = True
        NotifyButton_Click(Nothing, Nothing)
    End Sub

    Private Sub StartButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartButton.Click
        ' Both the manual cleanup and the automatic one pass through this busy check.
        If IsBusy() Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The timer and the buttons are disabled so the DoEvents wait below cannot start a second
        ' run from them.
        Me.AutoTimer.Enabled = False

        Me.NotifyButton.Enabled = False
        Me.OptionsButton.Enabled = False
        Me.StartButton.Enabled = False

        Me.TrayIcon.Text = "Freeing memory..."

        ' When the option is set, the clipboard is replaced with an empty string.
        If OptionStore.EmptyClipboard Then Clipboard.SetDataObject("")
        '------------------------

        For index As Byte = 0 To 1
            Dim launcher As New Process 'Creates a new instance of the Process object.
            launcher.StartInfo.FileName = rundllPath 'name of the executable

            launcher.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            Dim runningProcess As Process
            ' Each pass starts rundll32 once per process, with the process id as the argument, and
            ' disposes each process object after reading its Id.
            For Each runningProcess In Process.GetProcesses
                launcher.StartInfo.Arguments = CStr(runningProcess.Id)
                launcher.Start()
                runningProcess.Dispose()
            Next
            ' The loop waits only for the last start of the launcher, and DoEvents keeps the
            ' window responsive meanwhile.
            While (Not launcher.HasExited)
                Application.DoEvents()
            End While
            launcher.Dispose()
        Next

        Me.NotifyButton.Enabled = True
        Me.OptionsButton.Enabled = True
        Me.StartButton.Enabled = True
        Me.AutoTimer.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True only when the option is on and the last CPU reading is above 80. Otherwise it
    ''' falls through and returns False.
    ''' </summary>
    Private Function IsBusy() As Boolean
        If OptionStore.StopCleanOnBusy Then 'Ngn khng cho gii phng b nh nu ti nguyn trng
            If counterValue > busyLimit Then Return True 'Button Start
        End If
    End Function

    Private Sub AbortButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AbortButton.Click
        Application.ExitThread()
        End
    End Sub

    Private Sub OptionsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsButton.Click
        Me.AutoTimer.Enabled = False
        ' AutoTimer stays off while the modal options dialog is open, so no cleanup starts during
        ' it.
        With New FreeMemory.frmOption : .ShowDialog() : .Dispose() : End With
        Me.AutoTimer.Enabled = True
    End Sub

    Private Sub GetDataTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GetDataTimer.Tick
        ' RefreshData calls DoEvents, so the timer is stopped to keep another tick from
        ' re-entering the refresh.
        Me.GetDataTimer.Enabled = False
        RefreshData()
        Me.GetDataTimer.Enabled = True
    End Sub

    Private Sub AutoTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoTimer.Tick
        Me.AutoTimer.Enabled = False
        ' Every path through this handler enables the timer again.
        If OptionStore.AutoClean = False Then Me.AutoTimer.Enabled = True : Exit Sub

        ' For example, with CleanupPercent 20, a free percentage of 15 starts a cleanup, but a
        ' value of 20 does not.
        If (freePercent < OptionStore.CleanupPercent) Then
            StartButton_Click(Nothing, Nothing)
        End If

        Me.AutoTimer.Enabled = True
    End Sub

    Private Sub NotifyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotifyButton.Click
        Me.TrayIcon.Visible = True

        Me.TrayIcon.BalloonTipTitle = ApplicationInfo.Info.Title
        Me.TrayIcon.BalloonTipText = "Free Memory: " & freePercent & "%"
        ' The balloon is given a 500 ms timeout, and then the form is hidden. ShowMenuItem_Click
        ' undoes this.
        Me.TrayIcon.ShowBalloonTip(500)

        Me.Visible = False
    End Sub

    Private Sub ShowMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowMenuItem.Click
        Me.Show() : Me.WindowState = FormWindowState.Normal : Me.TrayIcon.Visible = False
    End Sub

    Private Sub CleanMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CleanMenuItem.Click
        StartButton_Click(Nothing, Nothing)
    End Sub

    Private Sub ExitMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitMenuItem.Click
        ' The icon is hidden first so it does not linger in the tray after End.
        Me.TrayIcon.Visible = False
        Application.ExitThread()
        End
    End Sub

    Private Sub TrayIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TrayIcon.MouseDoubleClick
        ' A right-button double-click is ignored, so only other buttons restore the window.
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            ShowMenuItem_Click(Nothing, Nothing)
        End If
    End Sub

End Class
End Namespace
