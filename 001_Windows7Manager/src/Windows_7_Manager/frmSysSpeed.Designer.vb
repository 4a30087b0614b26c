Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSysSpeed
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents picMyXP As System.Windows.Forms.PictureBox
    Friend WithEvents BtnSaveSysSpeed As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSysSpeed))
        Me.btnDefault = New System.Windows.Forms.Button
        Me.picMyXP = New System.Windows.Forms.PictureBox
        Me.BtnSaveSysSpeed = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkmsahci = New System.Windows.Forms.CheckBox
        Me.chkDisablePCA = New System.Windows.Forms.CheckBox
        Me.chkCloseZip = New System.Windows.Forms.CheckBox
        Me.chkWindowsSearchServiceDisable = New System.Windows.Forms.CheckBox
        Me.chkCacheIsPowerProtected = New System.Windows.Forms.CheckBox
        Me.chkDisableAutoReboot = New System.Windows.Forms.CheckBox
        Me.chkAlwaysUnloadDll = New System.Windows.Forms.CheckBox
        Me.chkAutoRestartShell = New System.Windows.Forms.CheckBox
        Me.chkDisableStartupSound = New System.Windows.Forms.CheckBox
        Me.chkBootExecute = New System.Windows.Forms.CheckBox
        Me.chkSynchronousMachineGroupPolicy = New System.Windows.Forms.CheckBox
        Me.chkDisableIDE = New System.Windows.Forms.CheckBox
        Me.chkEnablePrefetcher = New System.Windows.Forms.CheckBox
        Me.chkLogEvent = New System.Windows.Forms.CheckBox
        Me.chkReportBootOk = New System.Windows.Forms.CheckBox
        Me.chkAllowBlockingAppsAtShutdown = New System.Windows.Forms.CheckBox
        Me.chkAutoEndTask = New System.Windows.Forms.CheckBox
        Me.llPerformanceVisual = New System.Windows.Forms.LinkLabel
        Me.btnFreeMemory = New System.Windows.Forms.Button
        Me.TCSystemSpeed = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.panSystem = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TISystem = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.panStartup = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TIStartup = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.panRAM = New System.Windows.Forms.Panel
        Me.grpL2Cache = New System.Windows.Forms.GroupBox
        Me.lblL2Tip = New System.Windows.Forms.Label
        Me.Rad16L2 = New System.Windows.Forms.RadioButton
        Me.Rad12L2 = New System.Windows.Forms.RadioButton
        Me.Rad6L2 = New System.Windows.Forms.RadioButton
        Me.Rad8L2 = New System.Windows.Forms.RadioButton
        Me.llAutoQueryL2Cache = New System.Windows.Forms.LinkLabel
        Me.Rad4L2 = New System.Windows.Forms.RadioButton
        Me.Rad3L2 = New System.Windows.Forms.RadioButton
        Me.Rad2L2 = New System.Windows.Forms.RadioButton
        Me.Rad1L2 = New System.Windows.Forms.RadioButton
        Me.Rad512L2 = New System.Windows.Forms.RadioButton
        Me.Rad256L2 = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpCacheMemory = New System.Windows.Forms.GroupBox
        Me.lblCacheMemoryTip = New System.Windows.Forms.Label
        Me.rad1GUp = New System.Windows.Forms.RadioButton
        Me.llAutoQueryDiskCache = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.rad512Up1G = New System.Windows.Forms.RadioButton
        Me.rad256 = New System.Windows.Forms.RadioButton
        Me.TIRAM = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.panShutdown = New System.Windows.Forms.Panel
        Me.grpHangTime = New System.Windows.Forms.GroupBox
        Me.lblHangSlow = New System.Windows.Forms.Label
        Me.lblHangFast = New System.Windows.Forms.Label
        Me.tbHungAppTime = New System.Windows.Forms.TrackBar
        Me.grpErrorTime = New System.Windows.Forms.GroupBox
        Me.lblErrorSlow = New System.Windows.Forms.Label
        Me.lblErrorFast = New System.Windows.Forms.Label
        Me.tbWaitKillAppTime = New System.Windows.Forms.TrackBar
        Me.grpKillTime = New System.Windows.Forms.GroupBox
        Me.lblKillSlow = New System.Windows.Forms.Label
        Me.lblKillFast = New System.Windows.Forms.Label
        Me.tbWaitKillServiceTime = New System.Windows.Forms.TrackBar
        Me.TIShutdown = New DevComponents.DotNetBar.TabItem(Me.components)
        CType(Me.picMyXP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCSystemSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCSystemSpeed.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.panSystem.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        Me.panStartup.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        Me.panRAM.SuspendLayout()
        Me.grpL2Cache.SuspendLayout()
        Me.grpCacheMemory.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.panShutdown.SuspendLayout()
        Me.grpHangTime.SuspendLayout()
        CType(Me.tbHungAppTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpErrorTime.SuspendLayout()
        CType(Me.tbWaitKillAppTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKillTime.SuspendLayout()
        CType(Me.tbWaitKillServiceTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDefault
        '
        Me.btnDefault.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDefault.Location = New System.Drawing.Point(394, 431)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.Size = New System.Drawing.Size(93, 26)
        Me.btnDefault.TabIndex = 63
        Me.btnDefault.Text = "Restore"
        '
        'picMyXP
        '
        Me.picMyXP.Location = New System.Drawing.Point(12, 431)
        Me.picMyXP.Name = "picMyXP"
        Me.picMyXP.Size = New System.Drawing.Size(127, 26)
        Me.picMyXP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMyXP.TabIndex = 65
        Me.picMyXP.TabStop = False
        '
        'BtnSaveSysSpeed
        '
        Me.BtnSaveSysSpeed.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSaveSysSpeed.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSaveSysSpeed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSaveSysSpeed.Location = New System.Drawing.Point(490, 431)
        Me.BtnSaveSysSpeed.Name = "BtnSaveSysSpeed"
        Me.BtnSaveSysSpeed.Size = New System.Drawing.Size(93, 26)
        Me.BtnSaveSysSpeed.TabIndex = 64
        Me.BtnSaveSysSpeed.Text = "Save"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        '
        'chkmsahci
        '
        Me.chkmsahci.AutoSize = True
        Me.chkmsahci.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkmsahci.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkmsahci.Location = New System.Drawing.Point(26, 221)
        Me.chkmsahci.Name = "chkmsahci"
        Me.chkmsahci.Size = New System.Drawing.Size(264, 20)
        Me.chkmsahci.TabIndex = 87
        Me.chkmsahci.Text = "Enable AHCI feature after Windows installed"
        Me.ToolTip1.SetToolTip(Me.chkmsahci, resources.GetString("chkmsahci.ToolTip"))
        '
        'chkDisablePCA
        '
        Me.chkDisablePCA.AutoSize = True
        Me.chkDisablePCA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisablePCA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisablePCA.Location = New System.Drawing.Point(26, 192)
        Me.chkDisablePCA.Name = "chkDisablePCA"
        Me.chkDisablePCA.Size = New System.Drawing.Size(305, 20)
        Me.chkDisablePCA.TabIndex = 86
        Me.chkDisablePCA.Text = "Disable Windows 7 Program Compatibility Assistant"
        Me.ToolTip1.SetToolTip(Me.chkDisablePCA, resources.GetString("chkDisablePCA.ToolTip"))
        '
        'chkCloseZip
        '
        Me.chkCloseZip.AutoSize = True
        Me.chkCloseZip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCloseZip.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.chkCloseZip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCloseZip.Location = New System.Drawing.Point(26, 163)
        Me.chkCloseZip.Name = "chkCloseZip"
        Me.chkCloseZip.Size = New System.Drawing.Size(308, 20)
        Me.chkCloseZip.TabIndex = 85
        Me.chkCloseZip.Text = "Disable Windows 7 Zip and Cab Compressed Folders"
        Me.ToolTip1.SetToolTip(Me.chkCloseZip, resources.GetString("chkCloseZip.ToolTip"))
        '
        'chkWindowsSearchServiceDisable
        '
        Me.chkWindowsSearchServiceDisable.AutoSize = True
        Me.chkWindowsSearchServiceDisable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWindowsSearchServiceDisable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWindowsSearchServiceDisable.Location = New System.Drawing.Point(26, 134)
        Me.chkWindowsSearchServiceDisable.Name = "chkWindowsSearchServiceDisable"
        Me.chkWindowsSearchServiceDisable.Size = New System.Drawing.Size(248, 20)
        Me.chkWindowsSearchServiceDisable.TabIndex = 84
        Me.chkWindowsSearchServiceDisable.Text = "Turn off the Search Indexer in Windows 7"
        Me.ToolTip1.SetToolTip(Me.chkWindowsSearchServiceDisable, "Windows 7 Search Indexer by default indexes files and folders that run in the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "backgrou" & _
                    "nd using up memory, if you use the search function a little, turn off it" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to improve" & _
                    " system performance.")
        '
        'chkCacheIsPowerProtected
        '
        Me.chkCacheIsPowerProtected.AutoSize = True
        Me.chkCacheIsPowerProtected.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCacheIsPowerProtected.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCacheIsPowerProtected.Location = New System.Drawing.Point(26, 18)
        Me.chkCacheIsPowerProtected.Name = "chkCacheIsPowerProtected"
        Me.chkCacheIsPowerProtected.Size = New System.Drawing.Size(357, 20)
        Me.chkCacheIsPowerProtected.TabIndex = 83
        Me.chkCacheIsPowerProtected.Text = "Enable SATA disk advanced function to improve performance"
        Me.ToolTip1.SetToolTip(Me.chkCacheIsPowerProtected, resources.GetString("chkCacheIsPowerProtected.ToolTip"))
        Me.chkCacheIsPowerProtected.UseVisualStyleBackColor = True
        '
        'chkDisableAutoReboot
        '
        Me.chkDisableAutoReboot.AutoSize = True
        Me.chkDisableAutoReboot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableAutoReboot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableAutoReboot.Location = New System.Drawing.Point(26, 105)
        Me.chkDisableAutoReboot.Name = "chkDisableAutoReboot"
        Me.chkDisableAutoReboot.Size = New System.Drawing.Size(329, 20)
        Me.chkDisableAutoReboot.TabIndex = 82
        Me.chkDisableAutoReboot.Text = "Disable Automatic Restart to Read Blue Screen Messages"
        Me.ToolTip1.SetToolTip(Me.chkDisableAutoReboot, resources.GetString("chkDisableAutoReboot.ToolTip"))
        '
        'chkAlwaysUnloadDll
        '
        Me.chkAlwaysUnloadDll.AutoSize = True
        Me.chkAlwaysUnloadDll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAlwaysUnloadDll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAlwaysUnloadDll.Location = New System.Drawing.Point(26, 76)
        Me.chkAlwaysUnloadDll.Name = "chkAlwaysUnloadDll"
        Me.chkAlwaysUnloadDll.Size = New System.Drawing.Size(204, 20)
        Me.chkAlwaysUnloadDll.TabIndex = 80
        Me.chkAlwaysUnloadDll.Text = "Force .DLL unload from memory"
        Me.ToolTip1.SetToolTip(Me.chkAlwaysUnloadDll, resources.GetString("chkAlwaysUnloadDll.ToolTip"))
        '
        'chkAutoRestartShell
        '
        Me.chkAutoRestartShell.AutoSize = True
        Me.chkAutoRestartShell.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoRestartShell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoRestartShell.Location = New System.Drawing.Point(26, 47)
        Me.chkAutoRestartShell.Name = "chkAutoRestartShell"
        Me.chkAutoRestartShell.Size = New System.Drawing.Size(191, 20)
        Me.chkAutoRestartShell.TabIndex = 79
        Me.chkAutoRestartShell.Text = "Restart the Shell automatically"
        Me.ToolTip1.SetToolTip(Me.chkAutoRestartShell, resources.GetString("chkAutoRestartShell.ToolTip"))
        '
        'chkDisableStartupSound
        '
        Me.chkDisableStartupSound.AutoSize = True
        Me.chkDisableStartupSound.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableStartupSound.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableStartupSound.Location = New System.Drawing.Point(27, 173)
        Me.chkDisableStartupSound.Name = "chkDisableStartupSound"
        Me.chkDisableStartupSound.Size = New System.Drawing.Size(226, 20)
        Me.chkDisableStartupSound.TabIndex = 137
        Me.chkDisableStartupSound.Text = "Turn off the Windows start up sound"
        Me.ToolTip1.SetToolTip(Me.chkDisableStartupSound, "Enable this tweak, Windows will not play the sound while startup.")
        '
        'chkBootExecute
        '
        Me.chkBootExecute.AutoSize = True
        Me.chkBootExecute.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkBootExecute.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBootExecute.Location = New System.Drawing.Point(27, 204)
        Me.chkBootExecute.Name = "chkBootExecute"
        Me.chkBootExecute.Size = New System.Drawing.Size(221, 20)
        Me.chkBootExecute.TabIndex = 135
        Me.chkBootExecute.Text = "Cancel scanning disk during startup"
        Me.ToolTip1.SetToolTip(Me.chkBootExecute, "This setting will cancel Disk Scanning.")
        '
        'chkSynchronousMachineGroupPolicy
        '
        Me.chkSynchronousMachineGroupPolicy.AutoSize = True
        Me.chkSynchronousMachineGroupPolicy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSynchronousMachineGroupPolicy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSynchronousMachineGroupPolicy.Location = New System.Drawing.Point(27, 49)
        Me.chkSynchronousMachineGroupPolicy.Name = "chkSynchronousMachineGroupPolicy"
        Me.chkSynchronousMachineGroupPolicy.Size = New System.Drawing.Size(270, 20)
        Me.chkSynchronousMachineGroupPolicy.TabIndex = 134
        Me.chkSynchronousMachineGroupPolicy.Text = "Disable updating Group Policy during startup"
        Me.ToolTip1.SetToolTip(Me.chkSynchronousMachineGroupPolicy, resources.GetString("chkSynchronousMachineGroupPolicy.ToolTip"))
        '
        'chkDisableIDE
        '
        Me.chkDisableIDE.AutoSize = True
        Me.chkDisableIDE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableIDE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableIDE.Location = New System.Drawing.Point(27, 18)
        Me.chkDisableIDE.Name = "chkDisableIDE"
        Me.chkDisableIDE.Size = New System.Drawing.Size(298, 20)
        Me.chkDisableIDE.TabIndex = 133
        Me.chkDisableIDE.Text = "Disable auto-detection of IDE drives during startup"
        Me.ToolTip1.SetToolTip(Me.chkDisableIDE, resources.GetString("chkDisableIDE.ToolTip"))
        '
        'chkEnablePrefetcher
        '
        Me.chkEnablePrefetcher.AutoSize = True
        Me.chkEnablePrefetcher.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnablePrefetcher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnablePrefetcher.Location = New System.Drawing.Point(27, 111)
        Me.chkEnablePrefetcher.Name = "chkEnablePrefetcher"
        Me.chkEnablePrefetcher.Size = New System.Drawing.Size(304, 20)
        Me.chkEnablePrefetcher.TabIndex = 131
        Me.chkEnablePrefetcher.Text = "Disable Prefetcher for accelerating Windows startup"
        Me.ToolTip1.SetToolTip(Me.chkEnablePrefetcher, "Prefetcher is a feature in Windows Windows 7. It can speed up the startup of prog" & _
                "rams" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ", however disabling it can reduce Windows startup time.")
        '
        'chkLogEvent
        '
        Me.chkLogEvent.AutoSize = True
        Me.chkLogEvent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLogEvent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLogEvent.Location = New System.Drawing.Point(27, 80)
        Me.chkLogEvent.Name = "chkLogEvent"
        Me.chkLogEvent.Size = New System.Drawing.Size(254, 20)
        Me.chkLogEvent.TabIndex = 130
        Me.chkLogEvent.Text = "Disable Windows logging on system crash"
        Me.ToolTip1.SetToolTip(Me.chkLogEvent, "This setting controls whether Windows logs a system crash to the event log," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enabling this allows the exact time of the crash to be permanently recorded.")
        '
        'chkReportBootOk
        '
        Me.chkReportBootOk.AutoSize = True
        Me.chkReportBootOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkReportBootOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkReportBootOk.Location = New System.Drawing.Point(27, 142)
        Me.chkReportBootOk.Name = "chkReportBootOk"
        Me.chkReportBootOk.Size = New System.Drawing.Size(303, 20)
        Me.chkReportBootOk.TabIndex = 132
        Me.chkReportBootOk.Text = "Disable creation of Last Known Good Configuration"
        Me.ToolTip1.SetToolTip(Me.chkReportBootOk, "This setting allows you to disable the creation of the LastKnownGood configuratio" & _
                "n," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "which stores a copy of the configuration after each successful boot-" & _
                "up.")
        '
        'chkAllowBlockingAppsAtShutdown
        '
        Me.chkAllowBlockingAppsAtShutdown.AutoSize = True
        Me.chkAllowBlockingAppsAtShutdown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowBlockingAppsAtShutdown.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkAllowBlockingAppsAtShutdown.Location = New System.Drawing.Point(21, 287)
        Me.chkAllowBlockingAppsAtShutdown.Name = "chkAllowBlockingAppsAtShutdown"
        Me.chkAllowBlockingAppsAtShutdown.Size = New System.Drawing.Size(333, 20)
        Me.chkAllowBlockingAppsAtShutdown.TabIndex = 70
        Me.chkAllowBlockingAppsAtShutdown.Text = "Automatically close applications without visible windows"
        Me.ToolTip1.SetToolTip(Me.chkAllowBlockingAppsAtShutdown, resources.GetString("chkAllowBlockingAppsAtShutdown.ToolTip"))
        '
        'chkAutoEndTask
        '
        Me.chkAutoEndTask.AutoSize = True
        Me.chkAutoEndTask.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoEndTask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoEndTask.Location = New System.Drawing.Point(21, 259)
        Me.chkAutoEndTask.Name = "chkAutoEndTask"
        Me.chkAutoEndTask.Size = New System.Drawing.Size(297, 20)
        Me.chkAutoEndTask.TabIndex = 69
        Me.chkAutoEndTask.Text = "Automatically close Non-Responding applications"
        Me.ToolTip1.SetToolTip(Me.chkAutoEndTask, "Occasionally when Windows Windows 7 shuts down, a task will return as 'Not Respond" & _
                "ing' and you" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "are given the option to end the task. This tweak automatically" & _
                " closes any non-responding applications.")
        '
        'llPerformanceVisual
        '
        Me.llPerformanceVisual.Image = CType(resources.GetObject("llPerformanceVisual.Image"), System.Drawing.Image)
        Me.llPerformanceVisual.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.llPerformanceVisual.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llPerformanceVisual.Location = New System.Drawing.Point(23, 365)
        Me.llPerformanceVisual.Name = "llPerformanceVisual"
        Me.llPerformanceVisual.Size = New System.Drawing.Size(185, 15)
        Me.llPerformanceVisual.TabIndex = 88
        Me.llPerformanceVisual.TabStop = True
        Me.llPerformanceVisual.Text = "Performance and Appearance"
        Me.llPerformanceVisual.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.llPerformanceVisual, "The performance is better with the poor appearance, and vice versa.")
        '
        'btnFreeMemory
        '
        Me.btnFreeMemory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFreeMemory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFreeMemory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFreeMemory.Location = New System.Drawing.Point(264, 431)
        Me.btnFreeMemory.Name = "btnFreeMemory"
        Me.btnFreeMemory.Size = New System.Drawing.Size(103, 26)
        Me.btnFreeMemory.TabIndex = 66
        Me.btnFreeMemory.Text = "Free Up Memory"
        '
        'TCSystemSpeed
        '
        Me.TCSystemSpeed.CanReorderTabs = True
        Me.TCSystemSpeed.Controls.Add(Me.TabControlPanel4)
        Me.TCSystemSpeed.Controls.Add(Me.TabControlPanel3)
        Me.TCSystemSpeed.Controls.Add(Me.TabControlPanel2)
        Me.TCSystemSpeed.Controls.Add(Me.TabControlPanel1)
        Me.TCSystemSpeed.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCSystemSpeed.Location = New System.Drawing.Point(0, 0)
        Me.TCSystemSpeed.Name = "TCSystemSpeed"
        Me.TCSystemSpeed.SelectedTabFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TCSystemSpeed.SelectedTabIndex = 0
        Me.TCSystemSpeed.Size = New System.Drawing.Size(589, 425)
        Me.TCSystemSpeed.Style = CType(9, DevComponents.DotNetBar.eTabStripStyle)
        Me.TCSystemSpeed.TabIndex = 68
        Me.TCSystemSpeed.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TCSystemSpeed.Tabs.Add(Me.TISystem)
        Me.TCSystemSpeed.Tabs.Add(Me.TIRAM)
        Me.TCSystemSpeed.Tabs.Add(Me.TIStartup)
        Me.TCSystemSpeed.Tabs.Add(Me.TIShutdown)
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.panSystem)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(589, 392)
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
        'panSystem
        '
        Me.panSystem.BackColor = System.Drawing.SystemColors.Window
        Me.panSystem.Controls.Add(Me.llPerformanceVisual)
        Me.panSystem.Controls.Add(Me.chkmsahci)
        Me.panSystem.Controls.Add(Me.chkDisablePCA)
        Me.panSystem.Controls.Add(Me.chkCloseZip)
        Me.panSystem.Controls.Add(Me.chkWindowsSearchServiceDisable)
        Me.panSystem.Controls.Add(Me.chkCacheIsPowerProtected)
        Me.panSystem.Controls.Add(Me.chkDisableAutoReboot)
        Me.panSystem.Controls.Add(Me.PictureBox1)
        Me.panSystem.Controls.Add(Me.chkAlwaysUnloadDll)
        Me.panSystem.Controls.Add(Me.chkAutoRestartShell)
        Me.panSystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panSystem.Location = New System.Drawing.Point(1, 1)
        Me.panSystem.Name = "panSystem"
        Me.panSystem.Size = New System.Drawing.Size(587, 390)
        Me.panSystem.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(469, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 81
        Me.PictureBox1.TabStop = False
        '
        'TISystem
        '
        Me.TISystem.AttachedControl = Me.TabControlPanel1
        Me.TISystem.Image = CType(resources.GetObject("TISystem.Image"), System.Drawing.Image)
        Me.TISystem.Name = "TISystem"
        Me.TISystem.Text = "System"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.panStartup)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(589, 392)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TIStartup
        '
        'panStartup
        '
        Me.panStartup.BackColor = System.Drawing.SystemColors.Window
        Me.panStartup.Controls.Add(Me.chkDisableStartupSound)
        Me.panStartup.Controls.Add(Me.PictureBox2)
        Me.panStartup.Controls.Add(Me.chkBootExecute)
        Me.panStartup.Controls.Add(Me.chkSynchronousMachineGroupPolicy)
        Me.panStartup.Controls.Add(Me.chkDisableIDE)
        Me.panStartup.Controls.Add(Me.chkEnablePrefetcher)
        Me.panStartup.Controls.Add(Me.chkLogEvent)
        Me.panStartup.Controls.Add(Me.chkReportBootOk)
        Me.panStartup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panStartup.Location = New System.Drawing.Point(1, 1)
        Me.panStartup.Name = "panStartup"
        Me.panStartup.Size = New System.Drawing.Size(587, 390)
        Me.panStartup.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(466, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 136
        Me.PictureBox2.TabStop = False
        '
        'TIStartup
        '
        Me.TIStartup.AttachedControl = Me.TabControlPanel3
        Me.TIStartup.Image = CType(resources.GetObject("TIStartup.Image"), System.Drawing.Image)
        Me.TIStartup.Name = "TIStartup"
        Me.TIStartup.Text = "Startup"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.panRAM)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(589, 392)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TIRAM
        '
        'panRAM
        '
        Me.panRAM.BackColor = System.Drawing.SystemColors.Window
        Me.panRAM.Controls.Add(Me.grpL2Cache)
        Me.panRAM.Controls.Add(Me.grpCacheMemory)
        Me.panRAM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panRAM.Location = New System.Drawing.Point(1, 1)
        Me.panRAM.Name = "panRAM"
        Me.panRAM.Size = New System.Drawing.Size(587, 390)
        Me.panRAM.TabIndex = 0
        '
        'grpL2Cache
        '
        Me.grpL2Cache.Controls.Add(Me.lblL2Tip)
        Me.grpL2Cache.Controls.Add(Me.Rad16L2)
        Me.grpL2Cache.Controls.Add(Me.Rad12L2)
        Me.grpL2Cache.Controls.Add(Me.Rad6L2)
        Me.grpL2Cache.Controls.Add(Me.Rad8L2)
        Me.grpL2Cache.Controls.Add(Me.llAutoQueryL2Cache)
        Me.grpL2Cache.Controls.Add(Me.Rad4L2)
        Me.grpL2Cache.Controls.Add(Me.Rad3L2)
        Me.grpL2Cache.Controls.Add(Me.Rad2L2)
        Me.grpL2Cache.Controls.Add(Me.Rad1L2)
        Me.grpL2Cache.Controls.Add(Me.Rad512L2)
        Me.grpL2Cache.Controls.Add(Me.Rad256L2)
        Me.grpL2Cache.Controls.Add(Me.Label5)
        Me.grpL2Cache.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpL2Cache.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpL2Cache.Location = New System.Drawing.Point(11, 136)
        Me.grpL2Cache.Name = "grpL2Cache"
        Me.grpL2Cache.Size = New System.Drawing.Size(565, 215)
        Me.grpL2Cache.TabIndex = 40
        Me.grpL2Cache.TabStop = False
        Me.grpL2Cache.Text = "Increase the Performance of your CPU (Select CPU Second Level Cache)"
        '
        'lblL2Tip
        '
        Me.lblL2Tip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblL2Tip.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblL2Tip.Location = New System.Drawing.Point(81, 24)
        Me.lblL2Tip.Name = "lblL2Tip"
        Me.lblL2Tip.Size = New System.Drawing.Size(468, 73)
        Me.lblL2Tip.TabIndex = 31
        Me.lblL2Tip.Text = resources.GetString("lblL2Tip.Text")
        '
        'Rad16L2
        '
        Me.Rad16L2.AutoSize = True
        Me.Rad16L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad16L2.Location = New System.Drawing.Point(115, 181)
        Me.Rad16L2.Name = "Rad16L2"
        Me.Rad16L2.Size = New System.Drawing.Size(64, 20)
        Me.Rad16L2.TabIndex = 30
        Me.Rad16L2.Text = "16 MB"
        '
        'Rad12L2
        '
        Me.Rad12L2.AutoSize = True
        Me.Rad12L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad12L2.Location = New System.Drawing.Point(395, 156)
        Me.Rad12L2.Name = "Rad12L2"
        Me.Rad12L2.Size = New System.Drawing.Size(64, 20)
        Me.Rad12L2.TabIndex = 29
        Me.Rad12L2.Text = "12 MB"
        '
        'Rad6L2
        '
        Me.Rad6L2.AutoSize = True
        Me.Rad6L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad6L2.Location = New System.Drawing.Point(115, 156)
        Me.Rad6L2.Name = "Rad6L2"
        Me.Rad6L2.Size = New System.Drawing.Size(58, 20)
        Me.Rad6L2.TabIndex = 27
        Me.Rad6L2.Text = "6 MB"
        '
        'Rad8L2
        '
        Me.Rad8L2.AutoSize = True
        Me.Rad8L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad8L2.Location = New System.Drawing.Point(249, 156)
        Me.Rad8L2.Name = "Rad8L2"
        Me.Rad8L2.Size = New System.Drawing.Size(58, 20)
        Me.Rad8L2.TabIndex = 26
        Me.Rad8L2.Text = "8 MB"
        '
        'llAutoQueryL2Cache
        '
        Me.llAutoQueryL2Cache.AutoSize = True
        Me.llAutoQueryL2Cache.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llAutoQueryL2Cache.Location = New System.Drawing.Point(510, 186)
        Me.llAutoQueryL2Cache.Name = "llAutoQueryL2Cache"
        Me.llAutoQueryL2Cache.Size = New System.Drawing.Size(39, 15)
        Me.llAutoQueryL2Cache.TabIndex = 24
        Me.llAutoQueryL2Cache.TabStop = True
        Me.llAutoQueryL2Cache.Text = "Query"
        '
        'Rad4L2
        '
        Me.Rad4L2.AutoSize = True
        Me.Rad4L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad4L2.Location = New System.Drawing.Point(395, 129)
        Me.Rad4L2.Name = "Rad4L2"
        Me.Rad4L2.Size = New System.Drawing.Size(58, 20)
        Me.Rad4L2.TabIndex = 20
        Me.Rad4L2.Text = "4 MB"
        '
        'Rad3L2
        '
        Me.Rad3L2.AutoSize = True
        Me.Rad3L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad3L2.Location = New System.Drawing.Point(249, 129)
        Me.Rad3L2.Name = "Rad3L2"
        Me.Rad3L2.Size = New System.Drawing.Size(58, 20)
        Me.Rad3L2.TabIndex = 19
        Me.Rad3L2.Text = "3 MB"
        '
        'Rad2L2
        '
        Me.Rad2L2.AutoSize = True
        Me.Rad2L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad2L2.Location = New System.Drawing.Point(115, 129)
        Me.Rad2L2.Name = "Rad2L2"
        Me.Rad2L2.Size = New System.Drawing.Size(58, 20)
        Me.Rad2L2.TabIndex = 18
        Me.Rad2L2.Text = "2 MB"
        '
        'Rad1L2
        '
        Me.Rad1L2.AutoSize = True
        Me.Rad1L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad1L2.Location = New System.Drawing.Point(395, 102)
        Me.Rad1L2.Name = "Rad1L2"
        Me.Rad1L2.Size = New System.Drawing.Size(58, 20)
        Me.Rad1L2.TabIndex = 16
        Me.Rad1L2.Text = "1 MB"
        '
        'Rad512L2
        '
        Me.Rad512L2.AutoSize = True
        Me.Rad512L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad512L2.Location = New System.Drawing.Point(249, 102)
        Me.Rad512L2.Name = "Rad512L2"
        Me.Rad512L2.Size = New System.Drawing.Size(66, 20)
        Me.Rad512L2.TabIndex = 15
        Me.Rad512L2.Text = "512 KB"
        '
        'Rad256L2
        '
        Me.Rad256L2.AutoSize = True
        Me.Rad256L2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rad256L2.Location = New System.Drawing.Point(115, 102)
        Me.Rad256L2.Name = "Rad256L2"
        Me.Rad256L2.Size = New System.Drawing.Size(66, 20)
        Me.Rad256L2.TabIndex = 14
        Me.Rad256L2.Text = "256 KB"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(26, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 46)
        Me.Label5.TabIndex = 10
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpCacheMemory
        '
        Me.grpCacheMemory.Controls.Add(Me.lblCacheMemoryTip)
        Me.grpCacheMemory.Controls.Add(Me.rad1GUp)
        Me.grpCacheMemory.Controls.Add(Me.llAutoQueryDiskCache)
        Me.grpCacheMemory.Controls.Add(Me.Label6)
        Me.grpCacheMemory.Controls.Add(Me.rad512Up1G)
        Me.grpCacheMemory.Controls.Add(Me.rad256)
        Me.grpCacheMemory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpCacheMemory.ForeColor = System.Drawing.SystemColors.WindowText
        Me.grpCacheMemory.Location = New System.Drawing.Point(11, 10)
        Me.grpCacheMemory.Name = "grpCacheMemory"
        Me.grpCacheMemory.Size = New System.Drawing.Size(565, 115)
        Me.grpCacheMemory.TabIndex = 39
        Me.grpCacheMemory.TabStop = False
        Me.grpCacheMemory.Text = "File System Caching Memory (Select Physical Memory)"
        '
        'lblCacheMemoryTip
        '
        Me.lblCacheMemoryTip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCacheMemoryTip.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCacheMemoryTip.Location = New System.Drawing.Point(81, 23)
        Me.lblCacheMemoryTip.Name = "lblCacheMemoryTip"
        Me.lblCacheMemoryTip.Size = New System.Drawing.Size(471, 53)
        Me.lblCacheMemoryTip.TabIndex = 18
        Me.lblCacheMemoryTip.Text = "Windows will normally limit the amount of RAM that can be locked for I/O operation" & _
            "s. This setting will allow you to override the automatic value, depending on the" & _
            " amount of physical RAM."
        '
        'rad1GUp
        '
        Me.rad1GUp.AutoSize = True
        Me.rad1GUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad1GUp.Location = New System.Drawing.Point(356, 82)
        Me.rad1GUp.Name = "rad1GUp"
        Me.rad1GUp.Size = New System.Drawing.Size(113, 20)
        Me.rad1GUp.TabIndex = 17
        Me.rad1GUp.Tag = ""
        Me.rad1GUp.Text = "More than 1 GB"
        '
        'llAutoQueryDiskCache
        '
        Me.llAutoQueryDiskCache.AutoSize = True
        Me.llAutoQueryDiskCache.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llAutoQueryDiskCache.Location = New System.Drawing.Point(510, 88)
        Me.llAutoQueryDiskCache.Name = "llAutoQueryDiskCache"
        Me.llAutoQueryDiskCache.Size = New System.Drawing.Size(39, 15)
        Me.llAutoQueryDiskCache.TabIndex = 16
        Me.llAutoQueryDiskCache.TabStop = True
        Me.llAutoQueryDiskCache.Text = "Query"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Image = CType(resources.GetObject("Label6.Image"), System.Drawing.Image)
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(25, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 34)
        Me.Label6.TabIndex = 11
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rad512Up1G
        '
        Me.rad512Up1G.AutoSize = True
        Me.rad512Up1G.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad512Up1G.Location = New System.Drawing.Point(222, 82)
        Me.rad512Up1G.Name = "rad512Up1G"
        Me.rad512Up1G.Size = New System.Drawing.Size(105, 20)
        Me.rad512Up1G.TabIndex = 5
        Me.rad512Up1G.Tag = ""
        Me.rad512Up1G.Text = "512 MB - 1 GB"
        '
        'rad256
        '
        Me.rad256.AutoSize = True
        Me.rad256.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad256.Location = New System.Drawing.Point(114, 82)
        Me.rad256.Name = "rad256"
        Me.rad256.Size = New System.Drawing.Size(70, 20)
        Me.rad256.TabIndex = 3
        Me.rad256.Tag = ""
        Me.rad256.Text = "256 MB"
        '
        'TIRAM
        '
        Me.TIRAM.AttachedControl = Me.TabControlPanel2
        Me.TIRAM.Image = CType(resources.GetObject("TIRAM.Image"), System.Drawing.Image)
        Me.TIRAM.Name = "TIRAM"
        Me.TIRAM.Text = "RAM and Disk Cache"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.panShutdown)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(589, 392)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TIShutdown
        '
        'panShutdown
        '
        Me.panShutdown.BackColor = System.Drawing.SystemColors.Window
        Me.panShutdown.Controls.Add(Me.chkAllowBlockingAppsAtShutdown)
        Me.panShutdown.Controls.Add(Me.chkAutoEndTask)
        Me.panShutdown.Controls.Add(Me.grpHangTime)
        Me.panShutdown.Controls.Add(Me.grpErrorTime)
        Me.panShutdown.Controls.Add(Me.grpKillTime)
        Me.panShutdown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panShutdown.Location = New System.Drawing.Point(1, 1)
        Me.panShutdown.Name = "panShutdown"
        Me.panShutdown.Size = New System.Drawing.Size(587, 390)
        Me.panShutdown.TabIndex = 0
        '
        'grpHangTime
        '
        Me.grpHangTime.Controls.Add(Me.lblHangSlow)
        Me.grpHangTime.Controls.Add(Me.lblHangFast)
        Me.grpHangTime.Controls.Add(Me.tbHungAppTime)
        Me.grpHangTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHangTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpHangTime.Location = New System.Drawing.Point(19, 13)
        Me.grpHangTime.Name = "grpHangTime"
        Me.grpHangTime.Size = New System.Drawing.Size(549, 70)
        Me.grpHangTime.TabIndex = 66
        Me.grpHangTime.TabStop = False
        Me.grpHangTime.Text = "The time to wait when a program hangs"
        '
        'lblHangSlow
        '
        Me.lblHangSlow.AutoSize = True
        Me.lblHangSlow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHangSlow.Location = New System.Drawing.Point(505, 29)
        Me.lblHangSlow.Name = "lblHangSlow"
        Me.lblHangSlow.Size = New System.Drawing.Size(32, 15)
        Me.lblHangSlow.TabIndex = 1
        Me.lblHangSlow.Text = "Slow"
        '
        'lblHangFast
        '
        Me.lblHangFast.AutoSize = True
        Me.lblHangFast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHangFast.Location = New System.Drawing.Point(17, 29)
        Me.lblHangFast.Name = "lblHangFast"
        Me.lblHangFast.Size = New System.Drawing.Size(28, 15)
        Me.lblHangFast.TabIndex = 1
        Me.lblHangFast.Text = "Fast"
        '
        'tbHungAppTime
        '
        Me.tbHungAppTime.AutoSize = False
        Me.tbHungAppTime.LargeChange = 1
        Me.tbHungAppTime.Location = New System.Drawing.Point(49, 27)
        Me.tbHungAppTime.Minimum = 1
        Me.tbHungAppTime.Name = "tbHungAppTime"
        Me.tbHungAppTime.Size = New System.Drawing.Size(450, 26)
        Me.tbHungAppTime.TabIndex = 0
        Me.tbHungAppTime.Value = 10
        '
        'grpErrorTime
        '
        Me.grpErrorTime.Controls.Add(Me.lblErrorSlow)
        Me.grpErrorTime.Controls.Add(Me.lblErrorFast)
        Me.grpErrorTime.Controls.Add(Me.tbWaitKillAppTime)
        Me.grpErrorTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpErrorTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpErrorTime.Location = New System.Drawing.Point(19, 177)
        Me.grpErrorTime.Name = "grpErrorTime"
        Me.grpErrorTime.Size = New System.Drawing.Size(549, 70)
        Me.grpErrorTime.TabIndex = 68
        Me.grpErrorTime.TabStop = False
        Me.grpErrorTime.Text = "The time to wait before ending programs with errors"
        '
        'lblErrorSlow
        '
        Me.lblErrorSlow.AutoSize = True
        Me.lblErrorSlow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblErrorSlow.Location = New System.Drawing.Point(505, 29)
        Me.lblErrorSlow.Name = "lblErrorSlow"
        Me.lblErrorSlow.Size = New System.Drawing.Size(32, 15)
        Me.lblErrorSlow.TabIndex = 1
        Me.lblErrorSlow.Text = "Slow"
        '
        'lblErrorFast
        '
        Me.lblErrorFast.AutoSize = True
        Me.lblErrorFast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblErrorFast.Location = New System.Drawing.Point(17, 29)
        Me.lblErrorFast.Name = "lblErrorFast"
        Me.lblErrorFast.Size = New System.Drawing.Size(28, 15)
        Me.lblErrorFast.TabIndex = 1
        Me.lblErrorFast.Text = "Fast"
        '
        'tbWaitKillAppTime
        '
        Me.tbWaitKillAppTime.AutoSize = False
        Me.tbWaitKillAppTime.LargeChange = 1
        Me.tbWaitKillAppTime.Location = New System.Drawing.Point(49, 27)
        Me.tbWaitKillAppTime.Minimum = 1
        Me.tbWaitKillAppTime.Name = "tbWaitKillAppTime"
        Me.tbWaitKillAppTime.Size = New System.Drawing.Size(450, 26)
        Me.tbWaitKillAppTime.TabIndex = 2
        Me.tbWaitKillAppTime.Value = 10
        '
        'grpKillTime
        '
        Me.grpKillTime.Controls.Add(Me.lblKillSlow)
        Me.grpKillTime.Controls.Add(Me.lblKillFast)
        Me.grpKillTime.Controls.Add(Me.tbWaitKillServiceTime)
        Me.grpKillTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpKillTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpKillTime.Location = New System.Drawing.Point(19, 95)
        Me.grpKillTime.Name = "grpKillTime"
        Me.grpKillTime.Size = New System.Drawing.Size(549, 70)
        Me.grpKillTime.TabIndex = 67
        Me.grpKillTime.TabStop = False
        Me.grpKillTime.Text = "The time to wait for services to end before killing"
        '
        'lblKillSlow
        '
        Me.lblKillSlow.AutoSize = True
        Me.lblKillSlow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblKillSlow.Location = New System.Drawing.Point(505, 29)
        Me.lblKillSlow.Name = "lblKillSlow"
        Me.lblKillSlow.Size = New System.Drawing.Size(32, 15)
        Me.lblKillSlow.TabIndex = 1
        Me.lblKillSlow.Text = "Slow"
        '
        'lblKillFast
        '
        Me.lblKillFast.AutoSize = True
        Me.lblKillFast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblKillFast.Location = New System.Drawing.Point(17, 29)
        Me.lblKillFast.Name = "lblKillFast"
        Me.lblKillFast.Size = New System.Drawing.Size(28, 15)
        Me.lblKillFast.TabIndex = 1
        Me.lblKillFast.Text = "Fast"
        '
        'tbWaitKillServiceTime
        '
        Me.tbWaitKillServiceTime.AutoSize = False
        Me.tbWaitKillServiceTime.LargeChange = 1
        Me.tbWaitKillServiceTime.Location = New System.Drawing.Point(49, 27)
        Me.tbWaitKillServiceTime.Minimum = 1
        Me.tbWaitKillServiceTime.Name = "tbWaitKillServiceTime"
        Me.tbWaitKillServiceTime.Size = New System.Drawing.Size(450, 26)
        Me.tbWaitKillServiceTime.TabIndex = 1
        Me.tbWaitKillServiceTime.Value = 10
        '
        'TIShutdown
        '
        Me.TIShutdown.AttachedControl = Me.TabControlPanel4
        Me.TIShutdown.Image = CType(resources.GetObject("TIShutdown.Image"), System.Drawing.Image)
        Me.TIShutdown.Name = "TIShutdown"
        Me.TIShutdown.Text = "Shutdown"
        '
        'frmSysSpeed
        '
        Me.AcceptButton = Me.BtnSaveSysSpeed
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.TCSystemSpeed)
        Me.Controls.Add(Me.btnFreeMemory)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.picMyXP)
        Me.Controls.Add(Me.BtnSaveSysSpeed)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSysSpeed"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.picMyXP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCSystemSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCSystemSpeed.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.panSystem.ResumeLayout(False)
        Me.panSystem.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.panStartup.ResumeLayout(False)
        Me.panStartup.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        Me.panRAM.ResumeLayout(False)
        Me.grpL2Cache.ResumeLayout(False)
        Me.grpL2Cache.PerformLayout()
        Me.grpCacheMemory.ResumeLayout(False)
        Me.grpCacheMemory.PerformLayout()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.panShutdown.ResumeLayout(False)
        Me.panShutdown.PerformLayout()
        Me.grpHangTime.ResumeLayout(False)
        Me.grpHangTime.PerformLayout()
        CType(Me.tbHungAppTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpErrorTime.ResumeLayout(False)
        Me.grpErrorTime.PerformLayout()
        CType(Me.tbWaitKillAppTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpKillTime.ResumeLayout(False)
        Me.grpKillTime.PerformLayout()
        CType(Me.tbWaitKillServiceTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TCSystemSpeed As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents panSystem As System.Windows.Forms.Panel
    Friend WithEvents TISystem As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIShutdown As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIStartup As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIRAM As DevComponents.DotNetBar.TabItem
    Friend WithEvents panRAM As System.Windows.Forms.Panel
    Friend WithEvents grpL2Cache As System.Windows.Forms.GroupBox
    Friend WithEvents lblL2Tip As System.Windows.Forms.Label
    Friend WithEvents Rad16L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad12L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad6L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad8L2 As System.Windows.Forms.RadioButton
    Friend WithEvents llAutoQueryL2Cache As System.Windows.Forms.LinkLabel
    Friend WithEvents Rad4L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad3L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad2L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad1L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad512L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rad256L2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents grpCacheMemory As System.Windows.Forms.GroupBox
    Friend WithEvents lblCacheMemoryTip As System.Windows.Forms.Label
    Friend WithEvents rad1GUp As System.Windows.Forms.RadioButton
    Friend WithEvents llAutoQueryDiskCache As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rad512Up1G As System.Windows.Forms.RadioButton
    Friend WithEvents rad256 As System.Windows.Forms.RadioButton
    Friend WithEvents llPerformanceVisual As System.Windows.Forms.LinkLabel
    Friend WithEvents chkmsahci As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisablePCA As System.Windows.Forms.CheckBox
    Friend WithEvents chkCloseZip As System.Windows.Forms.CheckBox
    Friend WithEvents chkWindowsSearchServiceDisable As System.Windows.Forms.CheckBox
    Friend WithEvents chkCacheIsPowerProtected As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableAutoReboot As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkAlwaysUnloadDll As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoRestartShell As System.Windows.Forms.CheckBox
    Friend WithEvents panShutdown As System.Windows.Forms.Panel
    Friend WithEvents chkAllowBlockingAppsAtShutdown As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoEndTask As System.Windows.Forms.CheckBox
    Friend WithEvents grpHangTime As System.Windows.Forms.GroupBox
    Friend WithEvents lblHangSlow As System.Windows.Forms.Label
    Friend WithEvents lblHangFast As System.Windows.Forms.Label
    Friend WithEvents tbHungAppTime As System.Windows.Forms.TrackBar
    Friend WithEvents grpErrorTime As System.Windows.Forms.GroupBox
    Friend WithEvents lblErrorSlow As System.Windows.Forms.Label
    Friend WithEvents lblErrorFast As System.Windows.Forms.Label
    Friend WithEvents tbWaitKillAppTime As System.Windows.Forms.TrackBar
    Friend WithEvents grpKillTime As System.Windows.Forms.GroupBox
    Friend WithEvents lblKillSlow As System.Windows.Forms.Label
    Friend WithEvents lblKillFast As System.Windows.Forms.Label
    Friend WithEvents tbWaitKillServiceTime As System.Windows.Forms.TrackBar
    Friend WithEvents panStartup As System.Windows.Forms.Panel
    Friend WithEvents chkDisableStartupSound As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents chkBootExecute As System.Windows.Forms.CheckBox
    Friend WithEvents chkSynchronousMachineGroupPolicy As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableIDE As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnablePrefetcher As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogEvent As System.Windows.Forms.CheckBox
    Friend WithEvents chkReportBootOk As System.Windows.Forms.CheckBox
    Friend WithEvents btnFreeMemory As System.Windows.Forms.Button
End Class
End Namespace
