' Shows the system-speed settings held by one MyClsSysSpeed object in checkboxes, radio buttons
' and trackbars, and writes the control states back to that object. On load, four Init routines
' copy the object's values into the controls. Save runs four Save routines that do the reverse.
' Default resets the controls through the Restore routines and then calls the save handler, so the
' reset values are written the same way as a normal save. Two links query processor L2 cache size
' and physical memory for display only.
Imports W7MPCL
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Management

Namespace Windows_7_Manager
Public Class frmSysSpeed
    ''' <summary>
    ''' Single shared instance: every Init routine reads its properties and every Save routine
    ''' assigns them, so all sections go through this one object.
    ''' </summary>
    Dim ObjMyClsSysSpeed As New MyCls.MyClsSysSpeed

    Private Sub frmSysSpeed_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.picMyXP.Image = publicVarFun.W7TradeLogo
        ' Each Init routine has its own Try, so an exception in one section still lets the others
        ' load; a failing section keeps whatever the controls held before.
        Try
            InitSysSpeed()
        Catch ex As Exception

        End Try
        Try
            InitCache()
        Catch ex As Exception

        End Try
        Try
            InitShutdownSpeed()
        Catch ex As Exception

        End Try
        Try
            InitBootSpeed()
        Catch ex As Exception

        End Try
    End Sub

