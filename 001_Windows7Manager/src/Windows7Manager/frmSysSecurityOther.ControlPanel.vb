' Manages two sets of system settings from this form: System Restore and the Control Panel item
' list. Restore points are read from the WMI SystemRestore class and deleted through
' SRRemoveRestorePoint in Srclient.dll, while the restore interval and disable flag live in
' registry values under the SystemRestore key. Control Panel rows are filled, run, toggled,
' deleted and added through CPM, and every change ends with a full refresh of the list. The delete
' button's state is recomputed after each change to the restore list. The isFormLoaded flag keeps
' the load-time sync of the "no Control Panel" checkbox from being saved back.
Imports W7MPCL.MyClsBlnREG_DWORD
Imports System.Management
Imports Microsoft.Win32
Imports System.Runtime.InteropServices


Namespace Windows7Manager
Partial Public Class frmSysSecurityOther
    Inherits Form

    ''' <summary>
    ''' Must be False while CheckListSysCPLoadingSt runs, so that ckhNoCPanl_CheckedChanged only
    ''' mirrors the stored state; once True, every toggle of chkNoCPanl is saved and confirmed.
    ''' </summary>
    Private isFormLoaded As Boolean
    ''' <summary>
    ''' Declared as Object, so ManagementObjects and the members of the objects it returns are bound
    ''' by name at run time rather than checked at compile time.
    ''' </summary>
    Private W7mObj As Object
    Private cpManager As ControlPanelManager

    Friend WithEvents btnSRApply As System.Windows.Forms.Button
    Friend WithEvents chkSREnable As System.Windows.Forms.CheckBox
    Friend WithEvents numSRSpace As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnDeleteRestore As System.Windows.Forms.Button
    Friend WithEvents listSysRestore As System.Windows.Forms.ListView
    Friend WithEvents listSysCP As System.Windows.Forms.ListView
    Friend WithEvents ilAppSmaIcon As System.Windows.Forms.ImageList
    Friend WithEvents chkNoCPanl As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuSysCP As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnCPAdd As System.Windows.Forms.Button
    Friend WithEvents btnCPDisable As System.Windows.Forms.Button
    Friend WithEvents btnCPCheckApp As System.Windows.Forms.Button
    Friend WithEvents btnCPRefresh As System.Windows.Forms.Button
    Friend WithEvents btnCPDelApp As System.Windows.Forms.Button

    ''' <summary>
    ''' 删除还原点
    ''' </summary>
    <DllImport("Srclient.dll")> _
    Public Shared Function SRRemoveRestorePoint(ByVal index As Integer) As Integer
    End Function

    ''' <summary>
    ''' 获取分区属性
    ''' </summary>
    Private Sub CheckSRDriverList(ByVal strDri As String)
        ' For each SystemRestoreConfig object, its path string is looked up as a name in
        ' SystemRestoreStatus. When the status found matches strDri, ignoring case, the object is
        ' written back with Put, with no property changed beforehand.
        Dim objs = W7mObj.ManagementObjects("SystemRestoreConfig")
        For Each obj In objs
            If GetSRDriverStatus(obj.Path.ToString).ToLower = strDri.ToLower Then
                obj.Put()
            End If
        Next

    End Sub

    Private Function GetSRDriverStatus(ByVal strDri As String) As String
        Try
            ' Returns the Status of the first SystemRestoreStatus object whose Name equals strDri,
            ' ignoring case. No match, or any exception while querying, falls through to the empty
            ' string.
            For Each obj In W7mObj.ManagementObjects("SystemRestoreStatus")
                If obj.Name.ToString.ToLower = strDri.ToLower Then
                    Return obj.Status.ToString
                End If
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function


    ''' <summary>
    ''' 获取分区容量信息（兼容FAT32分区）
    ''' </summary>
    ''' <param name="strNa">分区名</param>
    Private Function GetSRDriverSpace(ByVal strNa As String) As String
        Try
            Dim dr() As System.IO.DriveInfo
            Dim d As System.IO.DriveInfo
            ' strNa is a bare drive letter: "C" is compared with "c:\" after both sides are
            ' lowercased. TotalSize is returned in bytes as a decimal string. A drive that is not
            ' ready throws when TotalSize is read, which the Catch turns into "".
            dr = System.IO.DriveInfo.GetDrives()
            For Each d In dr
                If d.Name.ToLower = strNa.ToLower & ":\" Then
                    Return d.TotalSize.ToString
                End If
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' 获取或设置是否禁用系统保护。
    ''' </summary>
    Private Property SRDisable() As Boolean
        Get
            Return RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore", "DisableSR")
        End Get
        Set(ByVal value As Boolean)
            SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore", "DisableSR", value)
        End Set
    End Property

    ''' <summary>
    ''' 获取或设置所有分区的系统保护时间间隔（一般1天）
    ''' </summary>
    Private Property SRInterval() As Int32
        Get
            Try
                Using key As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore")
                    ' The stored value is in seconds. If the key is missing, OpenSubKey returns
                    ' Nothing, the resulting exception is caught, and the getter returns 1.
                    Dim sr As Integer = key.GetValue("SystemRestorePointCreationFrequency", 0)
                    ' Values under one day, including the default 0, give 1. Above that, "/"
                    ' yields a Double that is rounded to even on return: 172800 gives 2, 129600
                    ' (1.5 days) gives 2, and 216000 (2.5 days) also gives 2.
                    If sr >= &H15180 Then
                        Return sr / &H15180
                    End If
                End Using
            Catch ex As Exception
            End Try
            Return 1
        End Get
        Set(ByVal value As Int32)
            ' The day count is stored multiplied by &H15180 (86400): 3 is written as 259200. A
            ' count above 24855 overflows Int32, the exception is passed to the caller and the
            ' registry keeps its old value.
            Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore").SetValue("SystemRestorePointCreationFrequency", value * &H15180)
        End Set
    End Property

    Private Sub chkSREnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSREnable.CheckedChanged
        numSRSpace.Enabled = chkSREnable.Checked
        btnSRApply.Enabled = chkSREnable.Checked
    End Sub
    Private Sub btnSRApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSRApply.Click
        Try
            ' The Decimal from the spinner is converted to Int32 on assignment. An overflow thrown
            ' by the setter ends up in the Catch and is shown as an error box instead of the
            ' success message.
            SRInterval = numSRSpace.Value
            MessageBox.Show("更改成功！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "提示", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Function RestorePtGetInfo(ByVal SrtEn As String) As String
        Dim str As String = SrtEn
        ' Exact, case-sensitive match on the WMI Description text; a description that merely
        ' contains one of these words falls to Case Else.
        Select Case str
            Case "APPLICATION_INSTALL" : Return "程序安装"
            Case "APPLICATION_UNINSTALL" : Return "程序卸载"
            Case "OTHER_APPLICATION_UNINSTALL" : Return "程序卸载"
            Case "RESTORE" : Return "还原"
            Case "FIRSTRUN" : Return "系统初始化"
            Case "BACKUP_RECOVERY" : Return "系统更新"
            Case "MODIFY_SETTINGS" : Return "修改了设置"
            Case "CANCELLED_OPERATION" : Return "已删除的还原操作"
            Case "WINDOWS_INSTALL" : Return "系统安装"
            Case "WINDOWS_UPDATE" : Return "Widnows更新"
            Case "DRIVER_INSTALL" : Return "驱动安装"
            Case Else : Return "其它保护"
        End Select
    End Function

    Private Sub btnDeleteRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRestore.Click

        '确认删除 还原点
        If MessageBox.Show("真的要删除勾选的还原点吗？", gw7m.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            For Each listSysRestoreItem As ListViewItem In listSysRestore.CheckedItems
                Try
                    ' Tag holds the SequenceNumber stored by btnSRGroup_Click and is converted to
                    ' Integer here. A return of 0 is success, and only then is the row removed;
                    ' failed points stay checked in the list.
                    Dim i = SRRemoveRestorePoint(listSysRestoreItem.Tag)
                    If 0 = i Then
                        listSysRestoreItem.Remove()
                    End If
                Catch ex As Exception
                End Try
            Next
        End If

        ' Runs even when the user answers No, so the button state and cursor are always reset.
        btnDeleteRestore_EN()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub btnSRGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSRGroup.Click
        Me.Cursor = Cursors.WaitCursor
        listSysRestore.Items.Clear()
        Try
            ' Restore points are instances of the SystemRestore class in the root\default
            ' namespace of the local machine.
            Dim rstScope As New System.Management.ManagementClass("\\.\root\default", "SystemRestore", New System.Management.ObjectGetOptions)
            Dim rstCol As Management.ManagementObjectCollection = rstScope.GetInstances
            Dim rst As System.Management.ManagementObject
            Dim rstCLVI As ListViewItem
            Dim rstLVArr(2) As String
            For Each rst In rstCol
                rstLVArr(0) = rst.Item("SequenceNumber").ToString
                rstLVArr(1) = RestorePtGetInfo(rst.Item("Description").ToString)
                ' CreationTime arrives as a WMI DMTF datetime string and is converted to a local
                ' DateTime before display.
                rstLVArr(2) = System.Management.ManagementDateTimeConverter.ToDateTime(rst.Item("CreationTime").ToString).ToString
                rstCLVI = New ListViewItem(rstLVArr)
                ' The sequence number is kept in Tag so that deletion does not depend on the
                ' displayed text.
                rstCLVI.Tag = rst.Item("SequenceNumber")
                listSysRestore.Items.Add(rstCLVI)
            Next

        Catch ex As Exception
        End Try
        btnDeleteRestore_EN()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub listSysRestore_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles listSysRestore.ItemChecked
        btnDeleteRestore_EN()
    End Sub
    Private Sub btnDeleteRestore_EN()
        ' Delete is enabled only while at least one restore point is checked.
        If listSysRestore.CheckedItems.Count > 0 Then
            btnDeleteRestore.Enabled = True
        Else
            btnDeleteRestore.Enabled = False
        End If
    End Sub

#Region "Addition"


    Private Sub CheckListSysCPLoadingSt()
        ' Setting Checked raises ckhNoCPanl_CheckedChanged, which writes back to CPM and
        ' shows its message only while isFormLoaded is True, so reading the stored state here does
        ' not save it again.
        chkNoCPanl.Checked = CPM.NoControlPanel

        ' The list and its selection buttons start disabled when Control Panel is turned off.
        If chkNoCPanl.Checked Then
            listSysCP.Enabled = False
            btnCPCheckApp.Enabled = False
            btnCPDisable.Enabled = False
            btnCPDelApp.Enabled = False
            btnCPRefresh.Enabled = False
        End If
        ' The list is loaded whatever the checkbox state. The refresh also disables the three
        ' selection-dependent buttons.
        btnCPRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub ckhNoCPanl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoCPanl.CheckedChanged
        If chkNoCPanl.Checked Then
            listSysCP.Enabled = False
            btnCPRefresh.Enabled = False
            btnCPAdd.Enabled = False
            btnCPCheckApp.Enabled = False
            btnCPDisable.Enabled = False
            btnCPDelApp.Enabled = False

        Else
            listSysCP.Enabled = True
            btnCPAdd.Enabled = True
            btnCPRefresh.Enabled = True
            ' Re-enabling reruns the selection logic so that Run, Disable/Enable and Delete match
            ' the current selection instead of staying off.
            listSysCP_SelectedIndexChanged(Nothing, Nothing)
        End If
        If isFormLoaded Then
            ' Saved only after load, and the message says it takes effect once the desktop
            ' environment restarts.
            CPM.NoControlPanel = chkNoCPanl.Checked
            MessageBox.Show("设置成功！桌面环境重启后起作用！" & vbCrLf & " Desktop environment after rebooting after play!", gw7m.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
    Private Sub btnCPRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCPRefresh.Click
        ' The list is emptied before CPM.GetAllItems is handed the list and the icon list.
        ' Selection buttons are disabled afterwards because the old selection is gone.
        listSysCP.Items.Clear()
        CPM.GetAllItems(listSysCP, ilAppSmaIcon)
        btnCPCheckApp.Enabled = False
        btnCPDisable.Enabled = False
        btnCPDelApp.Enabled = False
    End Sub

    Private Sub btnCPCheckApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCPCheckApp.Click
        If listSysCP.SelectedItems.Count > 0 Then
            Dim is32 = False
            ' A red row is passed as True for RunCPItem's third argument; columns 4 and 8 of the
            ' first selected row supply the other two.
            If listSysCP.SelectedItems(0).BackColor = Color.Red Then is32 = True
            CPM.RunCPItem(listSysCP.SelectedItems(0).SubItems(4).Text, listSysCP.SelectedItems(0).SubItems(8).Text, is32)
        End If

    End Sub
    Private Sub btnCPDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCPDisable.Click
        ' Tag is set by listSysCP_SelectedIndexChanged: "Disable" writes True to CPM's indexer for
        ' the column 4 key, and "Enable" writes False. A refresh then shows the new state.
        If btnCPDisable.Tag = "Disable" Then
            CPM(listSysCP.SelectedItems(0).SubItems(4).Text) = True
        Else
            CPM(listSysCP.SelectedItems(0).SubItems(4).Text) = False
        End If
        btnCPRefresh_Click(Nothing, Nothing)
    End Sub


    Private Sub listSysCP_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listSysCP.DoubleClick
        btnCPCheckApp_Click(Nothing, Nothing)
    End Sub
    Private Sub listSysCP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listSysCP.SelectedIndexChanged
        If listSysCP.SelectedItems.Count > 0 Then
            btnCPCheckApp.Enabled = True
            ' Disable/Enable is switched on only for rows with a non-empty column 4, because that
            ' text is the key btnCPDisable_Click writes to.
            If listSysCP.SelectedItems(0).SubItems(4).Text <> "" Then
                btnCPDisable.Enabled = True
            End If
            btnCPDelApp.Enabled = True
            ' Red rows offer "Enable"; all others offer "Disable". Label and Tag are kept
            ' identical because the click handler branches on Tag.
            If listSysCP.SelectedItems(0).BackColor = Color.Red Then
                btnCPDisable.Text = "Enable"
                btnCPDisable.Tag = "Enable"
            Else
                btnCPDisable.Text = "Disable"
                btnCPDisable.Tag = "Disable"
            End If

        Else
            btnCPCheckApp.Enabled = False
            btnCPDisable.Enabled = False
            btnCPDelApp.Enabled = False
        End If
    End Sub
    Private Sub btnCPDelApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCPDelApp.Click

        If MessageBox.Show("是否确认要删除 " + listSysCP.SelectedItems(0).Text + " 系统应用！系统最好Just",
                           gw7m.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            ' Column 1 of the selected row identifies the item for DeleteItem. On success the list
            ' is reloaded; on failure the user is pointed to manual removal.
            If CPM.DeleteItem(listSysCP.SelectedItems(0).SubItems(1).Text) Then
                btnCPRefresh_Click(Nothing, Nothing)
            Else
                MessageBox.Show("无法删除，你可以参钟我的博客文章（http://blog.example/archive/2010/03/25/5403799.aspx）手动操作", gw7m.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    Private Sub cpcontxtRtnv_MouseClick(ByVal sender As Object,
                                       ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCPAdd.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Point (0, Height) is in the button's own coordinates, so the menu opens flush under
            ' its bottom-left corner. Only a left click opens it.
            Dim point As New System.Drawing.Point(0, DirectCast(sender, System.Windows.Forms.Button).Height)
            ContextMenuSysCP.Show(DirectCast(sender, System.Windows.Forms.Button), point)
        End If
    End Sub

    Private Sub btnCPAdd32App_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCPAdd32App.Click
        ' Adds a sample entry whose last two arguments are "Applications_Win32" and "pmicon". The
        ' refresh afterwards makes it appear in the list.
        CPM.AddCPApplets("我爱写程序（C#，VB.NET）", "Sample Author", "http://photos.example/album", "http://blog.example/category/646328.aspx", "Applications_Win32", "pmicon")
        btnCPRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub btnCPAdd64App_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCPAdd64App.Click
        ' Same as the 32-bit add, but with "Applications_Win64" and "Folder_32_gui" as the last
        ' two arguments, followed by a refresh.
        CPM.AddCPApplets("Sample CP", "Sample Author", "No WebSite", "", "Applications_Win64", "Folder_32_gui")
        btnCPRefresh_Click(Nothing, Nothing)
    End Sub


#End Region

End Class
End Namespace
