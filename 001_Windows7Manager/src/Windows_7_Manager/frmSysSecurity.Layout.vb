Namespace Windows_7_Manager
Partial Public Class frmSysSecurity
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSysSecurity))
        Dim CheckBoxProperties1 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
        ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        chkNoViewContextMenu = New System.Windows.Forms.CheckBox()
        chkNoSecurityTab = New System.Windows.Forms.CheckBox()
        chkNoFolderOptions = New System.Windows.Forms.CheckBox()
        chkNoShowAllHiddenFile = New System.Windows.Forms.CheckBox()
        chkLowRiskFileTypes = New System.Windows.Forms.CheckBox()
        chkTurnOffUserInstalledGadgets = New System.Windows.Forms.CheckBox()
        chkDisableMSI = New System.Windows.Forms.CheckBox()
        chkNtfsDisableCompression = New System.Windows.Forms.CheckBox()
        chkNoWinKeys = New System.Windows.Forms.CheckBox()
        chkNtfsDisableEncryption = New System.Windows.Forms.CheckBox()
        chkDisableSystemKeys = New System.Windows.Forms.CheckBox()
        chkNoDispAppearancePage = New System.Windows.Forms.CheckBox()
        chkRestrictToPermittedSnapins = New System.Windows.Forms.CheckBox()
        chkDisableConfig = New System.Windows.Forms.CheckBox()
        chkIgnoreShiftOveride = New System.Windows.Forms.CheckBox()
        chkDisableCMDAndBAT = New System.Windows.Forms.CheckBox()
        chkNoRegFile = New System.Windows.Forms.CheckBox()
        chkClearPageFileAtShutdown = New System.Windows.Forms.CheckBox()
        chkDisableSR = New System.Windows.Forms.CheckBox()
        chkDisableUAR = New System.Windows.Forms.CheckBox()
        chkTurnOffSideShow = New System.Windows.Forms.CheckBox()
        chkDisableAntiSpyware = New System.Windows.Forms.CheckBox()
        chkNoMobilityCenter = New System.Windows.Forms.CheckBox()
        chkDisableHibernate = New System.Windows.Forms.CheckBox()
        chkNoWindowsFeatures = New System.Windows.Forms.CheckBox()
        chkDisableBackupUI = New System.Windows.Forms.CheckBox()
        chkDisableTaskMgr = New System.Windows.Forms.CheckBox()
        chkDisableRegistryTools = New System.Windows.Forms.CheckBox()
        chkNoCDBurning = New System.Windows.Forms.CheckBox()
        llTurnOnOffFeatures = New System.Windows.Forms.LinkLabel()
        chkTurnOffSidebar = New System.Windows.Forms.CheckBox()
        chkSoundrec = New System.Windows.Forms.CheckBox()
        chkMediaCenter = New System.Windows.Forms.CheckBox()
        chkDisableUAC = New System.Windows.Forms.CheckBox()
        chkConsentPromptBehaviorAdmin = New System.Windows.Forms.CheckBox()
        chkDisableEnableInstallerDetection = New System.Windows.Forms.CheckBox()
        chkPromptOnSecureDesktop = New System.Windows.Forms.CheckBox()
        chkDontDisplayLockedUserId = New System.Windows.Forms.CheckBox()
        chkAccountLockoutThreshold = New System.Windows.Forms.CheckBox()
        chkHideUser = New System.Windows.Forms.CheckBox()
        chkEnableDisableCAD = New System.Windows.Forms.CheckBox()
        chkDisplayLastLogonInfo = New System.Windows.Forms.CheckBox()
        chkDisableShutdownWithoutLogon = New System.Windows.Forms.CheckBox()
        chkAdministrator = New System.Windows.Forms.CheckBox()
        chkScreenSaverIsSecure = New System.Windows.Forms.CheckBox()
        llSyskey = New System.Windows.Forms.LinkLabel()
        chkWinlogonLegalNotice = New System.Windows.Forms.CheckBox()
        chkDontDisplayLastUserName = New System.Windows.Forms.CheckBox()
        txtDefaultDomainName = New System.Windows.Forms.TextBox()
        chkIgnoreShiftOverride = New System.Windows.Forms.CheckBox()
        chkForceAutoLogon = New System.Windows.Forms.CheckBox()
        chkAutoLogonCount = New System.Windows.Forms.CheckBox()
        chkIEWatsonDisabled = New System.Windows.Forms.CheckBox()
        chkOffice2003Report = New System.Windows.Forms.CheckBox()
        chkOfficeXPReport = New System.Windows.Forms.CheckBox()
        chkERSvc = New System.Windows.Forms.CheckBox()
        chkDisableErrorReport = New System.Windows.Forms.CheckBox()
        chkNoAUShutdownOption = New System.Windows.Forms.CheckBox()
        chkRebootRelaunchTimeout = New System.Windows.Forms.CheckBox()
        chkNoAutoRebootWithLoggedOnUsers = New System.Windows.Forms.CheckBox()
        nudRebootRelaunchTimeout = New System.Windows.Forms.NumericUpDown()
        chkDisableWindowsUpdateAccess = New System.Windows.Forms.CheckBox()
        chkICQAutoUpdate = New System.Windows.Forms.CheckBox()
        chkUpdates = New System.Windows.Forms.CheckBox()
        chkNoChangingWallPaper = New System.Windows.Forms.CheckBox()
        BtnRestoreSysSecurity = New System.Windows.Forms.Button()
        BtnSaveSysSecurity = New System.Windows.Forms.Button()
        TCSecurity = New DevComponents.DotNetBar.TabControl()
        TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        panSystemSecurity = New System.Windows.Forms.Panel()
        PictureBox4 = New System.Windows.Forms.PictureBox()
        llAutoPlay = New System.Windows.Forms.LinkLabel()
        gbExplorer = New System.Windows.Forms.GroupBox()
        gbSys = New System.Windows.Forms.GroupBox()
        cboDisableSystemKeys = New System.Windows.Forms.ComboBox()
        TISystem = New DevComponents.DotNetBar.TabItem(Me.components)
        TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        PanSystemComponent = New System.Windows.Forms.Panel()
        PictureBox3 = New System.Windows.Forms.PictureBox()
        TIComponent = New DevComponents.DotNetBar.TabItem(Me.components)
        TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        panUAC = New System.Windows.Forms.Panel()
        llCompatibleManager = New System.Windows.Forms.LinkLabel()
        grbUAC = New System.Windows.Forms.GroupBox()
        btnWindowsUACSettings = New System.Windows.Forms.Button()
        PictureBox2 = New System.Windows.Forms.PictureBox()
        lblUACDesc = New System.Windows.Forms.Label()
        TIUAC = New DevComponents.DotNetBar.TabItem(Me.components)
        TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        panLogon = New System.Windows.Forms.Panel()
        cboDontDisplayLockedUserId = New System.Windows.Forms.ComboBox()
        PictureBox1 = New System.Windows.Forms.PictureBox()
        nudAccountLockoutThreshold = New System.Windows.Forms.NumericUpDown()
        cbcbHideUser = New PresentationControls.CheckBoxComboBox()
        cboAdministrator = New System.Windows.Forms.ComboBox()
        GroupBox1 = New System.Windows.Forms.GroupBox()
        lblMessage = New System.Windows.Forms.Label()
        txtLegalNoticeText = New System.Windows.Forms.TextBox()
        lblTitle = New System.Windows.Forms.Label()
        txtLegalNoticeCaption = New System.Windows.Forms.TextBox()
        GroupBox3 = New System.Windows.Forms.GroupBox()
        lblDomainName = New System.Windows.Forms.Label()
        btnViewPWD = New System.Windows.Forms.Button()
        txtDefaultPassword = New System.Windows.Forms.TextBox()
        lblPassword = New System.Windows.Forms.Label()
        txtDefaultUserName = New System.Windows.Forms.TextBox()
        chkAutoAdminLogon = New System.Windows.Forms.CheckBox()
        lblUserName = New System.Windows.Forms.Label()
        nudLogonCount = New System.Windows.Forms.NumericUpDown()
        TILogin = New DevComponents.DotNetBar.TabItem(Me.components)
        TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        panErrorReportUpgrade = New System.Windows.Forms.Panel()
        grbErrorReport = New System.Windows.Forms.GroupBox()
        grbUpdate = New System.Windows.Forms.GroupBox()
        lblMinutes = New System.Windows.Forms.Label()
        TIUpdateErrorReport = New DevComponents.DotNetBar.TabItem(Me.components)
        GBVisualization = New System.Windows.Forms.GroupBox()
        chkNoThemesTab = New System.Windows.Forms.CheckBox()
        chkNoChangingSoundScheme = New System.Windows.Forms.CheckBox()
        chkNoDispScrSavPage = New System.Windows.Forms.CheckBox()
        DirectCast(nudRebootRelaunchTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(TCSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCSecurity.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.panSystemSecurity.SuspendLayout()
        DirectCast(PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        gbExplorer.SuspendLayout()
        gbSys.SuspendLayout()
        TabControlPanel2.SuspendLayout()
        Me.PanSystemComponent.SuspendLayout()
        DirectCast(PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        TabControlPanel3.SuspendLayout()
        Me.panUAC.SuspendLayout()
        grbUAC.SuspendLayout()
        DirectCast(PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        TabControlPanel4.SuspendLayout()
        Me.panLogon.SuspendLayout()
        DirectCast(PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(nudAccountLockoutThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        GroupBox1.SuspendLayout()
        GroupBox3.SuspendLayout()
        DirectCast(nudLogonCount, System.ComponentModel.ISupportInitialize).BeginInit()
        TabControlPanel5.SuspendLayout()
        panErrorReportUpgrade.SuspendLayout()
        grbErrorReport.SuspendLayout()
        grbUpdate.SuspendLayout()
        GBVisualization.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        '
        'chkNoViewContextMenu
        '
        Me.chkNoViewContextMenu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoViewContextMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoViewContextMenu.Location = New System.Drawing.Point(14, 43)
        Me.chkNoViewContextMenu.Name = "chkNoViewContextMenu"
        Me.chkNoViewContextMenu.Size = New System.Drawing.Size(275, 20)
        Me.chkNoViewContextMenu.TabIndex = 20
        Me.chkNoViewContextMenu.Text = "Disable Desktop and Explorer's context menu"
        Me.ToolTip1.SetToolTip(Me.chkNoViewContextMenu, "Removes context menu when you right-click the desktop or Windows Explorer.")
        '
        'chkNoSecurityTab
        '
        Me.chkNoSecurityTab.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoSecurityTab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoSecurityTab.Location = New System.Drawing.Point(300, 43)
        Me.chkNoSecurityTab.Name = "chkNoSecurityTab"
        Me.chkNoSecurityTab.Size = New System.Drawing.Size(248, 20)
        Me.chkNoSecurityTab.TabIndex = 17
        Me.chkNoSecurityTab.Text = "Remove the Security Tab"
        Me.ToolTip1.SetToolTip(Me.chkNoSecurityTab, "This restriction removes the Security tab from Windows explorer which prevents" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "users from accessing or changing t" & _
        "he security permissions of folder and file objects.")
        '
        'chkNoFolderOptions
        '
        Me.chkNoFolderOptions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoFolderOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoFolderOptions.Location = New System.Drawing.Point(14, 19)
        Me.chkNoFolderOptions.Name = "chkNoFolderOptions"
        Me.chkNoFolderOptions.Size = New System.Drawing.Size(275, 20)
        Me.chkNoFolderOptions.TabIndex = 14
        Me.chkNoFolderOptions.Text = "Disable folder Options menu"
        Me.ToolTip1.SetToolTip(Me.chkNoFolderOptions, "This tweak allows you to hide the Folder Options function from the folder Tools" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "menu. Allowing you to restrict access t" & _
        "o numerous advanced folder features.")
        '
        'chkNoShowAllHiddenFile
        '
        Me.chkNoShowAllHiddenFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoShowAllHiddenFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoShowAllHiddenFile.Location = New System.Drawing.Point(300, 19)
        Me.chkNoShowAllHiddenFile.Name = "chkNoShowAllHiddenFile"
        Me.chkNoShowAllHiddenFile.Size = New System.Drawing.Size(248, 20)
        Me.chkNoShowAllHiddenFile.TabIndex = 15
        Me.chkNoShowAllHiddenFile.Text = "Force files and folders to not be shown"
        Me.ToolTip1.SetToolTip(Me.chkNoShowAllHiddenFile, "Enable this feature to force that hidden files and folders do not be shown in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "explorer, and can not be c" & _
        "hanged in [Tools]-[Folder Options]-[View].")
        '
        'chkLowRiskFileTypes
        '
        Me.chkLowRiskFileTypes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLowRiskFileTypes.Location = New System.Drawing.Point(299, 148)
        Me.chkLowRiskFileTypes.Name = "chkLowRiskFileTypes"
        Me.chkLowRiskFileTypes.Size = New System.Drawing.Size(247, 20)
        Me.chkLowRiskFileTypes.TabIndex = 62
        Me.chkLowRiskFileTypes.Text = "Disable the Open File Security Warning "
        Me.ToolTip1.SetToolTip(Me.chkLowRiskFileTypes, "This tweak can prevent Windows from prompting you with the Open File Security" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Warning when you open or run a downloaded or" & _
        " copied file from the internet" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or another computer to your computer. ")
        '
        'chkTurnOffUserInstalledGadgets
        '
        Me.chkTurnOffUserInstalledGadgets.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTurnOffUserInstalledGadgets.Location = New System.Drawing.Point(299, 23)
        Me.chkTurnOffUserInstalledGadgets.Name = "chkTurnOffUserInstalledGadgets"
        Me.chkTurnOffUserInstalledGadgets.Size = New System.Drawing.Size(247, 20)
        Me.chkTurnOffUserInstalledGadgets.TabIndex = 61
        Me.chkTurnOffUserInstalledGadgets.Text = "Prevent user installed Gadgets"
        Me.ToolTip1.SetToolTip(Me.chkTurnOffUserInstalledGadgets, "This setting will prevent users from being able to install a gadget or from adding an" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "user installed gadget to the des" & _
        "ktop.")
        '
        'chkDisableMSI
        '
        Me.chkDisableMSI.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableMSI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableMSI.Location = New System.Drawing.Point(14, 23)
        Me.chkDisableMSI.Name = "chkDisableMSI"
        Me.chkDisableMSI.Size = New System.Drawing.Size(271, 20)
        Me.chkDisableMSI.TabIndex = 59
        Me.chkDisableMSI.Text = "Prevent from installing programs"
        Me.ToolTip1.SetToolTip(Me.chkDisableMSI, "Enable this tweak, system will not install the programs packed with MSI.")
        '
        'chkNtfsDisableCompression
        '
        Me.chkNtfsDisableCompression.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNtfsDisableCompression.Location = New System.Drawing.Point(14, 148)
        Me.chkNtfsDisableCompression.Name = "chkNtfsDisableCompression"
        Me.chkNtfsDisableCompression.Size = New System.Drawing.Size(271, 20)
        Me.chkNtfsDisableCompression.TabIndex = 58
        Me.chkNtfsDisableCompression.Text = "Disable compressing File System"
        Me.ToolTip1.SetToolTip(Me.chkNtfsDisableCompression, resources.GetString("chkNtfsDisableCompression.ToolTip"))
        '
        'chkNoWinKeys
        '
        Me.chkNoWinKeys.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoWinKeys.Location = New System.Drawing.Point(299, 123)
        Me.chkNoWinKeys.Name = "chkNoWinKeys"
        Me.chkNoWinKeys.Size = New System.Drawing.Size(247, 20)
        Me.chkNoWinKeys.TabIndex = 57
        Me.chkNoWinKeys.Text = "Disable Windows key shortcuts"
        Me.ToolTip1.SetToolTip(Me.chkNoWinKeys, "This setting disable all Windows Key + key shortcut hotkeys (Restart to take effec" & _
        "t).")
        '
        'chkNtfsDisableEncryption
        '
        Me.chkNtfsDisableEncryption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNtfsDisableEncryption.Location = New System.Drawing.Point(14, 123)
        Me.chkNtfsDisableEncryption.Name = "chkNtfsDisableEncryption"
        Me.chkNtfsDisableEncryption.Size = New System.Drawing.Size(271, 20)
        Me.chkNtfsDisableEncryption.TabIndex = 56
        Me.chkNtfsDisableEncryption.Text = "Disable encrypting File System"
        Me.ToolTip1.SetToolTip(Me.chkNtfsDisableEncryption, resources.GetString("chkNtfsDisableEncryption.ToolTip"))
        '
        'chkDisableSystemKeys
        '
        Me.chkDisableSystemKeys.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableSystemKeys.Location = New System.Drawing.Point(14, 173)
        Me.chkDisableSystemKeys.Name = "chkDisableSystemKeys"
        Me.chkDisableSystemKeys.Size = New System.Drawing.Size(129, 20)
        Me.chkDisableSystemKeys.TabIndex = 54
        Me.chkDisableSystemKeys.Text = "Disable system keys"
        Me.ToolTip1.SetToolTip(Me.chkDisableSystemKeys, "This tweak can disable the Win key that is found between the Ctrl and Alt keys," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and can also disalbe Caps Lock ke" & _
        "y. Restart or Log Off to take effect.")
        '
        'chkNoDispAppearancePage
        '
        Me.chkNoDispAppearancePage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoDispAppearancePage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoDispAppearancePage.Location = New System.Drawing.Point(14, 45)
        Me.chkNoDispAppearancePage.Name = "chkNoDispAppearancePage"
        Me.chkNoDispAppearancePage.Size = New System.Drawing.Size(247, 20)
        Me.chkNoDispAppearancePage.TabIndex = 50
        Me.chkNoDispAppearancePage.Text = "Disable changing Color and Appearance"
        Me.ToolTip1.SetToolTip(Me.chkNoDispAppearancePage, "The tweak prevents the user from changing window color and appearance in" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "personality settings. ")
        '
        'chkRestrictToPermittedSnapins
        '
        Me.chkRestrictToPermittedSnapins.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRestrictToPermittedSnapins.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRestrictToPermittedSnapins.Location = New System.Drawing.Point(14, 48)
        Me.chkRestrictToPermittedSnapins.Name = "chkRestrictToPermittedSnapins"
        Me.chkRestrictToPermittedSnapins.Size = New System.Drawing.Size(271, 20)
        Me.chkRestrictToPermittedSnapins.TabIndex = 1
        Me.chkRestrictToPermittedSnapins.Text = "Restrict Management Console Snap-ins"
        Me.ToolTip1.SetToolTip(Me.chkRestrictToPermittedSnapins, "Enable this setting, to restrict access to all snap-ins, except those that you ex" & _
        "plicitly" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "permit via the Group Policy Restricted/Permitted snap-ins setting " & _
        "folder.")
        '
        'chkDisableConfig
        '
        Me.chkDisableConfig.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableConfig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableConfig.Location = New System.Drawing.Point(14, 98)
        Me.chkDisableConfig.Name = "chkDisableConfig"
        Me.chkDisableConfig.Size = New System.Drawing.Size(271, 20)
        Me.chkDisableConfig.TabIndex = 11
        Me.chkDisableConfig.Text = "Disable changing settings of System Restore"
        Me.ToolTip1.SetToolTip(Me.chkDisableConfig, resources.GetString("chkDisableConfig.ToolTip"))
        '
        'chkIgnoreShiftOveride
        '
        Me.chkIgnoreShiftOveride.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIgnoreShiftOveride.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIgnoreShiftOveride.Location = New System.Drawing.Point(14, 73)
        Me.chkIgnoreShiftOveride.Name = "chkIgnoreShiftOveride"
        Me.chkIgnoreShiftOveride.Size = New System.Drawing.Size(271, 20)
        Me.chkIgnoreShiftOveride.TabIndex = 7
        Me.chkIgnoreShiftOveride.Text = "Disable skipping Startup Programs"
        Me.ToolTip1.SetToolTip(Me.chkIgnoreShiftOveride, "Normally if you hold the Shift key while Windows is loading you can prevent the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Startup applications from being launch" & _
        "ed. This setting disables the ability to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by-pass these programs.")
        '
        'chkDisableCMDAndBAT
        '
        Me.chkDisableCMDAndBAT.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableCMDAndBAT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableCMDAndBAT.Location = New System.Drawing.Point(299, 73)
        Me.chkDisableCMDAndBAT.Name = "chkDisableCMDAndBAT"
        Me.chkDisableCMDAndBAT.Size = New System.Drawing.Size(247, 20)
        Me.chkDisableCMDAndBAT.TabIndex = 8
        Me.chkDisableCMDAndBAT.Text = "Disable Command Prompt and Bat files"
        Me.ToolTip1.SetToolTip(Me.chkDisableCMDAndBAT, "This feature can restrict Dos command and BAT files to run,And improve system secu" & _
        "rity.")
        '
        'chkNoRegFile
        '
        Me.chkNoRegFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoRegFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoRegFile.Location = New System.Drawing.Point(299, 48)
        Me.chkNoRegFile.Name = "chkNoRegFile"
        Me.chkNoRegFile.Size = New System.Drawing.Size(247, 20)
        Me.chkNoRegFile.TabIndex = 4
        Me.chkNoRegFile.Text = "Disable executing *.reg files"
        Me.ToolTip1.SetToolTip(Me.chkNoRegFile, "By default if you double-click on a file with a '.REG' extension the file will" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be imported into the system registry. You ca" & _
        "n change the default so it opens the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "file for editing instead.")
        '
        'chkClearPageFileAtShutdown
        '
        Me.chkClearPageFileAtShutdown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkClearPageFileAtShutdown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkClearPageFileAtShutdown.Location = New System.Drawing.Point(299, 98)
        Me.chkClearPageFileAtShutdown.Name = "chkClearPageFileAtShutdown"
        Me.chkClearPageFileAtShutdown.Size = New System.Drawing.Size(247, 20)
        Me.chkClearPageFileAtShutdown.TabIndex = 12
        Me.chkClearPageFileAtShutdown.Text = "Clear the Page File at system shutdown"
        Me.ToolTip1.SetToolTip(Me.chkClearPageFileAtShutdown, resources.GetString("chkClearPageFileAtShutdown.ToolTip"))
        '
        'chkDisableSR
        '
        Me.chkDisableSR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableSR.Location = New System.Drawing.Point(278, 208)
        Me.chkDisableSR.Name = "chkDisableSR"
        Me.chkDisableSR.Size = New System.Drawing.Size(293, 20)
        Me.chkDisableSR.TabIndex = 150
        Me.chkDisableSR.Text = "Disable System Restore"
        Me.ToolTip1.SetToolTip(Me.chkDisableSR, "This setting will disable the System Restore function.")
        Me.chkDisableSR.UseVisualStyleBackColor = True
        '
        'chkDisableUAR
        '
        Me.chkDisableUAR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableUAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableUAR.Location = New System.Drawing.Point(20, 208)
        Me.chkDisableUAR.Name = "chkDisableUAR"
        Me.chkDisableUAR.Size = New System.Drawing.Size(250, 20)
        Me.chkDisableUAR.TabIndex = 148
        Me.chkDisableUAR.Text = " Disable Problem Steps Recorder"
        Me.ToolTip1.SetToolTip(Me.chkDisableUAR, resources.GetString("chkDisableUAR.ToolTip"))
        '
        'chkTurnOffSideShow
        '
        Me.chkTurnOffSideShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTurnOffSideShow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTurnOffSideShow.Location = New System.Drawing.Point(20, 80)
        Me.chkTurnOffSideShow.Name = "chkTurnOffSideShow"
        Me.chkTurnOffSideShow.Size = New System.Drawing.Size(250, 20)
        Me.chkTurnOffSideShow.TabIndex = 147
        Me.chkTurnOffSideShow.Text = "Disable Windows SideShow"
        Me.ToolTip1.SetToolTip(Me.chkTurnOffSideShow, "Windows SideShow delivers information from your PC to a secondary display" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on two kinds of devices. This setting ca" & _
        "n turned off it.")
        '
        'chkDisableAntiSpyware
        '
        Me.chkDisableAntiSpyware.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableAntiSpyware.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableAntiSpyware.Location = New System.Drawing.Point(20, 16)
        Me.chkDisableAntiSpyware.Name = "chkDisableAntiSpyware"
        Me.chkDisableAntiSpyware.Size = New System.Drawing.Size(250, 20)
        Me.chkDisableAntiSpyware.TabIndex = 146
        Me.chkDisableAntiSpyware.Text = "Disable Windows Defender"
        Me.ToolTip1.SetToolTip(Me.chkDisableAntiSpyware, resources.GetString("chkDisableAntiSpyware.ToolTip"))
        '
        'chkNoMobilityCenter
        '
        Me.chkNoMobilityCenter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoMobilityCenter.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoMobilityCenter.Location = New System.Drawing.Point(20, 144)
        Me.chkNoMobilityCenter.Name = "chkNoMobilityCenter"
        Me.chkNoMobilityCenter.Size = New System.Drawing.Size(250, 20)
        Me.chkNoMobilityCenter.TabIndex = 145
        Me.chkNoMobilityCenter.Text = "Disable Windows Mobility Center"
        Me.ToolTip1.SetToolTip(Me.chkNoMobilityCenter, "If you enable this setting, Windows Mobility Center will not run.")
        '
        'chkDisableHibernate
        '
        Me.chkDisableHibernate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableHibernate.Location = New System.Drawing.Point(278, 176)
        Me.chkDisableHibernate.Name = "chkDisableHibernate"
        Me.chkDisableHibernate.Size = New System.Drawing.Size(293, 20)
        Me.chkDisableHibernate.TabIndex = 144
        Me.chkDisableHibernate.Text = "Disable Hibernate function"
        Me.ToolTip1.SetToolTip(Me.chkDisableHibernate, "You will save about 1.2 GB system partition disk space is you disable" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "windows 7 hibernation.")
        Me.chkDisableHibernate.UseVisualStyleBackColor = True
        '
        'chkNoWindowsFeatures
        '
        Me.chkNoWindowsFeatures.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoWindowsFeatures.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoWindowsFeatures.Location = New System.Drawing.Point(278, 144)
        Me.chkNoWindowsFeatures.Name = "chkNoWindowsFeatures"
        Me.chkNoWindowsFeatures.Size = New System.Drawing.Size(293, 20)
        Me.chkNoWindowsFeatures.TabIndex = 143
        Me.chkNoWindowsFeatures.Text = "Disable Windows features"
        Me.ToolTip1.SetToolTip(Me.chkNoWindowsFeatures, "This setting will disable users from being able to access and Turn Windows" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "features on or off.")
        '
        'chkDisableBackupUI
        '
        Me.chkDisableBackupUI.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableBackupUI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableBackupUI.Location = New System.Drawing.Point(278, 112)
        Me.chkDisableBackupUI.Name = "chkDisableBackupUI"
        Me.chkDisableBackupUI.Size = New System.Drawing.Size(293, 20)
        Me.chkDisableBackupUI.TabIndex = 140
        Me.chkDisableBackupUI.Text = "Disable Windows Backup"
        Me.ToolTip1.SetToolTip(Me.chkDisableBackupUI, "This setting will disable the ability to Backup User and System Data Files.")
        '
        'chkDisableTaskMgr
        '
        Me.chkDisableTaskMgr.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableTaskMgr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableTaskMgr.Location = New System.Drawing.Point(278, 80)
        Me.chkDisableTaskMgr.Name = "chkDisableTaskMgr"
        Me.chkDisableTaskMgr.Size = New System.Drawing.Size(293, 20)
        Me.chkDisableTaskMgr.TabIndex = 139
        Me.chkDisableTaskMgr.Text = "Disable Task Manager"
        Me.ToolTip1.SetToolTip(Me.chkDisableTaskMgr, "This setting controls the ability for users to start Task Manager and view" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "processes, running applications and make changes " & _
        "to the priority or state of" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the individual processes.")
        '
        'chkDisableRegistryTools
        '
        Me.chkDisableRegistryTools.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableRegistryTools.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableRegistryTools.Location = New System.Drawing.Point(278, 48)
        Me.chkDisableRegistryTools.Name = "chkDisableRegistryTools"
        Me.chkDisableRegistryTools.Size = New System.Drawing.Size(293, 20)
        Me.chkDisableRegistryTools.TabIndex = 138
        Me.chkDisableRegistryTools.Text = "Disable Registry Editor"
        Me.ToolTip1.SetToolTip(Me.chkDisableRegistryTools, "This setting disables the ability to run the registry editing tools Regedit.exe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or Regedt32.exe interactively.")
        '
        'chkNoCDBurning
        '
        Me.chkNoCDBurning.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoCDBurning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoCDBurning.Location = New System.Drawing.Point(278, 16)
        Me.chkNoCDBurning.Name = "chkNoCDBurning"
        Me.chkNoCDBurning.Size = New System.Drawing.Size(293, 20)
        Me.chkNoCDBurning.TabIndex = 137
        Me.chkNoCDBurning.Text = "Disable built-in CD and DVD Burning features"
        Me.ToolTip1.SetToolTip(Me.chkNoCDBurning, "This setting will disable Windows Explorer built-in CD and DVD burning features.")
        '
        'llTurnOnOffFeatures
        '
        Me.llTurnOnOffFeatures.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llTurnOnOffFeatures.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llTurnOnOffFeatures.Location = New System.Drawing.Point(39, 358)
        Me.llTurnOnOffFeatures.Name = "llTurnOnOffFeatures"
        Me.llTurnOnOffFeatures.Size = New System.Drawing.Size(453, 18)
        Me.llTurnOnOffFeatures.TabIndex = 136
        Me.llTurnOnOffFeatures.TabStop = True
        Me.llTurnOnOffFeatures.Text = "Turn Windows features on or off"
        Me.llTurnOnOffFeatures.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.llTurnOnOffFeatures, "Do not turn off the Microsoft .NET Framework feature please.")
        '
        'chkTurnOffSidebar
        '
        Me.chkTurnOffSidebar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTurnOffSidebar.Location = New System.Drawing.Point(20, 48)
        Me.chkTurnOffSidebar.Name = "chkTurnOffSidebar"
        Me.chkTurnOffSidebar.Size = New System.Drawing.Size(250, 20)
        Me.chkTurnOffSidebar.TabIndex = 135
        Me.chkTurnOffSidebar.Text = "Disable Windows 7 Sidebar"
        Me.ToolTip1.SetToolTip(Me.chkTurnOffSidebar, resources.GetString("chkTurnOffSidebar.ToolTip"))
        Me.chkTurnOffSidebar.UseVisualStyleBackColor = True
        '
        'chkSoundrec
        '
        Me.chkSoundrec.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSoundrec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSoundrec.Location = New System.Drawing.Point(20, 176)
        Me.chkSoundrec.Name = "chkSoundrec"
        Me.chkSoundrec.Size = New System.Drawing.Size(250, 20)
        Me.chkSoundrec.TabIndex = 80
        Me.chkSoundrec.Text = "Disable the Sound Recorder"
        Me.ToolTip1.SetToolTip(Me.chkSoundrec, "If you enable this setting, Windows Sound Recorder will not run.")
        '
        'chkMediaCenter
        '
        Me.chkMediaCenter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMediaCenter.Location = New System.Drawing.Point(20, 112)
        Me.chkMediaCenter.Name = "chkMediaCenter"
        Me.chkMediaCenter.Size = New System.Drawing.Size(250, 20)
        Me.chkMediaCenter.TabIndex = 78
        Me.chkMediaCenter.Text = "Disable Windows Media Center"
        Me.ToolTip1.SetToolTip(Me.chkMediaCenter, "If you enable this setting, Windows Media Center will not run.")
        Me.chkMediaCenter.UseVisualStyleBackColor = True
        '
        'chkDisableUAC
        '
        Me.chkDisableUAC.AutoSize = True
        Me.chkDisableUAC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableUAC.Location = New System.Drawing.Point(35, 89)
        Me.chkDisableUAC.Name = "chkDisableUAC"
        Me.chkDisableUAC.Size = New System.Drawing.Size(198, 20)
        Me.chkDisableUAC.TabIndex = 106
        Me.chkDisableUAC.Text = "Disabling User Account Control"
        Me.ToolTip1.SetToolTip(Me.chkDisableUAC, resources.GetString("chkDisableUAC.ToolTip"))
        Me.chkDisableUAC.UseVisualStyleBackColor = True
        '
        'chkConsentPromptBehaviorAdmin
        '
        Me.chkConsentPromptBehaviorAdmin.AutoSize = True
        Me.chkConsentPromptBehaviorAdmin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkConsentPromptBehaviorAdmin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConsentPromptBehaviorAdmin.Location = New System.Drawing.Point(62, 94)
        Me.chkConsentPromptBehaviorAdmin.Name = "chkConsentPromptBehaviorAdmin"
        Me.chkConsentPromptBehaviorAdmin.Size = New System.Drawing.Size(228, 20)
        Me.chkConsentPromptBehaviorAdmin.TabIndex = 112
        Me.chkConsentPromptBehaviorAdmin.Text = "Require a password for Administrator"
        Me.ToolTip1.SetToolTip(Me.chkConsentPromptBehaviorAdmin, resources.GetString("chkConsentPromptBehaviorAdmin.ToolTip"))
        '
        'chkDisableEnableInstallerDetection
        '
        Me.chkDisableEnableInstallerDetection.AutoSize = True
        Me.chkDisableEnableInstallerDetection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableEnableInstallerDetection.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableEnableInstallerDetection.Location = New System.Drawing.Point(62, 64)
        Me.chkDisableEnableInstallerDetection.Name = "chkDisableEnableInstallerDetection"
        Me.chkDisableEnableInstallerDetection.Size = New System.Drawing.Size(323, 20)
        Me.chkDisableEnableInstallerDetection.TabIndex = 111
        Me.chkDisableEnableInstallerDetection.Text = "Disable prompting for credentials to install applications"
        Me.ToolTip1.SetToolTip(Me.chkDisableEnableInstallerDetection, "If enable this setting, UAC will not prompt for credentials to install applicatio" & _
        "ns.")
        '
        'chkPromptOnSecureDesktop
        '
        Me.chkPromptOnSecureDesktop.AutoSize = True
        Me.chkPromptOnSecureDesktop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPromptOnSecureDesktop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPromptOnSecureDesktop.Location = New System.Drawing.Point(62, 34)
        Me.chkPromptOnSecureDesktop.Name = "chkPromptOnSecureDesktop"
        Me.chkPromptOnSecureDesktop.Size = New System.Drawing.Size(235, 20)
        Me.chkPromptOnSecureDesktop.TabIndex = 104
        Me.chkPromptOnSecureDesktop.Text = "Disable secure desktop when elevating"
        Me.ToolTip1.SetToolTip(Me.chkPromptOnSecureDesktop, "Disable the secure desktop (dark screen) when prompting for elevation.")
        '
        'chkDontDisplayLockedUserId
        '
        Me.chkDontDisplayLockedUserId.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDontDisplayLockedUserId.Location = New System.Drawing.Point(17, 240)
        Me.chkDontDisplayLockedUserId.Name = "chkDontDisplayLockedUserId"
        Me.chkDontDisplayLockedUserId.Size = New System.Drawing.Size(88, 20)
        Me.chkDontDisplayLockedUserId.TabIndex = 200
        Me.chkDontDisplayLockedUserId.Text = "Lock Screen"
        Me.ToolTip1.SetToolTip(Me.chkDontDisplayLockedUserId, resources.GetString("chkDontDisplayLockedUserId.ToolTip"))
        Me.chkDontDisplayLockedUserId.UseVisualStyleBackColor = True
        '
        'chkAccountLockoutThreshold
        '
        Me.chkAccountLockoutThreshold.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAccountLockoutThreshold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAccountLockoutThreshold.Location = New System.Drawing.Point(314, 298)
        Me.chkAccountLockoutThreshold.Name = "chkAccountLockoutThreshold"
        Me.chkAccountLockoutThreshold.Size = New System.Drawing.Size(186, 20)
        Me.chkAccountLockoutThreshold.TabIndex = 197
        Me.chkAccountLockoutThreshold.Text = "Max number for invalid Logon"
        Me.ToolTip1.SetToolTip(Me.chkAccountLockoutThreshold, resources.GetString("chkAccountLockoutThreshold.ToolTip"))
        '
        'chkHideUser
        '
        Me.chkHideUser.Location = New System.Drawing.Point(17, 212)
        Me.chkHideUser.Name = "chkHideUser"
        Me.chkHideUser.Size = New System.Drawing.Size(119, 19)
        Me.chkHideUser.TabIndex = 196
        Me.chkHideUser.Text = "Hide Logon User"
        Me.ToolTip1.SetToolTip(Me.chkHideUser, "The ticked user names will not show on welcome screen.")
        Me.chkHideUser.UseVisualStyleBackColor = True
        '
        'chkEnableDisableCAD
        '
        Me.chkEnableDisableCAD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableDisableCAD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnableDisableCAD.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkEnableDisableCAD.Location = New System.Drawing.Point(315, 211)
        Me.chkEnableDisableCAD.Name = "chkEnableDisableCAD"
        Me.chkEnableDisableCAD.Size = New System.Drawing.Size(260, 20)
        Me.chkEnableDisableCAD.TabIndex = 90
        Me.chkEnableDisableCAD.Text = "Enable CTRL+ALT+DELETE Secure Logon"
        Me.ToolTip1.SetToolTip(Me.chkEnableDisableCAD, resources.GetString("chkEnableDisableCAD.ToolTip"))
        '
        'chkDisplayLastLogonInfo
        '
        Me.chkDisplayLastLogonInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisplayLastLogonInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisplayLastLogonInfo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDisplayLastLogonInfo.Location = New System.Drawing.Point(314, 240)
        Me.chkDisplayLastLogonInfo.Name = "chkDisplayLastLogonInfo"
        Me.chkDisplayLastLogonInfo.Size = New System.Drawing.Size(260, 20)
        Me.chkDisplayLastLogonInfo.TabIndex = 89
        Me.chkDisplayLastLogonInfo.Text = "Display information about previous logons"
        Me.ToolTip1.SetToolTip(Me.chkDisplayLastLogonInfo, "This tweak helps you view information about previous logons and logon failures.")
        '
        'chkDisableShutdownWithoutLogon
        '
        Me.chkDisableShutdownWithoutLogon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableShutdownWithoutLogon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableShutdownWithoutLogon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDisableShutdownWithoutLogon.Location = New System.Drawing.Point(17, 298)
        Me.chkDisableShutdownWithoutLogon.Name = "chkDisableShutdownWithoutLogon"
        Me.chkDisableShutdownWithoutLogon.Size = New System.Drawing.Size(285, 20)
        Me.chkDisableShutdownWithoutLogon.TabIndex = 88
        Me.chkDisableShutdownWithoutLogon.Text = "Disable shutdown before log on Windows"
        Me.ToolTip1.SetToolTip(Me.chkDisableShutdownWithoutLogon, "Deletes the shutdown button on the log on screen. The Shutdown button lets" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "users stop the operating system wi" & _
        "thout logging on or turning off power to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the computer.")
        '
        'chkAdministrator
        '
        Me.chkAdministrator.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdministrator.Location = New System.Drawing.Point(17, 269)
        Me.chkAdministrator.Name = "chkAdministrator"
        Me.chkAdministrator.Size = New System.Drawing.Size(175, 20)
        Me.chkAdministrator.TabIndex = 85
        Me.chkAdministrator.Text = "Enable built-in administrator"
        Me.ToolTip1.SetToolTip(Me.chkAdministrator, resources.GetString("chkAdministrator.ToolTip"))
        Me.chkAdministrator.UseVisualStyleBackColor = True
        '
        'chkScreenSaverIsSecure
        '
        Me.chkScreenSaverIsSecure.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkScreenSaverIsSecure.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkScreenSaverIsSecure.Location = New System.Drawing.Point(314, 269)
        Me.chkScreenSaverIsSecure.Name = "chkScreenSaverIsSecure"
        Me.chkScreenSaverIsSecure.Size = New System.Drawing.Size(260, 20)
        Me.chkScreenSaverIsSecure.TabIndex = 84
        Me.chkScreenSaverIsSecure.Text = "Enable screen savers password-protection"
        Me.ToolTip1.SetToolTip(Me.chkScreenSaverIsSecure, "This setting enables you to specify if your screen savers are password protected" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and it also disallows the user to alter t" & _
        "he preferences of your password-protection.")
        '
        'llSyskey
        '
        Me.llSyskey.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llSyskey.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llSyskey.Location = New System.Drawing.Point(41, 358)
        Me.llSyskey.Name = "llSyskey"
        Me.llSyskey.Size = New System.Drawing.Size(427, 21)
        Me.llSyskey.TabIndex = 81
        Me.llSyskey.TabStop = True
        Me.llSyskey.Text = "Enable additional password protection for login"
        Me.llSyskey.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.llSyskey, resources.GetString("llSyskey.ToolTip"))
        '
        'chkWinlogonLegalNotice
        '
        Me.chkWinlogonLegalNotice.AutoSize = True
        Me.chkWinlogonLegalNotice.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWinlogonLegalNotice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWinlogonLegalNotice.Location = New System.Drawing.Point(12, 0)
        Me.chkWinlogonLegalNotice.Name = "chkWinlogonLegalNotice"
        Me.chkWinlogonLegalNotice.Size = New System.Drawing.Size(231, 20)
        Me.chkWinlogonLegalNotice.TabIndex = 5
        Me.chkWinlogonLegalNotice.Text = "Legal Notice Dialog Box before Logon"
        Me.ToolTip1.SetToolTip(Me.chkWinlogonLegalNotice, resources.GetString("chkWinlogonLegalNotice.ToolTip"))
        '
        'chkDontDisplayLastUserName
        '
        Me.chkDontDisplayLastUserName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDontDisplayLastUserName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDontDisplayLastUserName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.chkDontDisplayLastUserName.Location = New System.Drawing.Point(17, 328)
        Me.chkDontDisplayLastUserName.Name = "chkDontDisplayLastUserName"
        Me.chkDontDisplayLastUserName.Size = New System.Drawing.Size(285, 20)
        Me.chkDontDisplayLastUserName.TabIndex = 68
        Me.chkDontDisplayLastUserName.Text = "Require a User Name and Password at Logon"
        Me.ToolTip1.SetToolTip(Me.chkDontDisplayLastUserName, "Enable this setting, Windows 7 require all users to type in their user name and p" & _
        "assword" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "at log on instead of only selecting their user icon and entering th" & _
        "eir password. ")
        '
        'txtDefaultDomainName
        '
        Me.txtDefaultDomainName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDefaultDomainName.Location = New System.Drawing.Point(100, 27)
        Me.txtDefaultDomainName.Name = "txtDefaultDomainName"
        Me.txtDefaultDomainName.Size = New System.Drawing.Size(192, 23)
        Me.txtDefaultDomainName.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.txtDefaultDomainName, "Leave empty if your system is not in a Domain.")
        '
        'chkIgnoreShiftOverride
        '
        Me.chkIgnoreShiftOverride.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIgnoreShiftOverride.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIgnoreShiftOverride.Location = New System.Drawing.Point(312, 57)
        Me.chkIgnoreShiftOverride.Name = "chkIgnoreShiftOverride"
        Me.chkIgnoreShiftOverride.Size = New System.Drawing.Size(244, 20)
        Me.chkIgnoreShiftOverride.TabIndex = 81
        Me.chkIgnoreShiftOverride.Text = "Disable Auto Logon Shift override"
        Me.ToolTip1.SetToolTip(Me.chkIgnoreShiftOverride, resources.GetString("chkIgnoreShiftOverride.ToolTip"))
        '
        'chkForceAutoLogon
        '
        Me.chkForceAutoLogon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkForceAutoLogon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkForceAutoLogon.Location = New System.Drawing.Point(312, 26)
        Me.chkForceAutoLogon.Name = "chkForceAutoLogon"
        Me.chkForceAutoLogon.Size = New System.Drawing.Size(244, 20)
        Me.chkForceAutoLogon.TabIndex = 80
        Me.chkForceAutoLogon.Text = "Force use of Auto Logon"
        Me.ToolTip1.SetToolTip(Me.chkForceAutoLogon, resources.GetString("chkForceAutoLogon.ToolTip"))
        '
        'chkAutoLogonCount
        '
        Me.chkAutoLogonCount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoLogonCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoLogonCount.Location = New System.Drawing.Point(312, 88)
        Me.chkAutoLogonCount.Name = "chkAutoLogonCount"
        Me.chkAutoLogonCount.Size = New System.Drawing.Size(148, 20)
        Me.chkAutoLogonCount.TabIndex = 73
        Me.chkAutoLogonCount.Text = "Set Auto Logon counts"
        Me.ToolTip1.SetToolTip(Me.chkAutoLogonCount, "This setting is used to limit the number of automatic logins, once the limit" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "has been reached the auto l" & _
        "ogon feature will be disabled and the system will" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "display the standard authentication box.")
        '
        'chkIEWatsonDisabled
        '
        Me.chkIEWatsonDisabled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIEWatsonDisabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIEWatsonDisabled.Location = New System.Drawing.Point(22, 22)
        Me.chkIEWatsonDisabled.Name = "chkIEWatsonDisabled"
        Me.chkIEWatsonDisabled.Size = New System.Drawing.Size(273, 20)
        Me.chkIEWatsonDisabled.TabIndex = 70
        Me.chkIEWatsonDisabled.Text = "Disable Internet Explorer Error Reporting"
        Me.ToolTip1.SetToolTip(Me.chkIEWatsonDisabled, "This setting allows you to control whether the error reporting tool, which report" & _
        "s" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "browser debugging errors to Microsoft, is active in Internet Explorer 6.0" & _
        ".")
        '
        'chkOffice2003Report
        '
        Me.chkOffice2003Report.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOffice2003Report.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOffice2003Report.Location = New System.Drawing.Point(22, 82)
        Me.chkOffice2003Report.Name = "chkOffice2003Report"
        Me.chkOffice2003Report.Size = New System.Drawing.Size(273, 20)
        Me.chkOffice2003Report.TabIndex = 129
        Me.chkOffice2003Report.Text = "Disable Office 2003 Error Reporting"
        Me.ToolTip1.SetToolTip(Me.chkOffice2003Report, "Office 2003 includes a feature which will send debug information to Microsoft if" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "an error occurs in one of the Office 20" & _
        "03 applications. This can be disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "using this tweak.")
        '
        'chkOfficeXPReport
        '
        Me.chkOfficeXPReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOfficeXPReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOfficeXPReport.Location = New System.Drawing.Point(301, 52)
        Me.chkOfficeXPReport.Name = "chkOfficeXPReport"
        Me.chkOfficeXPReport.Size = New System.Drawing.Size(255, 20)
        Me.chkOfficeXPReport.TabIndex = 73
        Me.chkOfficeXPReport.Text = "Disable Office XP Error Reporting"
        Me.ToolTip1.SetToolTip(Me.chkOfficeXPReport, "Office XP includes a feature which will send debug information to Microsoft if" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "an error occurs in one of the Office XP" & _
        " applications. This can be disabled" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "using this tweak.")
        '
        'chkERSvc
        '
        Me.chkERSvc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkERSvc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkERSvc.Location = New System.Drawing.Point(22, 52)
        Me.chkERSvc.Name = "chkERSvc"
        Me.chkERSvc.Size = New System.Drawing.Size(273, 20)
        Me.chkERSvc.TabIndex = 72
        Me.chkERSvc.Text = "Disable the Error Reporting Service"
        Me.ToolTip1.SetToolTip(Me.chkERSvc, "By default allow running services and application to report error, this tweak ma" & _
        "y disable it.")
        '
        'chkDisableErrorReport
        '
        Me.chkDisableErrorReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableErrorReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableErrorReport.Location = New System.Drawing.Point(301, 22)
        Me.chkDisableErrorReport.Name = "chkDisableErrorReport"
        Me.chkDisableErrorReport.Size = New System.Drawing.Size(255, 20)
        Me.chkDisableErrorReport.TabIndex = 71
        Me.chkDisableErrorReport.Text = "Disable Windows Error Reporting"
        Me.ToolTip1.SetToolTip(Me.chkDisableErrorReport, "Windows 7 includes a feature which will send debug information to Microsoft if an" & _
        " error" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "occurs in application. This can be disabled using this tweak.")
        '
        'chkNoAUShutdownOption
        '
        Me.chkNoAUShutdownOption.AutoSize = True
        Me.chkNoAUShutdownOption.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoAUShutdownOption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoAUShutdownOption.Location = New System.Drawing.Point(33, 175)
        Me.chkNoAUShutdownOption.Name = "chkNoAUShutdownOption"
        Me.chkNoAUShutdownOption.Size = New System.Drawing.Size(284, 20)
        Me.chkNoAUShutdownOption.TabIndex = 85
        Me.chkNoAUShutdownOption.Text = "Do not install update programs when shutdown"
        Me.ToolTip1.SetToolTip(Me.chkNoAUShutdownOption, "Disables users to install the update programs when shut down.")
        '
        'chkRebootRelaunchTimeout
        '
        Me.chkRebootRelaunchTimeout.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRebootRelaunchTimeout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRebootRelaunchTimeout.Location = New System.Drawing.Point(34, 115)
        Me.chkRebootRelaunchTimeout.Name = "chkRebootRelaunchTimeout"
        Me.chkRebootRelaunchTimeout.Size = New System.Drawing.Size(248, 20)
        Me.chkRebootRelaunchTimeout.TabIndex = 84
        Me.chkRebootRelaunchTimeout.Text = "Change the restarting prompting interval"
        Me.ToolTip1.SetToolTip(Me.chkRebootRelaunchTimeout, "After Windows 7 updated, system will prompt for a scheduled restart interval, so " & _
        "work" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "or games will be interrupted often. Here you can change the prompting in" & _
        "terval.")
        '
        'chkNoAutoRebootWithLoggedOnUsers
        '
        Me.chkNoAutoRebootWithLoggedOnUsers.AutoSize = True
        Me.chkNoAutoRebootWithLoggedOnUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoAutoRebootWithLoggedOnUsers.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoAutoRebootWithLoggedOnUsers.Location = New System.Drawing.Point(34, 85)
        Me.chkNoAutoRebootWithLoggedOnUsers.Name = "chkNoAutoRebootWithLoggedOnUsers"
        Me.chkNoAutoRebootWithLoggedOnUsers.Size = New System.Drawing.Size(230, 20)
        Me.chkNoAutoRebootWithLoggedOnUsers.TabIndex = 83
        Me.chkNoAutoRebootWithLoggedOnUsers.Text = "Disable automatic restart after update"
        Me.ToolTip1.SetToolTip(Me.chkNoAutoRebootWithLoggedOnUsers, resources.GetString("chkNoAutoRebootWithLoggedOnUsers.ToolTip"))
        '
        'nudRebootRelaunchTimeout
        '
        Me.nudRebootRelaunchTimeout.Enabled = False
        Me.nudRebootRelaunchTimeout.Location = New System.Drawing.Point(282, 113)
        Me.nudRebootRelaunchTimeout.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.nudRebootRelaunchTimeout.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRebootRelaunchTimeout.Name = "nudRebootRelaunchTimeout"
        Me.nudRebootRelaunchTimeout.Size = New System.Drawing.Size(62, 23)
        Me.nudRebootRelaunchTimeout.TabIndex = 81
        Me.nudRebootRelaunchTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.nudRebootRelaunchTimeout, "After Windows updated, system will prompt for a scheduled restart interval, so" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "work or games will be interrupted ofte" & _
        "n. Here you can change the prompting interval.")
        Me.nudRebootRelaunchTimeout.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'chkDisableWindowsUpdateAccess
        '
        Me.chkDisableWindowsUpdateAccess.AutoSize = True
        Me.chkDisableWindowsUpdateAccess.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableWindowsUpdateAccess.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableWindowsUpdateAccess.Location = New System.Drawing.Point(34, 55)
        Me.chkDisableWindowsUpdateAccess.Name = "chkDisableWindowsUpdateAccess"
        Me.chkDisableWindowsUpdateAccess.Size = New System.Drawing.Size(274, 20)
        Me.chkDisableWindowsUpdateAccess.TabIndex = 67
        Me.chkDisableWindowsUpdateAccess.Text = "Disable access to the Windows Update feature"
        Me.ToolTip1.SetToolTip(Me.chkDisableWindowsUpdateAccess, "This setting disable users to visit the Windows Update feature and connect to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Windows Update web site.")
        '
        'chkICQAutoUpdate
        '
        Me.chkICQAutoUpdate.AutoSize = True
        Me.chkICQAutoUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkICQAutoUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkICQAutoUpdate.Location = New System.Drawing.Point(34, 145)
        Me.chkICQAutoUpdate.Name = "chkICQAutoUpdate"
        Me.chkICQAutoUpdate.Size = New System.Drawing.Size(163, 20)
        Me.chkICQAutoUpdate.TabIndex = 79
        Me.chkICQAutoUpdate.Text = "Disable ICQ Auto Update"
        Me.ToolTip1.SetToolTip(Me.chkICQAutoUpdate, resources.GetString("chkICQAutoUpdate.ToolTip"))
        '
        'chkUpdates
        '
        Me.chkUpdates.AutoSize = True
        Me.chkUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUpdates.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUpdates.Location = New System.Drawing.Point(34, 25)
        Me.chkUpdates.Name = "chkUpdates"
        Me.chkUpdates.Size = New System.Drawing.Size(185, 20)
        Me.chkUpdates.TabIndex = 68
        Me.chkUpdates.Text = "Disable Auto Updates Service"
        Me.ToolTip1.SetToolTip(Me.chkUpdates, "This tweak disable to load system update download and install when windows start" & _
        ".")
        '
        'chkNoChangingWallPaper
        '
        Me.chkNoChangingWallPaper.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoChangingWallPaper.Location = New System.Drawing.Point(300, 21)
        Me.chkNoChangingWallPaper.Name = "chkNoChangingWallPaper"
        Me.chkNoChangingWallPaper.Size = New System.Drawing.Size(245, 20)
        Me.chkNoChangingWallPaper.TabIndex = 63
        Me.chkNoChangingWallPaper.Text = "Prevent changing Desktop Background"
        Me.ToolTip1.SetToolTip(Me.chkNoChangingWallPaper, resources.GetString("chkNoChangingWallPaper.ToolTip"))
        '
        'BtnRestoreSysSecurity
        '
        Me.BtnRestoreSysSecurity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnRestoreSysSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnRestoreSysSecurity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnRestoreSysSecurity.Location = New System.Drawing.Point(391, 430)
        Me.BtnRestoreSysSecurity.Name = "BtnRestoreSysSecurity"
        Me.BtnRestoreSysSecurity.Size = New System.Drawing.Size(93, 26)
        Me.BtnRestoreSysSecurity.TabIndex = 87
        Me.BtnRestoreSysSecurity.Text = "Restore"
        '
        'BtnSaveSysSecurity
        '
        Me.BtnSaveSysSecurity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSaveSysSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSaveSysSecurity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSaveSysSecurity.Location = New System.Drawing.Point(488, 430)
        Me.BtnSaveSysSecurity.Name = "BtnSaveSysSecurity"
        Me.BtnSaveSysSecurity.Size = New System.Drawing.Size(93, 26)
        Me.BtnSaveSysSecurity.TabIndex = 88
        Me.BtnSaveSysSecurity.Text = "Save"
        '
        'TCSecurity
        '
        Me.TCSecurity.CanReorderTabs = True
        Me.TCSecurity.Controls.Add(Me.TabControlPanel1)
        Me.TCSecurity.Controls.Add(Me.TabControlPanel2)
        Me.TCSecurity.Controls.Add(Me.TabControlPanel3)
        Me.TCSecurity.Controls.Add(Me.TabControlPanel4)
        Me.TCSecurity.Controls.Add(Me.TabControlPanel5)
        Me.TCSecurity.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCSecurity.Location = New System.Drawing.Point(0, 0)
        Me.TCSecurity.Name = "TCSecurity"
        Me.TCSecurity.SelectedTabFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TCSecurity.SelectedTabIndex = 0
        Me.TCSecurity.Size = New System.Drawing.Size(589, 423)
        Me.TCSecurity.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Document
        Me.TCSecurity.TabIndex = 90
        Me.TCSecurity.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TCSecurity.Tabs.Add(Me.TISystem)
        Me.TCSecurity.Tabs.Add(Me.TIComponent)
        Me.TCSecurity.Tabs.Add(Me.TIUAC)
        Me.TCSecurity.Tabs.Add(Me.TILogin)
        Me.TCSecurity.Tabs.Add(Me.TIUpdateErrorReport)
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.panSystemSecurity)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TISystem
        '
        'panSystemSecurity
        '
        Me.panSystemSecurity.BackColor = System.Drawing.SystemColors.Window
        Me.panSystemSecurity.Controls.Add(Me.GBVisualization)
        Me.panSystemSecurity.Controls.Add(Me.gbExplorer)
        Me.panSystemSecurity.Controls.Add(Me.gbSys)
        Me.panSystemSecurity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSystemSecurity.Location = New System.Drawing.Point(1, 1)
        Me.panSystemSecurity.Name = "panSystemSecurity"
        Me.panSystemSecurity.Size = New System.Drawing.Size(587, 388)
        Me.panSystemSecurity.TabIndex = 1
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(10, 435)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 85
        Me.PictureBox4.TabStop = False
        '
        'llAutoPlay
        '
        Me.llAutoPlay.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llAutoPlay.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llAutoPlay.Location = New System.Drawing.Point(32, 433)
        Me.llAutoPlay.Name = "llAutoPlay"
        Me.llAutoPlay.Size = New System.Drawing.Size(149, 19)
        Me.llAutoPlay.TabIndex = 84
        Me.llAutoPlay.TabStop = True
        Me.llAutoPlay.Text = "Adjust Auto Play"
        Me.llAutoPlay.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gbExplorer
        '
        Me.gbExplorer.Controls.Add(Me.chkNoViewContextMenu)
        Me.gbExplorer.Controls.Add(Me.chkNoSecurityTab)
        Me.gbExplorer.Controls.Add(Me.chkNoFolderOptions)
        Me.gbExplorer.Controls.Add(Me.chkNoShowAllHiddenFile)
        Me.gbExplorer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbExplorer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbExplorer.Location = New System.Drawing.Point(16, 213)
        Me.gbExplorer.Name = "gbExplorer"
        Me.gbExplorer.Size = New System.Drawing.Size(555, 69)
        Me.gbExplorer.TabIndex = 83
        Me.gbExplorer.TabStop = False
        Me.gbExplorer.Text = "Settings for Explorer"
        '
        'gbSys
        '
        Me.gbSys.Controls.Add(Me.cboDisableSystemKeys)
        Me.gbSys.Controls.Add(Me.chkLowRiskFileTypes)
        Me.gbSys.Controls.Add(Me.chkTurnOffUserInstalledGadgets)
        Me.gbSys.Controls.Add(Me.chkDisableMSI)
        Me.gbSys.Controls.Add(Me.chkNtfsDisableCompression)
        Me.gbSys.Controls.Add(Me.chkNoWinKeys)
        Me.gbSys.Controls.Add(Me.chkNtfsDisableEncryption)
        Me.gbSys.Controls.Add(Me.chkDisableSystemKeys)
        Me.gbSys.Controls.Add(Me.chkRestrictToPermittedSnapins)
        Me.gbSys.Controls.Add(Me.chkDisableConfig)
        Me.gbSys.Controls.Add(Me.chkIgnoreShiftOveride)
        Me.gbSys.Controls.Add(Me.chkDisableCMDAndBAT)
        Me.gbSys.Controls.Add(Me.chkNoRegFile)
        Me.gbSys.Controls.Add(Me.chkClearPageFileAtShutdown)
        Me.gbSys.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbSys.ForeColor = System.Drawing.SystemColors.ControlText
        Me.gbSys.Location = New System.Drawing.Point(16, 7)
        Me.gbSys.Name = "gbSys"
        Me.gbSys.Size = New System.Drawing.Size(555, 203)
        Me.gbSys.TabIndex = 82
        Me.gbSys.TabStop = False
        Me.gbSys.Text = "System Restriction"
        '
        'cboDisableSystemKeys
        '
        Me.cboDisableSystemKeys.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDisableSystemKeys.Enabled = False
        Me.cboDisableSystemKeys.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboDisableSystemKeys.FormattingEnabled = True
        Me.cboDisableSystemKeys.Location = New System.Drawing.Point(142, 172)
        Me.cboDisableSystemKeys.Name = "cboDisableSystemKeys"
        Me.cboDisableSystemKeys.Size = New System.Drawing.Size(125, 23)
        Me.cboDisableSystemKeys.TabIndex = 185
        '
        'TISystem
        '
        Me.TISystem.AttachedControl = Me.TabControlPanel1
        Me.TISystem.Image = CType(resources.GetObject("TISystem.Image"), System.Drawing.Image)
        Me.TISystem.Name = "TISystem"
        Me.TISystem.Text = "System"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.PanSystemComponent)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TIComponent
        '
        'PanSystemComponent
        '
        Me.PanSystemComponent.BackColor = System.Drawing.SystemColors.Window
        Me.PanSystemComponent.Controls.Add(Me.chkDisableSR)
        Me.PanSystemComponent.Controls.Add(Me.PictureBox3)
        Me.PanSystemComponent.Controls.Add(Me.chkDisableUAR)
        Me.PanSystemComponent.Controls.Add(Me.chkTurnOffSideShow)
        Me.PanSystemComponent.Controls.Add(Me.chkDisableAntiSpyware)
        Me.PanSystemComponent.Controls.Add(Me.chkNoMobilityCenter)
        Me.PanSystemComponent.Controls.Add(Me.chkDisableHibernate)
        Me.PanSystemComponent.Controls.Add(Me.chkNoWindowsFeatures)
        Me.PanSystemComponent.Controls.Add(Me.chkDisableBackupUI)
        Me.PanSystemComponent.Controls.Add(Me.chkDisableTaskMgr)
        Me.PanSystemComponent.Controls.Add(Me.chkDisableRegistryTools)
        Me.PanSystemComponent.Controls.Add(Me.chkNoCDBurning)
        Me.PanSystemComponent.Controls.Add(Me.llTurnOnOffFeatures)
        Me.PanSystemComponent.Controls.Add(Me.chkTurnOffSidebar)
        Me.PanSystemComponent.Controls.Add(Me.chkSoundrec)
        Me.PanSystemComponent.Controls.Add(Me.chkMediaCenter)
        Me.PanSystemComponent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanSystemComponent.Location = New System.Drawing.Point(1, 1)
        Me.PanSystemComponent.Name = "PanSystemComponent"
        Me.PanSystemComponent.Size = New System.Drawing.Size(587, 388)
        Me.PanSystemComponent.TabIndex = 1
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(20, 359)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 149
        Me.PictureBox3.TabStop = False
        '
        'TIComponent
        '
        Me.TIComponent.AttachedControl = Me.TabControlPanel2
        Me.TIComponent.Image = CType(resources.GetObject("TIComponent.Image"), System.Drawing.Image)
        Me.TIComponent.Name = "TIComponent"
        Me.TIComponent.Text = "System Component"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.panUAC)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TIUAC
        '
        'panUAC
        '
        Me.panUAC.BackColor = System.Drawing.SystemColors.Window
        Me.panUAC.Controls.Add(Me.llCompatibleManager)
        Me.panUAC.Controls.Add(Me.chkDisableUAC)
        Me.panUAC.Controls.Add(Me.grbUAC)
        Me.panUAC.Controls.Add(Me.PictureBox2)
        Me.panUAC.Controls.Add(Me.lblUACDesc)
        Me.panUAC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panUAC.Location = New System.Drawing.Point(1, 1)
        Me.panUAC.Name = "panUAC"
        Me.panUAC.Size = New System.Drawing.Size(587, 388)
        Me.panUAC.TabIndex = 1
        '
        'llCompatibleManager
        '
        Me.llCompatibleManager.AutoSize = True
        Me.llCompatibleManager.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llCompatibleManager.Location = New System.Drawing.Point(432, 362)
        Me.llCompatibleManager.Name = "llCompatibleManager"
        Me.llCompatibleManager.Size = New System.Drawing.Size(129, 15)
        Me.llCompatibleManager.TabIndex = 107
        Me.llCompatibleManager.TabStop = True
        Me.llCompatibleManager.Text = "Compatibility Manager"
        '
        'grbUAC
        '
        Me.grbUAC.Controls.Add(Me.chkConsentPromptBehaviorAdmin)
        Me.grbUAC.Controls.Add(Me.chkDisableEnableInstallerDetection)
        Me.grbUAC.Controls.Add(Me.chkPromptOnSecureDesktop)
        Me.grbUAC.Controls.Add(Me.btnWindowsUACSettings)
        Me.grbUAC.Location = New System.Drawing.Point(23, 88)
        Me.grbUAC.Name = "grbUAC"
        Me.grbUAC.Size = New System.Drawing.Size(541, 258)
        Me.grbUAC.TabIndex = 105
        Me.grbUAC.TabStop = False
        '
        'btnWindowsUACSettings
        '
        Me.btnWindowsUACSettings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnWindowsUACSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWindowsUACSettings.Image = CType(resources.GetObject("btnWindowsUACSettings.Image"), System.Drawing.Image)
        Me.btnWindowsUACSettings.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWindowsUACSettings.Location = New System.Drawing.Point(76, 198)
        Me.btnWindowsUACSettings.Name = "btnWindowsUACSettings"
        Me.btnWindowsUACSettings.Size = New System.Drawing.Size(388, 32)
        Me.btnWindowsUACSettings.TabIndex = 95
        Me.btnWindowsUACSettings.Text = "Start Windows User Account Control (UAC) settings"
        Me.btnWindowsUACSettings.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(13, 16)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 103
        Me.PictureBox2.TabStop = False
        '
        'lblUACDesc
        '
        Me.lblUACDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUACDesc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblUACDesc.Location = New System.Drawing.Point(71, 18)
        Me.lblUACDesc.Name = "lblUACDesc"
        Me.lblUACDesc.Size = New System.Drawing.Size(487, 62)
        Me.lblUACDesc.TabIndex = 102
        Me.lblUACDesc.Text = resources.GetString("lblUACDesc.Text")
        '
        'TIUAC
        '
        Me.TIUAC.AttachedControl = Me.TabControlPanel3
        Me.TIUAC.Image = CType(resources.GetObject("TIUAC.Image"), System.Drawing.Image)
        Me.TIUAC.Name = "TIUAC"
        Me.TIUAC.Text = "UAC"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.panLogon)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TILogin
        '
        'panLogon
        '
        Me.panLogon.AutoSize = True
        Me.panLogon.BackColor = System.Drawing.SystemColors.Window
        Me.panLogon.Controls.Add(Me.cboDontDisplayLockedUserId)
        Me.panLogon.Controls.Add(Me.chkDontDisplayLockedUserId)
        Me.panLogon.Controls.Add(Me.PictureBox1)
        Me.panLogon.Controls.Add(Me.nudAccountLockoutThreshold)
        Me.panLogon.Controls.Add(Me.chkAccountLockoutThreshold)
        Me.panLogon.Controls.Add(Me.chkHideUser)
        Me.panLogon.Controls.Add(Me.cbcbHideUser)
        Me.panLogon.Controls.Add(Me.chkEnableDisableCAD)
        Me.panLogon.Controls.Add(Me.chkDisplayLastLogonInfo)
        Me.panLogon.Controls.Add(Me.chkDisableShutdownWithoutLogon)
        Me.panLogon.Controls.Add(Me.cboAdministrator)
        Me.panLogon.Controls.Add(Me.chkAdministrator)
        Me.panLogon.Controls.Add(Me.chkScreenSaverIsSecure)
        Me.panLogon.Controls.Add(Me.llSyskey)
        Me.panLogon.Controls.Add(Me.GroupBox1)
        Me.panLogon.Controls.Add(Me.chkDontDisplayLastUserName)
        Me.panLogon.Controls.Add(Me.GroupBox3)
        Me.panLogon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panLogon.Location = New System.Drawing.Point(1, 1)
        Me.panLogon.Name = "panLogon"
        Me.panLogon.Size = New System.Drawing.Size(587, 388)
        Me.panLogon.TabIndex = 2
        '
        'cboDontDisplayLockedUserId
        '
        Me.cboDontDisplayLockedUserId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDontDisplayLockedUserId.Enabled = False
        Me.cboDontDisplayLockedUserId.FormattingEnabled = True
        Me.cboDontDisplayLockedUserId.Location = New System.Drawing.Point(108, 239)
        Me.cboDontDisplayLockedUserId.Name = "cboDontDisplayLockedUserId"
        Me.cboDontDisplayLockedUserId.Size = New System.Drawing.Size(190, 23)
        Me.cboDontDisplayLockedUserId.TabIndex = 201
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(19, 361)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 199
        Me.PictureBox1.TabStop = False
        '
        'nudAccountLockoutThreshold
        '
        Me.nudAccountLockoutThreshold.Enabled = False
        Me.nudAccountLockoutThreshold.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudAccountLockoutThreshold.Location = New System.Drawing.Point(503, 298)
        Me.nudAccountLockoutThreshold.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.nudAccountLockoutThreshold.Name = "nudAccountLockoutThreshold"
        Me.nudAccountLockoutThreshold.Size = New System.Drawing.Size(48, 23)
        Me.nudAccountLockoutThreshold.TabIndex = 198
        Me.nudAccountLockoutThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbcbHideUser
        '
        CheckBoxProperties1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbcbHideUser.CheckBoxProperties = CheckBoxProperties1
        Me.cbcbHideUser.DisplayMemberSingleItem = ""
        Me.cbcbHideUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcbHideUser.Enabled = False
        Me.cbcbHideUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbcbHideUser.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cbcbHideUser.FormattingEnabled = True
        Me.cbcbHideUser.Location = New System.Drawing.Point(140, 208)
        Me.cbcbHideUser.Name = "cbcbHideUser"
        Me.cbcbHideUser.Size = New System.Drawing.Size(158, 23)
        Me.cbcbHideUser.TabIndex = 195
        '
        'cboAdministrator
        '
        Me.cboAdministrator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdministrator.Enabled = False
        Me.cboAdministrator.FormattingEnabled = True
        Me.cboAdministrator.Location = New System.Drawing.Point(197, 268)
        Me.cboAdministrator.Name = "cboAdministrator"
        Me.cboAdministrator.Size = New System.Drawing.Size(101, 23)
        Me.cboAdministrator.TabIndex = 86
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblMessage)
        Me.GroupBox1.Controls.Add(Me.txtLegalNoticeText)
        Me.GroupBox1.Controls.Add(Me.lblTitle)
        Me.GroupBox1.Controls.Add(Me.txtLegalNoticeCaption)
        Me.GroupBox1.Controls.Add(Me.chkWinlogonLegalNotice)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(11, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(564, 58)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        '
        'lblMessage
        '
        Me.lblMessage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMessage.Location = New System.Drawing.Point(282, 27)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(58, 15)
        Me.lblMessage.TabIndex = 42
        Me.lblMessage.Text = "Messages"
        '
        'txtLegalNoticeText
        '
        Me.txtLegalNoticeText.Enabled = False
        Me.txtLegalNoticeText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLegalNoticeText.Location = New System.Drawing.Point(344, 23)
        Me.txtLegalNoticeText.Name = "txtLegalNoticeText"
        Me.txtLegalNoticeText.Size = New System.Drawing.Size(205, 23)
        Me.txtLegalNoticeText.TabIndex = 7
        '
        'lblTitle
        '
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(17, 28)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(30, 15)
        Me.lblTitle.TabIndex = 40
        Me.lblTitle.Text = "Title"
        '
        'txtLegalNoticeCaption
        '
        Me.txtLegalNoticeCaption.Enabled = False
        Me.txtLegalNoticeCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtLegalNoticeCaption.Location = New System.Drawing.Point(50, 24)
        Me.txtLegalNoticeCaption.Name = "txtLegalNoticeCaption"
        Me.txtLegalNoticeCaption.Size = New System.Drawing.Size(205, 23)
        Me.txtLegalNoticeCaption.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtDefaultDomainName)
        Me.GroupBox3.Controls.Add(Me.lblDomainName)
        Me.GroupBox3.Controls.Add(Me.chkIgnoreShiftOverride)
        Me.GroupBox3.Controls.Add(Me.chkForceAutoLogon)
        Me.GroupBox3.Controls.Add(Me.btnViewPWD)
        Me.GroupBox3.Controls.Add(Me.txtDefaultPassword)
        Me.GroupBox3.Controls.Add(Me.lblPassword)
        Me.GroupBox3.Controls.Add(Me.txtDefaultUserName)
        Me.GroupBox3.Controls.Add(Me.chkAutoAdminLogon)
        Me.GroupBox3.Controls.Add(Me.lblUserName)
        Me.GroupBox3.Controls.Add(Me.nudLogonCount)
        Me.GroupBox3.Controls.Add(Me.chkAutoLogonCount)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(11, 79)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(564, 123)
        Me.GroupBox3.TabIndex = 65
        Me.GroupBox3.TabStop = False
        '
        'lblDomainName
        '
        Me.lblDomainName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDomainName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDomainName.Location = New System.Drawing.Point(11, 30)
        Me.lblDomainName.Name = "lblDomainName"
        Me.lblDomainName.Size = New System.Drawing.Size(84, 15)
        Me.lblDomainName.TabIndex = 85
        Me.lblDomainName.Text = "Domain Name"
        '
        'btnViewPWD
        '
        Me.btnViewPWD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewPWD.Enabled = False
        Me.btnViewPWD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnViewPWD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnViewPWD.Location = New System.Drawing.Point(235, 87)
        Me.btnViewPWD.Name = "btnViewPWD"
        Me.btnViewPWD.Size = New System.Drawing.Size(57, 25)
        Me.btnViewPWD.TabIndex = 79
        Me.btnViewPWD.Text = "View"
        '
        'txtDefaultPassword
        '
        Me.txtDefaultPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDefaultPassword.Location = New System.Drawing.Point(100, 87)
        Me.txtDefaultPassword.Name = "txtDefaultPassword"
        Me.txtDefaultPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDefaultPassword.Size = New System.Drawing.Size(129, 23)
        Me.txtDefaultPassword.TabIndex = 3
        Me.txtDefaultPassword.UseSystemPasswordChar = True
        '
        'lblPassword
        '
        Me.lblPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPassword.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPassword.Location = New System.Drawing.Point(38, 88)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(57, 15)
        Me.lblPassword.TabIndex = 24
        Me.lblPassword.Text = "Password"
        '
        'txtDefaultUserName
        '
        Me.txtDefaultUserName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDefaultUserName.Location = New System.Drawing.Point(100, 57)
        Me.txtDefaultUserName.Name = "txtDefaultUserName"
        Me.txtDefaultUserName.Size = New System.Drawing.Size(192, 23)
        Me.txtDefaultUserName.TabIndex = 2
        '
        'chkAutoAdminLogon
        '
        Me.chkAutoAdminLogon.AutoSize = True
        Me.chkAutoAdminLogon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoAdminLogon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoAdminLogon.Location = New System.Drawing.Point(17, -1)
        Me.chkAutoAdminLogon.Name = "chkAutoAdminLogon"
        Me.chkAutoAdminLogon.Size = New System.Drawing.Size(212, 20)
        Me.chkAutoAdminLogon.TabIndex = 1
        Me.chkAutoAdminLogon.Text = "Enable Auto Admin Logon feature"
        '
        'lblUserName
        '
        Me.lblUserName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUserName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUserName.Location = New System.Drawing.Point(30, 56)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(65, 15)
        Me.lblUserName.TabIndex = 21
        Me.lblUserName.Text = "User Name"
        '
        'nudLogonCount
        '
        Me.nudLogonCount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudLogonCount.Enabled = False
        Me.nudLogonCount.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudLogonCount.Location = New System.Drawing.Point(462, 87)
        Me.nudLogonCount.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudLogonCount.Name = "nudLogonCount"
        Me.nudLogonCount.Size = New System.Drawing.Size(47, 23)
        Me.nudLogonCount.TabIndex = 74
        Me.nudLogonCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudLogonCount.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TILogin
        '
        Me.TILogin.AttachedControl = Me.TabControlPanel4
        Me.TILogin.Image = CType(resources.GetObject("TILogin.Image"), System.Drawing.Image)
        Me.TILogin.Name = "TILogin"
        Me.TILogin.Text = "Log in"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.panErrorReportUpgrade)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.TIUpdateErrorReport
        '
        'panErrorReportUpgrade
        '
        Me.panErrorReportUpgrade.BackColor = System.Drawing.SystemColors.Window
        Me.panErrorReportUpgrade.Controls.Add(Me.grbErrorReport)
        Me.panErrorReportUpgrade.Controls.Add(Me.grbUpdate)
        Me.panErrorReportUpgrade.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panErrorReportUpgrade.Location = New System.Drawing.Point(1, 1)
        Me.panErrorReportUpgrade.Name = "panErrorReportUpgrade"
        Me.panErrorReportUpgrade.Size = New System.Drawing.Size(587, 388)
        Me.panErrorReportUpgrade.TabIndex = 2
        '
        'grbErrorReport
        '
        Me.grbErrorReport.Controls.Add(Me.chkIEWatsonDisabled)
        Me.grbErrorReport.Controls.Add(Me.chkOffice2003Report)
        Me.grbErrorReport.Controls.Add(Me.chkOfficeXPReport)
        Me.grbErrorReport.Controls.Add(Me.chkERSvc)
        Me.grbErrorReport.Controls.Add(Me.chkDisableErrorReport)
        Me.grbErrorReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbErrorReport.Location = New System.Drawing.Point(12, 229)
        Me.grbErrorReport.Name = "grbErrorReport"
        Me.grbErrorReport.Size = New System.Drawing.Size(562, 111)
        Me.grbErrorReport.TabIndex = 131
        Me.grbErrorReport.TabStop = False
        Me.grbErrorReport.Text = "Error Report settings"
        '
        'grbUpdate
        '
        Me.grbUpdate.Controls.Add(Me.chkNoAUShutdownOption)
        Me.grbUpdate.Controls.Add(Me.chkRebootRelaunchTimeout)
        Me.grbUpdate.Controls.Add(Me.chkNoAutoRebootWithLoggedOnUsers)
        Me.grbUpdate.Controls.Add(Me.lblMinutes)
        Me.grbUpdate.Controls.Add(Me.nudRebootRelaunchTimeout)
        Me.grbUpdate.Controls.Add(Me.chkDisableWindowsUpdateAccess)
        Me.grbUpdate.Controls.Add(Me.chkICQAutoUpdate)
        Me.grbUpdate.Controls.Add(Me.chkUpdates)
        Me.grbUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbUpdate.Location = New System.Drawing.Point(12, 13)
        Me.grbUpdate.Name = "grbUpdate"
        Me.grbUpdate.Size = New System.Drawing.Size(562, 207)
        Me.grbUpdate.TabIndex = 130
        Me.grbUpdate.TabStop = False
        Me.grbUpdate.Text = "Update settings"
        '
        'lblMinutes
        '
        Me.lblMinutes.AutoSize = True
        Me.lblMinutes.Location = New System.Drawing.Point(350, 117)
        Me.lblMinutes.Name = "lblMinutes"
        Me.lblMinutes.Size = New System.Drawing.Size(50, 15)
        Me.lblMinutes.TabIndex = 82
        Me.lblMinutes.Text = "minutes"
        '
        'TIUpdateErrorReport
        '
        Me.TIUpdateErrorReport.AttachedControl = Me.TabControlPanel5
        Me.TIUpdateErrorReport.Image = CType(resources.GetObject("TIUpdateErrorReport.Image"), System.Drawing.Image)
        Me.TIUpdateErrorReport.Name = "TIUpdateErrorReport"
        Me.TIUpdateErrorReport.Text = "Update and Error Report"
        '
        'GBVisualization
        '
        Me.GBVisualization.Controls.Add(Me.chkNoDispScrSavPage)
        Me.GBVisualization.Controls.Add(Me.chkNoChangingSoundScheme)
        Me.GBVisualization.Controls.Add(Me.chkNoThemesTab)
        Me.GBVisualization.Controls.Add(Me.chkNoChangingWallPaper)
        Me.GBVisualization.Controls.Add(Me.chkNoDispAppearancePage)
        Me.GBVisualization.Location = New System.Drawing.Point(16, 285)
        Me.GBVisualization.Name = "GBVisualization"
        Me.GBVisualization.Size = New System.Drawing.Size(555, 95)
        Me.GBVisualization.TabIndex = 84
        Me.GBVisualization.TabStop = False
        Me.GBVisualization.Text = "Visualization and Sound"
        '
        'chkNoThemesTab
        '
        Me.chkNoThemesTab.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoThemesTab.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoThemesTab.Location = New System.Drawing.Point(14, 21)
        Me.chkNoThemesTab.Name = "chkNoThemesTab"
        Me.chkNoThemesTab.Size = New System.Drawing.Size(253, 20)
        Me.chkNoThemesTab.TabIndex = 15
        Me.chkNoThemesTab.Text = "Disable changing Themes"
        Me.ToolTip1.SetToolTip(Me.chkNoThemesTab, "The tweak prevents the user from selecting other themes in personality settings. ")
        '
        'chkNoChangingSoundScheme
        '
        Me.chkNoChangingSoundScheme.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoChangingSoundScheme.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoChangingSoundScheme.Location = New System.Drawing.Point(300, 45)
        Me.chkNoChangingSoundScheme.Name = "chkNoChangingSoundScheme"
        Me.chkNoChangingSoundScheme.Size = New System.Drawing.Size(244, 20)
        Me.chkNoChangingSoundScheme.TabIndex = 64
        Me.chkNoChangingSoundScheme.Text = "Disable changing Sound Theme"
        Me.ToolTip1.SetToolTip(Me.chkNoChangingSoundScheme, "The tweak prevents the user from changing sound theme in personality settings. ")
        '
        'chkNoDispScrSavPage
        '
        Me.chkNoDispScrSavPage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoDispScrSavPage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoDispScrSavPage.Location = New System.Drawing.Point(14, 69)
        Me.chkNoDispScrSavPage.Name = "chkNoDispScrSavPage"
        Me.chkNoDispScrSavPage.Size = New System.Drawing.Size(247, 20)
        Me.chkNoDispScrSavPage.TabIndex = 65
        Me.chkNoDispScrSavPage.Text = "Disable changing Screen Saver"
        Me.ToolTip1.SetToolTip(Me.chkNoDispScrSavPage, "The tweak prevents the user from changing screen saver in personality settings. ")
        '
        'frmSysSecurity
        '
        Me.AcceptButton = Me.BtnSaveSysSecurity
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.TCSecurity)
        Me.Controls.Add(Me.llAutoPlay)
        Me.Controls.Add(Me.BtnRestoreSysSecurity)
        Me.Controls.Add(Me.BtnSaveSysSecurity)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSysSecurity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        DirectCast(nudRebootRelaunchTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(TCSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCSecurity.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.panSystemSecurity.ResumeLayout(False)
        DirectCast(PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        gbExplorer.ResumeLayout(False)
        gbSys.ResumeLayout(False)
        TabControlPanel2.ResumeLayout(False)
        Me.PanSystemComponent.ResumeLayout(False)
        Me.PanSystemComponent.PerformLayout()
        DirectCast(PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        TabControlPanel3.ResumeLayout(False)
        Me.panUAC.ResumeLayout(False)
        Me.panUAC.PerformLayout()
        grbUAC.ResumeLayout(False)
        grbUAC.PerformLayout()
        DirectCast(PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        TabControlPanel4.ResumeLayout(False)
        TabControlPanel4.PerformLayout()
        Me.panLogon.ResumeLayout(False)
        Me.panLogon.PerformLayout()
        DirectCast(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(nudAccountLockoutThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        DirectCast(nudLogonCount, System.ComponentModel.ISupportInitialize).EndInit()
        TabControlPanel5.ResumeLayout(False)
        Me.panErrorReportUpgrade.ResumeLayout(False)
        grbErrorReport.ResumeLayout(False)
        grbUpdate.ResumeLayout(False)
        grbUpdate.PerformLayout()
        GBVisualization.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