#Region "System"
    Private Sub InitSysSpeed()
        With Me.ObjMyClsSysSpeed
            Me.chkCacheIsPowerProtected.Checked = .CacheIsPowerProtected
            Me.chkAutoRestartShell.Checked = .AutoRestartShell
            Me.chkAlwaysUnloadDll.Checked = .AlwaysUnloadDll
            Me.chkDisableAutoReboot.Checked = .DisableAutoReboot
            Me.chkWindowsSearchServiceDisable.Checked = .WindowsSearchServiceDisable
            Me.chkCloseZip.Checked = .CloseZipCAB
            Me.chkDisablePCA.Checked = .DisablePCA
            Me.chkmsahci.Checked = .msahci
        End With
    End Sub
    Private Sub SaveSystemSpeed()
        With Me.ObjMyClsSysSpeed

            .CacheIsPowerProtected = Me.chkCacheIsPowerProtected.Checked
            .AutoRestartShell = Me.chkAutoRestartShell.Checked
            .AlwaysUnloadDll = Me.chkAlwaysUnloadDll.Checked
            .DisableAutoReboot = Me.chkDisableAutoReboot.Checked
            .WindowsSearchServiceDisable = Me.chkWindowsSearchServiceDisable.Checked
            .CloseZipCAB = Me.chkCloseZip.Checked
            .DisablePCA = Me.chkDisablePCA.Checked
            .msahci = Me.chkmsahci.Checked
        End With
    End Sub
    Private Sub RestoreSystemSpeed()
        ' The system section's defaults are whatever state SetCheckbox.UncheckAllCheckbox leaves
        ' on panSystem; the later save writes those states through the object.
        SetCheckbox.UncheckAllCheckbox(Me.panSystem, False)
    End Sub

    Private Sub llPerformanceVisual_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llPerformanceVisual.LinkClicked
        Try
            ' Opens Windows' performance options dialog from the system directory; if the launch
            ' fails, the exception text is shown to the user.
            System.Diagnostics.Process.Start(Environment.SystemDirectory & "\SystemPropertiesPerformance.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

#Region "CPU & RAM"
#Region "Second Cache Size"

    ''' <summary>
    ''' Returns an empty string if the WMI query or conversion fails. With several processor
    ''' instances, each loop pass overwrites the result, so the last instance wins.
    ''' </summary>
    Private Function GetSecondCacheSize() As String
        Dim L2CacheSize As String = ""
        Try
            Dim win32Proc As Object = GetObject("WinMgmts:/root/cimv2")
            Dim win32Proc_Instances As Object = win32Proc.ExecQuery("SELECT * From Win32_processor")
            For Each win32ProcInstance As Object In win32Proc_Instances
                ' Win32_Processor reports L2CacheSize in kilobytes, so it is scaled to bytes
                ' before formatting, e.g. 512 becomes 524288. A null property makes ToString
                ' throw, which the Catch turns into the empty result.
                Dim CacheSize As Long = CLng(win32ProcInstance.L2CacheSize.ToString) * 1024
                L2CacheSize = W7MPCL.FormatUnit.FormatBytes(CacheSize)(0) & W7MPCL.FormatUnit.FormatBytes(CacheSize)(1)
            Next
        Catch ex As Exception

        End Try
        Return L2CacheSize
    End Function

#End Region
    ''' <summary>
    ''' Formats the machine's total physical memory in bytes by joining the first two elements
    ''' FormatBytes returns, or returns an empty string on failure.
    ''' </summary>
    Private Function GetlPhysicalMemory() As String
        Dim PhysicalMemory As String = ""
        Try
            Dim localSize As Long = My.Computer.Info.TotalPhysicalMemory
            PhysicalMemory = W7MPCL.FormatUnit.FormatBytes(localSize)(0) & W7MPCL.FormatUnit.FormatBytes(localSize)(1)
        Catch ex As Exception

        End Try
        Return PhysicalMemory
    End Function

    Private Sub InitCache()

        Try
            ' Only 32768, 65536 and 131072 select a radio; any other value leaves all three
            ' unchecked, and SaveCache then writes 0.
            Select Case Me.ObjMyClsSysSpeed.IoPageLockLimit
                Case 32768UI
                    Me.rad256.Checked = True
                Case 65536UI
                    Me.rad512Up1G.Checked = True
                Case 131072UI
                    Me.rad1GUp.Checked = True
            End Select
        Catch ex As Exception

        End Try

        Try

            ' Any value not listed, including zero, falls to Rad256L2, so a save after loading an
            ' unknown value writes 256.
            Select Case Me.ObjMyClsSysSpeed.SecondLevelDataCache

                Case 256 : Me.Rad256L2.Checked = True
                Case 512 : Me.Rad512L2.Checked = True
                Case 1024 : Me.Rad1L2.Checked = True
                Case 2048 : Me.Rad2L2.Checked = True
                Case 3072 : Me.Rad3L2.Checked = True
                Case 4096 : Me.Rad4L2.Checked = True
                Case 6144 : Me.Rad6L2.Checked = True
                Case 8192 : Me.Rad8L2.Checked = True
                Case 12288 : Me.Rad12L2.Checked = True
                Case 16384 : Me.Rad16L2.Checked = True
                Case Else : Me.Rad256L2.Checked = True

            End Select
        Catch ex As Exception
        End Try
    End Sub

    Private Sub llAutoSelectDiskCache_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAutoQueryDiskCache.LinkClicked
        MessageBox.Show("The Physical Memory Size: " & Me.GetlPhysicalMemory)
    End Sub

    Private Sub llAutoQueryL2Cache_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAutoQueryL2Cache.LinkClicked
        MessageBox.Show("The Second Level Cache Size: " & Me.GetSecondCacheSize)
    End Sub
    Private Sub SaveCache()

        With Me.ObjMyClsSysSpeed
            ' The Else branch writes 0 when no lock-limit radio is checked, which is the state
            ' RestoreCache leaves behind.
            If Me.rad256.Checked Then
                .IoPageLockLimit = 32768
            ElseIf Me.rad512Up1G.Checked Then
                .IoPageLockLimit = 65536
            ElseIf Me.rad1GUp.Checked Then
                .IoPageLockLimit = 131072
            Else
                .IoPageLockLimit = 0
            End If

            ' Unlike the chain above, this one has no Else, so if no L2 radio is checked the
            ' property is not assigned at all.
            If Me.Rad256L2.Checked Then
                .SecondLevelDataCache = 256
            ElseIf Me.Rad512L2.Checked Then
                .SecondLevelDataCache = 512
            ElseIf Me.Rad1L2.Checked Then
                .SecondLevelDataCache = 1024
            ElseIf Me.Rad2L2.Checked Then
                .SecondLevelDataCache = 2048
            ElseIf Me.Rad3L2.Checked Then
                .SecondLevelDataCache = 3072
            ElseIf Me.Rad4L2.Checked Then
                .SecondLevelDataCache = 4096
            ElseIf Me.Rad6L2.Checked Then
                .SecondLevelDataCache = 6144
            ElseIf Me.Rad8L2.Checked Then
                .SecondLevelDataCache = 8192
            ElseIf Me.Rad12L2.Checked Then
                .SecondLevelDataCache = 12288
            ElseIf Me.Rad16L2.Checked Then
                .SecondLevelDataCache = 16384
            End If

        End With
    End Sub
    ''' <summary>
    ''' Clearing the three lock-limit radios makes the next save write IoPageLockLimit 0, and
    ''' selecting Rad256L2 makes it write 256.
    ''' </summary>
    Private Sub RestoreCache()
        Me.rad256.Checked = False
        Me.rad512Up1G.Checked = False
        Me.rad1GUp.Checked = False
        Me.Rad256L2.Checked = True
    End Sub
    Private Sub btnFreeMemory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreeMemory.Click
        Try
            ' Wait is True with a 5000 ms timeout, so the UI thread blocks for up to five seconds
            ' while FreeMemory.exe runs. Launch errors are shown in a message box.
            Shell("FreeMemory.exe", AppWinStyle.NormalFocus, True, 5000)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
#End Region

#Region "Bootup"
    Private Sub InitBootSpeed()

        ' IDE is a string: "None" disables the checkbox. Otherwise CBool parses it, e.g. "True"
        ' checks the box. SaveBootSpeed writes CStr of the checkbox whatever its Enabled state, so
        ' it writes "True" or "False".
        If Me.ObjMyClsSysSpeed.IDE = "None" Then
            Me.chkDisableIDE.Enabled = False
        Else
            Me.chkDisableIDE.Checked = CBool(Me.ObjMyClsSysSpeed.IDE)
        End If
        Me.chkLogEvent.Checked = Me.ObjMyClsSysSpeed.LogEvent
        ' The checkbox is checked only when the value is 0. Save writes 0 when checked and 3
        ' otherwise, so a loaded 1 or 2 is saved back as 3.
        If Me.ObjMyClsSysSpeed.EnablePrefetcher = 0 Then
            Me.chkEnablePrefetcher.Checked = True
        Else
            Me.chkEnablePrefetcher.Checked = False
        End If
        Me.chkReportBootOk.Checked = Me.ObjMyClsSysSpeed.ReportBootOk
        Me.chkSynchronousMachineGroupPolicy.Checked = Me.ObjMyClsSysSpeed.SynchronousMachineGroupPolicy


        Me.chkDisableStartupSound.Checked = Me.ObjMyClsSysSpeed.DisableStartupSound
        Me.chkBootExecute.Checked = Me.ObjMyClsSysSpeed.BootExecute
    End Sub
    Private Sub SaveBootSpeed()

        With Me.ObjMyClsSysSpeed

            .LogEvent = Me.chkLogEvent.Checked
            .IDE = CStr(Me.chkDisableIDE.Checked)
            If Me.chkEnablePrefetcher.Checked = True Then
                .EnablePrefetcher = 0
            Else
                .EnablePrefetcher = 3
            End If
            .ReportBootOk = Me.chkReportBootOk.Checked
            .SynchronousMachineGroupPolicy = Me.chkSynchronousMachineGroupPolicy.Checked

            .DisableStartupSound = Me.chkDisableStartupSound.Checked
            .BootExecute = Me.chkBootExecute.Checked
        End With
    End Sub
    Private Sub RestoreBootSpeed()
        ' Boot defaults are whatever state SetCheckbox.UncheckAllCheckbox leaves on panStartup.
        SetCheckbox.UncheckAllCheckbox(Me.panStartup, False)

    End Sub
#End Region

#Region "Off"
    Private Sub InitShutdownSpeed()
        With Me.ObjMyClsSysSpeed

            Try
                ' The stored timeouts are strings divided into trackbar steps: 2000 per step here,
                ' so "20000" gives 10. CInt rounds half to even, so "5000" gives 2 and saves back
                ' as "4000". A value outside the trackbar's range throws, and the Try leaves that
                ' trackbar unchanged.
                Me.tbWaitKillServiceTime.Value = CInt(CDbl(.WaitToKillServiceTimeout) / 2000)
            Catch
            End Try
            Try
                Me.tbWaitKillAppTime.Value = CInt(CDbl(.WaitToKillAppTimeout) / 2000)
            Catch
            End Try
            Try
                ' HungAppTimeout uses 500 per step, so "5000" gives 10.
                Me.tbHungAppTime.Value = CInt(CDbl(.HungAppTimeout) / 500)
            Catch
            End Try
            Me.chkAutoEndTask.Checked = .AutoEndTasks
            Me.chkAllowBlockingAppsAtShutdown.Checked = .AllowBlockingAppsAtShutdown
        End With
    End Sub
    Private Sub SaveShutdownSpeed()

        With Me.ObjMyClsSysSpeed

            ' This reverses the load scaling: each trackbar step is multiplied by 2000, or by 500
            ' for the hung-app timeout, and the product is stored as a string.
            .WaitToKillServiceTimeout = CStr(Me.tbWaitKillServiceTime.Value * 2000)
            .WaitToKillAppTimeout = CStr(Me.tbWaitKillAppTime.Value * 2000)
            .HungAppTimeout = CStr(Me.tbHungAppTime.Value * 500)
            .AutoEndTasks = Me.chkAutoEndTask.Checked
            .AllowBlockingAppsAtShutdown = Me.chkAllowBlockingAppsAtShutdown.Checked

        End With
    End Sub
    Private Sub RestoreShutdownSpeed()
        ' Step 10 on each trackbar makes the next save write "20000", "20000" and "5000".
        Me.tbWaitKillServiceTime.Value = 10
        Me.tbWaitKillAppTime.Value = 10
        Me.tbHungAppTime.Value = 10
        SetCheckbox.UncheckAllCheckbox(Me.panShutdown, False)
    End Sub
#End Region

    ''' <summary>
    ''' There is no exception handling here, so an exception from one Save routine stops the
    ''' remaining ones and the completion message.
    ''' </summary>
    Private Sub BtnSaveSysSpeed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveSysSpeed.Click
        Me.Cursor = Cursors.WaitCursor
        SaveSystemSpeed()
        SaveCache()
        SaveBootSpeed()
        SaveShutdownSpeed()
        Me.Cursor = Cursors.Default
        MessageBox.Show("Settings completed, restart Windows to take effect!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        ' Answering No returns before any control is touched, so nothing is reset or saved.
        If MessageBox.Show("Are you sure to restore to system default?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then Exit Sub

        RestoreSystemSpeed()
        RestoreCache()
        RestoreBootSpeed()
        RestoreShutdownSpeed()

        ' The save handler ignores sender and e, so passing Nothing is enough to write the
        ' restored control states at once and show the restart message.
        BtnSaveSysSpeed_Click(Nothing, Nothing)

    End Sub
End Class
End Namespace
