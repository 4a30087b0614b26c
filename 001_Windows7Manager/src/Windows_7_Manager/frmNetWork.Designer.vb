Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetWork
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNetWork))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkDisableAutoTuning = New System.Windows.Forms.CheckBox
        Me.grpBandwidth = New System.Windows.Forms.GroupBox
        Me.radNotLimitNetworkThrottlingIndex = New System.Windows.Forms.RadioButton
        Me.radLimitNetworkThrottlingIndex = New System.Windows.Forms.RadioButton
        Me.lblLimitNetworkMS = New System.Windows.Forms.Label
        Me.nudNetworkThrottlingIndex = New System.Windows.Forms.NumericUpDown
        Me.chkDisableTaskOffload = New System.Windows.Forms.CheckBox
        Me.chkNonBestEffortLimit = New System.Windows.Forms.CheckBox
        Me.chkEnablePMTUDiscovery = New System.Windows.Forms.CheckBox
        Me.chkEnablePMTUBHDetect = New System.Windows.Forms.CheckBox
        Me.lblDNSTimeout = New System.Windows.Forms.Label
        Me.lblTTL = New System.Windows.Forms.Label
        Me.lblMTU = New System.Windows.Forms.Label
        Me.chkDisableHomeGroup = New System.Windows.Forms.CheckBox
        Me.chkWLMNotifyIcon = New System.Windows.Forms.CheckBox
        Me.chkWLMMultipleInstances = New System.Windows.Forms.CheckBox
        Me.chkEnableConnectionRateLimiting = New System.Windows.Forms.CheckBox
        Me.chkSpecialPollInterval = New System.Windows.Forms.CheckBox
        Me.chkfDenyTSConnections = New System.Windows.Forms.CheckBox
        Me.chkNoNetCrawling = New System.Windows.Forms.CheckBox
        Me.chkNoEntireNetwork = New System.Windows.Forms.CheckBox
        Me.chkHideServerName = New System.Windows.Forms.CheckBox
        Me.chkNoRecentDocsNetHood = New System.Windows.Forms.CheckBox
        Me.chkRestrictAnonymous = New System.Windows.Forms.CheckBox
        Me.chkNoAutoShare = New System.Windows.Forms.CheckBox
        Me.chkMaxConnectionTime = New System.Windows.Forms.CheckBox
        Me.chkMaxIdleTime = New System.Windows.Forms.CheckBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRestoreNetwork = New System.Windows.Forms.Button
        Me.picMyXP = New System.Windows.Forms.PictureBox
        Me.btnSaveNetwork = New System.Windows.Forms.Button
        Me.TCNetwork = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.panTweakNetwork = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CBMaxIdleTime = New System.Windows.Forms.ComboBox
        Me.CBMaxConnectionTime = New System.Windows.Forms.ComboBox
        Me.grpWLM = New System.Windows.Forms.GroupBox
        Me.lblDays = New System.Windows.Forms.Label
        Me.nudSpecialPollInterval = New System.Windows.Forms.NumericUpDown
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TITweakNetwork = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.panNetworkAccelerate = New System.Windows.Forms.Panel
        Me.nudNonBestEffortLimit = New System.Windows.Forms.NumericUpDown
        Me.grpAccelerate = New System.Windows.Forms.GroupBox
        Me.chkSackOpts = New System.Windows.Forms.CheckBox
        Me.lblMTUByte = New System.Windows.Forms.Label
        Me.lblTTLMS = New System.Windows.Forms.Label
        Me.lblDNSTimeoutMS = New System.Windows.Forms.Label
        Me.nudNameSrvQueryTimeout = New System.Windows.Forms.NumericUpDown
        Me.nudDefaultTTL = New System.Windows.Forms.NumericUpDown
        Me.nudMTU = New System.Windows.Forms.NumericUpDown
        Me.chkTcp1323Opts = New System.Windows.Forms.CheckBox
        Me.grbNetworkType = New System.Windows.Forms.GroupBox
        Me.radT1 = New System.Windows.Forms.RadioButton
        Me.radCableModem = New System.Windows.Forms.RadioButton
        Me.radDSL = New System.Windows.Forms.RadioButton
        Me.radISDN = New System.Windows.Forms.RadioButton
        Me.rad36K = New System.Windows.Forms.RadioButton
        Me.rad56K = New System.Windows.Forms.RadioButton
        Me.TIAccelerateNetwork = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.panShareManager = New System.Windows.Forms.Panel
        Me.grpShareList = New System.Windows.Forms.GroupBox
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnOpenFolder = New System.Windows.Forms.Button
        Me.btnRemoveShare = New System.Windows.Forms.Button
        Me.livShareList = New System.Windows.Forms.ListView
        Me.CHName = New System.Windows.Forms.ColumnHeader
        Me.CHType = New System.Windows.Forms.ColumnHeader
        Me.CHPath = New System.Windows.Forms.ColumnHeader
        Me.CHDescription = New System.Windows.Forms.ColumnHeader
        Me.grbShareSetting = New System.Windows.Forms.GroupBox
        Me.TIShareManager = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.grpBandwidth.SuspendLayout()
        CType(Me.nudNetworkThrottlingIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMyXP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCNetwork.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.panTweakNetwork.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpWLM.SuspendLayout()
        CType(Me.nudSpecialPollInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel1.SuspendLayout()
        Me.panNetworkAccelerate.SuspendLayout()
        CType(Me.nudNonBestEffortLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAccelerate.SuspendLayout()
        CType(Me.nudNameSrvQueryTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDefaultTTL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMTU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbNetworkType.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.panShareManager.SuspendLayout()
        Me.grpShareList.SuspendLayout()
        Me.grbShareSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'chkDisableAutoTuning
        '
        Me.chkDisableAutoTuning.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableAutoTuning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableAutoTuning.Location = New System.Drawing.Point(24, 361)
        Me.chkDisableAutoTuning.Name = "chkDisableAutoTuning"
        Me.chkDisableAutoTuning.Size = New System.Drawing.Size(424, 20)
        Me.chkDisableAutoTuning.TabIndex = 136
        Me.chkDisableAutoTuning.Text = "Disable TCP stack auto tuning"
        Me.ToolTip1.SetToolTip(Me.chkDisableAutoTuning, resources.GetString("chkDisableAutoTuning.ToolTip"))
        '
        'grpBandwidth
        '
        Me.grpBandwidth.Controls.Add(Me.radNotLimitNetworkThrottlingIndex)
        Me.grpBandwidth.Controls.Add(Me.radLimitNetworkThrottlingIndex)
        Me.grpBandwidth.Controls.Add(Me.lblLimitNetworkMS)
        Me.grpBandwidth.Controls.Add(Me.nudNetworkThrottlingIndex)
        Me.grpBandwidth.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpBandwidth.Location = New System.Drawing.Point(13, 244)
        Me.grpBandwidth.Name = "grpBandwidth"
        Me.grpBandwidth.Size = New System.Drawing.Size(560, 61)
        Me.grpBandwidth.TabIndex = 135
        Me.grpBandwidth.TabStop = False
        Me.grpBandwidth.Text = "Set network bandwidth when playing media"
        Me.ToolTip1.SetToolTip(Me.grpBandwidth, resources.GetString("grpBandwidth.ToolTip"))
        '
        'radNotLimitNetworkThrottlingIndex
        '
        Me.radNotLimitNetworkThrottlingIndex.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radNotLimitNetworkThrottlingIndex.Location = New System.Drawing.Point(345, 28)
        Me.radNotLimitNetworkThrottlingIndex.Name = "radNotLimitNetworkThrottlingIndex"
        Me.radNotLimitNetworkThrottlingIndex.Size = New System.Drawing.Size(207, 20)
        Me.radNotLimitNetworkThrottlingIndex.TabIndex = 120
        Me.radNotLimitNetworkThrottlingIndex.TabStop = True
        Me.radNotLimitNetworkThrottlingIndex.Text = "Do not limit the bandwidth"
        Me.radNotLimitNetworkThrottlingIndex.UseVisualStyleBackColor = True
        '
        'radLimitNetworkThrottlingIndex
        '
        Me.radLimitNetworkThrottlingIndex.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radLimitNetworkThrottlingIndex.Location = New System.Drawing.Point(37, 28)
        Me.radLimitNetworkThrottlingIndex.Name = "radLimitNetworkThrottlingIndex"
        Me.radLimitNetworkThrottlingIndex.Size = New System.Drawing.Size(120, 21)
        Me.radLimitNetworkThrottlingIndex.TabIndex = 119
        Me.radLimitNetworkThrottlingIndex.TabStop = True
        Me.radLimitNetworkThrottlingIndex.Text = "Sets bandwidth as"
        Me.radLimitNetworkThrottlingIndex.UseVisualStyleBackColor = True
        '
        'lblLimitNetworkMS
        '
        Me.lblLimitNetworkMS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLimitNetworkMS.Location = New System.Drawing.Point(209, 30)
        Me.lblLimitNetworkMS.Name = "lblLimitNetworkMS"
        Me.lblLimitNetworkMS.Size = New System.Drawing.Size(128, 17)
        Me.lblLimitNetworkMS.TabIndex = 118
        Me.lblLimitNetworkMS.Text = "packets/millisecond"
        '
        'nudNetworkThrottlingIndex
        '
        Me.nudNetworkThrottlingIndex.Enabled = False
        Me.nudNetworkThrottlingIndex.Location = New System.Drawing.Point(159, 28)
        Me.nudNetworkThrottlingIndex.Maximum = New Decimal(New Integer() {70, 0, 0, 0})
        Me.nudNetworkThrottlingIndex.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudNetworkThrottlingIndex.Name = "nudNetworkThrottlingIndex"
        Me.nudNetworkThrottlingIndex.Size = New System.Drawing.Size(45, 23)
        Me.nudNetworkThrottlingIndex.TabIndex = 117
        Me.nudNetworkThrottlingIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudNetworkThrottlingIndex.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'chkDisableTaskOffload
        '
        Me.chkDisableTaskOffload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableTaskOffload.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableTaskOffload.Location = New System.Drawing.Point(24, 337)
        Me.chkDisableTaskOffload.Name = "chkDisableTaskOffload"
        Me.chkDisableTaskOffload.Size = New System.Drawing.Size(424, 20)
        Me.chkDisableTaskOffload.TabIndex = 73
        Me.chkDisableTaskOffload.Text = "Enable the Network Adapter Onboard Processor"
        Me.ToolTip1.SetToolTip(Me.chkDisableTaskOffload, resources.GetString("chkDisableTaskOffload.ToolTip"))
        '
        'chkNonBestEffortLimit
        '
        Me.chkNonBestEffortLimit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNonBestEffortLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNonBestEffortLimit.Location = New System.Drawing.Point(24, 311)
        Me.chkNonBestEffortLimit.Name = "chkNonBestEffortLimit"
        Me.chkNonBestEffortLimit.Size = New System.Drawing.Size(318, 20)
        Me.chkNonBestEffortLimit.TabIndex = 71
        Me.chkNonBestEffortLimit.Text = "Limit Bandwidth with the QoS Packet Scheduler Service"
        Me.ToolTip1.SetToolTip(Me.chkNonBestEffortLimit, "This setting allows you to specify combined percentage of Quality of Service" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "traffic through a specific" & _
                " adapater. Recommend to set 0.")
        '
        'chkEnablePMTUDiscovery
        '
        Me.chkEnablePMTUDiscovery.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnablePMTUDiscovery.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnablePMTUDiscovery.Location = New System.Drawing.Point(38, 181)
        Me.chkEnablePMTUDiscovery.Name = "chkEnablePMTUDiscovery"
        Me.chkEnablePMTUDiscovery.Size = New System.Drawing.Size(264, 20)
        Me.chkEnablePMTUDiscovery.TabIndex = 12
        Me.chkEnablePMTUDiscovery.Text = "Enable path MTU discovery"
        Me.ToolTip1.SetToolTip(Me.chkEnablePMTUDiscovery, resources.GetString("chkEnablePMTUDiscovery.ToolTip"))
        '
        'chkEnablePMTUBHDetect
        '
        Me.chkEnablePMTUBHDetect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnablePMTUBHDetect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnablePMTUBHDetect.Location = New System.Drawing.Point(311, 181)
        Me.chkEnablePMTUBHDetect.Name = "chkEnablePMTUBHDetect"
        Me.chkEnablePMTUBHDetect.Size = New System.Drawing.Size(243, 20)
        Me.chkEnablePMTUBHDetect.TabIndex = 14
        Me.chkEnablePMTUBHDetect.Text = "Detect Black Hole Routers"
        Me.ToolTip1.SetToolTip(Me.chkEnablePMTUBHDetect, "Specifies whether the stack will attempt to detect Maximum Transmission Unit (MTU" & _
                ")" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "routers that do not send back ICMP fragmentation-needed messages.")
        '
        'lblDNSTimeout
        '
        Me.lblDNSTimeout.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDNSTimeout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDNSTimeout.Location = New System.Drawing.Point(37, 154)
        Me.lblDNSTimeout.Name = "lblDNSTimeout"
        Me.lblDNSTimeout.Size = New System.Drawing.Size(270, 16)
        Me.lblDNSTimeout.TabIndex = 61
        Me.lblDNSTimeout.Text = "Domain Name Server query timeout"
        Me.lblDNSTimeout.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblDNSTimeout, "These settings control the WINS query parameters including the number of query att" & _
                "empts and query timeout.")
        '
        'lblTTL
        '
        Me.lblTTL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTTL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTTL.Location = New System.Drawing.Point(37, 126)
        Me.lblTTL.Name = "lblTTL"
        Me.lblTTL.Size = New System.Drawing.Size(270, 15)
        Me.lblTTL.TabIndex = 60
        Me.lblTTL.Text = "TCP/IP Timeout Life (TTL)"
        Me.lblTTL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblTTL, resources.GetString("lblTTL.ToolTip"))
        '
        'lblMTU
        '
        Me.lblMTU.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMTU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMTU.Location = New System.Drawing.Point(37, 98)
        Me.lblMTU.Name = "lblMTU"
        Me.lblMTU.Size = New System.Drawing.Size(270, 15)
        Me.lblMTU.TabIndex = 58
        Me.lblMTU.Text = "Maximum Transmission Unit (MTU) size"
        Me.lblMTU.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblMTU, resources.GetString("lblMTU.ToolTip"))
        '
        'chkDisableHomeGroup
        '
        Me.chkDisableHomeGroup.AutoSize = True
        Me.chkDisableHomeGroup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableHomeGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableHomeGroup.Location = New System.Drawing.Point(33, 123)
        Me.chkDisableHomeGroup.Name = "chkDisableHomeGroup"
        Me.chkDisableHomeGroup.Size = New System.Drawing.Size(294, 20)
        Me.chkDisableHomeGroup.TabIndex = 145
        Me.chkDisableHomeGroup.Text = "Prevent the computer from Joining a Homegroup"
        Me.ToolTip1.SetToolTip(Me.chkDisableHomeGroup, "This tweak can prevent all users from being able to add or join this computer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to a homegroup." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'chkWLMNotifyIcon
        '
        Me.chkWLMNotifyIcon.AutoSize = True
        Me.chkWLMNotifyIcon.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWLMNotifyIcon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWLMNotifyIcon.Location = New System.Drawing.Point(26, 48)
        Me.chkWLMNotifyIcon.Name = "chkWLMNotifyIcon"
        Me.chkWLMNotifyIcon.Size = New System.Drawing.Size(282, 20)
        Me.chkWLMNotifyIcon.TabIndex = 142
        Me.chkWLMNotifyIcon.Text = "Have Windows Live Messenger with a Tray Icon"
        Me.ToolTip1.SetToolTip(Me.chkWLMNotifyIcon, "By default, Windows Live Messenger uses a taskbar icon, this tweak has" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the Windows Live Messenger open wi" & _
                "ndow icon as a notification area" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "tray icon.")
        '
        'chkWLMMultipleInstances
        '
        Me.chkWLMMultipleInstances.AutoSize = True
        Me.chkWLMMultipleInstances.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWLMMultipleInstances.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWLMMultipleInstances.Location = New System.Drawing.Point(26, 23)
        Me.chkWLMMultipleInstances.Name = "chkWLMMultipleInstances"
        Me.chkWLMMultipleInstances.Size = New System.Drawing.Size(403, 20)
        Me.chkWLMMultipleInstances.TabIndex = 141
        Me.chkWLMMultipleInstances.Text = "Enable Multiple Instances of Windows Live Messenger for Multi Logins"
        Me.ToolTip1.SetToolTip(Me.chkWLMMultipleInstances, resources.GetString("chkWLMMultipleInstances.ToolTip"))
        '
        'chkEnableConnectionRateLimiting
        '
        Me.chkEnableConnectionRateLimiting.AutoSize = True
        Me.chkEnableConnectionRateLimiting.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableConnectionRateLimiting.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEnableConnectionRateLimiting.Location = New System.Drawing.Point(33, 15)
        Me.chkEnableConnectionRateLimiting.Name = "chkEnableConnectionRateLimiting"
        Me.chkEnableConnectionRateLimiting.Size = New System.Drawing.Size(251, 20)
        Me.chkEnableConnectionRateLimiting.TabIndex = 143
        Me.chkEnableConnectionRateLimiting.Text = "Enable Half-Open TCP Connections Limit"
        Me.ToolTip1.SetToolTip(Me.chkEnableConnectionRateLimiting, resources.GetString("chkEnableConnectionRateLimiting.ToolTip"))
        '
        'chkSpecialPollInterval
        '
        Me.chkSpecialPollInterval.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSpecialPollInterval.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecialPollInterval.Location = New System.Drawing.Point(33, 149)
        Me.chkSpecialPollInterval.Name = "chkSpecialPollInterval"
        Me.chkSpecialPollInterval.Size = New System.Drawing.Size(189, 22)
        Me.chkSpecialPollInterval.TabIndex = 138
        Me.chkSpecialPollInterval.Text = "Synchronize Internet time every"
        Me.ToolTip1.SetToolTip(Me.chkSpecialPollInterval, "This setting is used to modify the number of days to wait between" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "attempts to synchronize the s" & _
                "ystem clock to an accurate time source" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on the Internet.")
        '
        'chkfDenyTSConnections
        '
        Me.chkfDenyTSConnections.AutoSize = True
        Me.chkfDenyTSConnections.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkfDenyTSConnections.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkfDenyTSConnections.Location = New System.Drawing.Point(26, 76)
        Me.chkfDenyTSConnections.Name = "chkfDenyTSConnections"
        Me.chkfDenyTSConnections.Size = New System.Drawing.Size(349, 20)
        Me.chkfDenyTSConnections.TabIndex = 136
        Me.chkfDenyTSConnections.Text = "Allow users to connect to this computer by Remote Desktop"
        Me.ToolTip1.SetToolTip(Me.chkfDenyTSConnections, "By default, Windows 7 deny the remote users to connect to this computer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "by Remote Desktop, this tweak wil" & _
                "l enable Remote Desktop and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "allow the users to connect. ")
        '
        'chkNoNetCrawling
        '
        Me.chkNoNetCrawling.AutoSize = True
        Me.chkNoNetCrawling.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoNetCrawling.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoNetCrawling.Location = New System.Drawing.Point(33, 96)
        Me.chkNoNetCrawling.Name = "chkNoNetCrawling"
        Me.chkNoNetCrawling.Size = New System.Drawing.Size(200, 20)
        Me.chkNoNetCrawling.TabIndex = 135
        Me.chkNoNetCrawling.Text = "Prevent network auto-discovery"
        Me.ToolTip1.SetToolTip(Me.chkNoNetCrawling, resources.GetString("chkNoNetCrawling.ToolTip"))
        '
        'chkNoEntireNetwork
        '
        Me.chkNoEntireNetwork.AutoSize = True
        Me.chkNoEntireNetwork.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoEntireNetwork.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoEntireNetwork.Location = New System.Drawing.Point(33, 69)
        Me.chkNoEntireNetwork.Name = "chkNoEntireNetwork"
        Me.chkNoEntireNetwork.Size = New System.Drawing.Size(280, 20)
        Me.chkNoEntireNetwork.TabIndex = 134
        Me.chkNoEntireNetwork.Text = "Hide Entire Network in Network Neighborhood"
        Me.ToolTip1.SetToolTip(Me.chkNoEntireNetwork, resources.GetString("chkNoEntireNetwork.ToolTip"))
        '
        'chkHideServerName
        '
        Me.chkHideServerName.AutoSize = True
        Me.chkHideServerName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHideServerName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHideServerName.Location = New System.Drawing.Point(33, 42)
        Me.chkHideServerName.Name = "chkHideServerName"
        Me.chkHideServerName.Size = New System.Drawing.Size(224, 20)
        Me.chkHideServerName.TabIndex = 59
        Me.chkHideServerName.Text = "Hide computer from the Browser list"
        Me.ToolTip1.SetToolTip(Me.chkHideServerName, "If you have a secure server or workstation you wish to hide from the general" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "browser list, then enable this se" & _
                "tting.")
        '
        'chkNoRecentDocsNetHood
        '
        Me.chkNoRecentDocsNetHood.AutoSize = True
        Me.chkNoRecentDocsNetHood.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoRecentDocsNetHood.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoRecentDocsNetHood.Location = New System.Drawing.Point(22, 72)
        Me.chkNoRecentDocsNetHood.Name = "chkNoRecentDocsNetHood"
        Me.chkNoRecentDocsNetHood.Size = New System.Drawing.Size(239, 20)
        Me.chkNoRecentDocsNetHood.TabIndex = 148
        Me.chkNoRecentDocsNetHood.Text = "Disable recent shares in Network Places"
        Me.ToolTip1.SetToolTip(Me.chkNoRecentDocsNetHood, "This restriction stops remote shared folders from being added to Network Places.")
        '
        'chkRestrictAnonymous
        '
        Me.chkRestrictAnonymous.AutoSize = True
        Me.chkRestrictAnonymous.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRestrictAnonymous.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRestrictAnonymous.Location = New System.Drawing.Point(22, 47)
        Me.chkRestrictAnonymous.Name = "chkRestrictAnonymous"
        Me.chkRestrictAnonymous.Size = New System.Drawing.Size(268, 20)
        Me.chkRestrictAnonymous.TabIndex = 146
        Me.chkRestrictAnonymous.Text = "Restrict access over anonymous connections"
        Me.ToolTip1.SetToolTip(Me.chkRestrictAnonymous, "Windows has a feature where anonymous users can list domain user names and enumera" & _
                "te" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "share names. Users who want enhanced security may optionally restrict this functionalit" & _
                "y.")
        '
        'chkNoAutoShare
        '
        Me.chkNoAutoShare.AutoSize = True
        Me.chkNoAutoShare.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoAutoShare.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoAutoShare.Location = New System.Drawing.Point(22, 22)
        Me.chkNoAutoShare.Name = "chkNoAutoShare"
        Me.chkNoAutoShare.Size = New System.Drawing.Size(297, 20)
        Me.chkNoAutoShare.TabIndex = 144
        Me.chkNoAutoShare.Text = "Disable default Admin and Disk Drives share server"
        Me.ToolTip1.SetToolTip(Me.chkNoAutoShare, resources.GetString("chkNoAutoShare.ToolTip"))
        '
        'chkMaxConnectionTime
        '
        Me.chkMaxConnectionTime.AutoSize = True
        Me.chkMaxConnectionTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMaxConnectionTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMaxConnectionTime.Location = New System.Drawing.Point(26, 24)
        Me.chkMaxConnectionTime.Name = "chkMaxConnectionTime"
        Me.chkMaxConnectionTime.Size = New System.Drawing.Size(274, 20)
        Me.chkMaxConnectionTime.TabIndex = 137
        Me.chkMaxConnectionTime.Text = "Time limit for active Remote Desktop sessions"
        Me.ToolTip1.SetToolTip(Me.chkMaxConnectionTime, "This tweak allows you to specify the maximum amount of time that a Remote" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Desktop Services session can be a" & _
                "ctive before it is automatically disconnected.")
        '
        'chkMaxIdleTime
        '
        Me.chkMaxIdleTime.AutoSize = True
        Me.chkMaxIdleTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMaxIdleTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMaxIdleTime.Location = New System.Drawing.Point(26, 50)
        Me.chkMaxIdleTime.Name = "chkMaxIdleTime"
        Me.chkMaxIdleTime.Size = New System.Drawing.Size(262, 20)
        Me.chkMaxIdleTime.TabIndex = 184
        Me.chkMaxIdleTime.Text = "Time limit for idle Remote Desktop sessions"
        Me.ToolTip1.SetToolTip(Me.chkMaxIdleTime, "This tweak allows you to specify the maximum amount of time that an active Remote" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Desktop Services session can be i" & _
                "dle (without user input) before it is automatically" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "disconnected.")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "Share16.png")
        '
        'btnRestoreNetwork
        '
        Me.btnRestoreNetwork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreNetwork.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestoreNetwork.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRestoreNetwork.Location = New System.Drawing.Point(387, 431)
        Me.btnRestoreNetwork.Name = "btnRestoreNetwork"
        Me.btnRestoreNetwork.Size = New System.Drawing.Size(93, 26)
        Me.btnRestoreNetwork.TabIndex = 90
        Me.btnRestoreNetwork.Text = "Restore"
        '
        'picMyXP
        '
        Me.picMyXP.Location = New System.Drawing.Point(15, 431)
        Me.picMyXP.Name = "picMyXP"
        Me.picMyXP.Size = New System.Drawing.Size(127, 26)
        Me.picMyXP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMyXP.TabIndex = 89
        Me.picMyXP.TabStop = False
        '
        'btnSaveNetwork
        '
        Me.btnSaveNetwork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveNetwork.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveNetwork.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveNetwork.Location = New System.Drawing.Point(483, 431)
        Me.btnSaveNetwork.Name = "btnSaveNetwork"
        Me.btnSaveNetwork.Size = New System.Drawing.Size(93, 26)
        Me.btnSaveNetwork.TabIndex = 91
        Me.btnSaveNetwork.Text = "Save"
        '
        'TCNetwork
        '
        Me.TCNetwork.CanReorderTabs = True
        Me.TCNetwork.Controls.Add(Me.TabControlPanel2)
        Me.TCNetwork.Controls.Add(Me.TabControlPanel1)
        Me.TCNetwork.Controls.Add(Me.TabControlPanel3)
        Me.TCNetwork.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCNetwork.Location = New System.Drawing.Point(0, 0)
        Me.TCNetwork.Name = "TCNetwork"
        Me.TCNetwork.SelectedTabFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TCNetwork.SelectedTabIndex = 0
        Me.TCNetwork.Size = New System.Drawing.Size(589, 425)
        Me.TCNetwork.Style = DevComponents.DotNetBar.eTabStripStyle.[Default]
        Me.TCNetwork.TabIndex = 93
        Me.TCNetwork.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TCNetwork.Tabs.Add(Me.TIAccelerateNetwork)
        Me.TCNetwork.Tabs.Add(Me.TITweakNetwork)
        Me.TCNetwork.Tabs.Add(Me.TIShareManager)
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.panTweakNetwork)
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
        Me.TabControlPanel2.TabItem = Me.TITweakNetwork
        '
        'panTweakNetwork
        '
        Me.panTweakNetwork.BackColor = System.Drawing.SystemColors.Window
        Me.panTweakNetwork.Controls.Add(Me.GroupBox1)
        Me.panTweakNetwork.Controls.Add(Me.chkDisableHomeGroup)
        Me.panTweakNetwork.Controls.Add(Me.grpWLM)
        Me.panTweakNetwork.Controls.Add(Me.chkEnableConnectionRateLimiting)
        Me.panTweakNetwork.Controls.Add(Me.lblDays)
        Me.panTweakNetwork.Controls.Add(Me.nudSpecialPollInterval)
        Me.panTweakNetwork.Controls.Add(Me.chkSpecialPollInterval)
        Me.panTweakNetwork.Controls.Add(Me.chkNoNetCrawling)
        Me.panTweakNetwork.Controls.Add(Me.chkNoEntireNetwork)
        Me.panTweakNetwork.Controls.Add(Me.PictureBox1)
        Me.panTweakNetwork.Controls.Add(Me.chkHideServerName)
        Me.panTweakNetwork.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panTweakNetwork.Location = New System.Drawing.Point(1, 1)
        Me.panTweakNetwork.Name = "panTweakNetwork"
        Me.panTweakNetwork.Size = New System.Drawing.Size(587, 390)
        Me.panTweakNetwork.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CBMaxIdleTime)
        Me.GroupBox1.Controls.Add(Me.chkMaxIdleTime)
        Me.GroupBox1.Controls.Add(Me.CBMaxConnectionTime)
        Me.GroupBox1.Controls.Add(Me.chkMaxConnectionTime)
        Me.GroupBox1.Controls.Add(Me.chkfDenyTSConnections)
        Me.GroupBox1.Location = New System.Drawing.Point(29, 185)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(531, 103)
        Me.GroupBox1.TabIndex = 146
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Remote Desktop"
        '
        'CBMaxIdleTime
        '
        Me.CBMaxIdleTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMaxIdleTime.Enabled = False
        Me.CBMaxIdleTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBMaxIdleTime.FormattingEnabled = True
        Me.CBMaxIdleTime.Location = New System.Drawing.Point(302, 48)
        Me.CBMaxIdleTime.Name = "CBMaxIdleTime"
        Me.CBMaxIdleTime.Size = New System.Drawing.Size(99, 23)
        Me.CBMaxIdleTime.TabIndex = 185
        '
        'CBMaxConnectionTime
        '
        Me.CBMaxConnectionTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBMaxConnectionTime.Enabled = False
        Me.CBMaxConnectionTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBMaxConnectionTime.FormattingEnabled = True
        Me.CBMaxConnectionTime.Location = New System.Drawing.Point(302, 22)
        Me.CBMaxConnectionTime.Name = "CBMaxConnectionTime"
        Me.CBMaxConnectionTime.Size = New System.Drawing.Size(99, 23)
        Me.CBMaxConnectionTime.TabIndex = 183
        '
        'grpWLM
        '
        Me.grpWLM.Controls.Add(Me.chkWLMNotifyIcon)
        Me.grpWLM.Controls.Add(Me.chkWLMMultipleInstances)
        Me.grpWLM.Location = New System.Drawing.Point(29, 297)
        Me.grpWLM.Name = "grpWLM"
        Me.grpWLM.Size = New System.Drawing.Size(531, 77)
        Me.grpWLM.TabIndex = 144
        Me.grpWLM.TabStop = False
        Me.grpWLM.Text = "Windows Live Messenger"
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDays.Location = New System.Drawing.Point(288, 153)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(31, 15)
        Me.lblDays.TabIndex = 140
        Me.lblDays.Text = "days"
        '
        'nudSpecialPollInterval
        '
        Me.nudSpecialPollInterval.Enabled = False
        Me.nudSpecialPollInterval.Location = New System.Drawing.Point(223, 150)
        Me.nudSpecialPollInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpecialPollInterval.Name = "nudSpecialPollInterval"
        Me.nudSpecialPollInterval.Size = New System.Drawing.Size(59, 23)
        Me.nudSpecialPollInterval.TabIndex = 139
        Me.nudSpecialPollInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudSpecialPollInterval.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(498, 17)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 68
        Me.PictureBox1.TabStop = False
        '
        'TITweakNetwork
        '
        Me.TITweakNetwork.AttachedControl = Me.TabControlPanel2
        Me.TITweakNetwork.Image = CType(resources.GetObject("TITweakNetwork.Image"), System.Drawing.Image)
        Me.TITweakNetwork.Name = "TITweakNetwork"
        Me.TITweakNetwork.Text = "Tweak Network"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.panNetworkAccelerate)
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
        Me.TabControlPanel1.TabItem = Me.TIAccelerateNetwork
        '
        'panNetworkAccelerate
        '
        Me.panNetworkAccelerate.BackColor = System.Drawing.SystemColors.Window
        Me.panNetworkAccelerate.Controls.Add(Me.chkDisableAutoTuning)
        Me.panNetworkAccelerate.Controls.Add(Me.grpBandwidth)
        Me.panNetworkAccelerate.Controls.Add(Me.chkDisableTaskOffload)
        Me.panNetworkAccelerate.Controls.Add(Me.nudNonBestEffortLimit)
        Me.panNetworkAccelerate.Controls.Add(Me.chkNonBestEffortLimit)
        Me.panNetworkAccelerate.Controls.Add(Me.grpAccelerate)
        Me.panNetworkAccelerate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panNetworkAccelerate.Location = New System.Drawing.Point(1, 1)
        Me.panNetworkAccelerate.Name = "panNetworkAccelerate"
        Me.panNetworkAccelerate.Size = New System.Drawing.Size(587, 390)
        Me.panNetworkAccelerate.TabIndex = 1
        '
        'nudNonBestEffortLimit
        '
        Me.nudNonBestEffortLimit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudNonBestEffortLimit.Enabled = False
        Me.nudNonBestEffortLimit.Location = New System.Drawing.Point(344, 310)
        Me.nudNonBestEffortLimit.Name = "nudNonBestEffortLimit"
        Me.nudNonBestEffortLimit.Size = New System.Drawing.Size(51, 23)
        Me.nudNonBestEffortLimit.TabIndex = 72
        Me.nudNonBestEffortLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudNonBestEffortLimit.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'grpAccelerate
        '
        Me.grpAccelerate.Controls.Add(Me.chkSackOpts)
        Me.grpAccelerate.Controls.Add(Me.lblMTUByte)
        Me.grpAccelerate.Controls.Add(Me.lblTTLMS)
        Me.grpAccelerate.Controls.Add(Me.lblDNSTimeoutMS)
        Me.grpAccelerate.Controls.Add(Me.nudNameSrvQueryTimeout)
        Me.grpAccelerate.Controls.Add(Me.nudDefaultTTL)
        Me.grpAccelerate.Controls.Add(Me.nudMTU)
        Me.grpAccelerate.Controls.Add(Me.chkEnablePMTUDiscovery)
        Me.grpAccelerate.Controls.Add(Me.chkEnablePMTUBHDetect)
        Me.grpAccelerate.Controls.Add(Me.chkTcp1323Opts)
        Me.grpAccelerate.Controls.Add(Me.lblDNSTimeout)
        Me.grpAccelerate.Controls.Add(Me.lblTTL)
        Me.grpAccelerate.Controls.Add(Me.lblMTU)
        Me.grpAccelerate.Controls.Add(Me.grbNetworkType)
        Me.grpAccelerate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpAccelerate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpAccelerate.Location = New System.Drawing.Point(13, 7)
        Me.grpAccelerate.Name = "grpAccelerate"
        Me.grpAccelerate.Size = New System.Drawing.Size(560, 233)
        Me.grpAccelerate.TabIndex = 70
        Me.grpAccelerate.TabStop = False
        Me.grpAccelerate.Text = "Accelerate Connection and Download Speed"
        '
        'chkSackOpts
        '
        Me.chkSackOpts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSackOpts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSackOpts.Location = New System.Drawing.Point(311, 208)
        Me.chkSackOpts.Name = "chkSackOpts"
        Me.chkSackOpts.Size = New System.Drawing.Size(243, 20)
        Me.chkSackOpts.TabIndex = 15
        Me.chkSackOpts.Text = "Enable SackOpts"
        '
        'lblMTUByte
        '
        Me.lblMTUByte.AutoSize = True
        Me.lblMTUByte.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMTUByte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMTUByte.Location = New System.Drawing.Point(397, 98)
        Me.lblMTUByte.Name = "lblMTUByte"
        Me.lblMTUByte.Size = New System.Drawing.Size(35, 15)
        Me.lblMTUByte.TabIndex = 72
        Me.lblMTUByte.Text = "Bytes"
        '
        'lblTTLMS
        '
        Me.lblTTLMS.AutoSize = True
        Me.lblTTLMS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTTLMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTTLMS.Location = New System.Drawing.Point(397, 126)
        Me.lblTTLMS.Name = "lblTTLMS"
        Me.lblTTLMS.Size = New System.Drawing.Size(23, 15)
        Me.lblTTLMS.TabIndex = 71
        Me.lblTTLMS.Text = "ms"
        '
        'lblDNSTimeoutMS
        '
        Me.lblDNSTimeoutMS.AutoSize = True
        Me.lblDNSTimeoutMS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDNSTimeoutMS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDNSTimeoutMS.Location = New System.Drawing.Point(397, 154)
        Me.lblDNSTimeoutMS.Name = "lblDNSTimeoutMS"
        Me.lblDNSTimeoutMS.Size = New System.Drawing.Size(23, 15)
        Me.lblDNSTimeoutMS.TabIndex = 70
        Me.lblDNSTimeoutMS.Text = "ms"
        '
        'nudNameSrvQueryTimeout
        '
        Me.nudNameSrvQueryTimeout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudNameSrvQueryTimeout.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudNameSrvQueryTimeout.Location = New System.Drawing.Point(314, 153)
        Me.nudNameSrvQueryTimeout.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudNameSrvQueryTimeout.Name = "nudNameSrvQueryTimeout"
        Me.nudNameSrvQueryTimeout.Size = New System.Drawing.Size(79, 23)
        Me.nudNameSrvQueryTimeout.TabIndex = 11
        Me.nudNameSrvQueryTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'nudDefaultTTL
        '
        Me.nudDefaultTTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudDefaultTTL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudDefaultTTL.Location = New System.Drawing.Point(314, 124)
        Me.nudDefaultTTL.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.nudDefaultTTL.Name = "nudDefaultTTL"
        Me.nudDefaultTTL.Size = New System.Drawing.Size(80, 23)
        Me.nudDefaultTTL.TabIndex = 10
        Me.nudDefaultTTL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudDefaultTTL.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'nudMTU
        '
        Me.nudMTU.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudMTU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.nudMTU.Location = New System.Drawing.Point(314, 95)
        Me.nudMTU.Maximum = New Decimal(New Integer() {50000, 0, 0, 0})
        Me.nudMTU.Name = "nudMTU"
        Me.nudMTU.Size = New System.Drawing.Size(79, 23)
        Me.nudMTU.TabIndex = 8
        Me.nudMTU.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudMTU.Value = New Decimal(New Integer() {1500, 0, 0, 0})
        '
        'chkTcp1323Opts
        '
        Me.chkTcp1323Opts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTcp1323Opts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTcp1323Opts.Location = New System.Drawing.Point(38, 208)
        Me.chkTcp1323Opts.Name = "chkTcp1323Opts"
        Me.chkTcp1323Opts.Size = New System.Drawing.Size(264, 20)
        Me.chkTcp1323Opts.TabIndex = 13
        Me.chkTcp1323Opts.Text = "Enable large TCP window support"
        '
        'grbNetworkType
        '
        Me.grbNetworkType.Controls.Add(Me.radT1)
        Me.grbNetworkType.Controls.Add(Me.radCableModem)
        Me.grbNetworkType.Controls.Add(Me.radDSL)
        Me.grbNetworkType.Controls.Add(Me.radISDN)
        Me.grbNetworkType.Controls.Add(Me.rad36K)
        Me.grbNetworkType.Controls.Add(Me.rad56K)
        Me.grbNetworkType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbNetworkType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grbNetworkType.Location = New System.Drawing.Point(29, 20)
        Me.grbNetworkType.Name = "grbNetworkType"
        Me.grbNetworkType.Size = New System.Drawing.Size(503, 70)
        Me.grbNetworkType.TabIndex = 1
        Me.grbNetworkType.TabStop = False
        Me.grbNetworkType.Text = "Select your Network type below"
        '
        'radT1
        '
        Me.radT1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radT1.Location = New System.Drawing.Point(354, 45)
        Me.radT1.Name = "radT1"
        Me.radT1.Size = New System.Drawing.Size(129, 20)
        Me.radT1.TabIndex = 7
        Me.radT1.Tag = "LAN"
        Me.radT1.Text = "LAN or More"
        '
        'radCableModem
        '
        Me.radCableModem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radCableModem.Location = New System.Drawing.Point(197, 45)
        Me.radCableModem.Name = "radCableModem"
        Me.radCableModem.Size = New System.Drawing.Size(129, 20)
        Me.radCableModem.TabIndex = 6
        Me.radCableModem.Tag = "Cable"
        Me.radCableModem.Text = "Cable Modem"
        '
        'radDSL
        '
        Me.radDSL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radDSL.Location = New System.Drawing.Point(30, 45)
        Me.radDSL.Name = "radDSL"
        Me.radDSL.Size = New System.Drawing.Size(129, 20)
        Me.radDSL.TabIndex = 5
        Me.radDSL.Tag = "DSL"
        Me.radDSL.Text = "DSL"
        '
        'radISDN
        '
        Me.radISDN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radISDN.Location = New System.Drawing.Point(354, 22)
        Me.radISDN.Name = "radISDN"
        Me.radISDN.Size = New System.Drawing.Size(129, 20)
        Me.radISDN.TabIndex = 4
        Me.radISDN.Tag = "ISDN"
        Me.radISDN.Text = "ISDN"
        '
        'rad36K
        '
        Me.rad36K.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad36K.Location = New System.Drawing.Point(31, 22)
        Me.rad36K.Name = "rad36K"
        Me.rad36K.Size = New System.Drawing.Size(129, 20)
        Me.rad36K.TabIndex = 2
        Me.rad36K.Tag = "36K"
        Me.rad36K.Text = "Dial-up 33.6K"
        '
        'rad56K
        '
        Me.rad56K.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rad56K.Location = New System.Drawing.Point(197, 22)
        Me.rad56K.Name = "rad56K"
        Me.rad56K.Size = New System.Drawing.Size(129, 20)
        Me.rad56K.TabIndex = 3
        Me.rad56K.Tag = "56K"
        Me.rad56K.Text = "Dial-up 56K"
        '
        'TIAccelerateNetwork
        '
        Me.TIAccelerateNetwork.AttachedControl = Me.TabControlPanel1
        Me.TIAccelerateNetwork.Image = CType(resources.GetObject("TIAccelerateNetwork.Image"), System.Drawing.Image)
        Me.TIAccelerateNetwork.Name = "TIAccelerateNetwork"
        Me.TIAccelerateNetwork.Text = "Accelerate Network"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.panShareManager)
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
        Me.TabControlPanel3.TabItem = Me.TIShareManager
        '
        'panShareManager
        '
        Me.panShareManager.BackColor = System.Drawing.SystemColors.Window
        Me.panShareManager.Controls.Add(Me.grpShareList)
        Me.panShareManager.Controls.Add(Me.grbShareSetting)
        Me.panShareManager.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panShareManager.Location = New System.Drawing.Point(1, 1)
        Me.panShareManager.Name = "panShareManager"
        Me.panShareManager.Size = New System.Drawing.Size(587, 390)
        Me.panShareManager.TabIndex = 1
        '
        'grpShareList
        '
        Me.grpShareList.Controls.Add(Me.btnRefresh)
        Me.grpShareList.Controls.Add(Me.btnOpenFolder)
        Me.grpShareList.Controls.Add(Me.btnRemoveShare)
        Me.grpShareList.Controls.Add(Me.livShareList)
        Me.grpShareList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpShareList.Location = New System.Drawing.Point(9, 7)
        Me.grpShareList.Name = "grpShareList"
        Me.grpShareList.Size = New System.Drawing.Size(568, 260)
        Me.grpShareList.TabIndex = 5
        Me.grpShareList.TabStop = False
        Me.grpShareList.Text = "Share List"
        '
        'btnRefresh
        '
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(272, 228)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(96, 24)
        Me.btnRefresh.TabIndex = 10
        Me.btnRefresh.Text = "Refresh"
        '
        'btnOpenFolder
        '
        Me.btnOpenFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpenFolder.Enabled = False
        Me.btnOpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpenFolder.Location = New System.Drawing.Point(368, 228)
        Me.btnOpenFolder.Name = "btnOpenFolder"
        Me.btnOpenFolder.Size = New System.Drawing.Size(96, 24)
        Me.btnOpenFolder.TabIndex = 9
        Me.btnOpenFolder.Text = "Open Folder"
        '
        'btnRemoveShare
        '
        Me.btnRemoveShare.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveShare.Enabled = False
        Me.btnRemoveShare.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemoveShare.Location = New System.Drawing.Point(464, 228)
        Me.btnRemoveShare.Name = "btnRemoveShare"
        Me.btnRemoveShare.Size = New System.Drawing.Size(96, 24)
        Me.btnRemoveShare.TabIndex = 8
        Me.btnRemoveShare.Text = "Remove Share"
        '
        'livShareList
        '
        Me.livShareList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHName, Me.CHType, Me.CHPath, Me.CHDescription})
        Me.livShareList.FullRowSelect = True
        Me.livShareList.Location = New System.Drawing.Point(8, 23)
        Me.livShareList.MultiSelect = False
        Me.livShareList.Name = "livShareList"
        Me.livShareList.Size = New System.Drawing.Size(552, 200)
        Me.livShareList.SmallImageList = Me.ImageList1
        Me.livShareList.TabIndex = 0
        Me.livShareList.UseCompatibleStateImageBehavior = False
        Me.livShareList.View = System.Windows.Forms.View.Details
        '
        'CHName
        '
        Me.CHName.Tag = "CHName"
        Me.CHName.Text = "Name"
        Me.CHName.Width = 80
        '
        'CHType
        '
        Me.CHType.Tag = "CHType"
        Me.CHType.Text = "Type"
        '
        'CHPath
        '
        Me.CHPath.Tag = "CHPath"
        Me.CHPath.Text = "Path"
        Me.CHPath.Width = 240
        '
        'CHDescription
        '
        Me.CHDescription.Tag = "CHDescription"
        Me.CHDescription.Text = "Description"
        Me.CHDescription.Width = 128
        '
        'grbShareSetting
        '
        Me.grbShareSetting.Controls.Add(Me.chkNoRecentDocsNetHood)
        Me.grbShareSetting.Controls.Add(Me.chkRestrictAnonymous)
        Me.grbShareSetting.Controls.Add(Me.chkNoAutoShare)
        Me.grbShareSetting.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbShareSetting.Location = New System.Drawing.Point(10, 276)
        Me.grbShareSetting.Name = "grbShareSetting"
        Me.grbShareSetting.Size = New System.Drawing.Size(567, 103)
        Me.grbShareSetting.TabIndex = 4
        Me.grbShareSetting.TabStop = False
        Me.grbShareSetting.Text = "Share Settings"
        '
        'TIShareManager
        '
        Me.TIShareManager.AttachedControl = Me.TabControlPanel3
        Me.TIShareManager.Image = CType(resources.GetObject("TIShareManager.Image"), System.Drawing.Image)
        Me.TIShareManager.Name = "TIShareManager"
        Me.TIShareManager.Text = "Share Manager"
        '
        'frmNetWork
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.TCNetwork)
        Me.Controls.Add(Me.btnRestoreNetwork)
        Me.Controls.Add(Me.picMyXP)
        Me.Controls.Add(Me.btnSaveNetwork)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmNetWork"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpBandwidth.ResumeLayout(False)
        CType(Me.nudNetworkThrottlingIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMyXP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCNetwork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCNetwork.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.panTweakNetwork.ResumeLayout(False)
        Me.panTweakNetwork.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpWLM.ResumeLayout(False)
        Me.grpWLM.PerformLayout()
        CType(Me.nudSpecialPollInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.panNetworkAccelerate.ResumeLayout(False)
        CType(Me.nudNonBestEffortLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAccelerate.ResumeLayout(False)
        Me.grpAccelerate.PerformLayout()
        CType(Me.nudNameSrvQueryTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDefaultTTL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMTU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbNetworkType.ResumeLayout(False)
        Me.TabControlPanel3.ResumeLayout(False)
        Me.panShareManager.ResumeLayout(False)
        Me.grpShareList.ResumeLayout(False)
        Me.grbShareSetting.ResumeLayout(False)
        Me.grbShareSetting.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnRestoreNetwork As System.Windows.Forms.Button
    Friend WithEvents picMyXP As System.Windows.Forms.PictureBox
    Friend WithEvents btnSaveNetwork As System.Windows.Forms.Button
    Friend WithEvents TCNetwork As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIAccelerateNetwork As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIShareManager As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TITweakNetwork As DevComponents.DotNetBar.TabItem
    Friend WithEvents panNetworkAccelerate As System.Windows.Forms.Panel
    Friend WithEvents chkDisableAutoTuning As System.Windows.Forms.CheckBox
    Friend WithEvents grpBandwidth As System.Windows.Forms.GroupBox
    Friend WithEvents radNotLimitNetworkThrottlingIndex As System.Windows.Forms.RadioButton
    Friend WithEvents radLimitNetworkThrottlingIndex As System.Windows.Forms.RadioButton
    Friend WithEvents lblLimitNetworkMS As System.Windows.Forms.Label
    Friend WithEvents nudNetworkThrottlingIndex As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkDisableTaskOffload As System.Windows.Forms.CheckBox
    Friend WithEvents nudNonBestEffortLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkNonBestEffortLimit As System.Windows.Forms.CheckBox
    Friend WithEvents grpAccelerate As System.Windows.Forms.GroupBox
    Friend WithEvents chkSackOpts As System.Windows.Forms.CheckBox
    Friend WithEvents lblMTUByte As System.Windows.Forms.Label
    Friend WithEvents lblTTLMS As System.Windows.Forms.Label
    Friend WithEvents lblDNSTimeoutMS As System.Windows.Forms.Label
    Friend WithEvents nudNameSrvQueryTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudDefaultTTL As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMTU As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEnablePMTUDiscovery As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnablePMTUBHDetect As System.Windows.Forms.CheckBox
    Friend WithEvents chkTcp1323Opts As System.Windows.Forms.CheckBox
    Friend WithEvents lblDNSTimeout As System.Windows.Forms.Label
    Friend WithEvents lblTTL As System.Windows.Forms.Label
    Friend WithEvents lblMTU As System.Windows.Forms.Label
    Friend WithEvents grbNetworkType As System.Windows.Forms.GroupBox
    Friend WithEvents radT1 As System.Windows.Forms.RadioButton
    Friend WithEvents radCableModem As System.Windows.Forms.RadioButton
    Friend WithEvents radDSL As System.Windows.Forms.RadioButton
    Friend WithEvents radISDN As System.Windows.Forms.RadioButton
    Friend WithEvents rad36K As System.Windows.Forms.RadioButton
    Friend WithEvents rad56K As System.Windows.Forms.RadioButton
    Friend WithEvents panShareManager As System.Windows.Forms.Panel
    Friend WithEvents grpShareList As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnOpenFolder As System.Windows.Forms.Button
    Friend WithEvents btnRemoveShare As System.Windows.Forms.Button
    Friend WithEvents livShareList As System.Windows.Forms.ListView
    Friend WithEvents CHName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHType As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents grbShareSetting As System.Windows.Forms.GroupBox
    Friend WithEvents chkNoRecentDocsNetHood As System.Windows.Forms.CheckBox
    Friend WithEvents chkRestrictAnonymous As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoAutoShare As System.Windows.Forms.CheckBox
    Friend WithEvents panTweakNetwork As System.Windows.Forms.Panel
    Friend WithEvents chkDisableHomeGroup As System.Windows.Forms.CheckBox
    Friend WithEvents grpWLM As System.Windows.Forms.GroupBox
    Friend WithEvents chkWLMNotifyIcon As System.Windows.Forms.CheckBox
    Friend WithEvents chkWLMMultipleInstances As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableConnectionRateLimiting As System.Windows.Forms.CheckBox
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents nudSpecialPollInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkSpecialPollInterval As System.Windows.Forms.CheckBox
    Friend WithEvents chkfDenyTSConnections As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoNetCrawling As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoEntireNetwork As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents chkHideServerName As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMaxConnectionTime As System.Windows.Forms.CheckBox
    Friend WithEvents CBMaxConnectionTime As System.Windows.Forms.ComboBox
    Friend WithEvents CBMaxIdleTime As System.Windows.Forms.ComboBox
    Friend WithEvents chkMaxIdleTime As System.Windows.Forms.CheckBox
End Class
End Namespace
