Namespace Windows_7_Manager
Partial Class frmSystemPersonality
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystemPersonality))
        Dim CheckBoxProperties30 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
        Dim CheckBoxProperties31 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
        Dim CheckBoxProperties32 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
        Dim CheckBoxProperties28 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
        Dim CheckBoxProperties29 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
        Dim CheckBoxProperties27 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove UserName", "", "1", "1"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Documents", "", "1", "1"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Pictures", "", "1", "1"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Music", "", "1", "1"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Videos", "", "0", "0"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Recent Items", "", "0", "0"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Games", "", "1", "1"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Favorites", "", "0", "0"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Computer", "", "1", "1"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Network", "", "0", "0"}, -1)
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Connect to", "", "0", "0"}, -1)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Control Panel", "", "1", "1"}, -1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Default Programs", "", "0", "1"}, -1)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Administrative Tools", "", "0", "0"}, -1)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Devices and Printers", "", "0", "1"}, -1)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Help and Support", "", "0", "1"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Run...", "", "0", "0"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove All Programs", "", "", ""}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Disable Switching User", "", "0", "0"}, -1)
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Remove Shut down", "", "", ""}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Disable Log Off", "", "", ""}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.SystemColors.Window, New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte)))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.panSystem = New System.Windows.Forms.Panel
        Me.grbSystem = New System.Windows.Forms.GroupBox
        Me.grpMouse = New System.Windows.Forms.GroupBox
        Me.chkInitialKeyboardIndicators = New System.Windows.Forms.CheckBox
        Me.CBInitialKeyboardIndicators = New System.Windows.Forms.ComboBox
        Me.chkMouseHoverTime = New System.Windows.Forms.CheckBox
        Me.CBMouseSensitivity = New System.Windows.Forms.ComboBox
        Me.nudMouseHoverTime = New System.Windows.Forms.NumericUpDown
        Me.lblMouseMS = New System.Windows.Forms.Label
        Me.chkWheelScrollLines = New System.Windows.Forms.CheckBox
        Me.chkMouseSensitivity = New System.Windows.Forms.CheckBox
        Me.nudWheelScrollLines = New System.Windows.Forms.NumericUpDown
        Me.CBWheelScrollLines = New System.Windows.Forms.ComboBox
        Me.chkCaretWidth = New System.Windows.Forms.CheckBox
        Me.nudCaretWidth = New System.Windows.Forms.NumericUpDown
        Me.picCaretWidth = New System.Windows.Forms.PictureBox
        Me.chkSearchOnly = New System.Windows.Forms.CheckBox
        Me.chkShowInfoTip = New System.Windows.Forms.CheckBox
        Me.chkUserDuckingPreference = New System.Windows.Forms.CheckBox
        Me.chkShowNonPresentDevices = New System.Windows.Forms.CheckBox
        Me.nudPaddedBorderWidth = New System.Windows.Forms.NumericUpDown
        Me.chkPaddedBorderWidth = New System.Windows.Forms.CheckBox
        Me.chkVerboseStatus = New System.Windows.Forms.CheckBox
        Me.grpOSInfo = New System.Windows.Forms.GroupBox
        Me.txtDefCompany = New System.Windows.Forms.TextBox
        Me.lblInstallCompany = New System.Windows.Forms.Label
        Me.txtDefName = New System.Windows.Forms.TextBox
        Me.lblInstallName = New System.Windows.Forms.Label
        Me.txtOSVer = New System.Windows.Forms.TextBox
        Me.txtOSBuildNumber = New System.Windows.Forms.TextBox
        Me.picOpenSetupPath = New System.Windows.Forms.PictureBox
        Me.txtSourcePath = New System.Windows.Forms.TextBox
        Me.txtRegisteredOrganization = New System.Windows.Forms.TextBox
        Me.txtRegisteredOwner = New System.Windows.Forms.TextBox
        Me.txtProductId = New System.Windows.Forms.TextBox
        Me.lblInstallPath = New System.Windows.Forms.Label
        Me.lblOrganization = New System.Windows.Forms.Label
        Me.lblOwner = New System.Windows.Forms.Label
        Me.lblProductID = New System.Windows.Forms.Label
        Me.lblBuildNumber = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.chkTurnOffNavPane = New System.Windows.Forms.CheckBox
        Me.chkTasksNoItemsSelected = New System.Windows.Forms.CheckBox
        Me.chkTasksItemsSelected = New System.Windows.Forms.CheckBox
        Me.chkAddControlPanelToComputer = New System.Windows.Forms.CheckBox
        Me.chkDisableThumbnails = New System.Windows.Forms.CheckBox
        Me.chkNoThumbnailCache = New System.Windows.Forms.CheckBox
        Me.chkDisableThumbnailsOnNetworkFolders = New System.Windows.Forms.CheckBox
        Me.chkThumbnailBorder = New System.Windows.Forms.CheckBox
        Me.chkDisableImageThumbnails = New System.Windows.Forms.CheckBox
        Me.chkNoStrCmpLogical = New System.Windows.Forms.CheckBox
        Me.llResetAllFolders = New System.Windows.Forms.LinkLabel
        Me.chkDisableAutoArrange = New System.Windows.Forms.CheckBox
        Me.chkShellNoRoam = New System.Windows.Forms.CheckBox
        Me.chkFolderType = New System.Windows.Forms.CheckBox
        Me.chkRemoveNavPaneItems = New System.Windows.Forms.CheckBox
        Me.chkNavPaneShowAllFolders = New System.Windows.Forms.CheckBox
        Me.chkNavPaneExpandToCurrentFolder = New System.Windows.Forms.CheckBox
        Me.chkNoInternetOpenWith = New System.Windows.Forms.CheckBox
        Me.chkShowCompColor = New System.Windows.Forms.CheckBox
        Me.chkStatusBarOther = New System.Windows.Forms.CheckBox
        Me.chkShowDriveLettersFirst = New System.Windows.Forms.CheckBox
        Me.chkAlwaysShowClassicMenu = New System.Windows.Forms.CheckBox
        Me.chkShowDrivesWithNoMedia = New System.Windows.Forms.CheckBox
        Me.chkShowFileExt = New System.Windows.Forms.CheckBox
        Me.chkShowHidden = New System.Windows.Forms.CheckBox
        Me.chkAutoCheckSelect = New System.Windows.Forms.CheckBox
        Me.chkDisableExplorerNavigationSound = New System.Windows.Forms.CheckBox
        Me.chkSeparateProcess = New System.Windows.Forms.CheckBox
        Me.chkPersistBrowsers = New System.Windows.Forms.CheckBox
        Me.chkAppendCompletion = New System.Windows.Forms.CheckBox
        Me.chkAltTabSettings = New System.Windows.Forms.CheckBox
        Me.chkNoWindowMinimizingShortcuts = New System.Windows.Forms.CheckBox
        Me.chkWindowArrangementActive = New System.Windows.Forms.CheckBox
        Me.chkLink = New System.Windows.Forms.CheckBox
        Me.chkNoIsShortcut = New System.Windows.Forms.CheckBox
        Me.chkPaintDesktopVersion = New System.Windows.Forms.CheckBox
        Me.chkNoDesktop = New System.Windows.Forms.CheckBox
        Me.chkStart_AutoCascade = New System.Windows.Forms.CheckBox
        Me.chkDisableStart_SortByName = New System.Windows.Forms.CheckBox
        Me.chkAddHibernate = New System.Windows.Forms.CheckBox
        Me.chkVideoToUser = New System.Windows.Forms.CheckBox
        Me.chkMusicToUser = New System.Windows.Forms.CheckBox
        Me.chkPictureToUser = New System.Windows.Forms.CheckBox
        Me.chkDocumentsToUser = New System.Windows.Forms.CheckBox
        Me.chkSearchExtensions = New System.Windows.Forms.CheckBox
        Me.chkNoStartMenuPinnedList = New System.Windows.Forms.CheckBox
        Me.chkStart_PowerButtonAction = New System.Windows.Forms.CheckBox
        Me.chkStart_MinMFU = New System.Windows.Forms.CheckBox
        Me.chkAddSearchInternetLinkInStartMenu = New System.Windows.Forms.CheckBox
        Me.chkStart_LargeMFUIcons = New System.Windows.Forms.CheckBox
        Me.chkNoSMBalloonTip = New System.Windows.Forms.CheckBox
        Me.chkDisableNotifyNewApps = New System.Windows.Forms.CheckBox
        Me.chkNoChangeStartMenu = New System.Windows.Forms.CheckBox
        Me.chkNoStartMenuMFUprogramsList = New System.Windows.Forms.CheckBox
        Me.chkForegroundLockTimeout = New System.Windows.Forms.CheckBox
        Me.chkForegroundFlashCount = New System.Windows.Forms.CheckBox
        Me.chkDisableTaskbarThumbnailPreview = New System.Windows.Forms.CheckBox
        Me.chkNumThumbnails = New System.Windows.Forms.CheckBox
        Me.chkExtendedUIHoverTime = New System.Windows.Forms.CheckBox
        Me.chkThumbSpacingYPx = New System.Windows.Forms.CheckBox
        Me.chkThumbSpacingXPx = New System.Windows.Forms.CheckBox
        Me.chkTaskbarThumbnailSize = New System.Windows.Forms.CheckBox
        Me.chkLastActiveClick = New System.Windows.Forms.CheckBox
        Me.chkTaskbarNoResize = New System.Windows.Forms.CheckBox
        Me.chkTaskbarNoRedock = New System.Windows.Forms.CheckBox
        Me.chkRemoveWLMIconFromTaskbar = New System.Windows.Forms.CheckBox
        Me.llExplorerTarget = New System.Windows.Forms.LinkLabel
        Me.chkNoTrayContextMenu = New System.Windows.Forms.CheckBox
        Me.chkLockTaskbar = New System.Windows.Forms.CheckBox
        Me.chkTaskbarGlomLevel = New System.Windows.Forms.CheckBox
        Me.chkNoToolbarsOnTaskbar = New System.Windows.Forms.CheckBox
        Me.chkTaskbarNoPinnedList = New System.Windows.Forms.CheckBox
        Me.chkTaskbarSmallIcons = New System.Windows.Forms.CheckBox
        Me.chkTaskbarLockAll = New System.Windows.Forms.CheckBox
        Me.chkStart_JumpListItems = New System.Windows.Forms.CheckBox
        Me.chkDisablePreviewDesktop = New System.Windows.Forms.CheckBox
        Me.chkDesktopLivePreviewHoverTime = New System.Windows.Forms.CheckBox
        Me.chkNoTrayItemsDisplay = New System.Windows.Forms.CheckBox
        Me.chkMessageDuration = New System.Windows.Forms.CheckBox
        Me.chkEnableAutoTray = New System.Windows.Forms.CheckBox
        Me.chkNoAutoTrayNotify = New System.Windows.Forms.CheckBox
        Me.chkHideClock = New System.Windows.Forms.CheckBox
        Me.chkTaskbarNoNotification = New System.Windows.Forms.CheckBox
        Me.chkMaterialGlass = New System.Windows.Forms.CheckBox
        Me.chkMultipleInvokePromptMinimum = New System.Windows.Forms.CheckBox
        Me.chkDisableNotificationIcon = New System.Windows.Forms.CheckBox
        Me.ILDesktopIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.btnRestoreCustomize = New System.Windows.Forms.Button
        Me.btnSaveCustomize = New System.Windows.Forms.Button
        Me.picMyXP = New System.Windows.Forms.PictureBox
        Me.OFDOEM = New System.Windows.Forms.OpenFileDialog
        Me.cmsDateFormat = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TCPersonality = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.panExplorer1 = New System.Windows.Forms.Panel
        Me.grpCommandBar = New System.Windows.Forms.GroupBox
        Me.CBCBTasksNoItemsSelected = New PresentationControls.CheckBoxComboBox
        Me.CBCBTasksItemsSelected = New PresentationControls.CheckBoxComboBox
        Me.CBCBComputerAdd = New PresentationControls.CheckBoxComboBox
        Me.grbDisableThumbnails = New System.Windows.Forms.GroupBox
        Me.CBThumbnailBorder = New System.Windows.Forms.ComboBox
        Me.grpFolderView = New System.Windows.Forms.GroupBox
        Me.lblTemplate = New System.Windows.Forms.Label
        Me.CBCBDisableAutoArrange = New PresentationControls.CheckBoxComboBox
        Me.CBFolderType = New System.Windows.Forms.ComboBox
        Me.grpNavigatePane = New System.Windows.Forms.GroupBox
        Me.CBCBRemoveNavPaneItems = New PresentationControls.CheckBoxComboBox
        Me.TIExplorer1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.panExplorer2 = New System.Windows.Forms.Panel
        Me.grpAppearance = New System.Windows.Forms.GroupBox
        Me.CBShowDriveLettersFirst = New System.Windows.Forms.ComboBox
        Me.TIExplorer2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanNotification = New System.Windows.Forms.Panel
        Me.grbAeroPeek = New System.Windows.Forms.GroupBox
        Me.nudDesktopLivePreviewHoverTime = New System.Windows.Forms.NumericUpDown
        Me.lblAeroMS = New System.Windows.Forms.Label
        Me.grbNotifyIcon = New System.Windows.Forms.GroupBox
        Me.CBCBDisableNotificationIcon = New PresentationControls.CheckBoxComboBox
        Me.lblSecond = New System.Windows.Forms.Label
        Me.nudMessageDuration = New System.Windows.Forms.NumericUpDown
        Me.grbTimeFormat = New System.Windows.Forms.GroupBox
        Me.lblDateFormat = New System.Windows.Forms.Label
        Me.btnAddDateFormat = New System.Windows.Forms.Button
        Me.txtDateFormat = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTimeFormat = New System.Windows.Forms.Label
        Me.lblWord = New System.Windows.Forms.Label
        Me.CBTimeFormat = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtTimeText = New System.Windows.Forms.TextBox
        Me.TINotification = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.panDesktop = New System.Windows.Forms.Panel
        Me.grpSystemIcon = New System.Windows.Forms.GroupBox
        Me.btnDeletUserDesktopIcon = New System.Windows.Forms.Button
        Me.livDesktopSystemIcon = New System.Windows.Forms.ListView
        Me.CHClassName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CHClassID = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CHDefault = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chkNoChangingWallPaper = New System.Windows.Forms.CheckBox
        Me.TIDesktop = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel
        Me.PanTaskbar = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.nudForegroundLockTimeout = New System.Windows.Forms.NumericUpDown
        Me.nudForegroundFlashCount = New System.Windows.Forms.NumericUpDown
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.grbThumbnailPreview = New System.Windows.Forms.GroupBox
        Me.nudNumThumbnails = New System.Windows.Forms.NumericUpDown
        Me.nudExtendedUIHoverTime = New System.Windows.Forms.NumericUpDown
        Me.nudThumbSpacingYPx = New System.Windows.Forms.NumericUpDown
        Me.lblYPix = New System.Windows.Forms.Label
        Me.nudThumbSpacingXPx = New System.Windows.Forms.NumericUpDown
        Me.lblXPix = New System.Windows.Forms.Label
        Me.nudTaskbarThumbnailSize = New System.Windows.Forms.NumericUpDown
        Me.lblWindowSizePix = New System.Windows.Forms.Label
        Me.lblThumDelayMS = New System.Windows.Forms.Label
        Me.CBTaskbarGlomLevel = New System.Windows.Forms.ComboBox
        Me.nudStart_JumpListItems = New System.Windows.Forms.NumericUpDown
        Me.TITaskBar = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.TISystem = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.panStartMenu = New System.Windows.Forms.Panel
        Me.grpOpenLibrary = New System.Windows.Forms.GroupBox
        Me.grpSMEntries = New System.Windows.Forms.GroupBox
        Me.livStartMenu = New System.Windows.Forms.ListView
        Me.CHName = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CHCurrentValue = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CHHaveSubItem = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.CHDefaultShownItem = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.chkShowSubItem = New System.Windows.Forms.CheckBox
        Me.CBSearchExtensions = New System.Windows.Forms.ComboBox
        Me.CBStart_PowerButtonAction = New System.Windows.Forms.ComboBox
        Me.nudStart_MinMFU = New System.Windows.Forms.NumericUpDown
        Me.grpMenuShowSpeed = New System.Windows.Forms.GroupBox
        Me.lblMenuSlow = New System.Windows.Forms.Label
        Me.lblMenuFast = New System.Windows.Forms.Label
        Me.trkbarMenuShowTime = New System.Windows.Forms.TrackBar
        Me.TIStartMenu = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.panSystem.SuspendLayout()
        Me.grbSystem.SuspendLayout()
        Me.grpMouse.SuspendLayout()
        CType(Me.nudMouseHoverTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWheelScrollLines, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudCaretWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCaretWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPaddedBorderWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOSInfo.SuspendLayout()
        CType(Me.picOpenSetupPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMyXP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCPersonality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCPersonality.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.panExplorer1.SuspendLayout()
        Me.grpCommandBar.SuspendLayout()
        Me.grbDisableThumbnails.SuspendLayout()
        Me.grpFolderView.SuspendLayout()
        Me.grpNavigatePane.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.panExplorer2.SuspendLayout()
        Me.grpAppearance.SuspendLayout()
        Me.TabControlPanel7.SuspendLayout()
        Me.PanNotification.SuspendLayout()
        Me.grbAeroPeek.SuspendLayout()
        CType(Me.nudDesktopLivePreviewHoverTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNotifyIcon.SuspendLayout()
        CType(Me.nudMessageDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbTimeFormat.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.panDesktop.SuspendLayout()
        Me.grpSystemIcon.SuspendLayout()
        Me.TabControlPanel6.SuspendLayout()
        Me.PanTaskbar.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudForegroundLockTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudForegroundFlashCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbThumbnailPreview.SuspendLayout()
        CType(Me.nudNumThumbnails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudExtendedUIHoverTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudThumbSpacingYPx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudThumbSpacingXPx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTaskbarThumbnailSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudStart_JumpListItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel1.SuspendLayout()
        Me.TabControlPanel5.SuspendLayout()
        Me.panStartMenu.SuspendLayout()
        Me.grpOpenLibrary.SuspendLayout()
        Me.grpSMEntries.SuspendLayout()
        CType(Me.nudStart_MinMFU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMenuShowSpeed.SuspendLayout()
        CType(Me.trkbarMenuShowTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        '
        'panSystem
        '
        Me.panSystem.BackColor = System.Drawing.SystemColors.Window
        Me.panSystem.Controls.Add(Me.grbSystem)
        Me.panSystem.Controls.Add(Me.grpOSInfo)
        Me.panSystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSystem.Location = New System.Drawing.Point(1, 1)
        Me.panSystem.Name = "panSystem"
        Me.panSystem.Size = New System.Drawing.Size(587, 388)
        Me.panSystem.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.panSystem, "This setting can change the thumbnail images size.")
        '
        'grbSystem
        '
        Me.grbSystem.Controls.Add(Me.grpMouse)
        Me.grbSystem.Controls.Add(Me.chkSearchOnly)
        Me.grbSystem.Controls.Add(Me.chkShowInfoTip)
        Me.grbSystem.Controls.Add(Me.chkUserDuckingPreference)
        Me.grbSystem.Controls.Add(Me.chkShowNonPresentDevices)
        Me.grbSystem.Controls.Add(Me.nudPaddedBorderWidth)
        Me.grbSystem.Controls.Add(Me.chkPaddedBorderWidth)
        Me.grbSystem.Controls.Add(Me.chkVerboseStatus)
        Me.grbSystem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbSystem.Location = New System.Drawing.Point(11, 6)
        Me.grbSystem.Name = "grbSystem"
        Me.grbSystem.Size = New System.Drawing.Size(564, 245)
        Me.grbSystem.TabIndex = 147
        Me.grbSystem.TabStop = False
        Me.grbSystem.Text = "System Personal Settings"
        '
        'grpMouse
        '
        Me.grpMouse.Controls.Add(Me.chkInitialKeyboardIndicators)
        Me.grpMouse.Controls.Add(Me.CBInitialKeyboardIndicators)
        Me.grpMouse.Controls.Add(Me.chkMouseHoverTime)
        Me.grpMouse.Controls.Add(Me.CBMouseSensitivity)
        Me.grpMouse.Controls.Add(Me.nudMouseHoverTime)
        Me.grpMouse.Controls.Add(Me.lblMouseMS)
        Me.grpMouse.Controls.Add(Me.chkWheelScrollLines)
        Me.grpMouse.Controls.Add(Me.chkMouseSensitivity)
        Me.grpMouse.Controls.Add(Me.nudWheelScrollLines)
        Me.grpMouse.Controls.Add(Me.CBWheelScrollLines)
        Me.grpMouse.Controls.Add(Me.chkCaretWidth)
        Me.grpMouse.Controls.Add(Me.nudCaretWidth)
        Me.grpMouse.Controls.Add(Me.picCaretWidth)
        Me.grpMouse.Location = New System.Drawing.Point(9, 101)
        Me.grpMouse.Name = "grpMouse"
        Me.grpMouse.Size = New System.Drawing.Size(547, 132)
        Me.grpMouse.TabIndex = 186
        Me.grpMouse.TabStop = False
        Me.grpMouse.Text = "Keyword and Mouse"
        '
        'chkInitialKeyboardIndicators
        '
        Me.chkInitialKeyboardIndicators.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkInitialKeyboardIndicators.Location = New System.Drawing.Point(21, 102)
        Me.chkInitialKeyboardIndicators.Name = "chkInitialKeyboardIndicators"
        Me.chkInitialKeyboardIndicators.Size = New System.Drawing.Size(207, 20)
        Me.chkInitialKeyboardIndicators.TabIndex = 186
        Me.chkInitialKeyboardIndicators.Text = "Keyboard numlock state at startup"
        Me.ToolTip1.SetToolTip(Me.chkInitialKeyboardIndicators, "Control the keyboard Num Lock, Caps Lock and Scroll Lock state at startup.")
        '
        'CBInitialKeyboardIndicators
        '
        Me.CBInitialKeyboardIndicators.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBInitialKeyboardIndicators.Enabled = False
        Me.CBInitialKeyboardIndicators.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBInitialKeyboardIndicators.FormattingEnabled = True
        Me.CBInitialKeyboardIndicators.Location = New System.Drawing.Point(232, 101)
        Me.CBInitialKeyboardIndicators.Name = "CBInitialKeyboardIndicators"
        Me.CBInitialKeyboardIndicators.Size = New System.Drawing.Size(244, 23)
        Me.CBInitialKeyboardIndicators.TabIndex = 187
        '
        'chkMouseHoverTime
        '
        Me.chkMouseHoverTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMouseHoverTime.Location = New System.Drawing.Point(21, 75)
        Me.chkMouseHoverTime.Name = "chkMouseHoverTime"
        Me.chkMouseHoverTime.Size = New System.Drawing.Size(312, 20)
        Me.chkMouseHoverTime.TabIndex = 163
        Me.chkMouseHoverTime.Text = "Change the mouse hover time before pop-up displays "
        Me.ToolTip1.SetToolTip(Me.chkMouseHoverTime, resources.GetString("chkMouseHoverTime.ToolTip"))
        '
        'CBMouseSensitivity
        '
        Me.CBMouseSensitivity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMouseSensitivity.Enabled = False
        Me.CBMouseSensitivity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBMouseSensitivity.FormattingEnabled = True
        Me.CBMouseSensitivity.Location = New System.Drawing.Point(439, 19)
        Me.CBMouseSensitivity.Name = "CBMouseSensitivity"
        Me.CBMouseSensitivity.Size = New System.Drawing.Size(95, 23)
        Me.CBMouseSensitivity.TabIndex = 185
        '
        'nudMouseHoverTime
        '
        Me.nudMouseHoverTime.Enabled = False
        Me.nudMouseHoverTime.Location = New System.Drawing.Point(336, 74)
        Me.nudMouseHoverTime.Maximum = New Decimal(New Integer() {4000, 0, 0, 0})
        Me.nudMouseHoverTime.Name = "nudMouseHoverTime"
        Me.nudMouseHoverTime.Size = New System.Drawing.Size(52, 23)
        Me.nudMouseHoverTime.TabIndex = 165
        Me.nudMouseHoverTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMouseHoverTime.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'lblMouseMS
        '
        Me.lblMouseMS.AutoSize = True
        Me.lblMouseMS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMouseMS.Location = New System.Drawing.Point(391, 77)
        Me.lblMouseMS.Name = "lblMouseMS"
        Me.lblMouseMS.Size = New System.Drawing.Size(23, 15)
        Me.lblMouseMS.TabIndex = 166
        Me.lblMouseMS.Text = "ms"
        '
        'chkWheelScrollLines
        '
        Me.chkWheelScrollLines.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWheelScrollLines.Location = New System.Drawing.Point(21, 48)
        Me.chkWheelScrollLines.Name = "chkWheelScrollLines"
        Me.chkWheelScrollLines.Size = New System.Drawing.Size(223, 20)
        Me.chkWheelScrollLines.TabIndex = 155
        Me.chkWheelScrollLines.Text = "Change the mouse's wheel scroll rate"
        Me.ToolTip1.SetToolTip(Me.chkWheelScrollLines, resources.GetString("chkWheelScrollLines.ToolTip"))
        '
        'chkMouseSensitivity
        '
        Me.chkMouseSensitivity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMouseSensitivity.Location = New System.Drawing.Point(267, 21)
        Me.chkMouseSensitivity.Name = "chkMouseSensitivity"
        Me.chkMouseSensitivity.Size = New System.Drawing.Size(170, 20)
        Me.chkMouseSensitivity.TabIndex = 174
        Me.chkMouseSensitivity.Text = "Mouse pointer move speed"
        Me.ToolTip1.SetToolTip(Me.chkMouseSensitivity, "This tweak change the mouse pointer move speed.")
        '
        'nudWheelScrollLines
        '
        Me.nudWheelScrollLines.Enabled = False
        Me.nudWheelScrollLines.Location = New System.Drawing.Point(344, 47)
        Me.nudWheelScrollLines.Maximum = New Decimal(New Integer() {-2, 0, 0, 0})
        Me.nudWheelScrollLines.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.nudWheelScrollLines.Name = "nudWheelScrollLines"
        Me.nudWheelScrollLines.Size = New System.Drawing.Size(62, 23)
        Me.nudWheelScrollLines.TabIndex = 158
        Me.nudWheelScrollLines.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudWheelScrollLines.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'CBWheelScrollLines
        '
        Me.CBWheelScrollLines.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBWheelScrollLines.Enabled = False
        Me.CBWheelScrollLines.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBWheelScrollLines.FormattingEnabled = True
        Me.CBWheelScrollLines.Location = New System.Drawing.Point(246, 47)
        Me.CBWheelScrollLines.Name = "CBWheelScrollLines"
        Me.CBWheelScrollLines.Size = New System.Drawing.Size(95, 23)
        Me.CBWheelScrollLines.TabIndex = 159
        '
        'chkCaretWidth
        '
        Me.chkCaretWidth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCaretWidth.Location = New System.Drawing.Point(21, 21)
        Me.chkCaretWidth.Name = "chkCaretWidth"
        Me.chkCaretWidth.Size = New System.Drawing.Size(145, 20)
        Me.chkCaretWidth.TabIndex = 144
        Me.chkCaretWidth.Text = "Make your caret bigger"
        Me.ToolTip1.SetToolTip(Me.chkCaretWidth, resources.GetString("chkCaretWidth.ToolTip"))
        '
        'nudCaretWidth
        '
        Me.nudCaretWidth.Enabled = False
        Me.nudCaretWidth.Location = New System.Drawing.Point(171, 20)
        Me.nudCaretWidth.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudCaretWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudCaretWidth.Name = "nudCaretWidth"
        Me.nudCaretWidth.Size = New System.Drawing.Size(42, 23)
        Me.nudCaretWidth.TabIndex = 145
        Me.nudCaretWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudCaretWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'picCaretWidth
        '
        Me.picCaretWidth.BackColor = System.Drawing.Color.Black
        Me.picCaretWidth.Location = New System.Drawing.Point(221, 20)
        Me.picCaretWidth.Name = "picCaretWidth"
        Me.picCaretWidth.Size = New System.Drawing.Size(1, 23)
        Me.picCaretWidth.TabIndex = 146
        Me.picCaretWidth.TabStop = False
        '
        'chkSearchOnly
        '
        Me.chkSearchOnly.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSearchOnly.Location = New System.Drawing.Point(18, 72)
        Me.chkSearchOnly.Name = "chkSearchOnly"
        Me.chkSearchOnly.Size = New System.Drawing.Size(252, 20)
        Me.chkSearchOnly.TabIndex = 184
        Me.chkSearchOnly.Text = "Always searchs file names and contents"
        Me.ToolTip1.SetToolTip(Me.chkSearchOnly, resources.GetString("chkSearchOnly.ToolTip"))
        '
        'chkShowInfoTip
        '
        Me.chkShowInfoTip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowInfoTip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkShowInfoTip.Location = New System.Drawing.Point(284, 22)
        Me.chkShowInfoTip.Name = "chkShowInfoTip"
        Me.chkShowInfoTip.Size = New System.Drawing.Size(272, 20)
        Me.chkShowInfoTip.TabIndex = 172
        Me.chkShowInfoTip.Text = "Disable Windows pop-up descriptions"
        Me.ToolTip1.SetToolTip(Me.chkShowInfoTip, "This tweak disables Windows pop-up descriptions that display file information" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when you hover the mouse poin" & _
                "ter over files, folders, shortcuts, or drives, on" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the desktop and in Windows Explorer.")
        '
        'chkUserDuckingPreference
        '
        Me.chkUserDuckingPreference.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUserDuckingPreference.Location = New System.Drawing.Point(18, 47)
        Me.chkUserDuckingPreference.Name = "chkUserDuckingPreference"
        Me.chkUserDuckingPreference.Size = New System.Drawing.Size(252, 20)
        Me.chkUserDuckingPreference.TabIndex = 167
        Me.chkUserDuckingPreference.Text = "Disable system audio auto leveling"
        Me.ToolTip1.SetToolTip(Me.chkUserDuckingPreference, "Windows can automatically adjust the volume of different sounds when you are usin" & _
                "g" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "your PC to place or receive telephone calls. This settings disable this behavior.")
        '
        'chkShowNonPresentDevices
        '
        Me.chkShowNonPresentDevices.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowNonPresentDevices.Location = New System.Drawing.Point(284, 47)
        Me.chkShowNonPresentDevices.Name = "chkShowNonPresentDevices"
        Me.chkShowNonPresentDevices.Size = New System.Drawing.Size(272, 20)
        Me.chkShowNonPresentDevices.TabIndex = 162
        Me.chkShowNonPresentDevices.Text = "Show non-present devices in Device Manager"
        Me.ToolTip1.SetToolTip(Me.chkShowNonPresentDevices, resources.GetString("chkShowNonPresentDevices.ToolTip"))
        '
        'nudPaddedBorderWidth
        '
        Me.nudPaddedBorderWidth.Enabled = False
        Me.nudPaddedBorderWidth.Location = New System.Drawing.Point(475, 70)
        Me.nudPaddedBorderWidth.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudPaddedBorderWidth.Name = "nudPaddedBorderWidth"
        Me.nudPaddedBorderWidth.Size = New System.Drawing.Size(35, 23)
        Me.nudPaddedBorderWidth.TabIndex = 154
        Me.nudPaddedBorderWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudPaddedBorderWidth.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'chkPaddedBorderWidth
        '
        Me.chkPaddedBorderWidth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPaddedBorderWidth.Location = New System.Drawing.Point(284, 72)
        Me.chkPaddedBorderWidth.Name = "chkPaddedBorderWidth"
        Me.chkPaddedBorderWidth.Size = New System.Drawing.Size(188, 20)
        Me.chkPaddedBorderWidth.TabIndex = 153
        Me.chkPaddedBorderWidth.Text = "Change window borders width"
        Me.ToolTip1.SetToolTip(Me.chkPaddedBorderWidth, "Is the glass border in Windows Windows 7 too fat your you? Here, you can change the" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "width of window border. Logoff or restart to take effect. Logoff or restart to tak" & _
                "e effect.")
        '
        'chkVerboseStatus
        '
        Me.chkVerboseStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkVerboseStatus.Location = New System.Drawing.Point(18, 22)
        Me.chkVerboseStatus.Name = "chkVerboseStatus"
        Me.chkVerboseStatus.Size = New System.Drawing.Size(252, 20)
        Me.chkVerboseStatus.TabIndex = 147
        Me.chkVerboseStatus.Text = "Enable Verbose Status Messages"
        Me.ToolTip1.SetToolTip(Me.chkVerboseStatus, "This setting allows you to receive verbose startup, shutdown, logon, and logoff" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "status messages. This may be helpful" & _
                " to in troubleshooting slow startup, shutdown," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "logon, or logoff behavior.")
        '
        'grpOSInfo
        '
        Me.grpOSInfo.Controls.Add(Me.txtDefCompany)
        Me.grpOSInfo.Controls.Add(Me.lblInstallCompany)
        Me.grpOSInfo.Controls.Add(Me.txtDefName)
        Me.grpOSInfo.Controls.Add(Me.lblInstallName)
        Me.grpOSInfo.Controls.Add(Me.txtOSVer)
        Me.grpOSInfo.Controls.Add(Me.txtOSBuildNumber)
        Me.grpOSInfo.Controls.Add(Me.picOpenSetupPath)
        Me.grpOSInfo.Controls.Add(Me.txtSourcePath)
        Me.grpOSInfo.Controls.Add(Me.txtRegisteredOrganization)
        Me.grpOSInfo.Controls.Add(Me.txtRegisteredOwner)
        Me.grpOSInfo.Controls.Add(Me.txtProductId)
        Me.grpOSInfo.Controls.Add(Me.lblInstallPath)
        Me.grpOSInfo.Controls.Add(Me.lblOrganization)
        Me.grpOSInfo.Controls.Add(Me.lblOwner)
        Me.grpOSInfo.Controls.Add(Me.lblProductID)
        Me.grpOSInfo.Controls.Add(Me.lblBuildNumber)
        Me.grpOSInfo.Controls.Add(Me.lblVersion)
        Me.grpOSInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOSInfo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpOSInfo.Location = New System.Drawing.Point(11, 258)
        Me.grpOSInfo.Name = "grpOSInfo"
        Me.grpOSInfo.Size = New System.Drawing.Size(564, 123)
        Me.grpOSInfo.TabIndex = 140
        Me.grpOSInfo.TabStop = False
        Me.grpOSInfo.Text = "Operating System and Installation Information"
        '
        'txtDefCompany
        '
        Me.txtDefCompany.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtDefCompany.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDefCompany.Location = New System.Drawing.Point(374, 93)
        Me.txtDefCompany.Name = "txtDefCompany"
        Me.txtDefCompany.Size = New System.Drawing.Size(153, 23)
        Me.txtDefCompany.TabIndex = 134
        '
        'lblInstallCompany
        '
        Me.lblInstallCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInstallCompany.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblInstallCompany.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstallCompany.Location = New System.Drawing.Point(275, 97)
        Me.lblInstallCompany.Name = "lblInstallCompany"
        Me.lblInstallCompany.Size = New System.Drawing.Size(93, 15)
        Me.lblInstallCompany.TabIndex = 135
        Me.lblInstallCompany.Text = "Install Company"
        Me.lblInstallCompany.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDefName
        '
        Me.txtDefName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtDefName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDefName.Location = New System.Drawing.Point(87, 93)
        Me.txtDefName.Name = "txtDefName"
        Me.txtDefName.Size = New System.Drawing.Size(153, 23)
        Me.txtDefName.TabIndex = 132
        '
        'lblInstallName
        '
        Me.lblInstallName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInstallName.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblInstallName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstallName.Location = New System.Drawing.Point(11, 97)
        Me.lblInstallName.Name = "lblInstallName"
        Me.lblInstallName.Size = New System.Drawing.Size(70, 15)
        Me.lblInstallName.TabIndex = 133
        Me.lblInstallName.Text = "InstallName"
        Me.lblInstallName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOSVer
        '
        Me.txtOSVer.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtOSVer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtOSVer.Location = New System.Drawing.Point(87, 21)
        Me.txtOSVer.Name = "txtOSVer"
        Me.txtOSVer.Size = New System.Drawing.Size(153, 23)
        Me.txtOSVer.TabIndex = 11
        '
        'txtOSBuildNumber
        '
        Me.txtOSBuildNumber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtOSBuildNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtOSBuildNumber.Location = New System.Drawing.Point(374, 21)
        Me.txtOSBuildNumber.Name = "txtOSBuildNumber"
        Me.txtOSBuildNumber.Size = New System.Drawing.Size(153, 23)
        Me.txtOSBuildNumber.TabIndex = 12
        '
        'picOpenSetupPath
        '
        Me.picOpenSetupPath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picOpenSetupPath.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.World)
        Me.picOpenSetupPath.Location = New System.Drawing.Point(533, 71)
        Me.picOpenSetupPath.Name = "picOpenSetupPath"
        Me.picOpenSetupPath.Size = New System.Drawing.Size(19, 19)
        Me.picOpenSetupPath.TabIndex = 131
        Me.picOpenSetupPath.TabStop = False
        '
        'txtSourcePath
        '
        Me.txtSourcePath.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtSourcePath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtSourcePath.Location = New System.Drawing.Point(374, 69)
        Me.txtSourcePath.Name = "txtSourcePath"
        Me.txtSourcePath.Size = New System.Drawing.Size(153, 23)
        Me.txtSourcePath.TabIndex = 16
        '
        'txtRegisteredOrganization
        '
        Me.txtRegisteredOrganization.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtRegisteredOrganization.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRegisteredOrganization.Location = New System.Drawing.Point(374, 45)
        Me.txtRegisteredOrganization.Name = "txtRegisteredOrganization"
        Me.txtRegisteredOrganization.Size = New System.Drawing.Size(153, 23)
        Me.txtRegisteredOrganization.TabIndex = 15
        '
        'txtRegisteredOwner
        '
        Me.txtRegisteredOwner.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtRegisteredOwner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtRegisteredOwner.Location = New System.Drawing.Point(87, 45)
        Me.txtRegisteredOwner.Name = "txtRegisteredOwner"
        Me.txtRegisteredOwner.Size = New System.Drawing.Size(153, 23)
        Me.txtRegisteredOwner.TabIndex = 14
        '
        'txtProductId
        '
        Me.txtProductId.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.txtProductId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.txtProductId.Location = New System.Drawing.Point(87, 69)
        Me.txtProductId.Name = "txtProductId"
        Me.txtProductId.Size = New System.Drawing.Size(153, 23)
        Me.txtProductId.TabIndex = 13
        '
        'lblInstallPath
        '
        Me.lblInstallPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInstallPath.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblInstallPath.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblInstallPath.Location = New System.Drawing.Point(275, 73)
        Me.lblInstallPath.Name = "lblInstallPath"
        Me.lblInstallPath.Size = New System.Drawing.Size(93, 15)
        Me.lblInstallPath.TabIndex = 128
        Me.lblInstallPath.Text = "Installed Path"
        Me.lblInstallPath.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOrganization
        '
        Me.lblOrganization.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblOrganization.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblOrganization.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOrganization.Location = New System.Drawing.Point(275, 49)
        Me.lblOrganization.Name = "lblOrganization"
        Me.lblOrganization.Size = New System.Drawing.Size(93, 15)
        Me.lblOrganization.TabIndex = 126
        Me.lblOrganization.Text = "Organization"
        Me.lblOrganization.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOwner
        '
        Me.lblOwner.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblOwner.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblOwner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOwner.Location = New System.Drawing.Point(11, 49)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(70, 15)
        Me.lblOwner.TabIndex = 124
        Me.lblOwner.Text = "Owner"
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblProductID
        '
        Me.lblProductID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblProductID.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblProductID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProductID.Location = New System.Drawing.Point(11, 73)
        Me.lblProductID.Name = "lblProductID"
        Me.lblProductID.Size = New System.Drawing.Size(70, 15)
        Me.lblProductID.TabIndex = 120
        Me.lblProductID.Text = "Product ID"
        Me.lblProductID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblBuildNumber
        '
        Me.lblBuildNumber.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblBuildNumber.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblBuildNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBuildNumber.Location = New System.Drawing.Point(275, 25)
        Me.lblBuildNumber.Name = "lblBuildNumber"
        Me.lblBuildNumber.Size = New System.Drawing.Size(93, 15)
        Me.lblBuildNumber.TabIndex = 118
        Me.lblBuildNumber.Text = "Build Number"
        Me.lblBuildNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVersion
        '
        Me.lblVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVersion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(11, 25)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(70, 15)
        Me.lblVersion.TabIndex = 116
        Me.lblVersion.Text = "Version"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkTurnOffNavPane
        '
        Me.chkTurnOffNavPane.AutoSize = True
        Me.chkTurnOffNavPane.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTurnOffNavPane.Location = New System.Drawing.Point(20, 67)
        Me.chkTurnOffNavPane.Name = "chkTurnOffNavPane"
        Me.chkTurnOffNavPane.Size = New System.Drawing.Size(165, 20)
        Me.chkTurnOffNavPane.TabIndex = 192
        Me.chkTurnOffNavPane.Text = "Turn off Navigation Pane"
        Me.ToolTip1.SetToolTip(Me.chkTurnOffNavPane, "Turn the navigation pane off in all Windows Explorer windows.")
        Me.chkTurnOffNavPane.UseVisualStyleBackColor = True
        '
        'chkTasksNoItemsSelected
        '
        Me.chkTasksNoItemsSelected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTasksNoItemsSelected.Location = New System.Drawing.Point(279, 22)
        Me.chkTasksNoItemsSelected.Name = "chkTasksNoItemsSelected"
        Me.chkTasksNoItemsSelected.Size = New System.Drawing.Size(155, 20)
        Me.chkTasksNoItemsSelected.TabIndex = 192
        Me.chkTasksNoItemsSelected.Text = "No Item Selected Button"
        Me.ToolTip1.SetToolTip(Me.chkTasksNoItemsSelected, "Add or remove the buttons in Command bar when no items selected.")
        '
        'chkTasksItemsSelected
        '
        Me.chkTasksItemsSelected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTasksItemsSelected.Location = New System.Drawing.Point(18, 22)
        Me.chkTasksItemsSelected.Name = "chkTasksItemsSelected"
        Me.chkTasksItemsSelected.Size = New System.Drawing.Size(137, 20)
        Me.chkTasksItemsSelected.TabIndex = 190
        Me.chkTasksItemsSelected.Text = "Item Selected Button"
        Me.ToolTip1.SetToolTip(Me.chkTasksItemsSelected, "Add or remove the buttons in Command bar when items selected.")
        '
        'chkAddControlPanelToComputer
        '
        Me.chkAddControlPanelToComputer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAddControlPanelToComputer.Location = New System.Drawing.Point(19, 357)
        Me.chkAddControlPanelToComputer.Name = "chkAddControlPanelToComputer"
        Me.chkAddControlPanelToComputer.Size = New System.Drawing.Size(120, 20)
        Me.chkAddControlPanelToComputer.TabIndex = 189
        Me.chkAddControlPanelToComputer.Text = "Add to Computer"
        Me.ToolTip1.SetToolTip(Me.chkAddControlPanelToComputer, "This tweak can add system items to Computer (My Computer).")
        '
        'chkDisableThumbnails
        '
        Me.chkDisableThumbnails.AutoSize = True
        Me.chkDisableThumbnails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableThumbnails.Location = New System.Drawing.Point(20, 267)
        Me.chkDisableThumbnails.Name = "chkDisableThumbnails"
        Me.chkDisableThumbnails.Size = New System.Drawing.Size(180, 20)
        Me.chkDisableThumbnails.TabIndex = 188
        Me.chkDisableThumbnails.Text = "Disable Thumbnail Previews"
        Me.ToolTip1.SetToolTip(Me.chkDisableThumbnails, resources.GetString("chkDisableThumbnails.ToolTip"))
        Me.chkDisableThumbnails.UseVisualStyleBackColor = True
        '
        'chkNoThumbnailCache
        '
        Me.chkNoThumbnailCache.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoThumbnailCache.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoThumbnailCache.Location = New System.Drawing.Point(296, 51)
        Me.chkNoThumbnailCache.Name = "chkNoThumbnailCache"
        Me.chkNoThumbnailCache.Size = New System.Drawing.Size(244, 20)
        Me.chkNoThumbnailCache.TabIndex = 186
        Me.chkNoThumbnailCache.Text = "Disable Thumbnail Cache"
        Me.ToolTip1.SetToolTip(Me.chkNoThumbnailCache, resources.GetString("chkNoThumbnailCache.ToolTip"))
        '
        'chkDisableThumbnailsOnNetworkFolders
        '
        Me.chkDisableThumbnailsOnNetworkFolders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableThumbnailsOnNetworkFolders.Location = New System.Drawing.Point(18, 51)
        Me.chkDisableThumbnailsOnNetworkFolders.Name = "chkDisableThumbnailsOnNetworkFolders"
        Me.chkDisableThumbnailsOnNetworkFolders.Size = New System.Drawing.Size(267, 20)
        Me.chkDisableThumbnailsOnNetworkFolders.TabIndex = 185
        Me.chkDisableThumbnailsOnNetworkFolders.Text = "Disable thumbnail on network folder"
        Me.ToolTip1.SetToolTip(Me.chkDisableThumbnailsOnNetworkFolders, resources.GetString("chkDisableThumbnailsOnNetworkFolders.ToolTip"))
        '
        'chkThumbnailBorder
        '
        Me.chkThumbnailBorder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkThumbnailBorder.Location = New System.Drawing.Point(296, 25)
        Me.chkThumbnailBorder.Name = "chkThumbnailBorder"
        Me.chkThumbnailBorder.Size = New System.Drawing.Size(123, 20)
        Me.chkThumbnailBorder.TabIndex = 183
        Me.chkThumbnailBorder.Text = "Thumbnail Border"
        Me.ToolTip1.SetToolTip(Me.chkThumbnailBorder, "This tweak can change the border for all Windows Explorer thumbnail" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "preview images.")
        Me.chkThumbnailBorder.UseVisualStyleBackColor = True
        '
        'chkDisableImageThumbnails
        '
        Me.chkDisableImageThumbnails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableImageThumbnails.Location = New System.Drawing.Point(18, 25)
        Me.chkDisableImageThumbnails.Name = "chkDisableImageThumbnails"
        Me.chkDisableImageThumbnails.Size = New System.Drawing.Size(267, 20)
        Me.chkDisableImageThumbnails.TabIndex = 174
        Me.chkDisableImageThumbnails.Text = "Disable image file thumbnail previews"
        Me.ToolTip1.SetToolTip(Me.chkDisableImageThumbnails, "This tweak only disables the thumbnail previews for image type files.")
        '
        'chkNoStrCmpLogical
        '
        Me.chkNoStrCmpLogical.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoStrCmpLogical.Location = New System.Drawing.Point(18, 76)
        Me.chkNoStrCmpLogical.Name = "chkNoStrCmpLogical"
        Me.chkNoStrCmpLogical.Size = New System.Drawing.Size(225, 20)
        Me.chkNoStrCmpLogical.TabIndex = 207
        Me.chkNoStrCmpLogical.Text = "Disable Numerical Sorting"
        Me.ToolTip1.SetToolTip(Me.chkNoStrCmpLogical, resources.GetString("chkNoStrCmpLogical.ToolTip"))
        '
        'llResetAllFolders
        '
        Me.llResetAllFolders.AutoSize = True
        Me.llResetAllFolders.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llResetAllFolders.Location = New System.Drawing.Point(370, 53)
        Me.llResetAllFolders.Name = "llResetAllFolders"
        Me.llResetAllFolders.Size = New System.Drawing.Size(170, 15)
        Me.llResetAllFolders.TabIndex = 184
        Me.llResetAllFolders.TabStop = True
        Me.llResetAllFolders.Text = "Reset all folder views to default"
        Me.ToolTip1.SetToolTip(Me.llResetAllFolders, "This setting will reset all file and folder view to system default, include sorting" & _
                ", template etc.")
        '
        'chkDisableAutoArrange
        '
        Me.chkDisableAutoArrange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableAutoArrange.Location = New System.Drawing.Point(241, 22)
        Me.chkDisableAutoArrange.Name = "chkDisableAutoArrange"
        Me.chkDisableAutoArrange.Size = New System.Drawing.Size(153, 20)
        Me.chkDisableAutoArrange.TabIndex = 183
        Me.chkDisableAutoArrange.Text = "Disable auto arrange for"
        Me.ToolTip1.SetToolTip(Me.chkDisableAutoArrange, resources.GetString("chkDisableAutoArrange.ToolTip"))
        '
        'chkShellNoRoam
        '
        Me.chkShellNoRoam.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShellNoRoam.Location = New System.Drawing.Point(18, 22)
        Me.chkShellNoRoam.Name = "chkShellNoRoam"
        Me.chkShellNoRoam.Size = New System.Drawing.Size(225, 20)
        Me.chkShellNoRoam.TabIndex = 163
        Me.chkShellNoRoam.Text = "Remember view for more folder"
        Me.ToolTip1.SetToolTip(Me.chkShellNoRoam, "By default, system can remember 400 folder view(Tiles, Details...) opened last" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "time, this tweak can increase the amo" & _
                "unt to 1000.")
        '
        'chkFolderType
        '
        Me.chkFolderType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFolderType.Location = New System.Drawing.Point(18, 49)
        Me.chkFolderType.Name = "chkFolderType"
        Me.chkFolderType.Size = New System.Drawing.Size(212, 20)
        Me.chkFolderType.TabIndex = 181
        Me.chkFolderType.Text = "Set folder template for all folders as"
        Me.ToolTip1.SetToolTip(Me.chkFolderType, resources.GetString("chkFolderType.ToolTip"))
        Me.chkFolderType.UseVisualStyleBackColor = True
        '
        'chkRemoveNavPaneItems
        '
        Me.chkRemoveNavPaneItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRemoveNavPaneItems.Location = New System.Drawing.Point(18, 26)
        Me.chkRemoveNavPaneItems.Name = "chkRemoveNavPaneItems"
        Me.chkRemoveNavPaneItems.Size = New System.Drawing.Size(85, 20)
        Me.chkRemoveNavPaneItems.TabIndex = 196
        Me.chkRemoveNavPaneItems.Text = "Pane items"
        Me.ToolTip1.SetToolTip(Me.chkRemoveNavPaneItems, "You can remove some items from left navigation pane.")
        Me.chkRemoveNavPaneItems.UseVisualStyleBackColor = True
        '
        'chkNavPaneShowAllFolders
        '
        Me.chkNavPaneShowAllFolders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNavPaneShowAllFolders.Location = New System.Drawing.Point(18, 52)
        Me.chkNavPaneShowAllFolders.Name = "chkNavPaneShowAllFolders"
        Me.chkNavPaneShowAllFolders.Size = New System.Drawing.Size(258, 20)
        Me.chkNavPaneShowAllFolders.TabIndex = 184
        Me.chkNavPaneShowAllFolders.Text = "Show all folders in Navigation Pane"
        Me.ToolTip1.SetToolTip(Me.chkNavPaneShowAllFolders, "Enable this tweak, the Navigation Pane will show all folders in the folder tree" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "automatically. ")
        '
        'chkNavPaneExpandToCurrentFolder
        '
        Me.chkNavPaneExpandToCurrentFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNavPaneExpandToCurrentFolder.Location = New System.Drawing.Point(292, 26)
        Me.chkNavPaneExpandToCurrentFolder.Name = "chkNavPaneExpandToCurrentFolder"
        Me.chkNavPaneExpandToCurrentFolder.Size = New System.Drawing.Size(256, 20)
        Me.chkNavPaneExpandToCurrentFolder.TabIndex = 174
        Me.chkNavPaneExpandToCurrentFolder.Text = "Automatically expand to current folder"
        Me.ToolTip1.SetToolTip(Me.chkNavPaneExpandToCurrentFolder, "Enable this setting, Navigation Pane folder tree can automatically expand to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "current folder when you navigate in" & _
                " Windows Explorer.")
        '
        'chkNoInternetOpenWith
        '
        Me.chkNoInternetOpenWith.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoInternetOpenWith.Location = New System.Drawing.Point(27, 219)
        Me.chkNoInternetOpenWith.Name = "chkNoInternetOpenWith"
        Me.chkNoInternetOpenWith.Size = New System.Drawing.Size(255, 20)
        Me.chkNoInternetOpenWith.TabIndex = 211
        Me.chkNoInternetOpenWith.Text = "Turn off Internet File Association service"
        Me.ToolTip1.SetToolTip(Me.chkNoInternetOpenWith, resources.GetString("chkNoInternetOpenWith.ToolTip"))
        '
        'chkShowCompColor
        '
        Me.chkShowCompColor.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowCompColor.Location = New System.Drawing.Point(12, 109)
        Me.chkShowCompColor.Name = "chkShowCompColor"
        Me.chkShowCompColor.Size = New System.Drawing.Size(256, 20)
        Me.chkShowCompColor.TabIndex = 210
        Me.chkShowCompColor.Text = "Encrypted files not shown as alternate color"
        Me.ToolTip1.SetToolTip(Me.chkShowCompColor, "By default, the encrypted files or folders by Windows marked as green and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "compressed as blue, this tweak will disab" & _
                "le this feature.")
        '
        'chkStatusBarOther
        '
        Me.chkStatusBarOther.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStatusBarOther.Location = New System.Drawing.Point(275, 22)
        Me.chkStatusBarOther.Name = "chkStatusBarOther"
        Me.chkStatusBarOther.Size = New System.Drawing.Size(281, 20)
        Me.chkStatusBarOther.TabIndex = 207
        Me.chkStatusBarOther.Text = "Enable Status Bar in Explorer"
        Me.ToolTip1.SetToolTip(Me.chkStatusBarOther, "This setting can show the status bar for Windows Explorer and other" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "some system windows.")
        '
        'chkShowDriveLettersFirst
        '
        Me.chkShowDriveLettersFirst.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowDriveLettersFirst.Location = New System.Drawing.Point(275, 109)
        Me.chkShowDriveLettersFirst.Name = "chkShowDriveLettersFirst"
        Me.chkShowDriveLettersFirst.Size = New System.Drawing.Size(56, 20)
        Me.chkShowDriveLettersFirst.TabIndex = 208
        Me.chkShowDriveLettersFirst.Text = "Show"
        Me.ToolTip1.SetToolTip(Me.chkShowDriveLettersFirst, "By default, the drive letters are shown after the drive name, this setting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "can change the locations for drive letters an" & _
                "d drive name.")
        '
        'chkAlwaysShowClassicMenu
        '
        Me.chkAlwaysShowClassicMenu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAlwaysShowClassicMenu.Location = New System.Drawing.Point(12, 22)
        Me.chkAlwaysShowClassicMenu.Name = "chkAlwaysShowClassicMenu"
        Me.chkAlwaysShowClassicMenu.Size = New System.Drawing.Size(256, 20)
        Me.chkAlwaysShowClassicMenu.TabIndex = 197
        Me.chkAlwaysShowClassicMenu.Text = "Show Menubar in Windows 7 Explorer"
        Me.ToolTip1.SetToolTip(Me.chkAlwaysShowClassicMenu, "This tweak will show the Menubar in Explorer.")
        '
        'chkShowDrivesWithNoMedia
        '
        Me.chkShowDrivesWithNoMedia.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowDrivesWithNoMedia.Location = New System.Drawing.Point(12, 51)
        Me.chkShowDrivesWithNoMedia.Name = "chkShowDrivesWithNoMedia"
        Me.chkShowDrivesWithNoMedia.Size = New System.Drawing.Size(256, 20)
        Me.chkShowDrivesWithNoMedia.TabIndex = 199
        Me.chkShowDrivesWithNoMedia.Text = "Show drives with no media mounted"
        Me.ToolTip1.SetToolTip(Me.chkShowDrivesWithNoMedia, "The empty drives or with no mounted media will be shown in Explorer if enable this" & _
                " setting.")
        '
        'chkShowFileExt
        '
        Me.chkShowFileExt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowFileExt.Location = New System.Drawing.Point(275, 80)
        Me.chkShowFileExt.Name = "chkShowFileExt"
        Me.chkShowFileExt.Size = New System.Drawing.Size(281, 20)
        Me.chkShowFileExt.TabIndex = 202
        Me.chkShowFileExt.Text = "Show file extension"
        Me.ToolTip1.SetToolTip(Me.chkShowFileExt, "This setting enable showing the file extension in Explorer, this may find" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "some suspicious files.")
        '
        'chkShowHidden
        '
        Me.chkShowHidden.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowHidden.Location = New System.Drawing.Point(12, 80)
        Me.chkShowHidden.Name = "chkShowHidden"
        Me.chkShowHidden.Size = New System.Drawing.Size(256, 20)
        Me.chkShowHidden.TabIndex = 203
        Me.chkShowHidden.Text = "Show hidden files, folders and drives"
        Me.ToolTip1.SetToolTip(Me.chkShowHidden, "This setting enable showing the hidden property files, folders and drives.")
        '
        'chkAutoCheckSelect
        '
        Me.chkAutoCheckSelect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoCheckSelect.Location = New System.Drawing.Point(275, 51)
        Me.chkAutoCheckSelect.Name = "chkAutoCheckSelect"
        Me.chkAutoCheckSelect.Size = New System.Drawing.Size(281, 20)
        Me.chkAutoCheckSelect.TabIndex = 198
        Me.chkAutoCheckSelect.Text = "Use checkboxes to select items"
        Me.ToolTip1.SetToolTip(Me.chkAutoCheckSelect, resources.GetString("chkAutoCheckSelect.ToolTip"))
        '
        'chkDisableExplorerNavigationSound
        '
        Me.chkDisableExplorerNavigationSound.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableExplorerNavigationSound.Location = New System.Drawing.Point(27, 163)
        Me.chkDisableExplorerNavigationSound.Name = "chkDisableExplorerNavigationSound"
        Me.chkDisableExplorerNavigationSound.Size = New System.Drawing.Size(255, 20)
        Me.chkDisableExplorerNavigationSound.TabIndex = 200
        Me.chkDisableExplorerNavigationSound.Text = "Turn off Explorer click sounds"
        Me.ToolTip1.SetToolTip(Me.chkDisableExplorerNavigationSound, "The Windows Explorer click sounds are enough to drive you crazy after a while. Th" & _
                "is" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "setting will turn off the click sounds.")
        '
        'chkSeparateProcess
        '
        Me.chkSeparateProcess.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSeparateProcess.Location = New System.Drawing.Point(293, 163)
        Me.chkSeparateProcess.Name = "chkSeparateProcess"
        Me.chkSeparateProcess.Size = New System.Drawing.Size(279, 20)
        Me.chkSeparateProcess.TabIndex = 196
        Me.chkSeparateProcess.Text = "Launch folder window in separate process"
        Me.ToolTip1.SetToolTip(Me.chkSeparateProcess, resources.GetString("chkSeparateProcess.ToolTip"))
        '
        'chkPersistBrowsers
        '
        Me.chkPersistBrowsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPersistBrowsers.Location = New System.Drawing.Point(27, 191)
        Me.chkPersistBrowsers.Name = "chkPersistBrowsers"
        Me.chkPersistBrowsers.Size = New System.Drawing.Size(255, 20)
        Me.chkPersistBrowsers.TabIndex = 195
        Me.chkPersistBrowsers.Text = "Restore folder window at startup"
        Me.ToolTip1.SetToolTip(Me.chkPersistBrowsers, "This option controls whether Windows will attempt to re-open any folders that were" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "already open when the system was last" & _
                " shutdown.")
        '
        'chkAppendCompletion
        '
        Me.chkAppendCompletion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAppendCompletion.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.chkAppendCompletion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkAppendCompletion.Location = New System.Drawing.Point(293, 191)
        Me.chkAppendCompletion.Name = "chkAppendCompletion"
        Me.chkAppendCompletion.Size = New System.Drawing.Size(279, 20)
        Me.chkAppendCompletion.TabIndex = 194
        Me.chkAppendCompletion.Text = "Enable address bar auto complete mode"
        Me.ToolTip1.SetToolTip(Me.chkAppendCompletion, "This setting enable the automatic text completion feature of Windows explorer appe" & _
                "nds" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " the suggested text to the words as you are typing as well as showing a drop-down list" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of available values.")
        '
        'chkAltTabSettings
        '
        Me.chkAltTabSettings.AutoSize = True
        Me.chkAltTabSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAltTabSettings.Location = New System.Drawing.Point(28, 96)
        Me.chkAltTabSettings.Name = "chkAltTabSettings"
        Me.chkAltTabSettings.Size = New System.Drawing.Size(342, 20)
        Me.chkAltTabSettings.TabIndex = 137
        Me.chkAltTabSettings.Text = "Use classic icon previews with ALT+TAB keyboard shortcut"
        Me.ToolTip1.SetToolTip(Me.chkAltTabSettings, "This setting enable the classic icon previews of opened windows and programs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "displayed when you use the ALT+TAB keyboard shortcut.")
        '
        'chkNoWindowMinimizingShortcuts
        '
        Me.chkNoWindowMinimizingShortcuts.AutoSize = True
        Me.chkNoWindowMinimizingShortcuts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoWindowMinimizingShortcuts.Location = New System.Drawing.Point(28, 204)
        Me.chkNoWindowMinimizingShortcuts.Name = "chkNoWindowMinimizingShortcuts"
        Me.chkNoWindowMinimizingShortcuts.Size = New System.Drawing.Size(132, 20)
        Me.chkNoWindowMinimizingShortcuts.TabIndex = 136
        Me.chkNoWindowMinimizingShortcuts.Text = "Disable Aero Shake"
        Me.ToolTip1.SetToolTip(Me.chkNoWindowMinimizingShortcuts, resources.GetString("chkNoWindowMinimizingShortcuts.ToolTip"))
        '
        'chkWindowArrangementActive
        '
        Me.chkWindowArrangementActive.AutoSize = True
        Me.chkWindowArrangementActive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWindowArrangementActive.Location = New System.Drawing.Point(28, 177)
        Me.chkWindowArrangementActive.Name = "chkWindowArrangementActive"
        Me.chkWindowArrangementActive.Size = New System.Drawing.Size(127, 20)
        Me.chkWindowArrangementActive.TabIndex = 134
        Me.chkWindowArrangementActive.Text = "Disable Aero Snap"
        Me.ToolTip1.SetToolTip(Me.chkWindowArrangementActive, resources.GetString("chkWindowArrangementActive.ToolTip"))
        '
        'chkLink
        '
        Me.chkLink.AutoSize = True
        Me.chkLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLink.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkLink.Location = New System.Drawing.Point(28, 69)
        Me.chkLink.Name = "chkLink"
        Me.chkLink.Size = New System.Drawing.Size(274, 20)
        Me.chkLink.TabIndex = 130
        Me.chkLink.Text = "Remove the 'Shortcut to...' Prefix on Shortcuts"
        Me.ToolTip1.SetToolTip(Me.chkLink, "Don't like having 'Shortcut to...' appended to every Shortcut?  You can stop Wind" & _
                "ows for adding this text when creating" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "links by enabling this setting.")
        '
        'chkNoIsShortcut
        '
        Me.chkNoIsShortcut.AutoSize = True
        Me.chkNoIsShortcut.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoIsShortcut.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkNoIsShortcut.Location = New System.Drawing.Point(28, 42)
        Me.chkNoIsShortcut.Name = "chkNoIsShortcut"
        Me.chkNoIsShortcut.Size = New System.Drawing.Size(176, 20)
        Me.chkNoIsShortcut.TabIndex = 131
        Me.chkNoIsShortcut.Text = "Remove the Shortcut arrow"
        Me.ToolTip1.SetToolTip(Me.chkNoIsShortcut, resources.GetString("chkNoIsShortcut.ToolTip"))
        '
        'chkPaintDesktopVersion
        '
        Me.chkPaintDesktopVersion.AutoSize = True
        Me.chkPaintDesktopVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPaintDesktopVersion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkPaintDesktopVersion.Location = New System.Drawing.Point(28, 15)
        Me.chkPaintDesktopVersion.Name = "chkPaintDesktopVersion"
        Me.chkPaintDesktopVersion.Size = New System.Drawing.Size(217, 20)
        Me.chkPaintDesktopVersion.TabIndex = 129
        Me.chkPaintDesktopVersion.Text = "Show Windows version on Desktop"
        Me.ToolTip1.SetToolTip(Me.chkPaintDesktopVersion, resources.GetString("chkPaintDesktopVersion.ToolTip"))
        '
        'chkNoDesktop
        '
        Me.chkNoDesktop.AutoSize = True
        Me.chkNoDesktop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoDesktop.Location = New System.Drawing.Point(28, 150)
        Me.chkNoDesktop.Name = "chkNoDesktop"
        Me.chkNoDesktop.Size = New System.Drawing.Size(263, 20)
        Me.chkNoDesktop.TabIndex = 18
        Me.chkNoDesktop.Text = "Hide all items and functions on the Desktop"
        Me.ToolTip1.SetToolTip(Me.chkNoDesktop, "Enabling this option hides all the items and programs on the Windows desktop.")
        '
        'chkStart_AutoCascade
        '
        Me.chkStart_AutoCascade.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStart_AutoCascade.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkStart_AutoCascade.Location = New System.Drawing.Point(267, 299)
        Me.chkStart_AutoCascade.Name = "chkStart_AutoCascade"
        Me.chkStart_AutoCascade.Size = New System.Drawing.Size(306, 20)
        Me.chkStart_AutoCascade.TabIndex = 175
        Me.chkStart_AutoCascade.Text = "Disable opening submenus with mouse paused"
        Me.ToolTip1.SetToolTip(Me.chkStart_AutoCascade, "Enable this setting, when mouse pointer pauses on an menu item, it's submenus will" & _
                " not" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "open automatically. ")
        '
        'chkDisableStart_SortByName
        '
        Me.chkDisableStart_SortByName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableStart_SortByName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableStart_SortByName.Location = New System.Drawing.Point(267, 271)
        Me.chkDisableStart_SortByName.Name = "chkDisableStart_SortByName"
        Me.chkDisableStart_SortByName.Size = New System.Drawing.Size(306, 20)
        Me.chkDisableStart_SortByName.TabIndex = 174
        Me.chkDisableStart_SortByName.Text = "Enable the items in All Programs sorted freely"
        Me.ToolTip1.SetToolTip(Me.chkDisableStart_SortByName, "By defauly, Windows sorts the items in All Programs automatically by name. Enable " & _
                "this" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tweak, you can sort manually the items by drag-and-drop.")
        '
        'chkAddHibernate
        '
        Me.chkAddHibernate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAddHibernate.Location = New System.Drawing.Point(267, 47)
        Me.chkAddHibernate.Name = "chkAddHibernate"
        Me.chkAddHibernate.Size = New System.Drawing.Size(306, 20)
        Me.chkAddHibernate.TabIndex = 173
        Me.chkAddHibernate.Text = "Enable the Hibernate button"
        Me.ToolTip1.SetToolTip(Me.chkAddHibernate, "This tweak can add the hibernate button on Start Menu (Restart needed).")
        '
        'chkVideoToUser
        '
        Me.chkVideoToUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkVideoToUser.Location = New System.Drawing.Point(136, 49)
        Me.chkVideoToUser.Name = "chkVideoToUser"
        Me.chkVideoToUser.Size = New System.Drawing.Size(93, 20)
        Me.chkVideoToUser.TabIndex = 9
        Me.chkVideoToUser.Text = "Videos"
        Me.ToolTip1.SetToolTip(Me.chkVideoToUser, "This tweak makes Videos button on Start Menu open to the real C:\Users\" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UserName\Videos location instead of t" & _
                "he default Libraries location.")
        '
        'chkMusicToUser
        '
        Me.chkMusicToUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMusicToUser.Location = New System.Drawing.Point(20, 50)
        Me.chkMusicToUser.Name = "chkMusicToUser"
        Me.chkMusicToUser.Size = New System.Drawing.Size(93, 20)
        Me.chkMusicToUser.TabIndex = 8
        Me.chkMusicToUser.Text = "Music"
        Me.ToolTip1.SetToolTip(Me.chkMusicToUser, "This tweak makes Music button on Start Menu open to the real C:\Users\" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UserName\Music location instead of th" & _
                "e default Libraries location.")
        '
        'chkPictureToUser
        '
        Me.chkPictureToUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkPictureToUser.Location = New System.Drawing.Point(136, 24)
        Me.chkPictureToUser.Name = "chkPictureToUser"
        Me.chkPictureToUser.Size = New System.Drawing.Size(93, 20)
        Me.chkPictureToUser.TabIndex = 7
        Me.chkPictureToUser.Text = "Pictures"
        Me.ToolTip1.SetToolTip(Me.chkPictureToUser, "This tweak makes Pictures button on Start Menu open to the real C:\Users\" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UserName\Pictures location instead " & _
                "of the default Libraries location.")
        '
        'chkDocumentsToUser
        '
        Me.chkDocumentsToUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDocumentsToUser.Location = New System.Drawing.Point(20, 24)
        Me.chkDocumentsToUser.Name = "chkDocumentsToUser"
        Me.chkDocumentsToUser.Size = New System.Drawing.Size(93, 20)
        Me.chkDocumentsToUser.TabIndex = 6
        Me.chkDocumentsToUser.Text = "Documents"
        Me.ToolTip1.SetToolTip(Me.chkDocumentsToUser, "This tweak makes Documents button on Start Menu open to the real C:\Users\" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "UserName\Documents location instead" & _
                " of the default Libraries location.")
        '
        'chkSearchExtensions
        '
        Me.chkSearchExtensions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSearchExtensions.Location = New System.Drawing.Point(267, 355)
        Me.chkSearchExtensions.Name = "chkSearchExtensions"
        Me.chkSearchExtensions.Size = New System.Drawing.Size(145, 20)
        Me.chkSearchExtensions.TabIndex = 169
        Me.chkSearchExtensions.Text = "Custom instant search"
        Me.ToolTip1.SetToolTip(Me.chkSearchExtensions, resources.GetString("chkSearchExtensions.ToolTip"))
        Me.chkSearchExtensions.UseVisualStyleBackColor = True
        '
        'chkNoStartMenuPinnedList
        '
        Me.chkNoStartMenuPinnedList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoStartMenuPinnedList.Location = New System.Drawing.Point(267, 103)
        Me.chkNoStartMenuPinnedList.Name = "chkNoStartMenuPinnedList"
        Me.chkNoStartMenuPinnedList.Size = New System.Drawing.Size(306, 20)
        Me.chkNoStartMenuPinnedList.TabIndex = 168
        Me.chkNoStartMenuPinnedList.Text = "Disable Pin to Start Menu"
        Me.ToolTip1.SetToolTip(Me.chkNoStartMenuPinnedList, "This tweak disables pinned programs and folders in the Start Menu pin area" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and the Pin to Start Menu context men" & _
                "u item.")
        '
        'chkStart_PowerButtonAction
        '
        Me.chkStart_PowerButtonAction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStart_PowerButtonAction.Location = New System.Drawing.Point(267, 19)
        Me.chkStart_PowerButtonAction.Name = "chkStart_PowerButtonAction"
        Me.chkStart_PowerButtonAction.Size = New System.Drawing.Size(150, 20)
        Me.chkStart_PowerButtonAction.TabIndex = 166
        Me.chkStart_PowerButtonAction.Text = "Action of power button"
        Me.ToolTip1.SetToolTip(Me.chkStart_PowerButtonAction, "Here you can change the power button action(By default as Shut down). ")
        Me.chkStart_PowerButtonAction.UseVisualStyleBackColor = True
        '
        'chkStart_MinMFU
        '
        Me.chkStart_MinMFU.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStart_MinMFU.Location = New System.Drawing.Point(267, 75)
        Me.chkStart_MinMFU.Name = "chkStart_MinMFU"
        Me.chkStart_MinMFU.Size = New System.Drawing.Size(231, 20)
        Me.chkStart_MinMFU.TabIndex = 164
        Me.chkStart_MinMFU.Text = "Number of Recent Programs to display"
        Me.ToolTip1.SetToolTip(Me.chkStart_MinMFU, "Change the number of Recent Programs to display under the Start menu.")
        '
        'chkAddSearchInternetLinkInStartMenu
        '
        Me.chkAddSearchInternetLinkInStartMenu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAddSearchInternetLinkInStartMenu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAddSearchInternetLinkInStartMenu.Location = New System.Drawing.Point(267, 327)
        Me.chkAddSearchInternetLinkInStartMenu.Name = "chkAddSearchInternetLinkInStartMenu"
        Me.chkAddSearchInternetLinkInStartMenu.Size = New System.Drawing.Size(306, 20)
        Me.chkAddSearchInternetLinkInStartMenu.TabIndex = 148
        Me.chkAddSearchInternetLinkInStartMenu.Text = "Add Search Internet link"
        Me.ToolTip1.SetToolTip(Me.chkAddSearchInternetLinkInStartMenu, "If you enable this setting, a ""Search the Internet"" link is shown when the user p" & _
                "erforms" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a search in the start menu search box.  This button launches the default browser with" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the search terms.")
        '
        'chkStart_LargeMFUIcons
        '
        Me.chkStart_LargeMFUIcons.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStart_LargeMFUIcons.Location = New System.Drawing.Point(267, 243)
        Me.chkStart_LargeMFUIcons.Name = "chkStart_LargeMFUIcons"
        Me.chkStart_LargeMFUIcons.Size = New System.Drawing.Size(306, 20)
        Me.chkStart_LargeMFUIcons.TabIndex = 142
        Me.chkStart_LargeMFUIcons.Text = "Show small icons on Start Menu"
        Me.ToolTip1.SetToolTip(Me.chkStart_LargeMFUIcons, "By default the icons on Start Menu are displayed in 'large' mode. If you don't lik" & _
                "e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "these large icons you can always make them smaller by this tweak.")
        '
        'chkNoSMBalloonTip
        '
        Me.chkNoSMBalloonTip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoSMBalloonTip.Location = New System.Drawing.Point(267, 215)
        Me.chkNoSMBalloonTip.Name = "chkNoSMBalloonTip"
        Me.chkNoSMBalloonTip.Size = New System.Drawing.Size(306, 20)
        Me.chkNoSMBalloonTip.TabIndex = 137
        Me.chkNoSMBalloonTip.Text = "Disable Start Menu and Notify balloon tips"
        Me.ToolTip1.SetToolTip(Me.chkNoSMBalloonTip, "Windows sometimes offers tips and advice to new users by opening a balloon window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from the taskbar. The feature can di" & _
                "sabled using this tweak.")
        '
        'chkDisableNotifyNewApps
        '
        Me.chkDisableNotifyNewApps.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableNotifyNewApps.Location = New System.Drawing.Point(267, 187)
        Me.chkDisableNotifyNewApps.Name = "chkDisableNotifyNewApps"
        Me.chkDisableNotifyNewApps.Size = New System.Drawing.Size(306, 20)
        Me.chkDisableNotifyNewApps.TabIndex = 136
        Me.chkDisableNotifyNewApps.Text = "Disable highlighting newly installed programs"
        Me.ToolTip1.SetToolTip(Me.chkDisableNotifyNewApps, "If enable this setting, the newly installed programs will not be shown highlight. " & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "And can speed up to open entries in Startup Menu.")
        '
        'chkNoChangeStartMenu
        '
        Me.chkNoChangeStartMenu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoChangeStartMenu.Location = New System.Drawing.Point(267, 159)
        Me.chkNoChangeStartMenu.Name = "chkNoChangeStartMenu"
        Me.chkNoChangeStartMenu.Size = New System.Drawing.Size(306, 20)
        Me.chkNoChangeStartMenu.TabIndex = 134
        Me.chkNoChangeStartMenu.Text = "Disable context menus and dragging and dropping"
        Me.ToolTip1.SetToolTip(Me.chkNoChangeStartMenu, "This tweak can disable the right click context menus and dragging and dropping" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in Start Menu.")
        '
        'chkNoStartMenuMFUprogramsList
        '
        Me.chkNoStartMenuMFUprogramsList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoStartMenuMFUprogramsList.Location = New System.Drawing.Point(267, 131)
        Me.chkNoStartMenuMFUprogramsList.Name = "chkNoStartMenuMFUprogramsList"
        Me.chkNoStartMenuMFUprogramsList.Size = New System.Drawing.Size(306, 20)
        Me.chkNoStartMenuMFUprogramsList.TabIndex = 132
        Me.chkNoStartMenuMFUprogramsList.Text = "Remove frequent programs List"
        Me.ToolTip1.SetToolTip(Me.chkNoStartMenuMFUprogramsList, "This restriction removes the list of frequently used programs from the Start menu" & _
                ". ")
        '
        'chkForegroundLockTimeout
        '
        Me.chkForegroundLockTimeout.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkForegroundLockTimeout.Location = New System.Drawing.Point(295, 19)
        Me.chkForegroundLockTimeout.Name = "chkForegroundLockTimeout"
        Me.chkForegroundLockTimeout.Size = New System.Drawing.Size(190, 20)
        Me.chkForegroundLockTimeout.TabIndex = 174
        Me.chkForegroundLockTimeout.Text = "Background window active wait"
        Me.ToolTip1.SetToolTip(Me.chkForegroundLockTimeout, resources.GetString("chkForegroundLockTimeout.ToolTip"))
        '
        'chkForegroundFlashCount
        '
        Me.chkForegroundFlashCount.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkForegroundFlashCount.Location = New System.Drawing.Point(14, 19)
        Me.chkForegroundFlashCount.Name = "chkForegroundFlashCount"
        Me.chkForegroundFlashCount.Size = New System.Drawing.Size(203, 20)
        Me.chkForegroundFlashCount.TabIndex = 172
        Me.chkForegroundFlashCount.Text = "The flash count of Taskbar button"
        Me.ToolTip1.SetToolTip(Me.chkForegroundFlashCount, resources.GetString("chkForegroundFlashCount.ToolTip"))
        '
        'chkDisableTaskbarThumbnailPreview
        '
        Me.chkDisableTaskbarThumbnailPreview.AutoSize = True
        Me.chkDisableTaskbarThumbnailPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableTaskbarThumbnailPreview.Location = New System.Drawing.Point(26, 190)
        Me.chkDisableTaskbarThumbnailPreview.Name = "chkDisableTaskbarThumbnailPreview"
        Me.chkDisableTaskbarThumbnailPreview.Size = New System.Drawing.Size(216, 20)
        Me.chkDisableTaskbarThumbnailPreview.TabIndex = 175
        Me.chkDisableTaskbarThumbnailPreview.Text = "Disable Taskbar thumbnail preview"
        Me.ToolTip1.SetToolTip(Me.chkDisableTaskbarThumbnailPreview, "Enable this setting, system will not pop up the thumbnail preview window" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when you hover the mouse point over a icon on the Windows 7 taskbar.")
        Me.chkDisableTaskbarThumbnailPreview.UseVisualStyleBackColor = True
        '
        'chkNumThumbnails
        '
        Me.chkNumThumbnails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNumThumbnails.Location = New System.Drawing.Point(27, 78)
        Me.chkNumThumbnails.Name = "chkNumThumbnails"
        Me.chkNumThumbnails.Size = New System.Drawing.Size(134, 20)
        Me.chkNumThumbnails.TabIndex = 192
        Me.chkNumThumbnails.Text = "Number of window"
        Me.ToolTip1.SetToolTip(Me.chkNumThumbnails, resources.GetString("chkNumThumbnails.ToolTip"))
        '
        'chkExtendedUIHoverTime
        '
        Me.chkExtendedUIHoverTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkExtendedUIHoverTime.Location = New System.Drawing.Point(27, 24)
        Me.chkExtendedUIHoverTime.Name = "chkExtendedUIHoverTime"
        Me.chkExtendedUIHoverTime.Size = New System.Drawing.Size(123, 20)
        Me.chkExtendedUIHoverTime.TabIndex = 187
        Me.chkExtendedUIHoverTime.Text = "Display delay time"
        Me.ToolTip1.SetToolTip(Me.chkExtendedUIHoverTime, resources.GetString("chkExtendedUIHoverTime.ToolTip"))
        '
        'chkThumbSpacingYPx
        '
        Me.chkThumbSpacingYPx.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkThumbSpacingYPx.Location = New System.Drawing.Point(306, 51)
        Me.chkThumbSpacingYPx.Name = "chkThumbSpacingYPx"
        Me.chkThumbSpacingYPx.Size = New System.Drawing.Size(132, 20)
        Me.chkThumbSpacingYPx.TabIndex = 184
        Me.chkThumbSpacingYPx.Text = "Windows Y spacing"
        Me.ToolTip1.SetToolTip(Me.chkThumbSpacingYPx, "The vertical space between thumbnail preview windows. The default" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "value is 16 pixel.")
        '
        'chkThumbSpacingXPx
        '
        Me.chkThumbSpacingXPx.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkThumbSpacingXPx.Location = New System.Drawing.Point(27, 51)
        Me.chkThumbSpacingXPx.Name = "chkThumbSpacingXPx"
        Me.chkThumbSpacingXPx.Size = New System.Drawing.Size(134, 20)
        Me.chkThumbSpacingXPx.TabIndex = 181
        Me.chkThumbSpacingXPx.Text = "Windows X spacing"
        Me.ToolTip1.SetToolTip(Me.chkThumbSpacingXPx, "The horizontal space between thumbnail preview windows. The default" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "value is 16 pixel.")
        '
        'chkTaskbarThumbnailSize
        '
        Me.chkTaskbarThumbnailSize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTaskbarThumbnailSize.Location = New System.Drawing.Point(306, 24)
        Me.chkTaskbarThumbnailSize.Name = "chkTaskbarThumbnailSize"
        Me.chkTaskbarThumbnailSize.Size = New System.Drawing.Size(135, 20)
        Me.chkTaskbarThumbnailSize.TabIndex = 178
        Me.chkTaskbarThumbnailSize.Text = "Preview window size"
        Me.ToolTip1.SetToolTip(Me.chkTaskbarThumbnailSize, "The thumbnail preview window size. The default value is 200 pixel.")
        '
        'chkLastActiveClick
        '
        Me.chkLastActiveClick.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLastActiveClick.Location = New System.Drawing.Point(19, 159)
        Me.chkLastActiveClick.Name = "chkLastActiveClick"
        Me.chkLastActiveClick.Size = New System.Drawing.Size(275, 20)
        Me.chkLastActiveClick.TabIndex = 173
        Me.chkLastActiveClick.Text = "Switch to last active window clicking button"
        Me.ToolTip1.SetToolTip(Me.chkLastActiveClick, resources.GetString("chkLastActiveClick.ToolTip"))
        '
        'chkTaskbarNoResize
        '
        Me.chkTaskbarNoResize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTaskbarNoResize.Location = New System.Drawing.Point(302, 131)
        Me.chkTaskbarNoResize.Name = "chkTaskbarNoResize"
        Me.chkTaskbarNoResize.Size = New System.Drawing.Size(272, 20)
        Me.chkTaskbarNoResize.TabIndex = 172
        Me.chkTaskbarNoResize.Text = "Prevent users from resizing taskbar"
        Me.ToolTip1.SetToolTip(Me.chkTaskbarNoResize, "Enable this setting, users can not resize the taskbar.")
        '
        'chkTaskbarNoRedock
        '
        Me.chkTaskbarNoRedock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTaskbarNoRedock.Location = New System.Drawing.Point(19, 131)
        Me.chkTaskbarNoRedock.Name = "chkTaskbarNoRedock"
        Me.chkTaskbarNoRedock.Size = New System.Drawing.Size(275, 20)
        Me.chkTaskbarNoRedock.TabIndex = 171
        Me.chkTaskbarNoRedock.Text = "Prevent users from moving taskbar"
        Me.ToolTip1.SetToolTip(Me.chkTaskbarNoRedock, "Enable this setting, users can not move taskbar to another screen dock location.")
        '
        'chkRemoveWLMIconFromTaskbar
        '
        Me.chkRemoveWLMIconFromTaskbar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRemoveWLMIconFromTaskbar.Location = New System.Drawing.Point(302, 159)
        Me.chkRemoveWLMIconFromTaskbar.Name = "chkRemoveWLMIconFromTaskbar"
        Me.chkRemoveWLMIconFromTaskbar.Size = New System.Drawing.Size(272, 20)
        Me.chkRemoveWLMIconFromTaskbar.TabIndex = 22
        Me.chkRemoveWLMIconFromTaskbar.Text = "Remove WLM icon from Taskbar"
        Me.ToolTip1.SetToolTip(Me.chkRemoveWLMIconFromTaskbar, "Default the icon of Windows Live Messenger shown on the Taskbar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enable this tweak, after start WLM, its " & _
                "icon will be shown on Notice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Area instead of Taskbar. ")
        '
        'llExplorerTarget
        '
        Me.llExplorerTarget.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llExplorerTarget.Location = New System.Drawing.Point(40, 363)
        Me.llExplorerTarget.Name = "llExplorerTarget"
        Me.llExplorerTarget.Size = New System.Drawing.Size(478, 21)
        Me.llExplorerTarget.TabIndex = 21
        Me.llExplorerTarget.TabStop = True
        Me.llExplorerTarget.Text = "Custom the opened target by Explorer on Taskbar"
        Me.llExplorerTarget.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.llExplorerTarget, "Change the opened target for Explorer on Task bar.")
        '
        'chkNoTrayContextMenu
        '
        Me.chkNoTrayContextMenu.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoTrayContextMenu.Location = New System.Drawing.Point(302, 19)
        Me.chkNoTrayContextMenu.Name = "chkNoTrayContextMenu"
        Me.chkNoTrayContextMenu.Size = New System.Drawing.Size(272, 20)
        Me.chkNoTrayContextMenu.TabIndex = 3
        Me.chkNoTrayContextMenu.Text = "Disable Taskbar Context Menus"
        Me.ToolTip1.SetToolTip(Me.chkNoTrayContextMenu, "This setting removes the context menus (right click on the taskbar) for the system" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tray, including the Start bu" & _
                "tton, Tab control, and Clock.")
        '
        'chkLockTaskbar
        '
        Me.chkLockTaskbar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLockTaskbar.Location = New System.Drawing.Point(302, 75)
        Me.chkLockTaskbar.Name = "chkLockTaskbar"
        Me.chkLockTaskbar.Size = New System.Drawing.Size(272, 20)
        Me.chkLockTaskbar.TabIndex = 1
        Me.chkLockTaskbar.Text = "Restrict Taskbar locking"
        Me.ToolTip1.SetToolTip(Me.chkLockTaskbar, "This feature can disable lock taskbar context menu.")
        '
        'chkTaskbarGlomLevel
        '
        Me.chkTaskbarGlomLevel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTaskbarGlomLevel.Location = New System.Drawing.Point(19, 19)
        Me.chkTaskbarGlomLevel.Name = "chkTaskbarGlomLevel"
        Me.chkTaskbarGlomLevel.Size = New System.Drawing.Size(64, 20)
        Me.chkTaskbarGlomLevel.TabIndex = 19
        Me.chkTaskbarGlomLevel.Text = "Buttons"
        Me.ToolTip1.SetToolTip(Me.chkTaskbarGlomLevel, "Sets the buttons type in Taskbar.")
        '
        'chkNoToolbarsOnTaskbar
        '
        Me.chkNoToolbarsOnTaskbar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoToolbarsOnTaskbar.Location = New System.Drawing.Point(19, 103)
        Me.chkNoToolbarsOnTaskbar.Name = "chkNoToolbarsOnTaskbar"
        Me.chkNoToolbarsOnTaskbar.Size = New System.Drawing.Size(275, 20)
        Me.chkNoToolbarsOnTaskbar.TabIndex = 2
        Me.chkNoToolbarsOnTaskbar.Text = "Remove the Toolbars on the Taskbar"
        Me.ToolTip1.SetToolTip(Me.chkNoToolbarsOnTaskbar, "This restriction is used to remove all the toolbars, including Quick Launch, from" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the taskbar. It also restricts the abilit" & _
                "y to re-enable them.")
        '
        'chkTaskbarNoPinnedList
        '
        Me.chkTaskbarNoPinnedList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTaskbarNoPinnedList.Location = New System.Drawing.Point(302, 103)
        Me.chkTaskbarNoPinnedList.Name = "chkTaskbarNoPinnedList"
        Me.chkTaskbarNoPinnedList.Size = New System.Drawing.Size(272, 20)
        Me.chkTaskbarNoPinnedList.TabIndex = 18
        Me.chkTaskbarNoPinnedList.Text = "Disable Taskbar Pinned Programs"
        Me.ToolTip1.SetToolTip(Me.chkTaskbarNoPinnedList, resources.GetString("chkTaskbarNoPinnedList.ToolTip"))
        '
        'chkTaskbarSmallIcons
        '
        Me.chkTaskbarSmallIcons.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTaskbarSmallIcons.Location = New System.Drawing.Point(19, 47)
        Me.chkTaskbarSmallIcons.Name = "chkTaskbarSmallIcons"
        Me.chkTaskbarSmallIcons.Size = New System.Drawing.Size(275, 20)
        Me.chkTaskbarSmallIcons.TabIndex = 17
        Me.chkTaskbarSmallIcons.Text = "Make Taskbar icons smaller"
        Me.ToolTip1.SetToolTip(Me.chkTaskbarSmallIcons, "The size of the icon on Windows 7 Taskbar may not be to the liking of some" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "users, it is big or large and taking up to" & _
                "o much screen estate. This tweak" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "makes the icons in taskbar smaller in size.")
        '
        'chkTaskbarLockAll
        '
        Me.chkTaskbarLockAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTaskbarLockAll.Location = New System.Drawing.Point(19, 75)
        Me.chkTaskbarLockAll.Name = "chkTaskbarLockAll"
        Me.chkTaskbarLockAll.Size = New System.Drawing.Size(275, 20)
        Me.chkTaskbarLockAll.TabIndex = 14
        Me.chkTaskbarLockAll.Text = "Lock all taskbar settings"
        Me.ToolTip1.SetToolTip(Me.chkTaskbarLockAll, "If you enable this setting the user cannot access the taskbar properties and lock" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "taskbar context menus.")
        '
        'chkStart_JumpListItems
        '
        Me.chkStart_JumpListItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStart_JumpListItems.Location = New System.Drawing.Point(302, 47)
        Me.chkStart_JumpListItems.Name = "chkStart_JumpListItems"
        Me.chkStart_JumpListItems.Size = New System.Drawing.Size(181, 20)
        Me.chkStart_JumpListItems.TabIndex = 15
        Me.chkStart_JumpListItems.Text = "Number of items in Jump Lists"
        Me.ToolTip1.SetToolTip(Me.chkStart_JumpListItems, resources.GetString("chkStart_JumpListItems.ToolTip"))
        '
        'chkDisablePreviewDesktop
        '
        Me.chkDisablePreviewDesktop.AutoSize = True
        Me.chkDisablePreviewDesktop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisablePreviewDesktop.Location = New System.Drawing.Point(19, 217)
        Me.chkDisablePreviewDesktop.Name = "chkDisablePreviewDesktop"
        Me.chkDisablePreviewDesktop.Size = New System.Drawing.Size(126, 20)
        Me.chkDisablePreviewDesktop.TabIndex = 182
        Me.chkDisablePreviewDesktop.Text = "Disable Aero Peek"
        Me.ToolTip1.SetToolTip(Me.chkDisablePreviewDesktop, resources.GetString("chkDisablePreviewDesktop.ToolTip"))
        '
        'chkDesktopLivePreviewHoverTime
        '
        Me.chkDesktopLivePreviewHoverTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDesktopLivePreviewHoverTime.Location = New System.Drawing.Point(49, 28)
        Me.chkDesktopLivePreviewHoverTime.Name = "chkDesktopLivePreviewHoverTime"
        Me.chkDesktopLivePreviewHoverTime.Size = New System.Drawing.Size(312, 20)
        Me.chkDesktopLivePreviewHoverTime.TabIndex = 172
        Me.chkDesktopLivePreviewHoverTime.Text = "Change Aero Peek desktop preview mouse hover delay"
        Me.ToolTip1.SetToolTip(Me.chkDesktopLivePreviewHoverTime, "The default hover delay that show desktop is 1 second . You can change the hover" & _
                " delay" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "here easily.")
        '
        'chkNoTrayItemsDisplay
        '
        Me.chkNoTrayItemsDisplay.AutoSize = True
        Me.chkNoTrayItemsDisplay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoTrayItemsDisplay.Location = New System.Drawing.Point(19, 11)
        Me.chkNoTrayItemsDisplay.Name = "chkNoTrayItemsDisplay"
        Me.chkNoTrayItemsDisplay.Size = New System.Drawing.Size(192, 20)
        Me.chkNoTrayItemsDisplay.TabIndex = 180
        Me.chkNoTrayItemsDisplay.Text = "Disable Notification area icons"
        Me.ToolTip1.SetToolTip(Me.chkNoTrayItemsDisplay, "This setting can disable all icons in Notification area.")
        Me.chkNoTrayItemsDisplay.UseVisualStyleBackColor = True
        '
        'chkMessageDuration
        '
        Me.chkMessageDuration.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMessageDuration.Location = New System.Drawing.Point(297, 54)
        Me.chkMessageDuration.Name = "chkMessageDuration"
        Me.chkMessageDuration.Size = New System.Drawing.Size(147, 20)
        Me.chkMessageDuration.TabIndex = 28
        Me.chkMessageDuration.Text = "Notifications stay open"
        Me.ToolTip1.SetToolTip(Me.chkMessageDuration, resources.GetString("chkMessageDuration.ToolTip"))
        '
        'chkEnableAutoTray
        '
        Me.chkEnableAutoTray.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableAutoTray.Location = New System.Drawing.Point(297, 26)
        Me.chkEnableAutoTray.Name = "chkEnableAutoTray"
        Me.chkEnableAutoTray.Size = New System.Drawing.Size(258, 20)
        Me.chkEnableAutoTray.TabIndex = 26
        Me.chkEnableAutoTray.Text = "Expand all Notification area icons"
        Me.ToolTip1.SetToolTip(Me.chkEnableAutoTray, "Enable this setting, all icons in Notification area will be expanded and shown.")
        '
        'chkNoAutoTrayNotify
        '
        Me.chkNoAutoTrayNotify.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoAutoTrayNotify.Location = New System.Drawing.Point(24, 26)
        Me.chkNoAutoTrayNotify.Name = "chkNoAutoTrayNotify"
        Me.chkNoAutoTrayNotify.Size = New System.Drawing.Size(266, 20)
        Me.chkNoAutoTrayNotify.TabIndex = 8
        Me.chkNoAutoTrayNotify.Text = "Force to show all notification icons"
        Me.ToolTip1.SetToolTip(Me.chkNoAutoTrayNotify, "This feature can show all icons from Notification area, and users can not change" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the settings.")
        '
        'chkHideClock
        '
        Me.chkHideClock.AutoSize = True
        Me.chkHideClock.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHideClock.Location = New System.Drawing.Point(19, 109)
        Me.chkHideClock.Name = "chkHideClock"
        Me.chkHideClock.Size = New System.Drawing.Size(202, 20)
        Me.chkHideClock.TabIndex = 177
        Me.chkHideClock.Text = "Hide the Notification Clock icon"
        Me.ToolTip1.SetToolTip(Me.chkHideClock, "This setting allows you to remove the clock from the system tray on the taskbar.")
        '
        'chkTaskbarNoNotification
        '
        Me.chkTaskbarNoNotification.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTaskbarNoNotification.Location = New System.Drawing.Point(19, 292)
        Me.chkTaskbarNoNotification.Name = "chkTaskbarNoNotification"
        Me.chkTaskbarNoNotification.Size = New System.Drawing.Size(502, 20)
        Me.chkTaskbarNoNotification.TabIndex = 25
        Me.chkTaskbarNoNotification.Text = "Disable Notification Area Balloon Tips"
        Me.ToolTip1.SetToolTip(Me.chkTaskbarNoNotification, "This tweak will disable the pop-up balloon tips in the Notification area of the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "taskbar. The Notification area ball" & _
                "oon tips are enabled by default in Windows 7.")
        '
        'chkMaterialGlass
        '
        Me.chkMaterialGlass.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMaterialGlass.Location = New System.Drawing.Point(28, 231)
        Me.chkMaterialGlass.Name = "chkMaterialGlass"
        Me.chkMaterialGlass.Size = New System.Drawing.Size(272, 20)
        Me.chkMaterialGlass.TabIndex = 174
        Me.chkMaterialGlass.Text = "Change bubbles screen saver to metallic"
        Me.ToolTip1.SetToolTip(Me.chkMaterialGlass, "This tweak change the Windows bubbles screen saver to display material" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "glass or metallic bubbles.")
        '
        'chkMultipleInvokePromptMinimum
        '
        Me.chkMultipleInvokePromptMinimum.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMultipleInvokePromptMinimum.Location = New System.Drawing.Point(293, 219)
        Me.chkMultipleInvokePromptMinimum.Name = "chkMultipleInvokePromptMinimum"
        Me.chkMultipleInvokePromptMinimum.Size = New System.Drawing.Size(272, 20)
        Me.chkMultipleInvokePromptMinimum.TabIndex = 212
        Me.chkMultipleInvokePromptMinimum.Text = "Enable ""Open"" context menu for multi-files"
        Me.ToolTip1.SetToolTip(Me.chkMultipleInvokePromptMinimum, resources.GetString("chkMultipleInvokePromptMinimum.ToolTip"))
        '
        'chkDisableNotificationIcon
        '
        Me.chkDisableNotificationIcon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableNotificationIcon.Location = New System.Drawing.Point(24, 54)
        Me.chkDisableNotificationIcon.Name = "chkDisableNotificationIcon"
        Me.chkDisableNotificationIcon.Size = New System.Drawing.Size(64, 20)
        Me.chkDisableNotificationIcon.TabIndex = 192
        Me.chkDisableNotificationIcon.Text = "Disable"
        Me.ToolTip1.SetToolTip(Me.chkDisableNotificationIcon, "You can disable the Action Center, Network, Power, Volume icons that displayed" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in the system notification area.")
        '
        'ILDesktopIcon
        '
        Me.ILDesktopIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILDesktopIcon.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILDesktopIcon.TransparentColor = System.Drawing.Color.Transparent
        '
        'btnRestoreCustomize
        '
        Me.btnRestoreCustomize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreCustomize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestoreCustomize.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnRestoreCustomize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRestoreCustomize.Location = New System.Drawing.Point(392, 430)
        Me.btnRestoreCustomize.Name = "btnRestoreCustomize"
        Me.btnRestoreCustomize.Size = New System.Drawing.Size(93, 26)
        Me.btnRestoreCustomize.TabIndex = 143
        Me.btnRestoreCustomize.Text = "Restore"
        '
        'btnSaveCustomize
        '
        Me.btnSaveCustomize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveCustomize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveCustomize.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.btnSaveCustomize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveCustomize.Location = New System.Drawing.Point(489, 430)
        Me.btnSaveCustomize.Name = "btnSaveCustomize"
        Me.btnSaveCustomize.Size = New System.Drawing.Size(93, 26)
        Me.btnSaveCustomize.TabIndex = 144
        Me.btnSaveCustomize.Text = "Save"
        '
        'picMyXP
        '
        Me.picMyXP.Location = New System.Drawing.Point(7, 429)
        Me.picMyXP.Name = "picMyXP"
        Me.picMyXP.Size = New System.Drawing.Size(127, 26)
        Me.picMyXP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMyXP.TabIndex = 145
        Me.picMyXP.TabStop = False
        '
        'OFDOEM
        '
        '
        'cmsDateFormat
        '
        Me.cmsDateFormat.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.cmsDateFormat.Name = "cmsDateFormat"
        Me.cmsDateFormat.Size = New System.Drawing.Size(61, 4)
        '
        'TCPersonality
        '
        Me.TCPersonality.CanReorderTabs = True
        Me.TCPersonality.Controls.Add(Me.TabControlPanel7)
        Me.TCPersonality.Controls.Add(Me.TabControlPanel6)
        Me.TCPersonality.Controls.Add(Me.TabControlPanel1)
        Me.TCPersonality.Controls.Add(Me.TabControlPanel2)
        Me.TCPersonality.Controls.Add(Me.TabControlPanel3)
        Me.TCPersonality.Controls.Add(Me.TabControlPanel4)
        Me.TCPersonality.Controls.Add(Me.TabControlPanel5)
        Me.TCPersonality.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCPersonality.Location = New System.Drawing.Point(0, 0)
        Me.TCPersonality.Name = "TCPersonality"
        Me.TCPersonality.SelectedTabFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TCPersonality.SelectedTabIndex = 0
        Me.TCPersonality.Size = New System.Drawing.Size(589, 423)
        Me.TCPersonality.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Document
        Me.TCPersonality.TabIndex = 147
        Me.TCPersonality.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TCPersonality.Tabs.Add(Me.TISystem)
        Me.TCPersonality.Tabs.Add(Me.TIExplorer1)
        Me.TCPersonality.Tabs.Add(Me.TIExplorer2)
        Me.TCPersonality.Tabs.Add(Me.TIDesktop)
        Me.TCPersonality.Tabs.Add(Me.TIStartMenu)
        Me.TCPersonality.Tabs.Add(Me.TITaskBar)
        Me.TCPersonality.Tabs.Add(Me.TINotification)
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.panExplorer1)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TIExplorer1
        '
        'panExplorer1
        '
        Me.panExplorer1.BackColor = System.Drawing.SystemColors.Window
        Me.panExplorer1.Controls.Add(Me.chkTurnOffNavPane)
        Me.panExplorer1.Controls.Add(Me.grpCommandBar)
        Me.panExplorer1.Controls.Add(Me.CBCBComputerAdd)
        Me.panExplorer1.Controls.Add(Me.chkAddControlPanelToComputer)
        Me.panExplorer1.Controls.Add(Me.chkDisableThumbnails)
        Me.panExplorer1.Controls.Add(Me.grbDisableThumbnails)
        Me.panExplorer1.Controls.Add(Me.grpFolderView)
        Me.panExplorer1.Controls.Add(Me.grpNavigatePane)
        Me.panExplorer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panExplorer1.Location = New System.Drawing.Point(1, 1)
        Me.panExplorer1.Name = "panExplorer1"
        Me.panExplorer1.Size = New System.Drawing.Size(587, 388)
        Me.panExplorer1.TabIndex = 1
        '
        'grpCommandBar
        '
        Me.grpCommandBar.Controls.Add(Me.CBCBTasksNoItemsSelected)
        Me.grpCommandBar.Controls.Add(Me.chkTasksNoItemsSelected)
        Me.grpCommandBar.Controls.Add(Me.CBCBTasksItemsSelected)
        Me.grpCommandBar.Controls.Add(Me.chkTasksItemsSelected)
        Me.grpCommandBar.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCommandBar.Location = New System.Drawing.Point(16, 9)
        Me.grpCommandBar.Name = "grpCommandBar"
        Me.grpCommandBar.Size = New System.Drawing.Size(555, 51)
        Me.grpCommandBar.TabIndex = 191
        Me.grpCommandBar.TabStop = False
        Me.grpCommandBar.Text = "Command Bar"
        '
        'CBCBTasksNoItemsSelected
        '
        CheckBoxProperties30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBCBTasksNoItemsSelected.CheckBoxProperties = CheckBoxProperties30
        Me.CBCBTasksNoItemsSelected.DisplayMemberSingleItem = ""
        Me.CBCBTasksNoItemsSelected.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCBTasksNoItemsSelected.Enabled = False
        Me.CBCBTasksNoItemsSelected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBCBTasksNoItemsSelected.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CBCBTasksNoItemsSelected.FormattingEnabled = True
        Me.CBCBTasksNoItemsSelected.Location = New System.Drawing.Point(437, 19)
        Me.CBCBTasksNoItemsSelected.Name = "CBCBTasksNoItemsSelected"
        Me.CBCBTasksNoItemsSelected.Size = New System.Drawing.Size(107, 23)
        Me.CBCBTasksNoItemsSelected.TabIndex = 193
        '
        'CBCBTasksItemsSelected
        '
        CheckBoxProperties31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBCBTasksItemsSelected.CheckBoxProperties = CheckBoxProperties31
        Me.CBCBTasksItemsSelected.DisplayMemberSingleItem = ""
        Me.CBCBTasksItemsSelected.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCBTasksItemsSelected.Enabled = False
        Me.CBCBTasksItemsSelected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBCBTasksItemsSelected.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CBCBTasksItemsSelected.FormattingEnabled = True
        Me.CBCBTasksItemsSelected.Location = New System.Drawing.Point(155, 19)
        Me.CBCBTasksItemsSelected.Name = "CBCBTasksItemsSelected"
        Me.CBCBTasksItemsSelected.Size = New System.Drawing.Size(108, 23)
        Me.CBCBTasksItemsSelected.TabIndex = 191
        '
        'CBCBComputerAdd
        '
        CheckBoxProperties32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBCBComputerAdd.CheckBoxProperties = CheckBoxProperties32
        Me.CBCBComputerAdd.DisplayMemberSingleItem = ""
        Me.CBCBComputerAdd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCBComputerAdd.Enabled = False
        Me.CBCBComputerAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBCBComputerAdd.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CBCBComputerAdd.FormattingEnabled = True
        Me.CBCBComputerAdd.Location = New System.Drawing.Point(140, 355)
        Me.CBCBComputerAdd.Name = "CBCBComputerAdd"
        Me.CBCBComputerAdd.Size = New System.Drawing.Size(162, 23)
        Me.CBCBComputerAdd.TabIndex = 190
        '
        'grbDisableThumbnails
        '
        Me.grbDisableThumbnails.Controls.Add(Me.chkNoThumbnailCache)
        Me.grbDisableThumbnails.Controls.Add(Me.chkDisableThumbnailsOnNetworkFolders)
        Me.grbDisableThumbnails.Controls.Add(Me.CBThumbnailBorder)
        Me.grbDisableThumbnails.Controls.Add(Me.chkThumbnailBorder)
        Me.grbDisableThumbnails.Controls.Add(Me.chkDisableImageThumbnails)
        Me.grbDisableThumbnails.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbDisableThumbnails.Location = New System.Drawing.Point(16, 269)
        Me.grbDisableThumbnails.Name = "grbDisableThumbnails"
        Me.grbDisableThumbnails.Size = New System.Drawing.Size(555, 79)
        Me.grbDisableThumbnails.TabIndex = 187
        Me.grbDisableThumbnails.TabStop = False
        '
        'CBThumbnailBorder
        '
        Me.CBThumbnailBorder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBThumbnailBorder.Enabled = False
        Me.CBThumbnailBorder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBThumbnailBorder.FormattingEnabled = True
        Me.CBThumbnailBorder.Location = New System.Drawing.Point(422, 22)
        Me.CBThumbnailBorder.Name = "CBThumbnailBorder"
        Me.CBThumbnailBorder.Size = New System.Drawing.Size(118, 23)
        Me.CBThumbnailBorder.TabIndex = 184
        '
        'grpFolderView
        '
        Me.grpFolderView.Controls.Add(Me.chkNoStrCmpLogical)
        Me.grpFolderView.Controls.Add(Me.lblTemplate)
        Me.grpFolderView.Controls.Add(Me.CBCBDisableAutoArrange)
        Me.grpFolderView.Controls.Add(Me.llResetAllFolders)
        Me.grpFolderView.Controls.Add(Me.chkDisableAutoArrange)
        Me.grpFolderView.Controls.Add(Me.chkShellNoRoam)
        Me.grpFolderView.Controls.Add(Me.chkFolderType)
        Me.grpFolderView.Controls.Add(Me.CBFolderType)
        Me.grpFolderView.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpFolderView.Location = New System.Drawing.Point(16, 157)
        Me.grpFolderView.Name = "grpFolderView"
        Me.grpFolderView.Size = New System.Drawing.Size(555, 103)
        Me.grpFolderView.TabIndex = 186
        Me.grpFolderView.TabStop = False
        Me.grpFolderView.Text = "File and Folder View"
        '
        'lblTemplate
        '
        Me.lblTemplate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTemplate.Location = New System.Drawing.Point(493, 24)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.Size = New System.Drawing.Size(54, 15)
        Me.lblTemplate.TabIndex = 191
        Me.lblTemplate.Text = "template"
        '
        'CBCBDisableAutoArrange
        '
        CheckBoxProperties28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBCBDisableAutoArrange.CheckBoxProperties = CheckBoxProperties28
        Me.CBCBDisableAutoArrange.DisplayMemberSingleItem = ""
        Me.CBCBDisableAutoArrange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCBDisableAutoArrange.Enabled = False
        Me.CBCBDisableAutoArrange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBCBDisableAutoArrange.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CBCBDisableAutoArrange.FormattingEnabled = True
        Me.CBCBDisableAutoArrange.Location = New System.Drawing.Point(397, 19)
        Me.CBCBDisableAutoArrange.Name = "CBCBDisableAutoArrange"
        Me.CBCBDisableAutoArrange.Size = New System.Drawing.Size(92, 23)
        Me.CBCBDisableAutoArrange.TabIndex = 190
        '
        'CBFolderType
        '
        Me.CBFolderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBFolderType.Enabled = False
        Me.CBFolderType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBFolderType.FormattingEnabled = True
        Me.CBFolderType.Location = New System.Drawing.Point(232, 47)
        Me.CBFolderType.Name = "CBFolderType"
        Me.CBFolderType.Size = New System.Drawing.Size(99, 23)
        Me.CBFolderType.TabIndex = 182
        '
        'grpNavigatePane
        '
        Me.grpNavigatePane.Controls.Add(Me.CBCBRemoveNavPaneItems)
        Me.grpNavigatePane.Controls.Add(Me.chkRemoveNavPaneItems)
        Me.grpNavigatePane.Controls.Add(Me.chkNavPaneShowAllFolders)
        Me.grpNavigatePane.Controls.Add(Me.chkNavPaneExpandToCurrentFolder)
        Me.grpNavigatePane.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpNavigatePane.Location = New System.Drawing.Point(16, 69)
        Me.grpNavigatePane.Name = "grpNavigatePane"
        Me.grpNavigatePane.Size = New System.Drawing.Size(555, 79)
        Me.grpNavigatePane.TabIndex = 184
        Me.grpNavigatePane.TabStop = False
        '
        'CBCBRemoveNavPaneItems
        '
        CheckBoxProperties29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBCBRemoveNavPaneItems.CheckBoxProperties = CheckBoxProperties29
        Me.CBCBRemoveNavPaneItems.DisplayMemberSingleItem = ""
        Me.CBCBRemoveNavPaneItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCBRemoveNavPaneItems.Enabled = False
        Me.CBCBRemoveNavPaneItems.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBCBRemoveNavPaneItems.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CBCBRemoveNavPaneItems.FormattingEnabled = True
        Me.CBCBRemoveNavPaneItems.Location = New System.Drawing.Point(104, 23)
        Me.CBCBRemoveNavPaneItems.Name = "CBCBRemoveNavPaneItems"
        Me.CBCBRemoveNavPaneItems.Size = New System.Drawing.Size(159, 23)
        Me.CBCBRemoveNavPaneItems.TabIndex = 197
        '
        'TIExplorer1
        '
        Me.TIExplorer1.AttachedControl = Me.TabControlPanel2
        Me.TIExplorer1.Image = CType(resources.GetObject("TIExplorer1.Image"), System.Drawing.Image)
        Me.TIExplorer1.Name = "TIExplorer1"
        Me.TIExplorer1.Text = "Explorer(I)"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.panExplorer2)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TIExplorer2
        '
        'panExplorer2
        '
        Me.panExplorer2.BackColor = System.Drawing.SystemColors.Window
        Me.panExplorer2.Controls.Add(Me.chkMultipleInvokePromptMinimum)
        Me.panExplorer2.Controls.Add(Me.chkNoInternetOpenWith)
        Me.panExplorer2.Controls.Add(Me.grpAppearance)
        Me.panExplorer2.Controls.Add(Me.chkDisableExplorerNavigationSound)
        Me.panExplorer2.Controls.Add(Me.chkSeparateProcess)
        Me.panExplorer2.Controls.Add(Me.chkPersistBrowsers)
        Me.panExplorer2.Controls.Add(Me.chkAppendCompletion)
        Me.panExplorer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panExplorer2.Location = New System.Drawing.Point(1, 1)
        Me.panExplorer2.Name = "panExplorer2"
        Me.panExplorer2.Size = New System.Drawing.Size(587, 388)
        Me.panExplorer2.TabIndex = 1
        '
        'grpAppearance
        '
        Me.grpAppearance.Controls.Add(Me.chkShowCompColor)
        Me.grpAppearance.Controls.Add(Me.chkStatusBarOther)
        Me.grpAppearance.Controls.Add(Me.CBShowDriveLettersFirst)
        Me.grpAppearance.Controls.Add(Me.chkShowDriveLettersFirst)
        Me.grpAppearance.Controls.Add(Me.chkAlwaysShowClassicMenu)
        Me.grpAppearance.Controls.Add(Me.chkShowDrivesWithNoMedia)
        Me.grpAppearance.Controls.Add(Me.chkShowFileExt)
        Me.grpAppearance.Controls.Add(Me.chkShowHidden)
        Me.grpAppearance.Controls.Add(Me.chkAutoCheckSelect)
        Me.grpAppearance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAppearance.Location = New System.Drawing.Point(12, 11)
        Me.grpAppearance.Name = "grpAppearance"
        Me.grpAppearance.Size = New System.Drawing.Size(562, 142)
        Me.grpAppearance.TabIndex = 210
        Me.grpAppearance.TabStop = False
        Me.grpAppearance.Text = "Appearance and Display"
        '
        'CBShowDriveLettersFirst
        '
        Me.CBShowDriveLettersFirst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBShowDriveLettersFirst.Enabled = False
        Me.CBShowDriveLettersFirst.FormattingEnabled = True
        Me.CBShowDriveLettersFirst.Location = New System.Drawing.Point(329, 107)
        Me.CBShowDriveLettersFirst.Name = "CBShowDriveLettersFirst"
        Me.CBShowDriveLettersFirst.Size = New System.Drawing.Size(226, 23)
        Me.CBShowDriveLettersFirst.TabIndex = 209
        '
        'TIExplorer2
        '
        Me.TIExplorer2.AttachedControl = Me.TabControlPanel3
        Me.TIExplorer2.Image = CType(resources.GetObject("TIExplorer2.Image"), System.Drawing.Image)
        Me.TIExplorer2.Name = "TIExplorer2"
        Me.TIExplorer2.Text = "Explorer(II)"
        '
        'TabControlPanel7
        '
        Me.TabControlPanel7.Controls.Add(Me.PanNotification)
        Me.TabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel7.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel7.Name = "TabControlPanel7"
        Me.TabControlPanel7.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel7.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.TabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel7.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel7.Style.GradientAngle = 90
        Me.TabControlPanel7.TabIndex = 7
        Me.TabControlPanel7.TabItem = Me.TINotification
        '
        'PanNotification
        '
        Me.PanNotification.BackColor = System.Drawing.SystemColors.Window
        Me.PanNotification.Controls.Add(Me.chkDisablePreviewDesktop)
        Me.PanNotification.Controls.Add(Me.grbAeroPeek)
        Me.PanNotification.Controls.Add(Me.chkNoTrayItemsDisplay)
        Me.PanNotification.Controls.Add(Me.grbNotifyIcon)
        Me.PanNotification.Controls.Add(Me.chkHideClock)
        Me.PanNotification.Controls.Add(Me.chkTaskbarNoNotification)
        Me.PanNotification.Controls.Add(Me.grbTimeFormat)
        Me.PanNotification.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanNotification.Location = New System.Drawing.Point(1, 1)
        Me.PanNotification.Name = "PanNotification"
        Me.PanNotification.Size = New System.Drawing.Size(587, 388)
        Me.PanNotification.TabIndex = 1
        '
        'grbAeroPeek
        '
        Me.grbAeroPeek.Controls.Add(Me.chkDesktopLivePreviewHoverTime)
        Me.grbAeroPeek.Controls.Add(Me.nudDesktopLivePreviewHoverTime)
        Me.grbAeroPeek.Controls.Add(Me.lblAeroMS)
        Me.grbAeroPeek.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbAeroPeek.Location = New System.Drawing.Point(9, 219)
        Me.grbAeroPeek.Name = "grbAeroPeek"
        Me.grbAeroPeek.Size = New System.Drawing.Size(562, 62)
        Me.grbAeroPeek.TabIndex = 181
        Me.grbAeroPeek.TabStop = False
        '
        'nudDesktopLivePreviewHoverTime
        '
        Me.nudDesktopLivePreviewHoverTime.Enabled = False
        Me.nudDesktopLivePreviewHoverTime.Location = New System.Drawing.Point(364, 27)
        Me.nudDesktopLivePreviewHoverTime.Maximum = New Decimal(New Integer() {3000, 0, 0, 0})
        Me.nudDesktopLivePreviewHoverTime.Name = "nudDesktopLivePreviewHoverTime"
        Me.nudDesktopLivePreviewHoverTime.Size = New System.Drawing.Size(53, 23)
        Me.nudDesktopLivePreviewHoverTime.TabIndex = 173
        Me.nudDesktopLivePreviewHoverTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudDesktopLivePreviewHoverTime.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'lblAeroMS
        '
        Me.lblAeroMS.AutoSize = True
        Me.lblAeroMS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAeroMS.Location = New System.Drawing.Point(421, 30)
        Me.lblAeroMS.Name = "lblAeroMS"
        Me.lblAeroMS.Size = New System.Drawing.Size(23, 15)
        Me.lblAeroMS.TabIndex = 174
        Me.lblAeroMS.Text = "ms"
        '
        'grbNotifyIcon
        '
        Me.grbNotifyIcon.Controls.Add(Me.CBCBDisableNotificationIcon)
        Me.grbNotifyIcon.Controls.Add(Me.chkDisableNotificationIcon)
        Me.grbNotifyIcon.Controls.Add(Me.lblSecond)
        Me.grbNotifyIcon.Controls.Add(Me.nudMessageDuration)
        Me.grbNotifyIcon.Controls.Add(Me.chkMessageDuration)
        Me.grbNotifyIcon.Controls.Add(Me.chkEnableAutoTray)
        Me.grbNotifyIcon.Controls.Add(Me.chkNoAutoTrayNotify)
        Me.grbNotifyIcon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbNotifyIcon.Location = New System.Drawing.Point(9, 12)
        Me.grbNotifyIcon.Name = "grbNotifyIcon"
        Me.grbNotifyIcon.Size = New System.Drawing.Size(562, 89)
        Me.grbNotifyIcon.TabIndex = 179
        Me.grbNotifyIcon.TabStop = False
        '
        'CBCBDisableNotificationIcon
        '
        CheckBoxProperties27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBCBDisableNotificationIcon.CheckBoxProperties = CheckBoxProperties27
        Me.CBCBDisableNotificationIcon.DisplayMemberSingleItem = ""
        Me.CBCBDisableNotificationIcon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBCBDisableNotificationIcon.Enabled = False
        Me.CBCBDisableNotificationIcon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBCBDisableNotificationIcon.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.CBCBDisableNotificationIcon.FormattingEnabled = True
        Me.CBCBDisableNotificationIcon.Location = New System.Drawing.Point(87, 52)
        Me.CBCBDisableNotificationIcon.Name = "CBCBDisableNotificationIcon"
        Me.CBCBDisableNotificationIcon.Size = New System.Drawing.Size(172, 23)
        Me.CBCBDisableNotificationIcon.TabIndex = 193
        '
        'lblSecond
        '
        Me.lblSecond.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSecond.Location = New System.Drawing.Point(492, 57)
        Me.lblSecond.Name = "lblSecond"
        Me.lblSecond.Size = New System.Drawing.Size(53, 15)
        Me.lblSecond.TabIndex = 175
        Me.lblSecond.Text = "Second"
        '
        'nudMessageDuration
        '
        Me.nudMessageDuration.Enabled = False
        Me.nudMessageDuration.Location = New System.Drawing.Point(442, 53)
        Me.nudMessageDuration.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.nudMessageDuration.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMessageDuration.Name = "nudMessageDuration"
        Me.nudMessageDuration.Size = New System.Drawing.Size(45, 23)
        Me.nudMessageDuration.TabIndex = 29
        Me.nudMessageDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMessageDuration.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'grbTimeFormat
        '
        Me.grbTimeFormat.Controls.Add(Me.lblDateFormat)
        Me.grbTimeFormat.Controls.Add(Me.btnAddDateFormat)
        Me.grbTimeFormat.Controls.Add(Me.txtDateFormat)
        Me.grbTimeFormat.Controls.Add(Me.Label2)
        Me.grbTimeFormat.Controls.Add(Me.lblTimeFormat)
        Me.grbTimeFormat.Controls.Add(Me.lblWord)
        Me.grbTimeFormat.Controls.Add(Me.CBTimeFormat)
        Me.grbTimeFormat.Controls.Add(Me.Label24)
        Me.grbTimeFormat.Controls.Add(Me.txtTimeText)
        Me.grbTimeFormat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbTimeFormat.Location = New System.Drawing.Point(9, 110)
        Me.grbTimeFormat.Name = "grbTimeFormat"
        Me.grbTimeFormat.Size = New System.Drawing.Size(562, 99)
        Me.grbTimeFormat.TabIndex = 178
        Me.grbTimeFormat.TabStop = False
        '
        'lblDateFormat
        '
        Me.lblDateFormat.AutoSize = True
        Me.lblDateFormat.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblDateFormat.Location = New System.Drawing.Point(364, 67)
        Me.lblDateFormat.Name = "lblDateFormat"
        Me.lblDateFormat.Size = New System.Drawing.Size(80, 15)
        Me.lblDateFormat.TabIndex = 28
        Me.lblDateFormat.Text = "(Date Format)"
        '
        'btnAddDateFormat
        '
        Me.btnAddDateFormat.Location = New System.Drawing.Point(329, 63)
        Me.btnAddDateFormat.Name = "btnAddDateFormat"
        Me.btnAddDateFormat.Size = New System.Drawing.Size(27, 24)
        Me.btnAddDateFormat.TabIndex = 27
        Me.btnAddDateFormat.Text = "+"
        Me.btnAddDateFormat.UseVisualStyleBackColor = True
        '
        'txtDateFormat
        '
        Me.txtDateFormat.Location = New System.Drawing.Point(66, 64)
        Me.txtDateFormat.Name = "txtDateFormat"
        Me.txtDateFormat.Size = New System.Drawing.Size(259, 23)
        Me.txtDateFormat.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(49, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 15)
        Me.Label2.TabIndex = 25
        Me.Label2.Text = "+"
        '
        'lblTimeFormat
        '
        Me.lblTimeFormat.AutoSize = True
        Me.lblTimeFormat.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblTimeFormat.Location = New System.Drawing.Point(362, 38)
        Me.lblTimeFormat.Name = "lblTimeFormat"
        Me.lblTimeFormat.Size = New System.Drawing.Size(83, 15)
        Me.lblTimeFormat.TabIndex = 18
        Me.lblTimeFormat.Text = "(Time Format)"
        '
        'lblWord
        '
        Me.lblWord.AutoSize = True
        Me.lblWord.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblWord.Location = New System.Drawing.Point(183, 38)
        Me.lblWord.Name = "lblWord"
        Me.lblWord.Size = New System.Drawing.Size(44, 15)
        Me.lblWord.TabIndex = 17
        Me.lblWord.Text = "(Word)"
        '
        'CBTimeFormat
        '
        Me.CBTimeFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTimeFormat.Items.AddRange(New Object() {"H:mm:ss", "HH:mm:ss", "tt h:mm:ss", "tt hh:mm:ss", "h:mm:ss tt", "hh:mm:ss tt"})
        Me.CBTimeFormat.Location = New System.Drawing.Point(253, 34)
        Me.CBTimeFormat.Name = "CBTimeFormat"
        Me.CBTimeFormat.Size = New System.Drawing.Size(100, 23)
        Me.CBTimeFormat.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Location = New System.Drawing.Point(234, 37)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(15, 15)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "+"
        '
        'txtTimeText
        '
        Me.txtTimeText.Location = New System.Drawing.Point(46, 35)
        Me.txtTimeText.Name = "txtTimeText"
        Me.txtTimeText.Size = New System.Drawing.Size(132, 23)
        Me.txtTimeText.TabIndex = 14
        '
        'TINotification
        '
        Me.TINotification.AttachedControl = Me.TabControlPanel7
        Me.TINotification.Image = CType(resources.GetObject("TINotification.Image"), System.Drawing.Image)
        Me.TINotification.Name = "TINotification"
        Me.TINotification.Text = "Notification"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.panDesktop)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TIDesktop
        '
        'panDesktop
        '
        Me.panDesktop.BackColor = System.Drawing.SystemColors.Window
        Me.panDesktop.Controls.Add(Me.chkMaterialGlass)
        Me.panDesktop.Controls.Add(Me.chkAltTabSettings)
        Me.panDesktop.Controls.Add(Me.chkNoWindowMinimizingShortcuts)
        Me.panDesktop.Controls.Add(Me.grpSystemIcon)
        Me.panDesktop.Controls.Add(Me.chkWindowArrangementActive)
        Me.panDesktop.Controls.Add(Me.chkLink)
        Me.panDesktop.Controls.Add(Me.chkNoIsShortcut)
        Me.panDesktop.Controls.Add(Me.chkPaintDesktopVersion)
        Me.panDesktop.Controls.Add(Me.chkNoChangingWallPaper)
        Me.panDesktop.Controls.Add(Me.chkNoDesktop)
        Me.panDesktop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panDesktop.Location = New System.Drawing.Point(1, 1)
        Me.panDesktop.Name = "panDesktop"
        Me.panDesktop.Size = New System.Drawing.Size(587, 388)
        Me.panDesktop.TabIndex = 1
        '
        'grpSystemIcon
        '
        Me.grpSystemIcon.Controls.Add(Me.btnDeletUserDesktopIcon)
        Me.grpSystemIcon.Controls.Add(Me.livDesktopSystemIcon)
        Me.grpSystemIcon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSystemIcon.Location = New System.Drawing.Point(16, 258)
        Me.grpSystemIcon.Name = "grpSystemIcon"
        Me.grpSystemIcon.Size = New System.Drawing.Size(554, 122)
        Me.grpSystemIcon.TabIndex = 135
        Me.grpSystemIcon.TabStop = False
        Me.grpSystemIcon.Text = "System icons on Desktop (Checked = Shown; Red = User Installation, can be deleted)" & _
            ""
        '
        'btnDeletUserDesktopIcon
        '
        Me.btnDeletUserDesktopIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeletUserDesktopIcon.Enabled = False
        Me.btnDeletUserDesktopIcon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeletUserDesktopIcon.Location = New System.Drawing.Point(483, 87)
        Me.btnDeletUserDesktopIcon.Name = "btnDeletUserDesktopIcon"
        Me.btnDeletUserDesktopIcon.Size = New System.Drawing.Size(63, 26)
        Me.btnDeletUserDesktopIcon.TabIndex = 2
        Me.btnDeletUserDesktopIcon.Text = "Delete"
        Me.btnDeletUserDesktopIcon.UseVisualStyleBackColor = True
        '
        'livDesktopSystemIcon
        '
        Me.livDesktopSystemIcon.CheckBoxes = True
        Me.livDesktopSystemIcon.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHClassName, Me.CHClassID, Me.CHDefault})
        Me.livDesktopSystemIcon.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.livDesktopSystemIcon.Location = New System.Drawing.Point(14, 25)
        Me.livDesktopSystemIcon.MultiSelect = False
        Me.livDesktopSystemIcon.Name = "livDesktopSystemIcon"
        Me.livDesktopSystemIcon.ShowGroups = False
        Me.livDesktopSystemIcon.ShowItemToolTips = True
        Me.livDesktopSystemIcon.Size = New System.Drawing.Size(462, 90)
        Me.livDesktopSystemIcon.SmallImageList = Me.ILDesktopIcon
        Me.livDesktopSystemIcon.TabIndex = 0
        Me.livDesktopSystemIcon.UseCompatibleStateImageBehavior = False
        Me.livDesktopSystemIcon.View = System.Windows.Forms.View.List
        '
        'CHClassName
        '
        Me.CHClassName.Text = ""
        Me.CHClassName.Width = 150
        '
        'CHClassID
        '
        Me.CHClassID.Width = 0
        '
        'CHDefault
        '
        Me.CHDefault.Width = 0
        '
        'chkNoChangingWallPaper
        '
        Me.chkNoChangingWallPaper.AutoSize = True
        Me.chkNoChangingWallPaper.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoChangingWallPaper.Location = New System.Drawing.Point(28, 123)
        Me.chkNoChangingWallPaper.Name = "chkNoChangingWallPaper"
        Me.chkNoChangingWallPaper.Size = New System.Drawing.Size(180, 20)
        Me.chkNoChangingWallPaper.TabIndex = 15
        Me.chkNoChangingWallPaper.Text = "Restrict changing WallPaper"
        '
        'TIDesktop
        '
        Me.TIDesktop.AttachedControl = Me.TabControlPanel4
        Me.TIDesktop.Image = CType(resources.GetObject("TIDesktop.Image"), System.Drawing.Image)
        Me.TIDesktop.Name = "TIDesktop"
        Me.TIDesktop.Text = "Desktop"
        '
        'TabControlPanel6
        '
        Me.TabControlPanel6.Controls.Add(Me.PanTaskbar)
        Me.TabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel6.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel6.Name = "TabControlPanel6"
        Me.TabControlPanel6.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel6.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.TabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel6.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel6.Style.GradientAngle = 90
        Me.TabControlPanel6.TabIndex = 6
        Me.TabControlPanel6.TabItem = Me.TITaskBar
        '
        'PanTaskbar
        '
        Me.PanTaskbar.BackColor = System.Drawing.SystemColors.Window
        Me.PanTaskbar.Controls.Add(Me.GroupBox1)
        Me.PanTaskbar.Controls.Add(Me.PictureBox1)
        Me.PanTaskbar.Controls.Add(Me.chkDisableTaskbarThumbnailPreview)
        Me.PanTaskbar.Controls.Add(Me.grbThumbnailPreview)
        Me.PanTaskbar.Controls.Add(Me.chkLastActiveClick)
        Me.PanTaskbar.Controls.Add(Me.chkTaskbarNoResize)
        Me.PanTaskbar.Controls.Add(Me.chkTaskbarNoRedock)
        Me.PanTaskbar.Controls.Add(Me.chkRemoveWLMIconFromTaskbar)
        Me.PanTaskbar.Controls.Add(Me.llExplorerTarget)
        Me.PanTaskbar.Controls.Add(Me.chkNoTrayContextMenu)
        Me.PanTaskbar.Controls.Add(Me.CBTaskbarGlomLevel)
        Me.PanTaskbar.Controls.Add(Me.chkLockTaskbar)
        Me.PanTaskbar.Controls.Add(Me.chkTaskbarGlomLevel)
        Me.PanTaskbar.Controls.Add(Me.chkNoToolbarsOnTaskbar)
        Me.PanTaskbar.Controls.Add(Me.chkTaskbarNoPinnedList)
        Me.PanTaskbar.Controls.Add(Me.chkTaskbarSmallIcons)
        Me.PanTaskbar.Controls.Add(Me.chkTaskbarLockAll)
        Me.PanTaskbar.Controls.Add(Me.nudStart_JumpListItems)
        Me.PanTaskbar.Controls.Add(Me.chkStart_JumpListItems)
        Me.PanTaskbar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanTaskbar.Location = New System.Drawing.Point(1, 1)
        Me.PanTaskbar.Name = "PanTaskbar"
        Me.PanTaskbar.Size = New System.Drawing.Size(587, 388)
        Me.PanTaskbar.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.nudForegroundLockTimeout)
        Me.GroupBox1.Controls.Add(Me.chkForegroundLockTimeout)
        Me.GroupBox1.Controls.Add(Me.nudForegroundFlashCount)
        Me.GroupBox1.Controls.Add(Me.chkForegroundFlashCount)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 297)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(558, 52)
        Me.GroupBox1.TabIndex = 177
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(539, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 15)
        Me.Label1.TabIndex = 176
        Me.Label1.Text = "s"
        '
        'nudForegroundLockTimeout
        '
        Me.nudForegroundLockTimeout.Enabled = False
        Me.nudForegroundLockTimeout.Location = New System.Drawing.Point(489, 18)
        Me.nudForegroundLockTimeout.Maximum = New Decimal(New Integer() {400, 0, 0, 0})
        Me.nudForegroundLockTimeout.Name = "nudForegroundLockTimeout"
        Me.nudForegroundLockTimeout.Size = New System.Drawing.Size(45, 23)
        Me.nudForegroundLockTimeout.TabIndex = 175
        Me.nudForegroundLockTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudForegroundLockTimeout.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'nudForegroundFlashCount
        '
        Me.nudForegroundFlashCount.Enabled = False
        Me.nudForegroundFlashCount.Location = New System.Drawing.Point(221, 18)
        Me.nudForegroundFlashCount.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.nudForegroundFlashCount.Name = "nudForegroundFlashCount"
        Me.nudForegroundFlashCount.Size = New System.Drawing.Size(45, 23)
        Me.nudForegroundFlashCount.TabIndex = 173
        Me.nudForegroundFlashCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudForegroundFlashCount.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(19, 365)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 176
        Me.PictureBox1.TabStop = False
        '
        'grbThumbnailPreview
        '
        Me.grbThumbnailPreview.Controls.Add(Me.nudNumThumbnails)
        Me.grbThumbnailPreview.Controls.Add(Me.chkNumThumbnails)
        Me.grbThumbnailPreview.Controls.Add(Me.nudExtendedUIHoverTime)
        Me.grbThumbnailPreview.Controls.Add(Me.chkExtendedUIHoverTime)
        Me.grbThumbnailPreview.Controls.Add(Me.nudThumbSpacingYPx)
        Me.grbThumbnailPreview.Controls.Add(Me.chkThumbSpacingYPx)
        Me.grbThumbnailPreview.Controls.Add(Me.lblYPix)
        Me.grbThumbnailPreview.Controls.Add(Me.nudThumbSpacingXPx)
        Me.grbThumbnailPreview.Controls.Add(Me.chkThumbSpacingXPx)
        Me.grbThumbnailPreview.Controls.Add(Me.lblXPix)
        Me.grbThumbnailPreview.Controls.Add(Me.nudTaskbarThumbnailSize)
        Me.grbThumbnailPreview.Controls.Add(Me.chkTaskbarThumbnailSize)
        Me.grbThumbnailPreview.Controls.Add(Me.lblWindowSizePix)
        Me.grbThumbnailPreview.Controls.Add(Me.lblThumDelayMS)
        Me.grbThumbnailPreview.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbThumbnailPreview.Location = New System.Drawing.Point(11, 191)
        Me.grbThumbnailPreview.Name = "grbThumbnailPreview"
        Me.grbThumbnailPreview.Size = New System.Drawing.Size(558, 106)
        Me.grbThumbnailPreview.TabIndex = 174
        Me.grbThumbnailPreview.TabStop = False
        '
        'nudNumThumbnails
        '
        Me.nudNumThumbnails.Enabled = False
        Me.nudNumThumbnails.Location = New System.Drawing.Point(165, 78)
        Me.nudNumThumbnails.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.nudNumThumbnails.Name = "nudNumThumbnails"
        Me.nudNumThumbnails.Size = New System.Drawing.Size(45, 23)
        Me.nudNumThumbnails.TabIndex = 193
        Me.nudNumThumbnails.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudNumThumbnails.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'nudExtendedUIHoverTime
        '
        Me.nudExtendedUIHoverTime.Enabled = False
        Me.nudExtendedUIHoverTime.Location = New System.Drawing.Point(154, 23)
        Me.nudExtendedUIHoverTime.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudExtendedUIHoverTime.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudExtendedUIHoverTime.Name = "nudExtendedUIHoverTime"
        Me.nudExtendedUIHoverTime.Size = New System.Drawing.Size(56, 23)
        Me.nudExtendedUIHoverTime.TabIndex = 188
        Me.nudExtendedUIHoverTime.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudExtendedUIHoverTime.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'nudThumbSpacingYPx
        '
        Me.nudThumbSpacingYPx.Enabled = False
        Me.nudThumbSpacingYPx.Location = New System.Drawing.Point(443, 51)
        Me.nudThumbSpacingYPx.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.nudThumbSpacingYPx.Name = "nudThumbSpacingYPx"
        Me.nudThumbSpacingYPx.Size = New System.Drawing.Size(45, 23)
        Me.nudThumbSpacingYPx.TabIndex = 185
        Me.nudThumbSpacingYPx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudThumbSpacingYPx.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'lblYPix
        '
        Me.lblYPix.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblYPix.Location = New System.Drawing.Point(492, 54)
        Me.lblYPix.Name = "lblYPix"
        Me.lblYPix.Size = New System.Drawing.Size(32, 15)
        Me.lblYPix.TabIndex = 183
        Me.lblYPix.Text = "Pix"
        '
        'nudThumbSpacingXPx
        '
        Me.nudThumbSpacingXPx.Enabled = False
        Me.nudThumbSpacingXPx.Location = New System.Drawing.Point(165, 51)
        Me.nudThumbSpacingXPx.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.nudThumbSpacingXPx.Name = "nudThumbSpacingXPx"
        Me.nudThumbSpacingXPx.Size = New System.Drawing.Size(45, 23)
        Me.nudThumbSpacingXPx.TabIndex = 182
        Me.nudThumbSpacingXPx.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudThumbSpacingXPx.Value = New Decimal(New Integer() {16, 0, 0, 0})
        '
        'lblXPix
        '
        Me.lblXPix.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblXPix.Location = New System.Drawing.Point(213, 58)
        Me.lblXPix.Name = "lblXPix"
        Me.lblXPix.Size = New System.Drawing.Size(32, 15)
        Me.lblXPix.TabIndex = 180
        Me.lblXPix.Text = "Pix"
        '
        'nudTaskbarThumbnailSize
        '
        Me.nudTaskbarThumbnailSize.Enabled = False
        Me.nudTaskbarThumbnailSize.Location = New System.Drawing.Point(443, 24)
        Me.nudTaskbarThumbnailSize.Maximum = New Decimal(New Integer() {512, 0, 0, 0})
        Me.nudTaskbarThumbnailSize.Name = "nudTaskbarThumbnailSize"
        Me.nudTaskbarThumbnailSize.Size = New System.Drawing.Size(45, 23)
        Me.nudTaskbarThumbnailSize.TabIndex = 179
        Me.nudTaskbarThumbnailSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudTaskbarThumbnailSize.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'lblWindowSizePix
        '
        Me.lblWindowSizePix.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWindowSizePix.Location = New System.Drawing.Point(492, 27)
        Me.lblWindowSizePix.Name = "lblWindowSizePix"
        Me.lblWindowSizePix.Size = New System.Drawing.Size(32, 15)
        Me.lblWindowSizePix.TabIndex = 174
        Me.lblWindowSizePix.Text = "Pix"
        '
        'lblThumDelayMS
        '
        Me.lblThumDelayMS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblThumDelayMS.Location = New System.Drawing.Point(213, 26)
        Me.lblThumDelayMS.Name = "lblThumDelayMS"
        Me.lblThumDelayMS.Size = New System.Drawing.Size(32, 15)
        Me.lblThumDelayMS.TabIndex = 167
        Me.lblThumDelayMS.Text = "ms"
        '
        'CBTaskbarGlomLevel
        '
        Me.CBTaskbarGlomLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBTaskbarGlomLevel.Enabled = False
        Me.CBTaskbarGlomLevel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBTaskbarGlomLevel.Location = New System.Drawing.Point(87, 17)
        Me.CBTaskbarGlomLevel.Name = "CBTaskbarGlomLevel"
        Me.CBTaskbarGlomLevel.Size = New System.Drawing.Size(180, 23)
        Me.CBTaskbarGlomLevel.TabIndex = 20
        '
        'nudStart_JumpListItems
        '
        Me.nudStart_JumpListItems.Enabled = False
        Me.nudStart_JumpListItems.Location = New System.Drawing.Point(487, 47)
        Me.nudStart_JumpListItems.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.nudStart_JumpListItems.Name = "nudStart_JumpListItems"
        Me.nudStart_JumpListItems.Size = New System.Drawing.Size(45, 23)
        Me.nudStart_JumpListItems.TabIndex = 16
        Me.nudStart_JumpListItems.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudStart_JumpListItems.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'TITaskBar
        '
        Me.TITaskBar.AttachedControl = Me.TabControlPanel6
        Me.TITaskBar.Image = CType(resources.GetObject("TITaskBar.Image"), System.Drawing.Image)
        Me.TITaskBar.Name = "TITaskBar"
        Me.TITaskBar.Text = "Taskbar"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.panSystem)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TISystem
        '
        'TISystem
        '
        Me.TISystem.AttachedControl = Me.TabControlPanel1
        Me.TISystem.Image = CType(resources.GetObject("TISystem.Image"), System.Drawing.Image)
        Me.TISystem.Name = "TISystem"
        Me.TISystem.Text = "System"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.panStartMenu)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(589, 390)
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.TIStartMenu
        '
        'panStartMenu
        '
        Me.panStartMenu.BackColor = System.Drawing.SystemColors.Window
        Me.panStartMenu.Controls.Add(Me.chkStart_AutoCascade)
        Me.panStartMenu.Controls.Add(Me.chkDisableStart_SortByName)
        Me.panStartMenu.Controls.Add(Me.chkAddHibernate)
        Me.panStartMenu.Controls.Add(Me.grpOpenLibrary)
        Me.panStartMenu.Controls.Add(Me.grpSMEntries)
        Me.panStartMenu.Controls.Add(Me.CBSearchExtensions)
        Me.panStartMenu.Controls.Add(Me.chkSearchExtensions)
        Me.panStartMenu.Controls.Add(Me.chkNoStartMenuPinnedList)
        Me.panStartMenu.Controls.Add(Me.CBStart_PowerButtonAction)
        Me.panStartMenu.Controls.Add(Me.chkStart_PowerButtonAction)
        Me.panStartMenu.Controls.Add(Me.nudStart_MinMFU)
        Me.panStartMenu.Controls.Add(Me.chkStart_MinMFU)
        Me.panStartMenu.Controls.Add(Me.chkAddSearchInternetLinkInStartMenu)
        Me.panStartMenu.Controls.Add(Me.chkStart_LargeMFUIcons)
        Me.panStartMenu.Controls.Add(Me.grpMenuShowSpeed)
        Me.panStartMenu.Controls.Add(Me.chkNoSMBalloonTip)
        Me.panStartMenu.Controls.Add(Me.chkDisableNotifyNewApps)
        Me.panStartMenu.Controls.Add(Me.chkNoChangeStartMenu)
        Me.panStartMenu.Controls.Add(Me.chkNoStartMenuMFUprogramsList)
        Me.panStartMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panStartMenu.Location = New System.Drawing.Point(1, 1)
        Me.panStartMenu.Name = "panStartMenu"
        Me.panStartMenu.Size = New System.Drawing.Size(587, 388)
        Me.panStartMenu.TabIndex = 2
        '
        'grpOpenLibrary
        '
        Me.grpOpenLibrary.Controls.Add(Me.chkVideoToUser)
        Me.grpOpenLibrary.Controls.Add(Me.chkMusicToUser)
        Me.grpOpenLibrary.Controls.Add(Me.chkPictureToUser)
        Me.grpOpenLibrary.Controls.Add(Me.chkDocumentsToUser)
        Me.grpOpenLibrary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOpenLibrary.Location = New System.Drawing.Point(12, 296)
        Me.grpOpenLibrary.Name = "grpOpenLibrary"
        Me.grpOpenLibrary.Size = New System.Drawing.Size(244, 83)
        Me.grpOpenLibrary.TabIndex = 172
        Me.grpOpenLibrary.TabStop = False
        Me.grpOpenLibrary.Text = "Open to Users Instead of Libraries"
        '
        'grpSMEntries
        '
        Me.grpSMEntries.Controls.Add(Me.livStartMenu)
        Me.grpSMEntries.Controls.Add(Me.chkShowSubItem)
        Me.grpSMEntries.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSMEntries.Location = New System.Drawing.Point(12, 10)
        Me.grpSMEntries.Name = "grpSMEntries"
        Me.grpSMEntries.Size = New System.Drawing.Size(244, 212)
        Me.grpSMEntries.TabIndex = 171
        Me.grpSMEntries.TabStop = False
        Me.grpSMEntries.Text = "Remove Start Menu Entries"
        '
        'livStartMenu
        '
        Me.livStartMenu.CheckBoxes = True
        Me.livStartMenu.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHName, Me.CHCurrentValue, Me.CHHaveSubItem, Me.CHDefaultShownItem})
        Me.livStartMenu.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem1.StateImageIndex = 0
        ListViewItem1.Tag = "Start_ShowUser"
        ListViewItem2.StateImageIndex = 0
        ListViewItem2.Tag = "Start_ShowMyDocs"
        ListViewItem3.StateImageIndex = 0
        ListViewItem3.Tag = "Start_ShowMyPics"
        ListViewItem4.StateImageIndex = 0
        ListViewItem4.Tag = "Start_ShowMyMusic"
        ListViewItem5.StateImageIndex = 0
        ListViewItem5.Tag = "Start_ShowVideos"
        ListViewItem6.StateImageIndex = 0
        ListViewItem6.Tag = "Start_ShowRecentDocs"
        ListViewItem7.StateImageIndex = 0
        ListViewItem7.Tag = "Start_ShowMyGames"
        ListViewItem8.StateImageIndex = 0
        ListViewItem8.Tag = "StartMenuFavorites"
        ListViewItem9.StateImageIndex = 0
        ListViewItem9.Tag = "Start_ShowMyComputer"
        ListViewItem10.StateImageIndex = 0
        ListViewItem10.Tag = "Start_ShowNetPlaces"
        ListViewItem11.StateImageIndex = 0
        ListViewItem11.Tag = "Start_ShowNetConn"
        ListViewItem12.StateImageIndex = 0
        ListViewItem12.Tag = "Start_ShowControlPanel"
        ListViewItem13.StateImageIndex = 0
        ListViewItem13.Tag = "Start_ShowSetProgramAccessAndDefaults"
        ListViewItem14.StateImageIndex = 0
        ListViewItem14.Tag = "Start_AdminToolsRoot"
        ListViewItem15.StateImageIndex = 0
        ListViewItem15.Tag = "Start_ShowPrinters"
        ListViewItem16.StateImageIndex = 0
        ListViewItem16.Tag = "Start_ShowHelp"
        ListViewItem17.StateImageIndex = 0
        ListViewItem17.Tag = "Start_ShowRun"
        ListViewItem18.StateImageIndex = 0
        ListViewItem18.Tag = "NoStartMenuMorePrograms"
        ListViewItem19.StateImageIndex = 0
        ListViewItem19.Tag = "HideFastUserSwitching"
        ListViewItem20.StateImageIndex = 0
        ListViewItem20.Tag = "NoClose"
        ListViewItem21.StateImageIndex = 0
        ListViewItem21.Tag = "StartMenuLogoff"
        Me.livStartMenu.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21})
        Me.livStartMenu.Location = New System.Drawing.Point(10, 21)
        Me.livStartMenu.MultiSelect = False
        Me.livStartMenu.Name = "livStartMenu"
        Me.livStartMenu.Size = New System.Drawing.Size(225, 157)
        Me.livStartMenu.TabIndex = 6
        Me.livStartMenu.UseCompatibleStateImageBehavior = False
        Me.livStartMenu.View = System.Windows.Forms.View.Details
        '
        'CHName
        '
        Me.CHName.Width = 180
        '
        'CHCurrentValue
        '
        Me.CHCurrentValue.Width = 0
        '
        'CHHaveSubItem
        '
        Me.CHHaveSubItem.Width = 0
        '
        'CHDefaultShownItem
        '
        Me.CHDefaultShownItem.Width = 0
        '
        'chkShowSubItem
        '
        Me.chkShowSubItem.Enabled = False
        Me.chkShowSubItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowSubItem.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.chkShowSubItem.Location = New System.Drawing.Point(13, 185)
        Me.chkShowSubItem.Name = "chkShowSubItem"
        Me.chkShowSubItem.Size = New System.Drawing.Size(178, 19)
        Me.chkShowSubItem.TabIndex = 147
        Me.chkShowSubItem.Text = "Show SubMenu"
        Me.chkShowSubItem.UseVisualStyleBackColor = True
        '
        'CBSearchExtensions
        '
        Me.CBSearchExtensions.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBSearchExtensions.Enabled = False
        Me.CBSearchExtensions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBSearchExtensions.FormattingEnabled = True
        Me.CBSearchExtensions.Location = New System.Drawing.Point(414, 353)
        Me.CBSearchExtensions.Name = "CBSearchExtensions"
        Me.CBSearchExtensions.Size = New System.Drawing.Size(133, 23)
        Me.CBSearchExtensions.TabIndex = 170
        '
        'CBStart_PowerButtonAction
        '
        Me.CBStart_PowerButtonAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBStart_PowerButtonAction.Enabled = False
        Me.CBStart_PowerButtonAction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBStart_PowerButtonAction.FormattingEnabled = True
        Me.CBStart_PowerButtonAction.Location = New System.Drawing.Point(420, 17)
        Me.CBStart_PowerButtonAction.Name = "CBStart_PowerButtonAction"
        Me.CBStart_PowerButtonAction.Size = New System.Drawing.Size(124, 23)
        Me.CBStart_PowerButtonAction.TabIndex = 167
        '
        'nudStart_MinMFU
        '
        Me.nudStart_MinMFU.Enabled = False
        Me.nudStart_MinMFU.Location = New System.Drawing.Point(501, 74)
        Me.nudStart_MinMFU.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.nudStart_MinMFU.Name = "nudStart_MinMFU"
        Me.nudStart_MinMFU.Size = New System.Drawing.Size(50, 23)
        Me.nudStart_MinMFU.TabIndex = 165
        Me.nudStart_MinMFU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudStart_MinMFU.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'grpMenuShowSpeed
        '
        Me.grpMenuShowSpeed.Controls.Add(Me.lblMenuSlow)
        Me.grpMenuShowSpeed.Controls.Add(Me.lblMenuFast)
        Me.grpMenuShowSpeed.Controls.Add(Me.trkbarMenuShowTime)
        Me.grpMenuShowSpeed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMenuShowSpeed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpMenuShowSpeed.Location = New System.Drawing.Point(12, 230)
        Me.grpMenuShowSpeed.Name = "grpMenuShowSpeed"
        Me.grpMenuShowSpeed.Size = New System.Drawing.Size(244, 59)
        Me.grpMenuShowSpeed.TabIndex = 140
        Me.grpMenuShowSpeed.TabStop = False
        Me.grpMenuShowSpeed.Text = "Menu show speed"
        '
        'lblMenuSlow
        '
        Me.lblMenuSlow.AutoSize = True
        Me.lblMenuSlow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuSlow.Location = New System.Drawing.Point(205, 24)
        Me.lblMenuSlow.Name = "lblMenuSlow"
        Me.lblMenuSlow.Size = New System.Drawing.Size(32, 15)
        Me.lblMenuSlow.TabIndex = 1
        Me.lblMenuSlow.Text = "Slow"
        '
        'lblMenuFast
        '
        Me.lblMenuFast.AutoSize = True
        Me.lblMenuFast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMenuFast.Location = New System.Drawing.Point(14, 24)
        Me.lblMenuFast.Name = "lblMenuFast"
        Me.lblMenuFast.Size = New System.Drawing.Size(28, 15)
        Me.lblMenuFast.TabIndex = 1
        Me.lblMenuFast.Text = "Fast"
        '
        'trkbarMenuShowTime
        '
        Me.trkbarMenuShowTime.AutoSize = False
        Me.trkbarMenuShowTime.LargeChange = 1
        Me.trkbarMenuShowTime.Location = New System.Drawing.Point(40, 24)
        Me.trkbarMenuShowTime.Name = "trkbarMenuShowTime"
        Me.trkbarMenuShowTime.Size = New System.Drawing.Size(158, 23)
        Me.trkbarMenuShowTime.TabIndex = 1
        Me.trkbarMenuShowTime.Value = 4
        '
        'TIStartMenu
        '
        Me.TIStartMenu.AttachedControl = Me.TabControlPanel5
        Me.TIStartMenu.Image = CType(resources.GetObject("TIStartMenu.Image"), System.Drawing.Image)
        Me.TIStartMenu.Name = "TIStartMenu"
        Me.TIStartMenu.Text = "StartMenu"
        '
        'frmSystemPersonality
        '
        Me.AcceptButton = Me.btnSaveCustomize
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.TCPersonality)
        Me.Controls.Add(Me.picMyXP)
        Me.Controls.Add(Me.btnRestoreCustomize)
        Me.Controls.Add(Me.btnSaveCustomize)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSystemPersonality"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.panSystem.ResumeLayout(False)
        Me.grbSystem.ResumeLayout(False)
        Me.grpMouse.ResumeLayout(False)
        Me.grpMouse.PerformLayout()
        CType(Me.nudMouseHoverTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWheelScrollLines, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudCaretWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCaretWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPaddedBorderWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOSInfo.ResumeLayout(False)
        Me.grpOSInfo.PerformLayout()
        CType(Me.picOpenSetupPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMyXP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCPersonality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCPersonality.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.panExplorer1.ResumeLayout(False)
        Me.panExplorer1.PerformLayout()
        Me.grpCommandBar.ResumeLayout(False)
        Me.grbDisableThumbnails.ResumeLayout(False)
        Me.grpFolderView.ResumeLayout(False)
        Me.grpFolderView.PerformLayout()
        Me.grpNavigatePane.ResumeLayout(False)
        Me.TabControlPanel3.ResumeLayout(False)
        Me.panExplorer2.ResumeLayout(False)
        Me.grpAppearance.ResumeLayout(False)
        Me.TabControlPanel7.ResumeLayout(False)
        Me.PanNotification.ResumeLayout(False)
        Me.PanNotification.PerformLayout()
        Me.grbAeroPeek.ResumeLayout(False)
        Me.grbAeroPeek.PerformLayout()
        CType(Me.nudDesktopLivePreviewHoverTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNotifyIcon.ResumeLayout(False)
        CType(Me.nudMessageDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbTimeFormat.ResumeLayout(False)
        Me.grbTimeFormat.PerformLayout()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.panDesktop.ResumeLayout(False)
        Me.panDesktop.PerformLayout()
        Me.grpSystemIcon.ResumeLayout(False)
        Me.TabControlPanel6.ResumeLayout(False)
        Me.PanTaskbar.ResumeLayout(False)
        Me.PanTaskbar.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudForegroundLockTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudForegroundFlashCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbThumbnailPreview.ResumeLayout(False)
        CType(Me.nudNumThumbnails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudExtendedUIHoverTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudThumbSpacingYPx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudThumbSpacingXPx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTaskbarThumbnailSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudStart_JumpListItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.TabControlPanel5.ResumeLayout(False)
        Me.panStartMenu.ResumeLayout(False)
        Me.grpOpenLibrary.ResumeLayout(False)
        Me.grpSMEntries.ResumeLayout(False)
        CType(Me.nudStart_MinMFU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMenuShowSpeed.ResumeLayout(False)
        Me.grpMenuShowSpeed.PerformLayout()
        CType(Me.trkbarMenuShowTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
