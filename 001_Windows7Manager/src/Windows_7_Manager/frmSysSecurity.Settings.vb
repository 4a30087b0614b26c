Imports PresentationControls
Imports W7MPCL

Namespace Windows_7_Manager
Partial Public Class frmSysSecurity
    Inherits System.Windows.Forms.Form

#Region " Init "
    ''' <summary>
    ''' Setting Checked in each Init raises the CheckedChanged handlers, which set the Enabled state
    ''' of dependent controls. Several Save steps decide what to write from those states.
    ''' </summary>
    Private Sub frmSysSecurity_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '' SysSecurity
        InitSysSecurity()
        '' System Component
        IninSystemComponent()
        '' UAC
        InitUAC()
        '' Logon
        InitLogon()
        '' ErrorReportUpdates
        InitErrorReportUpdates()
    End Sub
#End Region

#Region "System Security "

    ''' <summary>
    ''' This mirrors SaveSysSecurity: each control loaded here has a matching write there.
    ''' </summary>
    Private Sub InitSysSecurity()

        With ObjMyClsSysSecurity
            '' Windows Installer
            chkDisableMSI.Checked = .DisableMSI
            ''  Turn off Windows Vista Sidebar Gadgets
            chkTurnOffUserInstalledGadgets.Checked = .TurnOffUserInstalledGadgets
            ''  Restrict to permitted MMC snap-ins
            chkRestrictToPermittedSnapins.Checked = .RestrictToPermittedSnapins
            '' Clear page file at shutdown
            chkClearPageFileAtShutdown.Checked = .ClearPageFileAtShutdown
            ''  No *.reg file
            chkNoRegFile.Checked = .DisableRegFile
            '' Disable CMD feature
            chkDisableCMDAndBAT.Checked = .DisableCMDAndBAT
            ''  Ignore the "shift" key to auto-login as Administrator
            chkIgnoreShiftOveride.Checked = ObjFunctionSysSecurity.IgnoreShiftOveride
            ''  Disable Windows System Restore's Configure function
            chkDisableConfig.Checked = .DisableConfig
            '' chkNtfsDisableEncryption
            chkNtfsDisableEncryption.Checked = ObjFunctionSysSecurity.NtfsDisableEncryption
            '' chkNtfsDisableCompression
            chkNtfsDisableCompression.Checked = ObjFunctionSysSecurity.NtfsDisableCompression
            ''  No Windows Key
            chkNoWinKeys.Checked = .NoWinKeys
            ''  No low-risk file types are saved to Attachment Manager
            chkLowRiskFileTypes.Checked = .LowRiskFileTypes
            ''  Disable System Keys
            Try
                ' Each entry is display text and value joined by "#-#". The value is what
                ' .DisableSysKeys is matched against here and what SelectedValue returns on save.
                Dim ar As New ArrayList
                ar.Add("Default#-#")
                ar.Add("Disable Win key#-#win")
                ar.Add("Disable Caps Lock#-#caps")
                ComboBoxSetting.AddDataToComboBox(cboDisableSystemKeys, ar)
                Dim ds As String = .DisableSysKeys
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboDisableSystemKeys, True, False, ds, "")
            Catch ex As Exception
            End Try
            ''  My computer no folder options
            chkNoFolderOptions.Checked = ObjFunctionPersonalSet.NoFolderOptions
            '' No show all hidden file
            chkNoShowAllHiddenFile.Checked = .NoShowAllHiddenFile
            '' No view context menu
            chkNoViewContextMenu.Checked = ObjFunctionPersonalSet.NoViewContextMenu
            ''  No security tab
            chkNoSecurityTab.Checked = .NoSecurityTab
            ''  No Themes Tab
            chkNoThemesTab.Checked = .NoThemesTab
            ''  No changing wall paper
            chkNoChangingWallPaper.Checked = ObjMyClsPersonalSet.NoChangingWallPaper
            '' No Display Appearance Style page 
            chkNoDispAppearancePage.Checked = .NoDispAppearancePage
            ''  No changing sound scheme 
            chkNoChangingSoundScheme.Checked = .NoChangingSoundScheme
            ''  No display screen saver page 
            chkNoDispScrSavPage.Checked = .NoDispScrSavPage


        End With

    End Sub

    Private Sub SaveSysSecurity()
        With ObjMyClsSysSecurity
            '' Windows Installer
            .DisableMSI = chkDisableMSI.Checked
            ''  Turn off Windows Vista Sidebar Gadgets
            .TurnOffUserInstalledGadgets = chkTurnOffUserInstalledGadgets.Checked
            ''  Restrict to permitted MMC snap-ins
            .RestrictToPermittedSnapins = chkRestrictToPermittedSnapins.Checked
            '' Clear page file at shutdown
            .ClearPageFileAtShutdown = chkClearPageFileAtShutdown.Checked
            ''  No *.reg file
            .DisableRegFile = chkNoRegFile.Checked
            '' Disable CMD feature
            .DisableCMDAndBAT = chkDisableCMDAndBAT.Checked
            ''  Ignore the "shift" key to auto-login as Administrator
            ObjFunctionSysSecurity.IgnoreShiftOveride = chkIgnoreShiftOveride.Checked
            ''  Disable Windows System Restore's Configure function
            .DisableConfig = chkDisableConfig.Checked
            '' chkNtfsDisableEncryption
            ObjFunctionSysSecurity.NtfsDisableEncryption = chkNtfsDisableEncryption.Checked
            '' chkNtfsDisableCompression
            ObjFunctionSysSecurity.NtfsDisableCompression = chkNtfsDisableCompression.Checked
            ''  No Windows Key
            .NoWinKeys = chkNoWinKeys.Checked
            ''  No low-risk file types are saved to Attachment Manager
            .LowRiskFileTypes = chkLowRiskFileTypes.Checked
            ''  Disable System Keys
            If cboDisableSystemKeys.Enabled Then
                .DisableSysKeys = cboDisableSystemKeys.SelectedValue.ToString()
            End If

            ''  My computer no folder options
            ObjFunctionPersonalSet.NoFolderOptions = chkNoFolderOptions.Checked
            '' No show all hidden file
            .NoShowAllHiddenFile = chkNoShowAllHiddenFile.Checked
            '' No view context menu
            ObjFunctionPersonalSet.NoViewContextMenu = chkNoViewContextMenu.Checked
            ''  No security tab
            .NoSecurityTab = chkNoSecurityTab.Checked
            ''  No Themes Tab
            .NoThemesTab = chkNoThemesTab.Checked
            ''  No changing wall paper
            ObjMyClsPersonalSet.NoChangingWallPaper = chkNoChangingWallPaper.Checked
            '' No Display Appearance Style page 
            .NoDispAppearancePage = chkNoDispAppearancePage.Checked
            ''  No changing sound scheme 
            .NoChangingSoundScheme = chkNoChangingSoundScheme.Checked
            ''  No display screen saver page 
            .NoDispScrSavPage = chkNoDispScrSavPage.Checked

        End With
    End Sub

    Private Sub RestoreSysSecurity()
        SetCheckbox.UncheckAllCheckbox(panSystemSecurity, False)
        ' If the uncheck above clears chkDisableSystemKeys, its handler disables this combo.
        ' Enabling it afterwards is what lets SaveSysSecurity write the index 0 "Default" entry.
        cboDisableSystemKeys.Enabled = True
        cboDisableSystemKeys.SelectedIndex = 0

    End Sub


    Private Sub chkDisableSystemKeys_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableSystemKeys.CheckedChanged
        ' This also gates saving: SaveSysSecurity writes the combo's value only while it is
        ' enabled.
        cboDisableSystemKeys.Enabled = chkDisableSystemKeys.Checked
    End Sub


    Private Sub llAutoPlay_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAutoPlay.LinkClicked
        ObjMyClsSysSecurity.AutoPlay()
    End Sub
#End Region

#Region "System Components "

    Private Sub IninSystemComponent()
        '' System Component
        With ObjMyClsSysSecurity
            '' disable anti spyware
            chkDisableAntiSpyware.Checked = .DisableAntiSpyware
            '' turn off Windows sidebar gadgets
            chkTurnOffSidebar.Checked = .TurnOffSidebar
            '' tun off windows sideshow
            chkTurnOffSideShow.Checked = .TurnOffSideShow
            '' remove media center
            chkMediaCenter.Checked = .MediaCenter
            '' remove Mobility Center
            chkNoMobilityCenter.Checked = .NoMobilityCenter
            '' remove Sound Recorder
            chkSoundrec.Checked = .Soundrec
            '' remove cd burning
            chkNoCDBurning.Checked = .NoCDBurning
            '' disable registry tool
            chkDisableRegistryTools.Checked = .DisableRegistryTools
            '' disable task manager
            chkDisableTaskMgr.Checked = .DisableTaskMgr
            '' disable backup
            chkDisableBackupUI.Checked = .DisableBackupUI
            '' disable windows features
            chkNoWindowsFeatures.Checked = .NoWindowsFeatures
            '' disable hibernate
            chkDisableHibernate.Checked = .DisableHibernate
            '' disable Automatic Updates Restart Everything System and Recovery settings
            chkDisableUAR.Checked = .DisableUAR
            '' disable System Restore
            chkDisableSR.Checked = .DisableSR
        End With
    End Sub

    Private Sub SaveSystemComponent()
        '' System Component
        With ObjMyClsSysSecurity
            ''  disable anti spyware
            .DisableAntiSpyware = chkDisableAntiSpyware.Checked
            '' turn off Windows sidebar gadgets
            .TurnOffSidebar = chkTurnOffSidebar.Checked
            '' tun off windows sideshow
            .TurnOffSideShow = chkTurnOffSideShow.Checked
            '' remove media center
            .MediaCenter = chkMediaCenter.Checked
            '' remove Mobility Center
            .NoMobilityCenter = chkNoMobilityCenter.Checked
            '' remove Sound Recorder
            .Soundrec = chkSoundrec.Checked
            '' remove cd burning
            .NoCDBurning = chkNoCDBurning.Checked
            '' disable registry tool
            .DisableRegistryTools = chkDisableRegistryTools.Checked
            '' disable task manager
            .DisableTaskMgr = chkDisableTaskMgr.Checked
            '' disable backup
            .DisableBackupUI = chkDisableBackupUI.Checked
            '' disable windows features
            .NoWindowsFeatures = chkNoWindowsFeatures.Checked
            '' disable hibernate
            .DisableHibernate = chkDisableHibernate.Checked
            '' disable Automatic Updates Restart Everything System and Recovery settings
            .DisableUAR = chkDisableUAR.Checked
            '' disable System Restore
            .DisableSR = chkDisableSR.Checked
        End With
    End Sub

    Private Sub RestoreSystemComponent()
        SetCheckbox.UncheckAllCheckbox(PanSystemComponent, False)
    End Sub

    Private Sub llTurnOnOffFeatures_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llTurnOnOffFeatures.LinkClicked
        Try
            ' A failure to start the process is shown as a message instead of escaping the
            ' handler.
            Process.Start(Environment.SystemDirectory & "\rundll32.exe", "shell32.dll,Control_RunDLL appwiz.cpl,,2")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub chkNoWindowsFeatures_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoWindowsFeatures.CheckedChanged
        ' With Windows features removed, the link that opens that page is disabled.
        llTurnOnOffFeatures.Enabled = Not chkNoWindowsFeatures.Checked
    End Sub
#End Region

#Region "UAC "

    Private Sub InitUAC()
        '' UAC
        With ObjMyClsSysSecurity
            ''  disable UAC
            chkDisableUAC.Checked = .DisableLUA
            chkPromptOnSecureDesktop.Checked = .PromptOnSecureDesktop
            ''  DisableEnableInstallerDetection
            chkDisableEnableInstallerDetection.Checked = .DisableEnableInstallerDetection
            ' chkConsentPromptBehaviorAdmin
            chkConsentPromptBehaviorAdmin.Checked = .ConsentPromptBehaviorAdmin

        End With

    End Sub
    Private Sub SaveUAC()
        With ObjMyClsSysSecurity
            .DisableLUA = chkDisableUAC.Checked
            .PromptOnSecureDesktop = chkPromptOnSecureDesktop.Checked
            .DisableEnableInstallerDetection = chkDisableEnableInstallerDetection.Checked
            .ConsentPromptBehaviorAdmin = chkConsentPromptBehaviorAdmin.Checked
        End With
    End Sub
    Private Sub RestoreUAC()
        SetCheckbox.UncheckAllCheckbox(grbUAC, False)
    End Sub


    Private Sub btnWindowsUACSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWindowsUACSettings.Click
        Dim Proc As New Process
        Proc.StartInfo.FileName = Environment.SystemDirectory & "\UserAccountControlSettings.exe"
        Proc.Start()
    End Sub

    Private Sub chkDisableUAC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableUAC.CheckedChanged
        ' Disabling UAC greys out the whole UAC group. SaveUAC still reads the group's boxes.
        grbUAC.Enabled = Not chkDisableUAC.Checked
    End Sub

    Private Sub llCompatibleManager_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llCompatibleManager.LinkClicked
        Dim obj As New frmCompatibleManager
        ' The dialog is modal; this form waits until it closes.
        obj.ShowDialog()
    End Sub
#End Region

#Region "Logon "


    Private Sub initHideUser()
        '' Hide Users
        Try
            cbcbHideUser.CheckBoxProperties.AutoEllipsis = True
            For Each user As String In ObjMyClsSysSecurity.GetAllAccounts
                cbcbHideUser.Items.Add(user)
                ' The item is looked up by the name just added, and its tick shows whether the
                ' account is hidden now. An exception stops filling the rest of the list.
                DirectCast(cbcbHideUser.CheckBoxItems(user), CheckBox).Checked = ObjMyClsSysSecurity.isHiddenUser(user)
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveHideUser()

        ' cbcbHideUser follows chkHideUser, so with that box unticked no account is hidden or
        ' unhidden.
        If cbcbHideUser.Enabled Then
            For Each cbi As CheckBoxComboBoxItem In cbcbHideUser.CheckBoxItems
                ' Each account gets its own Try, so one failure does not stop the others. Failures
                ' are not reported.
                Try
                    If cbi.Checked Then
                        ObjMyClsSysSecurity.HideUser(cbi.Text)
                    Else
                        ObjMyClsSysSecurity.DelHideUser(cbi.Text)
                    End If

                Catch ex As Exception

                End Try

            Next
        End If


    End Sub
    Private Sub ResotreHideUser()
        For Each cbi As CheckBoxComboBoxItem In cbcbHideUser.CheckBoxItems
            If cbi.Checked Then
                cbi.Checked = False
            End If

        Next
        chkHideUser.Enabled = True
        SaveHideUser()
    End Sub
    Private Sub InitLogon()
        '' Logon
        With ObjMyClsSysSecurity
            txtLegalNoticeCaption.Text = .WinlogonLegalNoticeCaption
            txtLegalNoticeText.Text = .WinlogonLegalNoticeText
            ' Either part being non-empty ticks the box, but SaveLogon accepts the notice only
            ' when both parts are filled. A stored notice with one part must be completed or
            ' unticked before saving.
            If txtLegalNoticeCaption.Text <> "" Or txtLegalNoticeText.Text <> "" Then
                chkWinlogonLegalNotice.Checked = True
            End If
            chkAutoAdminLogon.Checked = .AutoAdminLogon
            txtDefaultDomainName.Text = .DefaultDomainName
            txtDefaultUserName.Text = .AutoLogonDefaultUserName
            txtDefaultPassword.Text = .AutoLogonDefaultPassword
            ' This only fills the field. It reaches the stored settings only if auto-logon is
            ' ticked when saving.
            If txtDefaultUserName.Text = "" Then
                txtDefaultUserName.Text = Environment.UserName
            End If
            chkForceAutoLogon.Checked = .ForceAutoLogon
            chkIgnoreShiftOverride.Checked = .IgnoreShiftOverride
            Try
                ' NumericUpDown.Value throws when the stored number is outside Minimum..Maximum.
                ' The catch keeps the control's current value.
                nudLogonCount.Value = .AutoLogonCount
            Catch

            End Try

            ' Setting Checked above raises chkAutoAdminLogon_CheckedChanged only when the value
            ' changes. This call syncs the dependent controls when the box stays unticked.
            EnableAutoLogon()
            chkEnableDisableCAD.Checked = .EnableDisableCAD
            chkDisableShutdownWithoutLogon.Checked = .DisableShutdownWithoutLogon
            chkScreenSaverIsSecure.Checked = .ScreenSaverIsSecure
            chkDontDisplayLastUserName.Checked = .DontDisplayLastUserName
            chkDisplayLastLogonInfo.Checked = .DisplayLastLogonInfo
            '' enable Administrator
            Try
                Dim ar As New ArrayList
                ar.Add("Disable#-#False")
                ar.Add("Enable#-#True")
                ComboBoxSetting.AddDataToComboBox(cboAdministrator, ar)
                ' Boolean.ToString yields "True" or "False", the same strings as the entry values
                ' above. CBool in SaveLogon turns the selected one back into a Boolean.
                Dim tmp As Boolean = .EnableAdministrator
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboAdministrator, True, False, tmp.ToString, "False")
            Catch ex As Exception

            End Try
            ' not display locked ID name
            Try
                Dim ar As New ArrayList
                ar.Add("Show user display name and ID#-#1")
                ar.Add("Show user display name only#-#2")
                ar.Add("Do not display user information#-#3")
                ComboBoxSetting.AddDataToComboBox(cboDontDisplayLockedUserId, ar)
                ' The stored integer is matched as its string, so only 1, 2 or 3 find an entry.
                ' CInt in SaveLogon reverses this conversion.
                Dim tmp As Integer = .DontDisplayLockedUserId
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboDontDisplayLockedUserId, True, False, tmp.ToString, "1")

            Catch ex As Exception

            End Try
            '' account lockout 
            nudAccountLockoutThreshold.Value = .AccountLockoutThreshold

        End With
        '' Hide Users
        initHideUser()
        
    End Sub
    Private Sub SaveLogon()
        With ObjMyClsSysSecurity
            If chkWinlogonLegalNotice.Checked Then
                If txtLegalNoticeCaption.Text <> "" And txtLegalNoticeText.Text <> "" Then
                    .WinlogonLegalNoticeCaption = txtLegalNoticeCaption.Text
                    .WinlogonLegalNoticeText = txtLegalNoticeText.Text
                Else
                    MessageBox.Show("The title is invalid!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            Else
                .WinlogonLegalNoticeCaption = ""
                .WinlogonLegalNoticeText = ""
            End If
            ' This is written after the password check. An empty password stores neither this
            ' flag nor the credentials and the later settings.
            If chkAutoAdminLogon.Checked AndAlso txtDefaultPassword.Text = "" Then
                MessageBox.Show("The password must set for auto loging on!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            .AutoAdminLogon = chkAutoAdminLogon.Checked

            If chkAutoAdminLogon.Checked Then
                .DefaultDomainName = txtDefaultDomainName.Text
                .AutoLogonDefaultUserName = txtDefaultUserName.Text
                .AutoLogonDefaultPassword = txtDefaultPassword.Text
                .ForceAutoLogon = chkForceAutoLogon.Checked
                .IgnoreShiftOverride = chkIgnoreShiftOverride.Checked
                ' The count is written only when its box is ticked. Otherwise the stored count
                ' stays as it is.
                If chkAutoLogonCount.Checked Then
                    .AutoLogonCount = nudLogonCount.Value
                End If

            Else
                ' Turning auto-logon off clears the stored user name, password, force flag and
                ' count. DefaultDomainName keeps its stored value.
                .AutoLogonDefaultUserName = ""
                .AutoLogonDefaultPassword = ""
                .ForceAutoLogon = False
                .IgnoreShiftOverride = False
                .AutoLogonCount = 0
            End If
            '' Logon
            .EnableDisableCAD = chkEnableDisableCAD.Checked
            .DisableShutdownWithoutLogon = chkDisableShutdownWithoutLogon.Checked
            .ScreenSaverIsSecure = chkScreenSaverIsSecure.Checked
            '' Welcome Screen
            .DontDisplayLastUserName = chkDontDisplayLastUserName.Checked
            '' Welcome Screen
            .DisplayLastLogonInfo = chkDisplayLastLogonInfo.Checked
            '' enable admin
            If chkAdministrator.Checked Then
                .EnableAdministrator = CBool(cboAdministrator.SelectedValue)
            End If
            '' account lockout 
            If chkAccountLockoutThreshold.Checked Then
                .AccountLockoutThreshold = nudAccountLockoutThreshold.Value
            End If
            '' disable User display name and ID
            If chkDontDisplayLockedUserId.Checked Then
                .DontDisplayLockedUserId = CInt(cboDontDisplayLockedUserId.SelectedValue)
            End If
        End With
        '' Hide Users
        SaveHideUser()
    End Sub

    Private Sub RestoreLogon()
        SetCheckbox.UncheckAllCheckbox(panLogon, False)
        chkHideUser.Checked = True
        For Each cbi As CheckBoxComboBoxItem In cbcbHideUser.CheckBoxItems
            cbi.Checked = False
        Next
        ' SaveLogon writes the administrator, lockout and locked-user-ID values only while these
        ' boxes are ticked or enabled. They are ticked again after the blanket uncheck so the
        ' values set below are written.
        chkAdministrator.Checked = True
        cboAdministrator.SelectedValue = "False"
        chkAccountLockoutThreshold.Checked = True
        nudAccountLockoutThreshold.Value = 0
        chkDontDisplayLockedUserId.Checked = True
        cboDontDisplayLockedUserId.SelectedValue = "1"
        ' This writes the unticked hidden-user list at once. The save that follows writes it a
        ' second time through SaveLogon.
        ResotreHideUser()


    End Sub

    Private Sub EnableAutoLogon()
        txtDefaultDomainName.Enabled = chkAutoAdminLogon.Checked
        txtDefaultUserName.Enabled = chkAutoAdminLogon.Checked
        txtDefaultPassword.Enabled = chkAutoAdminLogon.Checked
        btnViewPWD.Enabled = chkAutoAdminLogon.Checked
        chkForceAutoLogon.Enabled = chkAutoAdminLogon.Checked
        chkIgnoreShiftOverride.Enabled = chkAutoAdminLogon.Checked
        chkAutoLogonCount.Enabled = chkAutoAdminLogon.Checked
    End Sub

    Private Sub chkAutoAdminLogon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoAdminLogon.CheckedChanged
        EnableAutoLogon()
    End Sub

    Private Sub chkWinlogonLegalNotice_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWinlogonLegalNotice.CheckedChanged
        txtLegalNoticeCaption.Enabled = chkWinlogonLegalNotice.Checked
        txtLegalNoticeText.Enabled = chkWinlogonLegalNotice.Checked
    End Sub

    Private Sub chkAutoLogonCount_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoLogonCount.CheckedChanged
        nudLogonCount.Enabled = chkAutoLogonCount.Checked
    End Sub

    Private Sub chkAdministrator_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdministrator.CheckedChanged
        cboAdministrator.Enabled = chkAdministrator.Checked
    End Sub

    Private Sub chkHideUser_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHideUser.CheckedChanged
        cbcbHideUser.Enabled = chkHideUser.Checked
    End Sub

    Private Sub chkAccountLockoutThreshold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAccountLockoutThreshold.CheckedChanged
        nudAccountLockoutThreshold.Enabled = chkAccountLockoutThreshold.Checked
    End Sub

    Private Sub chkDontDisplayLockedUserId_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDontDisplayLockedUserId.CheckedChanged
        cboDontDisplayLockedUserId.Enabled = chkDontDisplayLockedUserId.Checked
    End Sub

    Private Sub btnViewPWD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewPWD.Click
        ' Shows the stored password, not the text box. A typed but unsaved password is not
        ' reflected.
        If ObjMyClsSysSecurity.AutoLogonDefaultPassword <> "" Then
            MessageBox.Show("The logon password: " & ObjMyClsSysSecurity.AutoLogonDefaultPassword, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("The auto logon password is null!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Error Report & Updates "

    Private Sub llSyskey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llSyskey.LinkClicked
        Try
            Process.Start(Environment.SystemDirectory & "\syskey.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub InitErrorReportUpdates()
        '' Error Report & Updates
        With ObjMyClsSysSecurity

            chkUpdates.Checked = .AutoUpdates
            '' Disable Windows Update access to all users
            chkDisableWindowsUpdateAccess.Checked = .DisableWindowsUpdateAccess
            '' No auto-restart with logged on users for scheduled automatic updates installations
            chkNoAutoRebootWithLoggedOnUsers.Checked = .NoAutoRebootWithLoggedOnUsers
            Try
                ' NumericUpDown.Value throws when the stored number is outside Minimum..Maximum.
                ' The catch keeps the control's current value.
                nudRebootRelaunchTimeout.Value = .RebootRelaunchTimeout
            Catch

            End Try

            chkICQAutoUpdate.Checked = .ICQAutoUpdate
            chkNoAUShutdownOption.Checked = .NoAUShutdownOption
            chkIEWatsonDisabled.Checked = .IEWatsonDisabled
            chkDisableErrorReport.Checked = .DisableErrorReport
            '' error report service 
            chkERSvc.Checked = .WerSvc
            '' office report
            chkOfficeXPReport.Checked = .OfficeXPReport
            chkOffice2003Report.Checked = .Office2003Report
        End With
    End Sub
    Private Sub SaveUpdate()
        With ObjMyClsSysSecurity
            .AutoUpdates = chkUpdates.Checked
            .DisableWindowsUpdateAccess = chkDisableWindowsUpdateAccess.Checked
            '' No auto-restart with logged on users for scheduled automatic updates installations
            .NoAutoRebootWithLoggedOnUsers = chkNoAutoRebootWithLoggedOnUsers.Checked
            ' The timeout is written only when its box is ticked. Otherwise the stored value stays
            ' as it is.
            If chkRebootRelaunchTimeout.Checked Then
                .RebootRelaunchTimeout = nudRebootRelaunchTimeout.Value
            End If


            .ICQAutoUpdate = chkICQAutoUpdate.Checked
            .NoAUShutdownOption = chkNoAUShutdownOption.Checked
            .IEWatsonDisabled = chkIEWatsonDisabled.Checked
            .DisableErrorReport = chkDisableErrorReport.Checked
            '' error report service 
            .WerSvc = chkERSvc.Checked
            '' office report
            .OfficeXPReport = chkOfficeXPReport.Checked
            .Office2003Report = chkOffice2003Report.Checked
        End With

    End Sub
    Private Sub ResotreUpdate()
        SetCheckbox.UncheckAllCheckbox(panErrorReportUpgrade, False)
        ' Ticking the box re-enables the spin box, so the save that follows restore writes 10.
        chkRebootRelaunchTimeout.Checked = True
        nudRebootRelaunchTimeout.Value = 10
    End Sub

    Private Sub chkRebootRelaunchTimeout_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRebootRelaunchTimeout.CheckedChanged
        nudRebootRelaunchTimeout.Enabled = chkRebootRelaunchTimeout.Checked
    End Sub
#End Region

#Region "Save "
    Private Sub BtnSaveSysSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveSysSecurity.Click
        ' The cursor is restored only if every Save step returns. An exception from any of them
        ' leaves the wait cursor.
        Cursor = Cursors.WaitCursor

        SaveSysSecurity()
        SaveSystemComponent()
        SaveUAC()
        ' SaveLogon can return early on a failed legal-notice or password check. That skips its
        ' remaining writes and SaveHideUser, but SaveUpdate below still runs and SaveAsk is still
        ' called.
        SaveLogon()
        SaveUpdate()

        Cursor = Cursors.Default
        publicVarFun.SaveAsk()
    End Sub
#End Region

#Region "Restore "
    Private Sub BtnRestoreSysSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRestoreSysSecurity.Click
        If MessageBox.Show("Are you sure to restore to system default?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        RestoreSysSecurity()
        RestoreSystemComponent()
        RestoreUAC()
        RestoreLogon()
        ResotreUpdate()
        ' Restore only resets the controls. They are persisted because this call runs every Save
        ' step against the reset values.
        BtnSaveSysSecurity_Click(Nothing, Nothing)

    End Sub
#End Region

#Region " Helper "
    Private Sub cbcbComputerAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbcbHideUser.Click
        Try
            ' The handler is wired only to cbcbHideUser.Click, so the sender is that combo. Any
            ' failure to focus it is ignored.
            Dim cbcb As CheckBoxComboBox = sender
            cbcb.Focus()
        Catch ex As Exception

        End Try
    End Sub
#End Region


End Class
End Namespace
