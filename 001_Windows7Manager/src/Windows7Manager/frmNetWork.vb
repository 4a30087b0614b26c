' Edits a set of network tuning values held in NetworkConfig, plus the adapter name kept in the
' shared preferences, across three groups of controls. Loading runs from OnFormLoad: toolbar
' images first, then the basic, advanced and view groups, each copying NetworkConfig fields into
' controls. Each Save method copies the same fields back, and each Reset method puts fixed values
' into the controls only, so nothing is stored until a Save runs. Several values are written only
' while their gating checkbox is checked, and small toggle handlers keep each gated input's
' Enabled state matched to its checkbox.
Option Strict On
Imports Microsoft.Win32
Imports System.Management

Namespace Windows7Manager
Partial Public Class frmNetWork
    Inherits System.Windows.Forms.Form

    ' Form Load
#Region "Load form"

    ''' <summary>
    ''' Images and the balloon handler are set up before any settings are read, so the three Load
    ''' calls only fill control values and never depend on each other.
    ''' </summary>
    Private Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadToolbarImages()

        AddHandler StatusBalloon.BalloonDisplaying, AddressOf W7MPCL.ShowHelpTip.BalloonTip_BalloonDisplaying

        LoadSettingsIntoControls()

        LoadAdvancedOptions()

        LoadViewOptions()
    End Sub

    Private Sub LoadToolbarImages()
        ' Icons are scaled by the DPI factor, so at a scale of 1.5 the 24-pixel base becomes
        ' CInt(36.0) = 36 pixels square.
        Const iconSize As Integer = 24
        Dim dpiScale As Single = W7MPCL.DPI.GetDPIScale()
        Dim iconResize As Integer = CInt(iconSize * dpiScale)

        Picturebox1.Image = DirectCast(W7MPCL.MyClsIcon.ResizeImage(ConsoleHost.Icons.NetWork32, iconResize, iconResize), Image)
        Picturebox2.Image = DirectCast(W7MPCL.MyClsIcon.ResizeImage(ConsoleHost.Icons.TweakNetwork32, iconResize, iconResize), Image)
        Picturebox3.Image = DirectCast(W7MPCL.MyClsIcon.ResizeImage(ConsoleHost.Icons.Shared32, iconResize, iconResize), Image)

        W7MPCL.DPI.SetItemPanelImageFixedSize(ToolbarItemPanel)

        ' The ImageList size has to be changed before the two icons are added, because changing
        ' ImageSize on a WinForms ImageList discards images it already holds. After this block,
        ' index 0 is the system-share icon and index 1 is the user-share icon.
        ImageList2.ImageSize = New Size(CInt(ImageList2.ImageSize.Width * dpiScale), (CInt(ImageList2.ImageSize.Height * dpiScale)))
        ImageList2.Images.Add(ConsoleHost.Icons.SysShare24)
        ImageList2.Images.Add(ConsoleHost.Icons.UserShare24)
    End Sub

    ''' <summary>
    ''' The stored adapter name is matched against each radio button's Tag without regard to case,
    ''' and the first match is checked. If nothing matches, every adapter radio keeps its designer
    ''' state, and every RadioButton in AdapterGroup must carry a Tag.
    ''' </summary>
    Private Sub LoadSettingsIntoControls()
        Dim NetworkName As String = ConsoleHost.HelpProvider.Preferences.NetWorkAdapterName
        For Each c As Control In AdapterGroup.Controls
            If TypeOf c Is RadioButton Then
                Dim rbtn As RadioButton = DirectCast(c, RadioButton)
                If rbtn.Tag.ToString.ToLower = NetworkName.ToLower Then
                    rbtn.Checked = True
                    Exit For
                End If
            End If
        Next

        With NetworkConfig
            ' A NumericUpDown rejects values outside its Minimum..Maximum range. Each assignment
            ' is wrapped on its own, so one out-of-range setting leaves only that control at its
            ' designer value and the rest still load.
            Try
                NumericUpDown1.Value = CDec(.MTUValue)
            Catch
            End Try
            Try
                NumericUpDown2.Value = CDec(.ReceiveBuffer)
            Catch
            End Try
            Try
                NumericUpDown3.Value = CDec(.TCP_Window_Size)
            Catch
            End Try

            CheckBox22.Checked = .NetworkQualityOfService_TAB1
            CheckBox23.Checked = .NetBIOS_over_TCPIP_TAB1
            CheckBox28.Checked = .MaxConnection_TAB1
            CheckBox38.Checked = .AutomaticMetric_TAB1

            ' A throttling index of -1 selects RadioButton1 and leaves NumericUpDown4 alone. Any
            ' other value selects RadioButton2 and shows the number, which is the reverse of the
            ' mapping in SaveSettingsFromControls.
            If .NetworkThrottlingIndex_TAB1 = -1 Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
                Try
                    NumericUpDown4.Value = CDec(.NetworkThrottlingIndex_TAB1)
                Catch ex As Exception
                End Try
            End If

            Try
                NumericUpDown6.Value = CDec(.DefaultPriority_TAB1)
            Catch ex As Exception
            End Try

            CheckBox25.Checked = .NICByPowerSavingMode_TAB1
            CheckBox24.Checked = .VerifyRightChecksum_TAB1
        End With
    End Sub

    ''' <summary>
    ''' This runs on a click of any of the six preset radios and reads their Checked state in a
    ''' fixed order, so the first checked one in that order decides the MTU. The first three give
    ''' 1500 and the last three give 576, and all six give a receive buffer of 64. The same three
    ''' checkboxes are then checked in every case.
    ''' </summary>
    Private Sub ApplyPresetValues(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaticIpRadio.Click, DhcpRadio.Click, DnsAutoRadio.Click, DnsManualRadio.Click, ProxyOnRadio.Click, ProxyOffRadio.Click

        If StaticIpRadio.Checked Then
            NumericUpDown1.Value = 1500
            NumericUpDown2.Value = 64
        ElseIf DhcpRadio.Checked Then
            NumericUpDown1.Value = 1500
            NumericUpDown2.Value = 64
        ElseIf DnsAutoRadio.Checked Then
            NumericUpDown1.Value = 1500
            NumericUpDown2.Value = 64
        ElseIf DnsManualRadio.Checked Then
            NumericUpDown1.Value = 576
            NumericUpDown2.Value = 64
        ElseIf ProxyOffRadio.Checked Then
            NumericUpDown1.Value = 576
            NumericUpDown2.Value = 64
        ElseIf ProxyOnRadio.Checked Then
            NumericUpDown1.Value = 576
            NumericUpDown2.Value = 64
        End If

        CheckBox22.Checked = True

        CheckBox28.Checked = True

        CheckBox38.Checked = True
    End Sub

    ''' <summary>
    ''' The result is the Tag of the first checked radio in AdapterGroup, in control-collection
    ''' order, or an empty string when none is checked. That value becomes the stored adapter name,
    ''' which LoadSettingsIntoControls matches again on the next load.
    ''' </summary>
    Private Function GetSelectedTag() As String
        For Each c As Control In AdapterGroup.Controls
            If TypeOf c Is RadioButton Then
                Dim rbtn As RadioButton = DirectCast(c, RadioButton)
                If rbtn.Checked Then
                    Return rbtn.Tag.ToString
                End If
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' No Handles clause is attached here, so this has to be wired elsewhere for NumericUpDown4 to
    ''' follow RadioButton2.
    ''' </summary>
    Private Sub ToggleCustomValueEnabled(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumericUpDown4.Enabled = RadioButton2.Checked
    End Sub

    Private Sub SaveSettingsFromControls()
        With NetworkConfig
            ' CInt on a Decimal rounds half to even, so a control showing 2.5 would store 2 and
            ' one showing 3.5 would store 4.
            .MTUValue = CInt(NumericUpDown1.Value)
            .ReceiveBuffer = CInt(NumericUpDown2.Value)
            .TCP_Window_Size = CInt(NumericUpDown3.Value)

            .NetworkQualityOfService_TAB1 = CheckBox22.Checked
            .NetBIOS_over_TCPIP_TAB1 = CheckBox23.Checked
            .MaxConnection_TAB1 = CheckBox28.Checked
            .AutomaticMetric_TAB1 = CheckBox38.Checked

            If RadioButton1.Checked Then
                .NetworkThrottlingIndex_TAB1 = -1
            Else
                .NetworkThrottlingIndex_TAB1 = CInt(NumericUpDown4.Value)
            End If

            ' The default priority is written only while CheckBox39 is checked. Otherwise
            ' NetworkConfig keeps whatever value it already had.
            If CheckBox39.Checked Then
                .DefaultPriority_TAB1 = CInt(NumericUpDown6.Value)
            End If

            .NICByPowerSavingMode_TAB1 = CheckBox25.Checked
            .VerifyRightChecksum_TAB1 = CheckBox24.Checked
        End With

        ' The adapter name goes to the shared preferences, not to NetworkConfig.
        ConsoleHost.HelpProvider.Preferences.NetWorkAdapterName = GetSelectedTag()
    End Sub

    Private Sub ResetDefaults()
        ' Every checkbox under TabItem1 is cleared first, and the later assignments then set
        ' specific values. CheckBox39 has to be re-checked after the clear, or the priority would
        ' not be saved by SaveSettingsFromControls.
        W7MPCL.SetCheckbox.UncheckAllCheckbox(TabItem1, False)
        NumericUpDown1.Value = 1500
        NumericUpDown2.Value = 32
        NumericUpDown3.Value = 0

        ' Selecting RadioButton2 with 10 means a later save stores 10 as the throttling index
        ' instead of the -1 sentinel.
        RadioButton2.Checked = True
        NumericUpDown4.Value = 10

        CheckBox39.Checked = True
        NumericUpDown6.Value = 20
    End Sub

#End Region

#Region "TCP Optimizer"

    ''' <summary>
    ''' Seven checkboxes mirror seven boolean TAB2 fields one to one, even where a control's name
    ''' does not match the field it shows. SaveAdvancedOptions writes the same pairs back.
    ''' </summary>
    Private Sub LoadAdvancedOptions()
        Dim c1 As ConsoleHost.D_Settings.NetworkSettings = NetworkConfig
        ReconnectCheck.Checked = c1.TCP_Timestamp_TAB2
        ShowBalloonCheck.Checked = c1.Selective_Acknowledgement_TAB2
        TrayIconCheck.Checked = c1.TCP_Path_MTU_Discovery_TAB2
        MonitorCheck.Checked = c1.Maximum_RTO_Retransmissions_TAB2
        KeepAliveCheck.Checked = c1.Time_to_Live_TAB2
        LogCheck.Checked = c1.Local_Port_Range_TAB2
        SilentModeCheck.Checked = c1.Non_Sack_RttResiliency_TAB2

        Try
            ' Both combo boxes get the same twenty entries from the string pool. The stored
            ' integer is then matched as text against the combo, and any failure while filling or
            ' matching is swallowed, leaving that combo as it was.
            Dim lst_ItemToDisplay As New ArrayList
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77782))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77801))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77834))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77871))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77910))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77949))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77990))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78023))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78060))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78097))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78097))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78134))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78171))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78210))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78249))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78288))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78321))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78358))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78395))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78432))

            W7MPCL.ComboBoxSetting.AddDataToComboBox(InterfaceCombo, lst_ItemToDisplay)
            ' Converting the stored integer with ToString gives text such as "3", which is what
            ' the matching call compares against the combo's value or display member.
            Dim selected_Item As String = c1.Congestion_Control_TAB2.ToString

            W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(InterfaceCombo, True, False, selected_Item, "")
        Catch ex As Exception
        End Try

        Try
            Dim lst_ItemToDisplay As New ArrayList
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77782))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77801))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77834))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77871))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77910))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77949))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(77990))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78023))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78060))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78097))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78097))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78134))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78171))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78210))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78249))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78288))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78321))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78358))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78395))
            lst_ItemToDisplay.Add(ConsoleHost.StringPool.ReadString(78432))

            W7MPCL.ComboBoxSetting.AddDataToComboBox(ProfileCombo, lst_ItemToDisplay)
            Dim selected_Item As String = c1.Receive_Side_Scaling_TAB2.ToString

            W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(ProfileCombo, True, False, selected_Item, "")
        Catch ex As Exception
        End Try

        Try
            ' A scaling-heuristic value outside ThresholdInput's range is ignored, and the control
            ' keeps its designer value.
            ThresholdInput.Value = CDec(c1.Scaling_heuristic_TAB2)
        Catch ex As Exception
        End Try

        NotifyCheck.Checked = c1.Checkbox_1_TAB2
        VerboseCheck.Checked = c1.Checkbox_2_TAB2
        DebugCheck.Checked = c1.Checkbox_3_TAB2
        c1 = Nothing
    End Sub

    Private Sub SaveAdvancedOptions()
        Dim c1 As ConsoleHost.D_Settings.NetworkSettings = NetworkConfig
        c1.TCP_Timestamp_TAB2 = ReconnectCheck.Checked
        c1.Selective_Acknowledgement_TAB2 = ShowBalloonCheck.Checked
        c1.TCP_Path_MTU_Discovery_TAB2 = TrayIconCheck.Checked
        c1.Maximum_RTO_Retransmissions_TAB2 = MonitorCheck.Checked
        c1.Time_to_Live_TAB2 = KeepAliveCheck.Checked
        c1.Local_Port_Range_TAB2 = LogCheck.Checked
        c1.Non_Sack_RttResiliency_TAB2 = SilentModeCheck.Checked

        ' Each of these three values is saved only while its gating checkbox is checked.
        ' SelectedValue must convert to an integer, and this conversion is not wrapped in a Try.
        If SecureOnlyCheck.Checked Then c1.Congestion_Control_TAB2 = CInt(InterfaceCombo.SelectedValue)
        If EnableFirewallCheck.Checked Then c1.Receive_Side_Scaling_TAB2 = CInt(ProfileCombo.SelectedValue)
        If AllowTrafficCheck.Checked Then c1.Scaling_heuristic_TAB2 = CInt(ThresholdInput.Value)
        c1.Checkbox_1_TAB2 = NotifyCheck.Checked
        c1.Checkbox_2_TAB2 = VerboseCheck.Checked
        c1.Checkbox_3_TAB2 = DebugCheck.Checked
        c1 = Nothing
    End Sub

    Private Sub ResetAdvancedDefaults()
        ' After the clear, the three gating checkboxes are checked again. As each one changes
        ' state, its CheckedChanged handler below re-enables the matching input, so the defaults
        ' shown are also the ones a save will store.
        W7MPCL.SetCheckbox.UncheckAllCheckbox(OptionsPanel, False)

        SecureOnlyCheck.Checked = True
        ' Both combos are reset to the same string-pool value, which must match one of their
        ' entries for the selection to take effect.
        InterfaceCombo.SelectedValue = ConsoleHost.StringPool.ReadString(6468)
        EnableFirewallCheck.Checked = True
        ProfileCombo.SelectedValue = ConsoleHost.StringPool.ReadString(6468)
        ThresholdInput.Value = 7
        AllowTrafficCheck.Checked = True
    End Sub

    Private Sub ToggleFirstComboEnabled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecureOnlyCheck.CheckedChanged
        InterfaceCombo.Enabled = SecureOnlyCheck.Checked
    End Sub

    Private Sub ToggleSecondComboEnabled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnableFirewallCheck.CheckedChanged
        ProfileCombo.Enabled = EnableFirewallCheck.Checked
    End Sub

    ''' <summary>
    ''' Like ToggleCustomValueEnabled, this has no Handles clause and must be wired elsewhere to
    ''' keep NumericUpDown6 in step with CheckBox39.
    ''' </summary>
    Private Sub ToggleLimitEnabled(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NumericUpDown6.Enabled = CheckBox39.Checked
    End Sub

    Private Sub ToggleLimitValueEnabled(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllowTrafficCheck.CheckedChanged
        ThresholdInput.Enabled = AllowTrafficCheck.Checked
    End Sub

    ''' <summary>
    ''' Column widths are scaled before the list is filled. The five TAB3 flags are then copied in,
    ''' and the adapter list is populated last.
    ''' </summary>
    Private Sub LoadViewOptions()
        W7MPCL.DPI.SetListViewColumnWidth(NetworkList)
        Dim cfg As ConsoleHost.D_Settings.NetworkSettings = NetworkConfig
        RememberCheck.Checked = cfg.AutoDisbaledResetAdapter_TAB3
        StartupCheck.Checked = cfg.AutoDetectSpeedDuplex_TAB3
        ShowHiddenCheck.Checked = cfg.TVPRightMatchingPacket_TAB3
        AutoConnectCheck.Checked = cfg.TVPWakeOnMatchingPacket_TAB3
        UseCacheCheck.Checked = cfg.TVPEnergyEfficientEthernet_TAB3
        cfg = Nothing

        PopulateAdapterList()
    End Sub

    Private Sub SaveViewOptions()
        Dim cfg As ConsoleHost.D_Settings.NetworkSettings = NetworkConfig
        cfg.AutoDisbaledResetAdapter_TAB3 = RememberCheck.Checked
        cfg.AutoDetectSpeedDuplex_TAB3 = StartupCheck.Checked
        cfg.TVPRightMatchingPacket_TAB3 = ShowHiddenCheck.Checked
        cfg.TVPWakeOnMatchingPacket_TAB3 = AutoConnectCheck.Checked
        cfg.TVPEnergyEfficientEthernet_TAB3 = UseCacheCheck.Checked
        cfg = Nothing
    End Sub

    ''' <summary>
    ''' Only the checkboxes in FilterGroup are cleared here. NetworkConfig is unchanged until
    ''' SaveViewOptions runs.
    ''' </summary>
    Private Sub ClearViewCheckboxes()
        W7MPCL.SetCheckbox.UncheckAllCheckbox(FilterGroup, False)
    End Sub

#End Region

End Class
End Namespace
