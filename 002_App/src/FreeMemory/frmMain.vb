' Watches physical memory and CPU load, showing each as a percentage on a meter, a track bar and
' the tray icon text. It also launches FreeMem.exe once for each running process, passing that
' process id, either on demand or automatically when free memory falls below a configured
' percentage. timerGetData drives RefreshInfo, which fills the shared fields freePercent and
' cpuUsage, and TimerAuto and IsCpuBusy read them. Load must run first: it sets up the CPU counter
' and reads totalMemory before the first refresh, and the one-shot startup timer then starts
' TimerAuto. Closing or minimizing hides the form to the tray, and only btnCanel and TSMIExit end
' the process.
Imports System.IO
Imports W7MPCL
Namespace FreeMemory
Friend Class frmMain
    Dim cpuCounter As New PerformanceCounter
    Dim cpuUsage, freePercent As Byte
    ''' <summary>
    ''' IsCpuBusy compares cpuUsage with this percentage, and only when StopCleanOnBusy is set.
    ''' </summary>
    Dim cpuLimit As Byte = 80
    Dim totalMemory, availableMemory As Long
    ''' <summary>
    ''' Sits beside the system directory's parent, e.g. C:\Windows\System32 gives
    ''' C:\Windows\FreeMem.exe.
    ''' </summary>
    Dim freeMemPath As String = (Directory.GetParent(Environment.SystemDirectory)).ToString & "\FreeMem.exe"
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title & " v" & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        ' If any of these checks fails, the process ends before the form is shown.
        If Not DetectWindowsVersion.WindowsVersionOK() OrElse InstanceRunning.InstanceRunning() OrElse Not RegisterPWDOK.RegisteredAndPasswordOK(Me) Then End
        ' Opacity 0 keeps a minimized start invisible until TimerStarutp hides the form and
        ' restores its opacity.
        If EntryModule.StartMinimized Then Me.Opacity = 0
        With cpuCounter
            .CategoryName = "Processor"
            .CounterName = "% Processor Time"
            .InstanceName = "_Total"
        End With
        ''Total Physical Memory
        totalMemory = OptionStore.GetTotalMemory()
        OptionStore.LoadSettings()
        RefreshInfo()
        timerGetData.Enabled = True
        TimerStarutp.Enabled = True
    End Sub
    Private Sub TimerStarutp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerStarutp.Tick
        ' Disposing the timer makes this tick run only once.
        TimerStarutp.Dispose()
        If EntryModule.StartMinimized Then
            Me.Hide()
            Me.Opacity = 1
            btnNotify_Click(Nothing, Nothing)
        End If
        ' OptionStore.IntervalSeconds is in seconds, e.g. 30 gives 30000 ms; a value of 0 throws, as Interval
        ' must be at least 1.
        TimerAuto.Interval = OptionStore.IntervalSeconds * 1000
        TimerAuto.Enabled = True
    End Sub
    Private Sub RefreshInfo()
        Try
            ''Available Physical Memory
            availableMemory = OptionStore.GetAvailableMemory()
            ' The assignment to Byte rounds, e.g. 2,000,000 of 8,000,000 gives 25. A totalMemory
            ' of 0 makes the conversion throw, and the Catch then skips the rest of this block.
            freePercent = availableMemory / totalMemory * 100
            lblAPM.ForeColor = ColorTranslator.FromOle(&HC000)
            lblAPM.Text = freePercent & "%"
            ' Lets the auto-sized label take its new width before it is centred.
            Application.DoEvents()
            ' Centres the label over the meter, e.g. Left 10, Width 100 and a label width of 30
            ' give 45.
            lblAPM.Left = picAPM.Left + (picAPM.Width - lblAPM.Width) / 2
            OptionStore.DrawMeter(freePercent, picAPM)
            trkAPM.Value = freePercent
            ''Free memory
            lblPMTotal.Text = "Всего: " & FormatUnit.FormatBytes(totalMemory * 1024)(0) & " " & FormatUnit.FormatBytes(totalMemory * 1024)(1)
            lblPMFree.Text = "Доступно: " & FormatUnit.FormatBytes(availableMemory * 1024)(0) & " " & FormatUnit.FormatBytes(availableMemory * 1024)(1)
        Catch ex As Exception
        End Try
        Try
            ' The first NextValue on a new counter returns 0, so the first reading shows 0%.
            cpuUsage = cpuCounter.NextValue
            OptionStore.DrawMeter(cpuUsage, picCPU)
            lblCPU.ForeColor = ColorTranslator.FromOle(&HC000)
            lblCPU.Text = cpuUsage & "%"
            Application.DoEvents()
            lblCPU.Left = picCPU.Left + (picCPU.Width - lblCPU.Width) / 2
            trkCPU.Value = cpuUsage
        Catch ex As Exception
        End Try
        ' This runs even when the blocks above failed, so it shows the last successfully computed
        ' percentage.
        NotifyIcon1.Text = "Доступно физической памяти " & freePercent & "%"
    End Sub
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = FormWindowState.Minimized Then btnNotify_Click(Nothing, Nothing)
    End Sub
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A user close only hides to the tray; the user exits only through btnCanel or TSMIExit.
        If e.CloseReason <> CloseReason.UserClosing Then Exit Sub
        e.Cancel = True
        btnNotify_Click(Nothing, Nothing)
    End Sub
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        ' Relies on cpuUsage from the latest refresh, so a click soon after start sees the first
        ' reading.
        If IsCpuBusy() Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        TimerAuto.Enabled = False
        btnNotify.Enabled = False
        btnOptions.Enabled = False
        btnStart.Enabled = False
        NotifyIcon1.Text = "Освобождение памяти..."
        If OptionStore.EmptyClipboard Then Clipboard.SetDataObject("")
        ' Both passes go over every running process.
        For k As Byte = 0 To 1
            Dim objProcess As New Process
            objProcess.StartInfo.FileName = freeMemPath
            objProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            For Each objProcess0 As Process In Process.GetProcesses()
                objProcess.StartInfo.Arguments = objProcess0.Id
                ' The same Process object is restarted for each id, so HasExited below refers only
                ' to the last launch.
                objProcess.Start()
                objProcess0.Dispose()
            Next
            ' Pumps messages while waiting, and the buttons disabled above keep a second clean
            ' from starting.
            Do While Not objProcess.HasExited
                Application.DoEvents()
            Loop
            objProcess.Dispose()
        Next
        btnNotify.Enabled = True
        btnOptions.Enabled = True
        btnStart.Enabled = True
        TimerAuto.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub
    Private Function IsCpuBusy() As Boolean
        ' For example, cpuUsage 85 with the limit of 80 counts as busy.
        If OptionStore.StopCleanOnBusy AndAlso cpuUsage > cpuLimit Then Return True
        Return False
    End Function
    Private Sub btnCanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCanel.Click
        Application.ExitThread()
        End
    End Sub
    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        TimerAuto.Enabled = False
        Dim frmOption = New FreeMemory.frmOption
        frmOption.ShowDialog()
        frmOption.Dispose()
        TimerAuto.Enabled = True
    End Sub
    Private Sub timerGetData_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timerGetData.Tick
        ' Disabled while refreshing, because DoEvents inside RefreshInfo could otherwise let ticks
        ' nest.
        timerGetData.Enabled = False
        RefreshInfo()
        timerGetData.Enabled = True
    End Sub
    Private Sub TimerAuto_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAuto.Tick
        ' Disabled so that a clean started from here cannot be re-entered by this timer while
        ' DoEvents runs.
        TimerAuto.Enabled = False
        If Not OptionStore.AutoClean Then TimerAuto.Enabled = True : Exit Sub
        ' For example, CleanupPercent 20 and freePercent 15 start a clean.
        If freePercent < OptionStore.CleanupPercent Then btnStart_Click(Nothing, Nothing)
        TimerAuto.Enabled = True
    End Sub
    Private Sub btnNotify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotify.Click
        NotifyIcon1.Visible = True
        NotifyIcon1.BalloonTipTitle = My.Application.Info.Title
        NotifyIcon1.BalloonTipText = "Доступно физической памяти " & freePercent & "%"
        ' 500 is the balloon timeout in milliseconds.
        NotifyIcon1.ShowBalloonTip(500)
        Me.Visible = False
    End Sub
    Private Sub TSMIShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIShow.Click
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        NotifyIcon1.Visible = False
    End Sub
    Private Sub TSMIClean_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIClean.Click
        btnStart_Click(Nothing, Nothing)
    End Sub
    Private Sub TSMIExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIExit.Click
        NotifyIcon1.Visible = False
        Application.ExitThread()
        End
    End Sub
    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        ' A double-click with any button but the right one restores the window.
        If e.Button <> MouseButtons.Right Then TSMIShow_Click(Nothing, Nothing)
    End Sub
End Class
End Namespace
