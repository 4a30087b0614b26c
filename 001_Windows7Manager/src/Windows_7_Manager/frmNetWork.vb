' Loads network, browsing and sharing settings from a MyClsNet instance into the form's controls,
' lets the user edit them, and writes them back to the same instance. On load the three Init
' routines fill each region of the form; the save button runs the three Save routines in the same
' order and then calls SaveAsk. The restore button first sets the controls to fixed default values
' and then calls the save handler, so defaults are written through the normal save path. The share
' list comes from WMI Win32_Share queries, and removing a share calls the WMI Delete method; the
' field mo is the loop variable for both.
Imports W7MPCL.ListViewMoveToNext
Imports System.Management
Namespace Windows_7_Manager
Public Class frmNetWork
    Public Shared ObjfrmMain As frmMain
    ''' <summary>
    ''' The single settings object that every Init routine reads from and every Save routine writes
    ''' to.
    ''' </summary>
    Dim ObjMyClsNet As New MyCls.MyClsNet
    'share manager
    Dim mo As ManagementObject

#Region "Init and Reg Startup Manager"


    ''' <summary>
    ''' Each Init routine fills a separate set of controls, and InitNetworkShare also fills the
    ''' share list from WMI.
    ''' </summary>
    Private Sub frmNetWork_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        picMyXP.Image = publicVarFun.W7TradeLogo
        InitNetworkAcceleration()
        InitNetworkTweak()
        InitNetworkShare()
    End Sub

