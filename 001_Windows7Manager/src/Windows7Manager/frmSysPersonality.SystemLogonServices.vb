' Moves settings between the c_SystemPersonalize object and the controls on the system, logon and
' service tabs of frmSysPersonality. The Load methods copy stored values into checkboxes, combo
' boxes and list items, and the Save methods copy them back. The CheckedChanged handlers switch
' dependent controls on or off, and the Save methods read that enabled state to decide whether a
' value is written at all. A disabled control therefore leaves its stored value unchanged. Most
' combo filling and per-item work sits in empty Catch blocks, so a failure in one control does not
' stop the rest of the method.
Imports W7MPCL
Imports PresentationControls

Namespace Windows7Manager
    Partial Public Class frmSysPersonality
        Inherits Form

        Private Sub LoadSystemSettings()
            ' Every dotted member in this block refers to c_SystemPersonalize. Setting Checked on
            ' chkStartWindows and chkDebug here also raises their CheckedChanged handlers, so
            ' loading decides whether pnlAllowRemote and pnlFaultTolerance are enabled before any
            ' save.
            With c_SystemPersonalize
                chkAero.Checked = .c_DisableWin7Aero
                chkPlayShutdownSound.Checked = .c_DisableStartupSound
                chkAeroPeek.Checked = .c_DisableAeroPeek
                chkAeroFlip.Checked = .c_DisableAeroFlip
                chkTaskThumb.Checked = .c_DisableTaskbarThumb
                chkTaskPreview.Checked = .c_DisableTaskbarPreview
                chkTaskSnap.Checked = .c_DisableTaskbarLivePreview
                chkInternetAutoDetect.Checked = .c_DisableInternetAutoSearch
                chkEncryptFolder.Checked = .c_DisableEncryptFolder
                chkDesktopIcons.Checked = .c_DisableDesktopIcons
                chkFast_Keyboard.Checked = .c_DisableStickyKeys
                chkPowerFanOptions.Checked = .c_DisablePowerFanOptions
                chkDisplay_color.Checked = .c_DisableDisplay_colorCalibration
                chkWindowsErrorReporting.Checked = .c_DisableWindowsErrorReporting
                chkStartWindows.Checked = .c_DisableStartWindows
                chkAllowRemote.Checked = .c_DisableAllowRemote
                chkDebug.Checked = .c_DisableDebug
                chkFaultTolerance.Checked = .c_DisableFaultTolerance
                chkUac.Checked = .c_DisableUac

                '设置启动画面
                Try
                    ' Four fixed entries are loaded into the boot background combo. The stored
                    ' c_SelectBootBackground number is then passed as text to the matcher to pick
                    ' the current entry. An exception anywhere here is swallowed, and the device
                    ' block still runs.
                    Dim al As New ArrayList
                    al.Add("启动画面1")
                    al.Add("启动画面2")
                    al.Add("启动画面3")
                    al.Add("启动画面4")
                    ComboBoxSetting.AddDataToComboBox(cbBootBackgroundEffect, al)
                    Dim b = .c_SelectBootBackground.ToString
                    ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cbBootBackgroundEffect, True, False, b, "")
                Catch ex As Exception

                End Try

                '禁用硬件设备
                Try
                    ' Each device entry uses the same text for its label and its tag.
                    ' SaveSystemSettings compares these exact tag strings, so changing one here
                    ' without changing it there stops that flag from being written back.
                    chkDisableMouse.CheckBoxProperties.AutoEllipsis = True
                    CheckBoxComboBoxAddItemandTag(cbDevices, "鼠标", "鼠标", .c_DisableMouse)
                    CheckBoxComboBoxAddItemandTag(cbDevices, "无线鼠标", "无线鼠标", .c_DisableWirelessMouse)
                    CheckBoxComboBoxAddItemandTag(cbDevices, "USB鼠标", "USB鼠标", .c_DisableUsb)
                    CheckBoxComboBoxAddItemandTag(cbDevices, "USB端口", "USB端口", .c_DisableUsbPort)
                    CheckBoxComboBoxAddItemandTag(cbDevices, "蓝牙设备", "蓝牙设备", .c_DisableBluetooth)
                Catch ex As Exception

                End Try
            End With
        End Sub

        ''' <summary>
        ''' Mirrors LoadSystemSettings. Flags whose control is disabled are skipped, so their stored
        ''' values survive the save.
        ''' </summary>
        Private Sub SaveSystemSettings()
            With c_SystemPersonalize
                .c_DisableWin7Aero = chkAero.Checked
                .c_DisableTaskbarPreview = chkTaskPreview.Checked
                .c_DisableStartupSound = chkPlayShutdownSound.Checked
                .c_DisableAeroPeek = chkAeroPeek.Checked
                .c_DisableAeroFlip = chkAeroFlip.Checked
                .c_DisableTaskbarThumb = chkTaskThumb.Checked
                .c_DisableTaskbarLivePreview = chkTaskSnap.Checked
                .c_DisableInternetAutoSearch = chkInternetAutoDetect.Checked
                .c_DisableEncryptFolder = chkEncryptFolder.Checked
                .c_DisableDesktopIcons = chkDesktopIcons.Checked
                .c_DisableStickyKeys = chkFast_Keyboard.Checked
                .c_DisablePowerFanOptions = chkPowerFanOptions.Checked
                .c_DisableDisplay_colorCalibration = chkDisplay_color.Checked
                .c_DisableWindowsErrorReporting = chkWindowsErrorReporting.Checked
                .c_DisableUac = chkUac.Checked
                .c_DisableStartWindows = chkStartWindows.Checked
                ' pnlAllowRemote is enabled only while chkStartWindows is unchecked (see its
                ' handler). For example, if chkStartWindows is checked, the panel is disabled and
                ' c_DisableAllowRemote keeps whatever value it already had.
                If pnlAllowRemote.Enabled = True Then
                    .c_DisableAllowRemote = chkAllowRemote.Checked
                End If
                .c_DisableDebug = chkDebug.Checked
                ' This uses the same gating as above, driven by chkDebug: when chkDebug is
                ' checked, c_DisableFaultTolerance is left untouched.
                If pnlFaultTolerance.Enabled = True Then
                    .c_DisableFaultTolerance = chkFaultTolerance.Checked
                End If
                ' The boot background is stored only while chkCustomBootBackground is checked.
                ' CInt needs SelectedValue to be a number or numeric text, and there is no Try
                ' around this step.
                If cbBootBackgroundEffect.Enabled = True Then
                    .c_SelectBootBackground = CInt(cbBootBackgroundEffect.SelectedValue)
                End If

                '禁用硬件设备
                If cbDevices.Enabled = True Then
                    ' Items are matched by their Tag, not by position. Items with no tag, or a tag
                    ' not listed below, are ignored. An exception on one item is swallowed and the
                    ' loop moves on to the next.
                    For Each EnumItem As CheckBoxComboBoxItem In cbDevices.CheckBoxItems
                        Try
                            If EnumItem.Tag IsNot Nothing Then
                                Dim x As String = EnumItem.Tag.ToString
                                If x = "鼠标" Then
                                    .c_DisableMouse = EnumItem.Checked
                                ElseIf x = "无线鼠标" Then
                                    .c_DisableWirelessMouse = EnumItem.Checked
                                ElseIf x = "USB鼠标" Then
                                    .c_DisableUsb = EnumItem.Checked
                                ElseIf x = "USB端口" Then
                                    .c_DisableUsbPort = EnumItem.Checked
                                ElseIf x = "蓝牙设备" Then
                                    .c_DisableBluetooth = EnumItem.Checked
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Next

                End If

            End With
        End Sub

        ''' <summary>
        ''' Unchecks the checkboxes on the tpSystemPersonalize tab through
        ''' SetCheckbox.UncheckAllCheckbox. It then turns the controls that the save step gates back
        ''' on, so a save right after a reset writes every flag.
        ''' </summary>
        Private Sub ResetSystemSettings()
            SetCheckbox.UncheckAllCheckbox(tpSystemPersonalize, False)
            chkCustomBootBackground.Checked = True
            cbBootBackgroundEffect.SelectedValue = "用户"
            ' Both panels are enabled explicitly instead of relying on the handlers, so the two
            ' gated flags are saved even if no CheckedChanged event fired during the reset.
            pnlAllowRemote.Enabled = True
            pnlFaultTolerance.Enabled = True

            chkDisableDevices.Checked = True
            '禁用硬件设备
            For Each EnumItem As CheckBoxComboBoxItem In cbDevices.CheckBoxItems
                EnumItem.Checked = False
            Next
        End Sub

        Private Sub chkDisableDevices_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableDevices.CheckedChanged
            ' While cbDevices is disabled, SaveSystemSettings skips all five device flags.
            cbDevices.Enabled = chkDisableDevices.Checked
        End Sub

        Private Sub chkCustomBootBackground_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomBootBackground.CheckedChanged
            cbBootBackgroundEffect.Enabled = chkCustomBootBackground.Checked
        End Sub

        Private Sub chkStartWindows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartWindows.CheckedChanged
            ' The logic is inverted: the panel is enabled only when chkStartWindows is not
            ' checked.
            pnlAllowRemote.Enabled = chkStartWindows.Checked = False
        End Sub

        Private Sub chkDebug_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDebug.CheckedChanged
            ' Same inversion as above: pnlFaultTolerance is usable only while chkDebug is
            ' unchecked.
            pnlFaultTolerance.Enabled = chkDebug.Checked = False
        End Sub

        Private Sub LoadLogonSettings()
            With c_SystemPersonalize
                ' Each logon checkbox mirrors one stored flag. Setting chkCustomLogonUI here fires
                ' its handler, which decides whether the background checkbox is enabled.
                chkDontShowLastLogon.Checked = .c_DontShowLastLogon
                chkDontShowRemoteLogon.Checked = .c_DontShowRemoteLogon
                chkDontWannaControlPanel.Checked = .c_DontWannaControlPanel
                chkDontWannaAboutWindows.Checked = .c_DontWannaAboutWindows
                chkDontShowWindowsFace.Checked = .c_DontShowWindowsFace
                chkDontShowWindowsSee.Checked = .c_DontShowWindowsSee
                chkCustomLogonUI.Checked = .c_CustomLogonUI
                chkCustomLogonUIBackGround.Checked = .c_CustomLogonUIBackGround
                chkDontShowConnect.Checked = .c_DontShowConnect
                chkDontShowSwitchUser.Checked = .c_DontShowSwitchUser
            End With
        End Sub

        Private Sub SaveLogonSettings()
            With c_SystemPersonalize
                .c_DontShowLastLogon = chkDontShowLastLogon.Checked
                .c_DontShowRemoteLogon = chkDontShowRemoteLogon.Checked
                .c_DontWannaControlPanel = chkDontWannaControlPanel.Checked
                .c_DontWannaAboutWindows = chkDontWannaAboutWindows.Checked
                .c_DontShowWindowsFace = chkDontShowWindowsFace.Checked
                .c_DontShowWindowsSee = chkDontShowWindowsSee.Checked
                .c_CustomLogonUI = chkCustomLogonUI.Checked
                .c_DontShowConnect = chkDontShowConnect.Checked
                .c_DontShowSwitchUser = chkDontShowSwitchUser.Checked
                ' The background flag is saved only while chkCustomLogonUI is unchecked, because
                ' that is the only time its handler leaves this checkbox enabled.
                If chkCustomLogonUIBackGround.Enabled = True Then
                    .c_CustomLogonUIBackGround = chkCustomLogonUIBackGround.Checked
                End If
            End With
        End Sub

        Private Sub UncheckLockProperty()
            ' Unchecks the checkboxes on tbLockProperty. This passes True as the second argument,
            ' where ResetSystemSettings passes False.
            SetCheckbox.UncheckAllCheckbox(tbLockProperty, True)
        End Sub

        Private Sub chkCustomLogonUI_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCustomLogonUI.CheckedChanged
            chkCustomLogonUIBackGround.Enabled = chkCustomLogonUI.Checked = False
        End Sub

        Private Sub LoadServiceSettings()
            Try
                ' Each ListView item's Tag chooses how its check state is worked out. A failure on
                ' one item is swallowed, and that item still goes through the colouring step
                ' below.
                For Each item As ListViewItem In wViewer.Items
                    Try
                        ' An item with no Tag throws here. The inner Catch then skips straight to
                        ' colouring, and the item's check state is not set.
                        Select Case item.Tag.ToString
                            Case "DisableServiceSystem"
                                item.Checked = c_SystemPersonalize.c_DisableServiceSystem
                            Case "DisableServiceWindows10", "DisableServiceOther", "DisableServiceCustom"
                                ' The three group tags are looked up by name through
                                ' DisableService instead of through a dedicated field.
                                item.Checked = c_SystemPersonalize.DisableService(item.Tag.ToString)
                            Case Else
                                ' Any other tag is treated as a key for DisableServiceType. The
                                ' integer result is shown in column 1, and the item is checked
                                ' unless that value is 1 or 2. For items whose column 3 reads the
                                ' delayed-start text, -1 also leaves the item unchecked. So i = -1
                                ' gives unchecked for those items and checked for all others.
                                Dim i As Integer = c_SystemPersonalize.DisableServiceType(item.Tag.ToString)
                                item.SubItems(1).Text = i.ToString
                                If item.SubItems(3).Text = "自动(延时启动)" Then
                                    If i = 1 OrElse i = 2 OrElse i = -1 Then
                                        item.Checked = False
                                    Else
                                        item.Checked = True
                                    End If
                                Else
                                    If i = 1 OrElse i = 2 Then
                                        item.Checked = False
                                    Else
                                        item.Checked = True
                                    End If
                                End If
                        End Select

                    Catch ex As Exception

                    End Try
                    '染色提示
                    If item.Checked = True Then
                        ' Checked items are greyed out. Unchecked items are never set back to
                        ' another colour, so a reload keeps grey on items that were checked
                        ' earlier.
                        item.ForeColor = Color.Gray
                    End If
                Next
            Catch ex As Exception

            End Try

            Try
                ' The value is ServiceCount divided by 100, so a count of 250 gives 2.5. If the
                ' control rejects the value, the exception is swallowed and the bar keeps its
                ' previous value.
                PgbDisableService.Value = c_SystemPersonalize.ServiceCount / 100
            Catch

            End Try
            '服务优化
            chkRegisterSystemVersion.Checked = c_SystemPersonalize.c_RegisterSystemVersion
            chkManageCameras.Checked = c_SystemPersonalize.c_ManageCameras
            chkDisableUnusedService.Checked = c_SystemPersonalize.c_DisableUnusedService
            chkQuickStart.Checked = c_SystemPersonalize.c_QuickStart
            chkTechnology.Checked = c_SystemPersonalize.c_Technology
            chkExperienceBackup.Checked = c_SystemPersonalize.c_ExperienceBackup
            chkInternet.Checked = c_SystemPersonalize.c_Internet
            chkLocalSearch.Checked = c_SystemPersonalize.c_LocalSearch
            chkServiceExtra1.Checked = c_SystemPersonalize.c_ServiceExtra1
            chkServiceExtra2.Checked = c_SystemPersonalize.c_ServiceExtra2
            chkServiceExtra3.Checked = c_SystemPersonalize.c_ServiceExtra3
            Try
                ' A timeout value the control will not accept is swallowed, and the control keeps
                ' its previous value.
                nudServiceTimeout.Value = c_SystemPersonalize.c_ServiceTimeout
            Catch ex As Exception

            End Try
            '切换网络模式
            Try
                cbNetwork.CheckBoxProperties.AutoEllipsis = True
                ' Each call adds one checkbox item, labelled and tagged with the same text and
                ' checked from the stored flag shown. A failure inside one call is caught in
                ' NetworkComboAddItemAndTag, so the remaining entries are still added.
                NetworkComboAddItemAndTag("3G/4G", "3G/4G", c_SystemPersonalize.c_SwitchToHomePlaceNetwork)
                NetworkComboAddItemAndTag("WIFI", "WIFI", c_SystemPersonalize.c_SwitchToWorkPlaceNetwork)
                NetworkComboAddItemAndTag("家庭", "家庭", c_SystemPersonalize.c_SwitchToPublicPlaceNetwork)
                NetworkComboAddItemAndTag("工作", "工作", c_SystemPersonalize.c_SwitchToHomeGroupNetwork)

            Catch ex As Exception

            End Try
            Try
                Dim al As New ArrayList
                al.Add("选项1")
                al.Add("选项2")
                al.Add("选项3")
                al.Add("选项4")
                al.Add("选项5")
                al.Add("选项6")
                al.Add("选项7")
                ComboBoxSetting.AddDataToComboBox(cbServiceOption, al)
                ' The stored option number is matched as text against the seven entries, and "默认"
                ' is passed as the final argument.
                Dim b = c_SystemPersonalize.c_ServiceOption.ToString
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cbServiceOption, True, False, b, "默认")
            Catch ex As Exception

            End Try
            '清理
            Try
                Dim al As New ArrayList
                al.Add("清理98")
                al.Add("清理1月前")
                al.Add("清理3月前")
                al.Add("清理6月前")
                al.Add("清理12月前")
                ComboBoxSetting.AddDataToComboBox(cbwModeSelete, al)
                ' Only element 1 of c_wMode_Item is used to choose the cleanup entry.
                Dim b = c_SystemPersonalize.c_wMode_Item(1).ToString
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cbwModeSelete, True, False, b, "")
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Adds ItemName to cbNetwork, then looks up the new checkbox item by that same text to set
        ''' its tag and check state. The lookup depends on ItemName matching the text just added.
        ''' Any exception is swallowed, so one bad entry does not stop the caller's other calls.
        ''' </summary>
        Private Sub NetworkComboAddItemAndTag(ByVal ItemName As String, ByVal TagName As String, ByVal Checked As Boolean)
            Try
                cbNetwork.Items.Add(ItemName)
                cbNetwork.CheckBoxItems(ItemName).Tag = TagName
                cbNetwork.CheckBoxItems(ItemName).Checked = Checked
            Catch ex As Exception

            End Try
        End Sub


    End Class
End Namespace
