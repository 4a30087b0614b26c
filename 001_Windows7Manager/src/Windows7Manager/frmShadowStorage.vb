' Lets the user manage Volume Shadow Copy storage and System Restore points from one form. On load
' it checks the VSS service and offers to enable it if disabled. It then reads Win32_ShadowStorage
' through a late-bound WMI connection into a drive combo box plus two parallel lists of used and
' maximum sizes, and lists restore points in a ListView. Changing the selected drive fills the
' size labels and positions a percentage slider. OK sends the chosen size to vssadmin, and Delete
' removes the storage through WMI; after either succeeds, fillData clears the lists and reruns the
' load handler. Policy registry values under HKLM hold the restore-point interval and the disable
' flag.
Imports System.Management
Imports System.Security.Principal
Imports System.ServiceProcess
Imports W7MPCL
Namespace Windows7Manager
Public Class frmShadowStorage

    ''' <summary>
    ''' Total size of the selected drive in bytes, parsed from the string that GetDriveSize returns.
    ''' </summary>
    Dim DiskCompareSize As Long
    ''' <summary>
    ''' MaxSpace of the selected storage entry; btnDelete_Click only proceeds when this is above
    ''' zero.
    ''' </summary>
    Dim MxsCompareSize As Long
    ''' <summary>
    ''' UsedSpace of the selected entry at first, then overwritten by the slider as the size that
    ''' btnOK_Click will send.
    ''' </summary>
    Dim UsdCompareSize As Long
    ''' <summary>
    ''' Parallel to cboDrives.Items: index i holds the UsedSpace string of the storage entry shown
    ''' at combo index i.
    ''' </summary>
    Dim DrvsSPID As ArrayList = New ArrayList
    ''' <summary>
    ''' Parallel to cboDrives.Items like DrvsSPID, but holds MaxSpace strings.
    ''' </summary>
    Dim DrvsMAXs As ArrayList = New ArrayList

    ''' <summary>
    ''' Late-bound WMI connection to root\cimv2, opened when the form is constructed and shared by
    ''' every WMI lookup below.
    ''' </summary>
    Dim objFSW As Object = GetObject("winmgmts://./root/cimv2")

    '------------------删除Shadow Copy-------------------

    <System.Runtime.InteropServices.DllImport("Srclient.dll")> _
    Public Shared Function SRRemoveRestorePoint(ByVal index As Integer) As Integer
    End Function

    '----------------------------------------------------
    Private Sub frmShadowStorage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '主窗体函数

        Try
            ' The StartupType text is compared with Chinese labels for disabled and manual.
            Dim svcCtrl As New ServiceControllerExtended.ServiceControllerEx("VSS")
            If svcCtrl.StartupType = "禁用" Then
                If MessageBox.Show("Volume Shadow Copy服务被禁用，需要开启此服务吗？", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    svcCtrl.StartupType = "手动"
                    svcCtrl.Start()
                    ' Waits a fixed three seconds after Start before WMI is queried for storage
                    ' entries.
                    Threading.Thread.Sleep(3000)
                    Try
                        GetShadowStroage(cboDrives)
                        ' Selecting index 0 fires cboDrives_SelectedIndexChanged, which fills the
                        ' labels. On an empty list it throws, and the catch disables the group.
                        cboDrives.SelectedIndex = 0
                    Catch ex As Exception
                        GBShadowCopy.Enabled = False
                    End Try
                Else
                    GBShadowCopy.Enabled = False
                End If
            Else
                Try
                    GetShadowStroage(cboDrives)
                    cboDrives.SelectedIndex = 0
                Catch ex As Exception
                    GBShadowCopy.Enabled = False
                End Try
            End If
        Catch ex As Exception
            GBShadowCopy.Enabled = False
            MessageBox.Show(ex.Message)
        End Try

        Try
            ' The getter returns 0 when the key is missing, and a value outside the control's
            ' range throws; both cases are swallowed so the control keeps its value.
            nudRPGlobalInterval.Value = NewVolumeShadowCopySettingsInterval
        Catch ex As Exception

        End Try

        Dim DisableSR_TipString As String = "系统还原是一项功能，通过创建还原点来实现，每当发生了会对Windows 7系统稳定性造成影响的变化时，系统将自动地创建这些还原点。" & vbCrLf & vbCrLf & "还原点与完整的备份不同，它将记录系统文件、程序文件、Windows注册表设置等重要系统信息，但不包含你的个人信息。因此，如果系统出现了严重问题，你可以使用系统还原，将系统恢复到之前的某个状态，而不会影响到你的文档、音乐和其他个人文件。"
        ShowHelpTip.SetControlToolTip(ToolTip1, picHelp, "帮助", DisableSR_TipString, 4 * 30)

        ' Called directly to fill the restore point list during load, and again on every fillData
        ' reload.
        btnRefresh_Click(Nothing, Nothing)
        ' CheckedChanged fires only when the value actually changes. So a set registry flag checks
        ' the box, writes the flag back and disables GBSystemRestore.
        chkDisableSR.Checked = EnableCSPinterval


    End Sub

    '更新禁用还原点设置
    Private Property EnableCSPinterval() As Boolean
        Get
            Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore", "SRPoliciesCreateSettingsInterval")
        End Get
        Set(ByVal value As Boolean)
            W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.LocalMachine, "SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore", "SRPoliciesCreateSettingsInterval", value)
        End Set
    End Property

    Private Property NewVolumeShadowCopySettingsInterval() As Integer
        Get
            Try
                ' OpenSubKey returns Nothing for a missing key, so the call throws; the catch then
                ' lets the getter return the Integer default 0.
                Dim getvalueInt As Integer = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore").GetValue("SRPoliciesPeriod", 0)
                If getvalueInt >= 86400 Then
                    ' Seconds to days. Dividing with / yields a Double that is rounded to Integer,
                    ' so 172800 gives 2 and 129600 (1.5) rounds to even, giving 2.
                    Return getvalueInt / 86400
                Else
                    Return 1
                End If
            Catch ex As Exception

            End Try
        End Get

        Set(ByVal value As Integer)
            Try
                ' Stores days as seconds (7 becomes 604800). CreateSubKey opens or creates the
                ' key; failures such as missing rights are swallowed.
                Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore").SetValue("SRPoliciesPeriod", value * 86400)
            Catch ex As Exception

            End Try
        End Set

    End Property

    Private Sub chkRPGlobalInterval_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRPGlobalInterval.CheckedChanged
        '禁用还原点
        nudRPGlobalInterval.Enabled = chkRPGlobalInterval.Checked
        ' The interval can only be edited and saved while this box is checked.
        btnSRPropertyOK.Enabled = chkRPGlobalInterval.Checked
    End Sub

    Private Sub btnSRPropertyOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSRPropertyOK.Click
        ' Convert.ToInt32 rounds the control's Decimal value before it is stored as days.
        NewVolumeShadowCopySettingsInterval = Convert.ToInt32(nudRPGlobalInterval.Value)
        '点解确定组策略还原点时间间隔
        MessageBox.Show("此设置在刷新组策略后生效。", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub cboDrives_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDrives.SelectedIndexChanged
        '需要备份的驱动器选择改变
        Try
            ' Because GetShadowStroage appended to the combo and both lists together, this index
            ' addresses the matching entries in DrvsMAXs and DrvsSPID.
            Dim s As Short = cboDrives.SelectedIndex
            ' If GetDriveSize returns an empty string, this conversion throws and the catch leaves
            ' all labels unchanged.
            DiskCompareSize = (GetDriveSize(cboDrives.Text))

            MxsCompareSize = DrvsMAXs(s).ToString
            UsdCompareSize = DrvsSPID(s).ToString

            ' Remove(1, 1) drops the second character of the combo text. Each size is shown by
            ' joining elements 0 and 1 of the FormatBytes result.
            lblTotalSpace.Text = cboDrives.Text.Remove(1, 1) & " (可用空间用于创建卷影副本): " & FormatUnit.FormatBytes(DiskCompareSize)(0) & FormatUnit.FormatBytes(DiskCompareSize)(1)
            lblUsedSpace.Text = cboDrives.Text.Remove(1, 1) & " (卷影副本): " & FormatUnit.FormatBytes(MxsCompareSize)(0) & FormatUnit.FormatBytes(MxsCompareSize)(1)
            lblMaxSpace.Text = cboDrives.Text.Remove(1, 1) & " (卷影副本总数): " & FormatUnit.FormatBytes(UsdCompareSize)(0) & FormatUnit.FormatBytes(UsdCompareSize)(1)

            '更新trackbar上的数据
            If UsdCompareSize <= 314572800 Then
                TrackBar1.Value = 0
            Else
                ' Used space as a percent of the drive: 1 GB used on a 100 GB drive gives 1. The
                ' Double result is rounded when assigned.
                TrackBar1.Value = ((UsdCompareSize / DiskCompareSize) * 100)
            End If

            trackbvar()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Turns the slider percent back into bytes: 10 on a 107374182400-byte drive gives
        ' 10737418240.
        UsdCompareSize = (((DiskCompareSize * TrackBar1.Value) / 100))
        trackbvar()
    End Sub

    Private Sub trackbvar()
        ' Shows a percentage with a byte size only above the 314572800-byte floor; otherwise it
        ' shows the unlimited label.
        If TrackBar1.Value <> 0 AndAlso UsdCompareSize > 314572800 Then
            lblFreePercentTip.Text = TrackBar1.Value & "% (" & FormatUnit.FormatBytes(UsdCompareSize)(0) + FormatUnit.FormatBytes(UsdCompareSize)(1) & ")"
        Else
            lblFreePercentTip.Text = TrackBar1.Value & " % (无限制)"
            ' When the slider is 0 or the size is at or below the 300 MB floor, the size is reset
            ' to 314572800. When the slider is 0, btnOK sends UNBOUNDED to match the label.
            UsdCompareSize = 314572800
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '需要保护的盘符刺啊还原点
        Me.Cursor = Cursors.WaitCursor
        ' The button stays disabled while vssadmin runs, so DoEvents cannot start a second run.
        btnOK.Enabled = False
        Try
            ' The first character of the combo text is used as the drive letter for both /for= and
            ' /on=.
            Dim CurDriveLetter As String = cboDrives.Text(0)
            Dim shellProc As New Process()
            shellProc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            shellProc.StartInfo.FileName = Environment.SystemDirectory & "\vssadmin.exe"
            ' A nonzero slider sends the formatted size, for example /maxsize= followed by the two
            ' FormatBytes parts; a zero slider sends UNBOUNDED.
            shellProc.StartInfo.Arguments = "Add ShadowStorage /for=" & CurDriveLetter & ": /on=" & CurDriveLetter & ": /maxsize=" & If(TrackBar1.Value = 0, "UNBOUNDED", FormatUnit.FormatBytes(UsdCompareSize)(0) + FormatUnit.FormatBytes(UsdCompareSize)(1))
            shellProc.Start()
            ' Polls with DoEvents until vssadmin exits, so the form keeps repainting without a
            ' blocking WaitForExit.
            While shellProc.HasExited = False
                Application.DoEvents()
            End While
            ' Only exit code 0 counts as success and reloads the data; any other code offers to
            ' open the storage listing.
            Select Case shellProc.ExitCode
                Case 0
                    Dim msgresult As DialogResult = MessageBox.Show(CurDriveLetter & "的驱动器," & FormatUnit.FormatBytes(UsdCompareSize)(0) + FormatUnit.FormatBytes(UsdCompareSize)(1) + "用于保护系统文件的副本的存储空间已设置成功。", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    fillData()
                Case Else
                    If MessageBox.Show("设置卷标为" & CurDriveLetter & _
                        "的驱动器的用于保护系统文件的副本的储存空间失败。您是否要查看系统已被保护的驱动器的列表吗？", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        LLSPS_LinkClicked(Nothing, Nothing)
                    End If
            End Select
            shellProc.Close()
        Catch ex As Exception
            Dim msgresult As DialogResult = MessageBox.Show(ex.Message)
        End Try
        btnOK.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        '删除自荫副本
        If MxsCompareSize > 0 Then
            If MessageBox.Show("您确定要删除卷标为" & cboDrives.Text.Remove(1, 1).ToString & "的驱动器上的卷影副本吗？", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                DeleteShadowCopy(cboDrives.Text)
                fillData()
            End If
        Else
            MessageBox.Show("没用找到被保护的驱动器。", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub LLSPS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLSPS.LinkClicked
        Try
            ' Starts vssadmin in a normal window so the user can read its shadow storage listing.
            Dim shellProc As Process = Process.Start(Environment.SystemDirectory & "\vssadmin.exe", "list shadowstorage")
        Catch ex As Exception
            Dim msgresult As DialogResult = MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub fillData()
        '填充数据
        Me.Cursor = Cursors.WaitCursor
        ' All three collections are cleared together before reloading, so the combo indexes stay
        ' aligned with the size lists.
        cboDrives.Items.Clear()
        DrvsSPID.Clear()
        DrvsMAXs.Clear()
        ' Reruns the whole load path, including the service check, the restore point refresh and
        ' the checkbox sync.
        frmShadowStorage_Load(Nothing, Nothing)
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub GetShadowStroage(ByVal ComboBoxName As ComboBox)

        '固定磁盘枚举器 需要硬件信息
        Try
            ' For each storage entry, one combo item and one entry in each size list are appended
            ' in the same order. If an exception occurs mid-loop, the entries already added
            ' remain.
            For Each cDrive As Object In objFSW.InstancesOf("Win32_ShadowStorage")
                ComboBoxName.Items.Add(GetDriveLetter(cDrive.AssociateVolume.ToString))
                DrvsSPID.Add(cDrive.UsedSpace.ToString)

                DrvsMAXs.Add(cDrive.MaxSpace.ToString)
            Next
        Catch ex As Exception

        End Try

    End Sub

    Private Function GetDriveLetter(ByVal compareString As String) As String
        '原型 获取盘符
        Try
            For Each cDrive As Object In objFSW.InstancesOf("Win32_Volume")
                ' Compares the text after the first '{' in both paths, case-insensitively. A path
                ' without '{' throws on index 1, and the catch returns an empty string.
                If cDrive.Path_.ToString.Split(Chr(123))(1).ToLower = compareString.Split(Chr(123))(1).ToLower Then
                    Return cDrive.Caption
                End If
            Next
        Catch ex As Exception

        End Try
        ' An empty string here also becomes a combo item, since GetShadowStroage adds whatever
        ' this returns.
        Return ""
    End Function

    Private Sub DeleteShadowCopy(ByVal DriveNameWithColon As String)
        '删除指定的驱动器的阴影卷
        For Each cds As Object In objFSW.InstancesOf("Win32_ShadowStorage")
            ' Unlike GetDriveLetter, this compares the full volume path case-insensitively and
            ' then matches the volume Caption against the given text.
            If GetGriveNameFromWMI(cds.AssociateVolume.ToString).ToLower = DriveNameWithColon.ToLower Then
                ' Every storage entry whose volume matches is deleted through WMI; the exceptions
                ' here are not caught.
                cds.Delete_()
            End If
        Next
    End Sub

    Private Function GetGriveNameFromWMI(ByVal compareString As String) As String
        Try
            For Each cDrive As Object In objFSW.InstancesOf("Win32_Volume")
                If cDrive.Path_.ToString.ToLower = compareString.ToLower Then
                    Return cDrive.Caption
                End If
            Next
        Catch ex As Exception

        End Try
        Return ""
    End Function

    Private Function GetDriveSize(ByVal driveletter As String) As String
        '获取驱动器可用空间
        Try
            Dim files() As IO.DriveInfo = IO.DriveInfo.GetDrives
            Dim drvinfo As IO.DriveInfo
            For Each drvinfo In files
                If drvinfo.Name.ToLower = driveletter.ToLower & "\" Then
                    ' Returns TotalSize, not free space, as a string; no match or an error yields
                    ' an empty string.
                    Return drvinfo.TotalSize.ToString
                End If
            Next
        Catch ex As Exception

        End Try
        Return ""
    End Function


#Region "系统还原"

    Private Sub chkDisableSR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableSR.CheckedChanged
        '更新系统还原状态
        EnableCSPinterval = chkDisableSR.Checked
        ' A checked box writes the policy flag and disables the restore point group box.
        GBSystemRestore.Enabled = Not (chkDisableSR.Checked)
    End Sub

#End Region

#Region "系统还原点"

    Private Function GetNewName(ByVal str As String) As String
        Select Case str
            Case "APPLICATION_INSTALL"
                Return "应用程序安装"
            Case "APPLICATION_UNINSTALL"
                Return "应用程序卸载"
            Case "DEVICE_DRIVER_INSTALL"
                Return "设备驱动程序安装"
            Case "MODIFY_SETTINGS"
                Return "系统设置更改"
            Case "CANCELLED_OPERATION"
                Return "已经撤销恢复操作"
        End Select
        ' Any value without a mapping, including a numeric type, is returned unchanged.
        Return str
    End Function

    Private Sub btnDeleteSRP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSRP.Click

        If MessageBox.Show("您打算删除系统还原选择的1个" & ":" & "还原点。此操作是不可恢复的。您确实要执行此操作吗？", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            Me.Cursor = Cursors.WaitCursor

            For Each lvitem As ListViewItem In LVSRP.CheckedItems
                Try
                    ' Tag holds the SequenceNumber stored by btnRefresh_Click. A return of 0 is
                    ' treated as success, and only then is the row removed.
                    Dim NumberOfDeletions As Integer = SRRemoveRestorePoint(lvitem.Tag)
                    If NumberOfDeletions = 0 Then lvitem.Remove()
                Catch ex As Exception
                End Try
            Next
        End If
        ' Runs even when the user answers No, so the delete button always matches the current
        ' checks.
        LVSRPcount()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Me.Cursor = Cursors.WaitCursor
        LVSRP.Items.Clear()

        Try
            Dim MWM_BIOS As ManagementClass = New ManagementClass("win32_SystemRestore", "", New ObjectGetOptions)
            Dim BIOSCollection As ManagementObjectCollection = MWM_BIOS.GetInstances
            ' One three-element array is reused for every row: description, translated type,
            ' creation time.
            Dim X(2) As String

            For Each WMSreso As ManagementObject In BIOSCollection
                X(0) = CStr(WMSreso.Item("Description"))
                X(1) = GetNewName(CStr(WMSreso.Item("RestorePointType")))
                ' Converts the WMI datetime string to DateTime, then to a local-format string.
                X(2) = CStr(System.Management.ManagementDateTimeConverter.ToDateTime(CStr(WMSreso.Item("CreationTime"))))
                Dim tmpLi As New ListViewItem(X)
                ' The sequence number kept here identifies the restore point later passed to
                ' SRRemoveRestorePoint.
                tmpLi.Tag = WMSreso.Item("SequenceNumber")
                Dim lvi As ListViewItem = Me.LVSRP.Items.Add(tmpLi)
            Next
        Catch ex As Exception

        End Try
        LVSRPcount()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub LVSRP_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LVSRP.ItemChecked
        LVSRPcount()
    End Sub

    Private Sub LVSRPcount()
        ' The delete button is enabled only while at least one row is checked.
        If LVSRP.CheckedItems.Count > 0 Then
            btnDeleteSRP.Enabled = True
        Else
            btnDeleteSRP.Enabled = False
        End If
    End Sub

#End Region
End Class
End Namespace