#End Region
#Region "Network Acelerate"
    Private Sub InitNetworkAcceleration()
        'init network type
        Dim strNetwordType As String = MyCls.MyClsRegConfig.NetworkType
        ' Checks the radio button whose Tag matches the stored network type, ignoring case. Every
        ' radio button in the group needs a Tag, or ToString fails; if no Tag matches, no button
        ' is checked.
        For Each temGrp As Control In grbNetworkType.Controls
            If TypeOf temGrp Is RadioButton Then
                Dim tem As RadioButton = temGrp
                If tem.Tag.ToString.ToLower = strNetwordType.ToLower Then
                    tem.Checked = True
                    Exit For
                End If
            End If
        Next
        With ObjMyClsNet
            ' NumericUpDown.Value throws when a value is outside Minimum..Maximum, and the empty
            ' catch then keeps the designer value in the control.
            Try
                nudMTU.Value = .MTU
            Catch
            End Try

            Try
                nudDefaultTTL.Value = .DefaultTTL
            Catch
            End Try
            Try
                nudNameSrvQueryTimeout.Value = .NameSrvQueryTimeout
            Catch
            End Try

            chkEnablePMTUDiscovery.Checked = .EnablePMTUDiscovery
            chkEnablePMTUBHDetect.Checked = .EnablePMTUBHDetect
            chkTcp1323Opts.Checked = .Tcp1323Opts
            chkSackOpts.Checked = .SackOpts


            ' -1 is the unlimited marker. SaveNetworkAcceleration writes &HFFFFFFFF, which as a VB
            ' Integer literal is also -1, so a value saved as unlimited loads back as unlimited.
            If .NetworkThrottlingIndex = -1 Then
                radNotLimitNetworkThrottlingIndex.Checked = True 'unlimit
            Else
                radLimitNetworkThrottlingIndex.Checked = True
                Try
                    nudNetworkThrottlingIndex.Value = .NetworkThrottlingIndex
                Catch ex As Exception

                End Try

            End If
            Try
                nudNonBestEffortLimit.Value = .NonBestEffortLimit
            Catch ex As Exception

            End Try

            chkDisableTaskOffload.Checked = .DisableTaskOffload
            chkDisableAutoTuning.Checked = .DisableAutoTuning

        End With
    End Sub

    ''' <summary>
    ''' One handler for all six connection-type buttons. MTU is 1500 for T1, cable and DSL and 576
    ''' for ISDN and the two modem speeds; TTL is 64 in every case. The three TCP option boxes are
    ''' checked whichever button was clicked.
    ''' </summary>
    Private Sub radT1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radCableModem.Click, radDSL.Click, radISDN.Click, rad36K.Click, rad56K.Click, radT1.Click
        If radT1.Checked Then 'lan >=1.5mbps
            nudMTU.Value = 1500
            nudDefaultTTL.Value = 64
        ElseIf radCableModem.Checked Then '786-1536kbps
            nudMTU.Value = 1500
            nudDefaultTTL.Value = 64
        ElseIf radDSL.Checked Then '256-786kbps
            nudMTU.Value = 1500
            nudDefaultTTL.Value = 64
        ElseIf radISDN.Checked Then '100-150kbps
            nudMTU.Value = 576
            nudDefaultTTL.Value = 64
        ElseIf rad56K.Checked Then '<100kbps
            nudMTU.Value = 576
            nudDefaultTTL.Value = 64
        ElseIf rad36K.Checked Then '<100kbps
            nudMTU.Value = 576
            nudDefaultTTL.Value = 64
        End If
        chkEnablePMTUDiscovery.Checked = True
        chkTcp1323Opts.Checked = True
        chkSackOpts.Checked = True
    End Sub

    ''' <summary>
    ''' Returns the Tag of the first checked radio button, or an empty string when none is checked;
    ''' the result is what SaveNetworkAcceleration stores as the network type.
    ''' </summary>
    Private Function GetRBChecked() As String
        For Each temGrp As Control In grbNetworkType.Controls
            If TypeOf temGrp Is RadioButton Then
                Dim tem As RadioButton = temGrp
                If tem.Checked Then
                    Return tem.Tag
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' Only this button is wired, but a radio button also raises CheckedChanged when it becomes
    ''' unchecked, so choosing the unlimited button disables the numeric box too.
    ''' </summary>
    Private Sub radLimitNetworkThrottlingIndex_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radLimitNetworkThrottlingIndex.CheckedChanged
        nudNetworkThrottlingIndex.Enabled = radLimitNetworkThrottlingIndex.Checked
    End Sub

    Private Sub SaveNetworkAcceleration()
        With ObjMyClsNet
            .MTU = nudMTU.Value
            .DefaultTTL = nudDefaultTTL.Value
            .NameSrvQueryTimeout = nudNameSrvQueryTimeout.Value
            .EnablePMTUDiscovery = chkEnablePMTUDiscovery.Checked
            .EnablePMTUBHDetect = chkEnablePMTUBHDetect.Checked
            .Tcp1323Opts = chkTcp1323Opts.Checked
            .SackOpts = chkSackOpts.Checked
            ' The unlimited choice stores the -1 marker, and the numeric box is ignored.
            If radNotLimitNetworkThrottlingIndex.Checked Then
                .NetworkThrottlingIndex = &HFFFFFFFF
            Else
                .NetworkThrottlingIndex = nudNetworkThrottlingIndex.Value
            End If
            ' When the box is unchecked NonBestEffortLimit is not written at all, so the value
            ' already stored stays in place.
            If chkNonBestEffortLimit.Checked Then
                .NonBestEffortLimit = nudNonBestEffortLimit.Value
            End If

            .DisableTaskOffload = chkDisableTaskOffload.Checked
            .DisableAutoTuning = chkDisableAutoTuning.Checked
        End With
        ' The selected connection type is stored apart from the values, so InitNetworkAcceleration
        ' can check the same button next time.
        MyCls.MyClsRegConfig.NetworkType = GetRBChecked
    End Sub

    Private Sub RestoreNetworkAcceleration()
        ' Clears every checkbox in the acceleration panel before the defaults below are set.
        W7MPCL.SetCheckbox.UncheckAllCheckbox(panNetworkAccelerate, False)
        nudMTU.Value = 1500
        nudDefaultTTL.Value = 32
        nudNameSrvQueryTimeout.Value = 0
        ' Checking this button raises its CheckedChanged handler, which re-enables the throttling
        ' box before it gets 10.
        radLimitNetworkThrottlingIndex.Checked = True
        nudNetworkThrottlingIndex.Value = 10
        ' Checked here so that the save that follows the restore writes the limit of 20.
        chkNonBestEffortLimit.Checked = True
        nudNonBestEffortLimit.Value = 20
    End Sub
#End Region
#Region "Network Tweak"
    Private Sub InitNetworkTweak()
        With ObjMyClsNet
            chkEnableConnectionRateLimiting.Checked = .EnableConnectionRateLimiting
            chkHideServerName.Checked = .HiddenServerName
            chkNoEntireNetwork.Checked = .NoEntireNetwork
            chkNoNetCrawling.Checked = .NoNetCrawling
            chkfDenyTSConnections.Checked = .fDenyTSConnections
            chkDisableHomeGroup.Checked = .DisableHomeGroup

            Try
                ' Each entry is "display text#-#value", with the value in milliseconds: "1 minute"
                ' carries 60000 and "1 day" carries 86400000. After the list is loaded, the entry
                ' matching the stored MaxConnectionTime is selected.
                Dim tem As New ArrayList
                tem.Add("Never#-#0")
                tem.Add("1 minute#-#60000")
                tem.Add("5 minutes#-#300000")
                tem.Add("10 minutes#-#600000")
                tem.Add("15 minutes#-#900000")
                tem.Add("30 minutes#-#1800000")
                tem.Add("1 hour#-#3600000")
                tem.Add("2 hours#-#7200000")
                tem.Add("3 hours#-#10800000")
                tem.Add("6 hours#-#21600000")
                tem.Add("6 hours#-#21600000")
                tem.Add("8 hours#-#28800000")
                tem.Add("12 hours#-#43200000")
                tem.Add("16 hours#-#57600000")
                tem.Add("18 hours#-#64800000")
                tem.Add("1 day#-#86400000")
                tem.Add("2 days#-#172800000")
                tem.Add("3 days#-#259200000")
                tem.Add("4 days#-#345600000")
                tem.Add("5 days#-#432000000")
                W7MPCL.ComboBoxSetting.AddDataToComboBox(CBMaxConnectionTime, tem)
                ' The stored value is converted to a string so it can be compared with the value
                ' part of each entry.
                Dim s As String = .MaxConnectionTime

                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBMaxConnectionTime, True, False, s, "")
            Catch ex As Exception

            End Try
            Try
                ' The same list of milliseconds entries as above, here matched against the stored
                ' MaxIdleTime.
                Dim tem As New ArrayList
                tem.Add("Never#-#0")
                tem.Add("1 minute#-#60000")
                tem.Add("5 minutes#-#300000")
                tem.Add("10 minutes#-#600000")
                tem.Add("15 minutes#-#900000")
                tem.Add("30 minutes#-#1800000")
                tem.Add("1 hour#-#3600000")
                tem.Add("2 hours#-#7200000")
                tem.Add("3 hours#-#10800000")
                tem.Add("6 hours#-#21600000")
                tem.Add("6 hours#-#21600000")
                tem.Add("8 hours#-#28800000")
                tem.Add("12 hours#-#43200000")
                tem.Add("16 hours#-#57600000")
                tem.Add("18 hours#-#64800000")
                tem.Add("1 day#-#86400000")
                tem.Add("2 days#-#172800000")
                tem.Add("3 days#-#259200000")
                tem.Add("4 days#-#345600000")
                tem.Add("5 days#-#432000000")
                W7MPCL.ComboBoxSetting.AddDataToComboBox(CBMaxIdleTime, tem)
                Dim s As String = .MaxIdleTime

                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBMaxIdleTime, True, False, s, "")
            Catch ex As Exception

            End Try
            Try
                ' An out-of-range stored value is ignored, as with the numeric boxes in the
                ' acceleration region.
                nudSpecialPollInterval.Value = .SpecialPollInterval
            Catch ex As Exception

            End Try

            chkWLMMultipleInstances.Checked = .WLMMultipleInstances
            chkWLMNotifyIcon.Checked = .WLMNotifyIcon
        End With
    End Sub

    Private Sub SaveNetworkTweak()
        With ObjMyClsNet
            .EnableConnectionRateLimiting = chkEnableConnectionRateLimiting.Checked
            .HiddenServerName = chkHideServerName.Checked
            .NoEntireNetwork = chkNoEntireNetwork.Checked
            .NoNetCrawling = chkNoNetCrawling.Checked
            .fDenyTSConnections = chkfDenyTSConnections.Checked
            .DisableHomeGroup = chkDisableHomeGroup.Checked

            If chkMaxConnectionTime.Enabled Then .MaxConnectionTime = CBMaxConnectionTime.SelectedValue
            If chkMaxIdleTime.Enabled Then .MaxIdleTime = CBMaxIdleTime.SelectedValue
            ' SpecialPollInterval is written only when its checkbox is checked; otherwise the
            ' stored value is kept.
            If chkSpecialPollInterval.Checked Then .SpecialPollInterval = nudSpecialPollInterval.Value

            .WLMMultipleInstances = chkWLMMultipleInstances.Checked
            .WLMNotifyIcon = chkWLMNotifyIcon.Checked
        End With
    End Sub

    Private Sub RestoreNetworkTweak()
        ' Clears every checkbox in the tweak panel. The three enabling checkboxes are then checked
        ' again so that their combo boxes and numeric box are enabled and the defaults below get
        ' saved.
        W7MPCL.SetCheckbox.UncheckAllCheckbox(panTweakNetwork, False)
        chkMaxConnectionTime.Checked = True
        ' Selects by value, so "0" picks the "Never" entry.
        CBMaxConnectionTime.SelectedValue = "0"
        chkMaxIdleTime.Checked = True
        CBMaxIdleTime.SelectedValue = "0"
        nudSpecialPollInterval.Value = 7
        chkSpecialPollInterval.Checked = True
    End Sub

    ''' <summary>
    ''' Keeps each combo box or numeric box enabled only while its paired checkbox is checked; this
    ''' handler and the three below follow the same pattern.
    ''' </summary>
    Private Sub chkMaxConnectionTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMaxConnectionTime.CheckedChanged
        CBMaxConnectionTime.Enabled = chkMaxConnectionTime.Checked
    End Sub

    Private Sub chkMaxIdleTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMaxIdleTime.CheckedChanged
        CBMaxIdleTime.Enabled = chkMaxIdleTime.Checked
    End Sub

    Private Sub chkNonBestEffortLimit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNonBestEffortLimit.CheckedChanged
        nudNonBestEffortLimit.Enabled = chkNonBestEffortLimit.Checked
    End Sub

    Private Sub chkSpecialPollInterval_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSpecialPollInterval.CheckedChanged
        nudSpecialPollInterval.Enabled = chkSpecialPollInterval.Checked
    End Sub

#End Region
#Region "Share Manager"
    Private Sub InitNetworkShare()
        With ObjMyClsNet
            chkNoAutoShare.Checked = .NoAutoShare
            chkRestrictAnonymous.Checked = .RestrictAnonymous
            chkNoRecentDocsNetHood.Checked = .NoRecentDocsNetHood
        End With
        ' Called once from Load; btnRefresh_Click clears the list before it calls GetShareList
        ' again, because GetShareList only appends items.
        GetShareList()
    End Sub

    Private Sub SaveNetworkShare()
        With ObjMyClsNet
            .NoAutoShare = chkNoAutoShare.Checked
            .RestrictAnonymous = chkRestrictAnonymous.Checked
            .NoRecentDocsNetHood = chkNoRecentDocsNetHood.Checked
        End With
    End Sub
    Private Sub RestoreNetworkShare()
        W7MPCL.SetCheckbox.UncheckAllCheckbox(grbShareSetting, False)
    End Sub

    Private Sub GetShareList()
        ' Four columns per row: name, kind, path and description. The same array is refilled for
        ' each share.
        Dim arr(3) As String
        Dim itm As ListViewItem
        'Get Type is System Share
        Dim searcher As ManagementObjectSearcher = New ManagementObjectSearcher(
    "SELECT * From Win32_Share Where Type <> 0")

        For Each mo In searcher.Get()
            arr(0) = mo("Name").ToString
            arr(1) = "System"
            arr(2) = mo("Path").ToString
            arr(3) = mo("Description").ToString
            itm = New ListViewItem(arr)
            itm.ImageIndex = 0
            itm.Tag = "System"
            livShareList.Items.Add(itm)
        Next
        'Get Type is file Share
        searcher = New ManagementObjectSearcher(
          "SELECT * From Win32_Share Where Type=0")

        For Each mo In searcher.Get()
            arr(0) = mo("Name").ToString
            arr(1) = "File"
            arr(2) = mo("Path").ToString
            arr(3) = mo("Description").ToString
            itm = New ListViewItem(arr)
            itm.ImageIndex = 1
            itm.Tag = "File"
            livShareList.Items.Add(itm)
        Next

    End Sub

    Private Sub btnRemoveShare_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveShare.Click
        Dim class1 As New ManagementClass("Win32_Share")
        Dim itm As ManagementBaseObject
        Dim strRetuenValeu As String
        ' With no row selected, SelectedItems(0) throws, and the catch shows the message.
        Try
            ' The path column of the selected row is upper-cased so that it can be compared
            ' without case against each WMI instance's path.
            Dim selectedPath As String = livShareList.SelectedItems(0).SubItems(2).Text.ToUpper
            ' Every share whose path matches is deleted, not only the selected name. The list row
            ' is removed only when Delete reports success; otherwise the mapped message is shown.
            For Each mo In class1.GetInstances()
                If mo("Path").ToString.ToUpper = selectedPath Then
                    itm = mo.InvokeMethod("Delete", Nothing, Nothing)
                    ' Delete returns a WMI uint32 ReturnValue, which is converted to a number and
                    ' mapped to text before it is compared with "Success".
                    strRetuenValeu = DelShareReturnValeu(Convert.ToInt16(itm.Properties("ReturnValue").Value))

                    If strRetuenValeu = "Success" Then
                        DeleteMoveToNext(livShareList)
                    Else
                        MessageBox.Show(strRetuenValeu)
                    End If
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    ' This code will convert the Delshare return value to real words
    Private Function DelShareReturnValeu(ByVal value As Integer) As String
        ' Maps Win32_Share Delete return codes to text. Any code not listed gives an empty string,
        ' which btnRemoveShare_Click then shows as an empty message box.
        Select Case value
            Case 0
                Return "Success"
            Case 2
                Return "Access denied"
            Case 8
                Return "Unknown failure"
            Case 9
                Return "Invalid name"
            Case 10
                Return "Invalid level"
            Case 21
                Return "Invalid parameter"
            Case 22
                Return "Duplicate share"
            Case 23
                Return "Redirected path"
            Case 24
                Return "Unknown device or directory"
            Case 25
                Return "Net name not found"
            Case Else
                Return ""
        End Select
    End Function

    Private Sub livShareList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livShareList.SelectedIndexChanged
        ' Only disk shares tagged "File" can be removed or opened; having no selection or
        ' selecting a System row disables both buttons.
        If livShareList.SelectedItems.Count > 0 AndAlso
            livShareList.SelectedItems(0).Tag = "File" Then
            btnRemoveShare.Enabled = True
            btnOpenFolder.Enabled = True
        Else
            btnRemoveShare.Enabled = False
            btnOpenFolder.Enabled = False
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Clears first, since GetShareList adds rows without removing old ones.
        livShareList.Items.Clear()
        GetShareList()
    End Sub

    Private Sub btnOpenFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenFolder.Click
        Try
            ' Explorer opens the parent of the share path, so "C:\Data\Docs" opens "C:\Data". A
            ' three-character path such as "C:\" is a drive root, which has no parent, so Explorer
            ' is started at a fixed shell root instead. Any error, including no selection, is
            ' silently ignored.
            Dim str As String = livShareList.SelectedItems(0).SubItems(2).Text
            If str.Length <> 3 Then
                Process.Start("explorer", System.IO.Directory.GetParent(str).ToString)
            Else
                Process.Start("explorer", "/e,/root,::{20D04FE0-3AEA-1069-A2D8-08002B30309D}")
            End If
        Catch
        End Try
    End Sub
#End Region
    Private Sub livScanReg_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles livShareList.ColumnClick
        ' Sorts the share list by the clicked column.
        W7MPCL.clsListViewItemSorter.sortListView(livShareList, e)
    End Sub


    Private Sub btnSaveNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNetwork.Click
        ' The wait cursor covers the three Save routines, and the normal cursor comes back before
        ' SaveAsk runs.
        Me.Cursor = Cursors.WaitCursor
        SaveNetworkAcceleration()
        SaveNetworkTweak()
        SaveNetworkShare()
        Me.Cursor = Cursors.Default
        publicVarFun.SaveAsk()
    End Sub

    Private Sub btnRestoreNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreNetwork.Click
        Dim tem As DialogResult
        tem = MessageBox.Show("Are you sure to restore to system default?", _
My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' After confirmation, the controls are reset and then saved by calling the save handler
        ' directly with Nothing arguments. RestoreNetworkShare clears only the share checkboxes,
        ' so existing shares are not touched.
        If tem = DialogResult.Yes Then
            RestoreNetworkAcceleration()
            RestoreNetworkTweak()
            RestoreNetworkShare()
            btnSaveNetwork_Click(Nothing, Nothing)
        End If
    End Sub
End Class
End Namespace
