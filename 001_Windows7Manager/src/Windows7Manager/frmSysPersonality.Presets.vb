#Region "Imports"

Imports PresentationControls
Imports W7MPCL

#End Region
Namespace Windows7Manager
Partial Public Class frmSysPersonality
    Inherits Form

#Region "Methods"
    ''' <summary>
    ''' Copies c_PersonalityConfig into the preset controls. Each NumericUpDown assignment sits in
    ''' its own Try because NumericUpDown rejects a value outside its Minimum to Maximum range. The
    ''' Catch leaves that control at its current value, and loading carries on with the next
    ''' setting.
    ''' </summary>
    Private Sub GetPresetting()
        With c_PersonalityConfig
            ' **** Quicklaunch ****'
            cb_quicklaunch.Checked = .bQuickLaunch

            Try
                Dim lstQuickLaunchView As New ArrayList()
                lstQuickLaunchView.Add("Large")
                lstQuickLaunchView.Add("Small")
                lstQuickLaunchView.Add("Hide")
                ' The combo is filled first so the stored view can then be looked up among its
                ' entries.
                ComboBoxSetting.AddDataToComboBox(Cmb_Quicklaunch, lstQuickLaunchView)

                ' SetPresetting stores Cmb_Quicklaunch.SelectedIndex in sQuickLaunchView. Here
                ' that number is turned into text and matched against the combo's value or display
                ' member.
                Dim strQuickLunchValue As String = .sQuickLaunchView.ToString
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(Cmb_Quicklaunch, True, False, strQuickLunchValue, "Enable")
            Catch ex As Exception
                'Ignore error
            End Try

            ' **** System Files ****'
            cb_systemfiles.Checked = .bSystemFiles
            cb_glass.Checked = .bGlass
            cb_win_explorer.Checked = .bWinExplorer
            cb_clear_user_folder.Checked = .bClearUserFolder
            ' SetPresetting writes bUnregisterDLL, bDisableCharms, bDisableWindowsDefender and
            ' bDisableStartscreenFade back only while their checkboxes are enabled. A value loaded
            ' here can therefore pass through a save unchanged.
            cb_unregister_uneeded_dll.Checked = .bUnregisterDLL
            cb_disable_start_screen_win8.Checked = .bDisableStartScreenWin8
            cb_disable_action_center.Checked = .bDisableActionCenter
            cb_disable_windows_defender.Checked = .bDisableWindowsDefender
            cb_disable_charms.Checked = .bDisableCharms
            cb_disable_startscreen_fade.Checked = .bDisableStartscreenFade

            Try
                ' A delay outside nupWin8_DelayTime's range is dropped by the Catch, and the
                ' control keeps its previous value.
                nupWin8_DelayTime.Value = .iWin8DisableDelayOpenStartScreenMs
            Catch ex As Exception
                'Ignore error
            End Try

            cb_disable_search_windows8.Checked = .bDisableSearchWin8

            Try
                ' The seven custom values always load. SetPresetting writes each one back only
                ' while its cbCustomValue box is checked.
                nudCustomValue1.Value = .iCustomValue1
            Catch ex As Exception
                'Ignore error
            End Try

            Try
                nudCustomValue2.Value = .iCustomValue2
            Catch ex As Exception
                'Ignore error
            End Try

            Try
                nudCustomValue3.Value = .iCustomValue3
            Catch ex As Exception
                'Ignore error
            End Try

            Try
                nudCustomValue4.Value = .iCustomValue4
            Catch ex As Exception
                'Ignore error
            End Try

            Try
                nudCustomValue5.Value = .iCustomValue5
            Catch ex As Exception
                'Ignore error
            End Try

            Try
                nudCustomValue6.Value = .iCustomValue6
            Catch ex As Exception
                'Ignore error
            End Try

            Try
                nudCustomValue7.Value = .iCustomValue7
            Catch ex As Exception
                'Ignore error
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Reads the customize tab back into c_PersonalityConfig. It handles the list rows by Tag, then
    ''' the run-in folders, memory, registry and service options, then the scheduling options. Each
    ''' optional group is written only while its control is enabled.
    ''' </summary>
    Private Sub SetCustomize()
        With c_PersonalityConfig
            Dim lvi As ListViewItem
            For Each lvi In lvQuicklaunchItems.Items
                ' Every row must carry a Tag, because its text chooses which config member is
                ' written.
                Dim sKey As String = lvi.Tag.ToString
                Select Case sKey
                    Case "quicklanch"
                        .bQuickLaunchList = lvi.Checked
                    Case "systemFiles", "logonTime", "turnOffSVC"
                        .ListItemChecked(lvi.Tag.ToString) = lvi.Checked
                    Case Else
                        Dim iAutoCreate As Integer
                        ' Column 1 holds either a number or a text that the handlers below write,
                        ' such as "Yes", "Enable" or "Auto". Unparsable text becomes -1, the same
                        ' as a parsed -1. For example, "3" stores AutoCreate 3. "Yes" gives -1,
                        ' and the row then stores 1 only if column 3 reads "Enable"; otherwise its
                        ' AutoCreate is left unchanged.
                        If Not Integer.TryParse(lvi.SubItems(1).Text, iAutoCreate) Then iAutoCreate = -1
                        If iAutoCreate = -1 Then
                            If lvi.SubItems(3).Text = "Enable" Then
                                .AutoCreate(lvi.Tag.ToString) = 1
                            End If
                        Else
                            .AutoCreate(lvi.Tag.ToString) = iAutoCreate
                        End If
                End Select
            Next

            ' cmbRunIn is enabled only while cbCleanFolders is checked, so otherwise the four
            ' folder flags keep their stored values. Each item has its own Try, so an item that
            ' fails is skipped. Items with any other tag are ignored.
            If (cmbRunIn.Enabled) Then
                Dim rdfItem As CheckBoxComboBoxItem
                For Each rdfItem In cmbRunIn.CheckBoxItems
                    Try
                        If Not (rdfItem.Tag Is Nothing) Then
                            Dim strTag As String
                            strTag = rdfItem.Tag.ToString
                            Select Case (strTag)
                                Case ("system")
                                    .bCleanSystemFolder = CType(rdfItem, CheckBox).Checked
                                Case ("user")
                                    .bCleanUserFolder = CType(rdfItem, CheckBox).Checked
                                Case ("winxp")
                                    .bCleanWinXPFolder = CType(rdfItem, CheckBox).Checked
                                Case ("cache")
                                    .bCleanCache = CType(rdfItem, CheckBox).Checked
                            End Select
                        End If
                    Catch ex As Exception

                    End Try
                Next
            End If

            ' nudMem is scaled by 100 and stored as text, so 4 becomes "400" and 0 becomes "Auto".
            Dim iMemUsage As Integer = nudMem.Value * 100
            If iMemUsage = 0 Then
                .iMemUsage = "Auto"
            Else
                .iMemUsage = iMemUsage.ToString()
            End If
            .bRegistry = cb_registry.Checked
            .bDisableAeroHeSVC = cbDisableAeroheSVC.Checked
            .bDisableAppIDSVC = cbDisableAppIDSVC.Checked
            .bDisableAppInfoSVC = cbDisableAppInfoSVC.Checked
            .bDisableAppReadinessSVC = cbDisableAppReadinessSVC.Checked
            .bDisableBackupSVC = cbDisableBackSVC.Checked
            .bDisableBitLockerSVC = cbDisableBitLockerSVC.Checked
            .bDisableBluetoothSVC = cbDisableBluetoothSVC.Checked
            .bDisableBtHSSVC = cbDisableBTHSSVC.Checked
            .bDisableCertificateSVC = cbDisableCertificateSVC.Checked
            .bDisableCertPropSVC = cbDisableCertPropSVC.Checked

            ' Convert.ToInt32 rounds a fractional Decimal to the nearest even integer, so 10.5
            ' becomes 10.
            If (nudAutoScanHour.Enabled) Then
                .iAutoRunScan_CustomizeHour = Convert.ToInt32(nudAutoScanHour.Value)
            End If

            If (cmb_rp_type.Enabled) Then
                ' SelectedValue must convert with CInt, and nothing here catches a failure.
                .iScheduleType = CInt(cmb_rp_type.SelectedValue)
            End If

            ' The guard is cb_resolve_lvc's own Enabled state, not cmbResolveLVC's. The stored
            ' pair is index 0 of the selected item, read late bound, followed by SelectedValue as
            ' text.
            If (cb_resolve_lvc.Enabled) Then
                Dim strResolveLvc As String() = New String(1) {}
                strResolveLvc(0) = cmbResolveLVC.SelectedItem(0).ToString()
                strResolveLvc(1) = cmbResolveLVC.SelectedValue.ToString()
                .strSelectedResolveLVC = strResolveLvc
            End If
        End With
    End Sub

    ''' <summary>
    ''' Writes the presetting controls into c_PersonalityConfig. Plain options are always written.
    ''' An option whose control is disabled, or whose custom value box is unchecked, keeps its
    ''' previously stored value.
    ''' </summary>
    Private Sub SetPresetting()
        With c_PersonalityConfig
            ' **** Quicklaunch ****'
            .bQuickLaunch = cb_quicklaunch.Checked
            If (Cmb_Quicklaunch.Enabled) Then
                ' The selected index is stored, not the item text, and GetPresetting matches it
                ' back as text.
                .sQuickLaunchView = Cmb_Quicklaunch.SelectedIndex
            End If

            ' **** System Files ****'
            .bSystemFiles = cb_systemfiles.Checked
            .bWinExplorer = cb_win_explorer.Checked
            .bGlass = cb_glass.Checked
            .bDisableStartScreenWin8 = cb_disable_start_screen_win8.Checked
            If (cb_disable_startscreen_fade.Enabled) Then
                .bDisableStartscreenFade = cb_disable_startscreen_fade.Checked
            End If
            If (cb_unregister_uneeded_dll.Enabled) Then
                .bUnregisterDLL = cb_unregister_uneeded_dll.Checked
            End If
            .bDisableActionCenter = cb_disable_action_center.Checked
            If (cb_disable_charms.Enabled) Then
                .bDisableCharms = cb_disable_charms.Checked
            End If
            If (cb_disable_windows_defender.Enabled) Then
                .bDisableWindowsDefender = cb_disable_windows_defender.Checked
            End If
            .bClearUserFolder = cb_clear_user_folder.Checked

            ' nupWin8_DelayTime is enabled only while cb_win8_delaytime is checked.
            If (nupWin8_DelayTime.Enabled) Then
                .iWin8DisableDelayOpenStartScreenMs = Convert.ToInt32(nupWin8_DelayTime.Value)
            End If

            .bDisableSearchWin8 = cb_disable_search_windows8.Checked

            ' Each custom value is saved only while its cbCustomValue box is checked. An unchecked
            ' one keeps its stored number.
            If (cbCustomValue1.Checked) Then
                .iCustomValue1 = Convert.ToInt32(nudCustomValue1.Value)
            End If
            If (cbCustomValue2.Checked) Then
                .iCustomValue2 = Convert.ToInt32(nudCustomValue2.Value)
            End If
            If (cbCustomValue3.Checked) Then
                .iCustomValue3 = Convert.ToInt32(nudCustomValue3.Value)
            End If
            If (cbCustomValue4.Checked) Then
                .iCustomValue4 = Convert.ToInt32(nudCustomValue4.Value)
            End If
            If (cbCustomValue5.Checked) Then
                .iCustomValue5 = Convert.ToInt32(nudCustomValue5.Value)
            End If
            If (cbCustomValue6.Checked) Then
                .iCustomValue6 = Convert.ToInt32(nudCustomValue6.Value)
            End If
            If (cbCustomValue7.Checked) Then
                .iCustomValue7 = Convert.ToInt32(nudCustomValue7.Value)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Restores the customize tab defaults. Setting Checked raises the matching CheckedChanged or
    ''' ItemChecked handler only when the state actually changes. Those handlers enable the
    ''' dependent controls and rewrite list column 1.
    ''' </summary>
    Private Sub SetDefault()
        Dim lvi As ListViewItem

        For Each lvi In lvQuicklaunchItems.Items
            If (lvi.Tag = "winDocFolder") OrElse (lvi.Tag = "startMenuLogFile") OrElse
                (lvi.Tag = "thumbCacheFile") OrElse (lvi.Tag = "fontCacheFile") OrElse
                (lvi.Tag = "iConCache") Then
                ' Only these five tags start checked. When a row's state changes, ItemChecked sets
                ' its column 1 to "Enable" if checked or "Auto" if not.
                lvi.Checked = True
            Else
                lvi.Checked = False
            End If
        Next

        ' Checking cbCleanFolders enables cmbRunIn, but every run-in folder still starts
        ' unchecked.
        cbCleanFolders.Checked = True
        For Each rdfItem As CheckBoxComboBoxItem In cmbRunIn.CheckBoxItems
            CType(rdfItem, CheckBox).Checked = False
        Next
        SetCheckbox.UncheckAllCheckbox(gbRegistry, False)

        ' SetCustomize later saves this 4 as "400".
        nudMem.Value = 4
        cb_auto_scan.Checked = True

        nudAutoScanHour.Value = 10
        cb_rp_type.Checked = True

        ' SetCustomize later stores this through CInt as iScheduleType 2.
        cmb_rp_type.SelectedValue = 2

        cb_resolve_lvc.Checked = True

        cmbResolveLVC.SelectedValue = "Default"
    End Sub

    ''' <summary>
    ''' Unchecks every checkbox in gbPresetting, then turns each optional group back on and sets its
    ''' default. These assignments have no Try, so each NumericUpDown's range must contain its
    ''' default, for example 400 for nudCustomValue1.
    ''' </summary>
    Private Sub SetPresettingDefault()
        SetCheckbox.UncheckAllCheckbox(gbPresetting, True)
        cb_quicklaunch_view.Checked = True
        Cmb_Quicklaunch.SelectedValue = "Enable"
        cb_win8_delaytime.Checked = True
        nupWin8_DelayTime.Value = 10
        cbCustomValue1.Checked = True
        nudCustomValue1.Value = 400
        cbCustomValue2.Checked = True
        nudCustomValue2.Value = 200
        cbCustomValue3.Checked = True
        nudCustomValue3.Value = 16
        cbCustomValue4.Checked = True
        nudCustomValue4.Value = 16
        cbCustomValue5.Checked = True
        nudCustomValue5.Value = 10
        cbCustomValue6.Checked = True
        nudCustomValue6.Value = 7
        cbCustomValue7.Checked = True
        nudCustomValue7.Value = 200
    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Column 1 becomes "Enable" or "Auto". SetCustomize cannot parse either, so such rows fall
    ''' through to its column 3 check.
    ''' </summary>
    Private Sub lvQuicklaunchItems_ItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs) Handles lvQuicklaunchItems.ItemChecked
        If e.Item.Checked Then
            e.Item.SubItems(1).Text = "Enable"
        Else
            e.Item.SubItems(1).Text = "Auto"
        End If
    End Sub

    ''' <summary>
    ''' A row whose column 2 reads "Enable" disables cbAutoCreate. Otherwise the box mirrors column
    ''' 1. Setting Checked here raises cbAutoCreate_CheckedChanged when the state changes, and that
    ''' handler writes back into column 1. So selecting a row whose column 1 is not "Yes" while the
    ''' box was checked rewrites that column to "Auto".
    ''' </summary>
    Private Sub lvQuicklaunchItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvQuicklaunchItems.SelectedIndexChanged
        If lvQuicklaunchItems.SelectedItems.Count <> 0 Then
            If lvQuicklaunchItems.SelectedItems(0).SubItems(2).Text = "Enable" Then
                cbAutoCreate.Enabled = False
            Else
                cbAutoCreate.Enabled = True
                If lvQuicklaunchItems.SelectedItems(0).SubItems(1).Text = "Yes" Then
                    cbAutoCreate.Checked = True
                Else
                    cbAutoCreate.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Guarded because the box can be toggled while no row is selected.
    ''' </summary>
    Private Sub cbAutoCreate_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbAutoCreate.CheckedChanged
        If lvQuicklaunchItems.SelectedItems.Count = 0 Then Exit Sub
        If cbAutoCreate.Checked Then
            lvQuicklaunchItems.SelectedItems(0).SubItems(1).Text = "Yes"
        Else
            lvQuicklaunchItems.SelectedItems(0).SubItems(1).Text = "Auto"
        End If
    End Sub

    ''' <summary>
    ''' The four run-in folder flags are saved only while this leaves cmbRunIn enabled.
    ''' </summary>
    Private Sub cbCleanFolders_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCleanFolders.CheckedChanged
        cmbRunIn.Enabled = cbCleanFolders.Checked
    End Sub

    Private Sub cb_auto_scan_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_auto_scan.CheckedChanged
        nudAutoScanHour.Enabled = cb_auto_scan.Checked
    End Sub

    Private Sub cb_rp_type_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_rp_type.CheckedChanged
        cmb_rp_type.Enabled = cb_rp_type.Checked
    End Sub

    Private Sub cb_resolve_lvc_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_resolve_lvc.CheckedChanged
        cmbResolveLVC.Enabled = cb_resolve_lvc.Checked
    End Sub

    ''' <summary>
    ''' This is an inverse link: the options group is usable only while cb_quicklaunch is unchecked.
    ''' </summary>
    Private Sub cb_quicklaunch_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_quicklaunch.CheckedChanged
        gbQuickLaunchOptions.Enabled = Not cb_quicklaunch.Checked
    End Sub

    ''' <summary>
    ''' SetPresetting reads nupWin8_DelayTime only while this leaves it enabled.
    ''' </summary>
    Private Sub cb_win8_delaytime_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_win8_delaytime.CheckedChanged
        nupWin8_DelayTime.Enabled = cb_win8_delaytime.Checked
    End Sub

    ''' <summary>
    ''' Cmb_Quicklaunch's selection is saved only while this keeps the combo enabled.
    ''' </summary>
    Private Sub cb_quicklaunch_view_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_quicklaunch_view.CheckedChanged
        Cmb_Quicklaunch.Enabled = cb_quicklaunch_view.Checked
    End Sub

    ''' <summary>
    ''' This is an inverse link like cb_quicklaunch's: the search options are usable only while this
    ''' box is unchecked.
    ''' </summary>
    Private Sub cb_disable_search_windows8_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cb_disable_search_windows8.CheckedChanged
        gbSearchOptions.Enabled = Not cb_disable_search_windows8.Checked
    End Sub

    ''' <summary>
    ''' Enabling affects only input. SetPresetting tests cbCustomValue1 itself, not the
    ''' NumericUpDown's Enabled state.
    ''' </summary>
    Private Sub cbCustomValue1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCustomValue1.CheckedChanged
        nudCustomValue1.Enabled = cbCustomValue1.Checked
    End Sub

    Private Sub cbCustomValue2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCustomValue2.CheckedChanged
        nudCustomValue2.Enabled = cbCustomValue2.Checked
    End Sub

    Private Sub cbCustomValue3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCustomValue3.CheckedChanged
        nudCustomValue3.Enabled = cbCustomValue3.Checked
    End Sub

    Private Sub cbCustomValue4_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCustomValue4.CheckedChanged
        nudCustomValue4.Enabled = cbCustomValue4.Checked
    End Sub

    Private Sub cbCustomValue5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCustomValue5.CheckedChanged
        nudCustomValue5.Enabled = cbCustomValue5.Checked
    End Sub

    Private Sub cbCustomValue6_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCustomValue6.CheckedChanged
        nudCustomValue6.Enabled = cbCustomValue6.Checked
    End Sub
#End Region
End Class
End Namespace
