Namespace Windows7Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShadowStorage
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShadowStorage))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkRPGlobalInterval = New System.Windows.Forms.CheckBox
        Me.chkDisableSR = New System.Windows.Forms.CheckBox
        Me.grpSRProperty = New System.Windows.Forms.GroupBox
        Me.btnSRPropertyOK = New System.Windows.Forms.Button
        Me.nudRPGlobalInterval = New System.Windows.Forms.NumericUpDown
        Me.lblDays = New System.Windows.Forms.Label
        Me.GBShadowCopy = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.lblAdjustSpace = New System.Windows.Forms.Label
        Me.lblFreePercentTip = New System.Windows.Forms.Label
        Me.lblMin = New System.Windows.Forms.Label
        Me.lblMax = New System.Windows.Forms.Label
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage
        Me.btnDelete = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblTotalSpace = New System.Windows.Forms.Label
        Me.lblMaxSpace = New System.Windows.Forms.Label
        Me.lblUsedSpace = New System.Windows.Forms.Label
        Me.cboDrives = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.picHelp = New System.Windows.Forms.PictureBox
        Me.GBSystemRestore = New System.Windows.Forms.GroupBox
        Me.LLSPS = New System.Windows.Forms.LinkLabel
        Me.TISRInfo = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.LVSRP = New System.Windows.Forms.ListView
        Me.CHName = New System.Windows.Forms.ColumnHeader
        Me.CHRestorePointType = New System.Windows.Forms.ColumnHeader
        Me.CHCreationTime = New System.Windows.Forms.ColumnHeader
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnDeleteSRP = New System.Windows.Forms.Button
        Me.TISRP = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.grpSRProperty.SuspendLayout()
        CType(Me.nudRPGlobalInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBShadowCopy.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBSystemRestore.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ShowAlways = True
        '
        'chkRPGlobalInterval
        '
        Me.chkRPGlobalInterval.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRPGlobalInterval.Location = New System.Drawing.Point(22, 27)
        Me.chkRPGlobalInterval.Name = "chkRPGlobalInterval"
        Me.chkRPGlobalInterval.Size = New System.Drawing.Size(210, 19)
        Me.chkRPGlobalInterval.TabIndex = 21
        Me.chkRPGlobalInterval.Text = "禁用卷影副本"
        Me.ToolTip1.SetToolTip(Me.chkRPGlobalInterval, "是否要使用系统还原功能？")
        Me.chkRPGlobalInterval.UseVisualStyleBackColor = True
        '
        'chkDisableSR
        '
        Me.chkDisableSR.AutoSize = True
        Me.chkDisableSR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableSR.Location = New System.Drawing.Point(24, 11)
        Me.chkDisableSR.Name = "chkDisableSR"
        Me.chkDisableSR.Size = New System.Drawing.Size(153, 20)
        Me.chkDisableSR.TabIndex = 151
        Me.chkDisableSR.Text = "自动添加还原点间隔"
        Me.chkDisableSR.UseVisualStyleBackColor = True
        '
        'grpSRProperty
        '
        Me.grpSRProperty.Controls.Add(Me.btnSRPropertyOK)
        Me.grpSRProperty.Controls.Add(Me.chkRPGlobalInterval)
        Me.grpSRProperty.Controls.Add(Me.nudRPGlobalInterval)
        Me.grpSRProperty.Controls.Add(Me.lblDays)
        Me.grpSRProperty.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpSRProperty.Location = New System.Drawing.Point(10, 302)
        Me.grpSRProperty.Name = "grpSRProperty"
        Me.grpSRProperty.Size = New System.Drawing.Size(545, 60)
        Me.grpSRProperty.TabIndex = 27
        Me.grpSRProperty.TabStop = False
        Me.grpSRProperty.Text = "卷影复制属性设置"
        '
        'btnSRPropertyOK
        '
        Me.btnSRPropertyOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSRPropertyOK.Enabled = False
        Me.btnSRPropertyOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSRPropertyOK.Location = New System.Drawing.Point(440, 20)
        Me.btnSRPropertyOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSRPropertyOK.Name = "btnSRPropertyOK"
        Me.btnSRPropertyOK.Size = New System.Drawing.Size(93, 27)
        Me.btnSRPropertyOK.TabIndex = 24
        Me.btnSRPropertyOK.Text = "确定"
        Me.btnSRPropertyOK.UseVisualStyleBackColor = True
        '
        'nudRPGlobalInterval
        '
        Me.nudRPGlobalInterval.Enabled = False
        Me.nudRPGlobalInterval.Location = New System.Drawing.Point(237, 26)
        Me.nudRPGlobalInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudRPGlobalInterval.Name = "nudRPGlobalInterval"
        Me.nudRPGlobalInterval.Size = New System.Drawing.Size(53, 23)
        Me.nudRPGlobalInterval.TabIndex = 22
        Me.nudRPGlobalInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudRPGlobalInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDays
        '
        Me.lblDays.AutoSize = True
        Me.lblDays.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDays.Location = New System.Drawing.Point(300, 29)
        Me.lblDays.Name = "lblDays"
        Me.lblDays.Size = New System.Drawing.Size(39, 15)
        Me.lblDays.TabIndex = 23
        Me.lblDays.Text = "1 天"
        '
        'GBShadowCopy
        '
        Me.GBShadowCopy.Controls.Add(Me.GroupBox1)
        Me.GBShadowCopy.Controls.Add(Me.ReflectionImage1)
        Me.GBShadowCopy.Controls.Add(Me.btnDelete)
        Me.GBShadowCopy.Controls.Add(Me.GroupBox2)
        Me.GBShadowCopy.Controls.Add(Me.cboDrives)
        Me.GBShadowCopy.Controls.Add(Me.btnOK)
        Me.GBShadowCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GBShadowCopy.Location = New System.Drawing.Point(10, 28)
        Me.GBShadowCopy.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GBShadowCopy.Name = "GBShadowCopy"
        Me.GBShadowCopy.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GBShadowCopy.Size = New System.Drawing.Size(545, 263)
        Me.GBShadowCopy.TabIndex = 26
        Me.GBShadowCopy.TabStop = False
        Me.GBShadowCopy.Text = "创建卷影副本"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Controls.Add(Me.lblAdjustSpace)
        Me.GroupBox1.Controls.Add(Me.lblFreePercentTip)
        Me.GroupBox1.Controls.Add(Me.lblMin)
        Me.GroupBox1.Controls.Add(Me.lblMax)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 125)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(507, 97)
        Me.GroupBox1.TabIndex = 65
        Me.GroupBox1.TabStop = False
        '
        'TrackBar1
        '
        Me.TrackBar1.AutoSize = False
        Me.TrackBar1.Location = New System.Drawing.Point(24, 37)
        Me.TrackBar1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.TrackBar1.Maximum = 15
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(463, 27)
        Me.TrackBar1.TabIndex = 15
        Me.TrackBar1.Value = 15
        '
        'lblAdjustSpace
        '
        Me.lblAdjustSpace.AutoSize = True
        Me.lblAdjustSpace.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblAdjustSpace.Location = New System.Drawing.Point(157, 17)
        Me.lblAdjustSpace.Name = "lblAdjustSpace"
        Me.lblAdjustSpace.Size = New System.Drawing.Size(197, 15)
        Me.lblAdjustSpace.TabIndex = 16
        Me.lblAdjustSpace.Text = "调整驱动器上的磁盘空间使用量"
        '
        'lblFreePercentTip
        '
        Me.lblFreePercentTip.Location = New System.Drawing.Point(122, 70)
        Me.lblFreePercentTip.Name = "lblFreePercentTip"
        Me.lblFreePercentTip.Size = New System.Drawing.Size(267, 16)
        Me.lblFreePercentTip.TabIndex = 19
        Me.lblFreePercentTip.Text = "无限制"
        Me.lblFreePercentTip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMin
        '
        Me.lblMin.AutoSize = True
        Me.lblMin.Location = New System.Drawing.Point(18, 69)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.Size = New System.Drawing.Size(28, 15)
        Me.lblMin.TabIndex = 17
        Me.lblMin.Text = "最小"
        '
        'lblMax
        '
        Me.lblMax.AutoSize = True
        Me.lblMax.Location = New System.Drawing.Point(462, 69)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.Size = New System.Drawing.Size(29, 15)
        Me.lblMax.TabIndex = 18
        Me.lblMax.Text = "最大"
        '
        'ReflectionImage1
        '
        '
        '
        '
        Me.ReflectionImage1.BackgroundStyle.Class = ""
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(20, 27)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(54, 90)
        Me.ReflectionImage1.TabIndex = 64
        '
        'btnDelete
        '
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(344, 228)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(93, 27)
        Me.btnDelete.TabIndex = 20
        Me.btnDelete.Text = "删除全部"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblTotalSpace)
        Me.GroupBox2.Controls.Add(Me.lblMaxSpace)
        Me.GroupBox2.Controls.Add(Me.lblUsedSpace)
        Me.GroupBox2.Location = New System.Drawing.Point(169, 20)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(366, 103)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        '
        'lblTotalSpace
        '
        Me.lblTotalSpace.Location = New System.Drawing.Point(7, 18)
        Me.lblTotalSpace.Name = "lblTotalSpace"
        Me.lblTotalSpace.Size = New System.Drawing.Size(342, 15)
        Me.lblTotalSpace.TabIndex = 9
        Me.lblTotalSpace.Text = "Total:"
        Me.lblTotalSpace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMaxSpace
        '
        Me.lblMaxSpace.Location = New System.Drawing.Point(7, 76)
        Me.lblMaxSpace.Name = "lblMaxSpace"
        Me.lblMaxSpace.Size = New System.Drawing.Size(342, 15)
        Me.lblMaxSpace.TabIndex = 18
        Me.lblMaxSpace.Text = "Total:"
        Me.lblMaxSpace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUsedSpace
        '
        Me.lblUsedSpace.Location = New System.Drawing.Point(7, 47)
        Me.lblUsedSpace.Name = "lblUsedSpace"
        Me.lblUsedSpace.Size = New System.Drawing.Size(342, 15)
        Me.lblUsedSpace.TabIndex = 17
        Me.lblUsedSpace.Text = "Total:"
        Me.lblUsedSpace.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDrives
        '
        Me.cboDrives.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDrives.FormattingEnabled = True
        Me.cboDrives.Location = New System.Drawing.Point(89, 33)
        Me.cboDrives.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.cboDrives.Name = "cboDrives"
        Me.cboDrives.Size = New System.Drawing.Size(68, 23)
        Me.cboDrives.TabIndex = 8
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(440, 228)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(93, 27)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "确定"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.SystemColors.Window
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(589, 465)
        Me.TabControl1.Style = CType(9, DevComponents.DotNetBar.eTabStripStyle)
        Me.TabControl1.TabIndex = 64
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TISRInfo)
        Me.TabControl1.Tabs.Add(Me.TISRP)
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.Panel1)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(589, 432)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TISRInfo
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.chkDisableSR)
        Me.Panel1.Controls.Add(Me.picHelp)
        Me.Panel1.Controls.Add(Me.GBSystemRestore)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(587, 430)
        Me.Panel1.TabIndex = 0
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(530, 3)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 64
        Me.picHelp.TabStop = False
        '
        'GBSystemRestore
        '
        Me.GBSystemRestore.Controls.Add(Me.GBShadowCopy)
        Me.GBSystemRestore.Controls.Add(Me.LLSPS)
        Me.GBSystemRestore.Controls.Add(Me.grpSRProperty)
        Me.GBSystemRestore.Location = New System.Drawing.Point(11, 11)
        Me.GBSystemRestore.Name = "GBSystemRestore"
        Me.GBSystemRestore.Size = New System.Drawing.Size(565, 408)
        Me.GBSystemRestore.TabIndex = 66
        Me.GBSystemRestore.TabStop = False
        '
        'LLSPS
        '
        Me.LLSPS.Image = CType(resources.GetObject("LLSPS.Image"), System.Drawing.Image)
        Me.LLSPS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLSPS.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLSPS.Location = New System.Drawing.Point(377, 372)
        Me.LLSPS.Name = "LLSPS"
        Me.LLSPS.Size = New System.Drawing.Size(175, 24)
        Me.LLSPS.TabIndex = 65
        Me.LLSPS.TabStop = True
        Me.LLSPS.Text = "    打开被保护驱动器们"
        Me.LLSPS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TISRInfo
        '
        Me.TISRInfo.AttachedControl = Me.TabControlPanel1
        Me.TISRInfo.Image = CType(resources.GetObject("TISRInfo.Image"), System.Drawing.Image)
        Me.TISRInfo.Name = "TISRInfo"
        Me.TISRInfo.Text = "系统还原信息"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.Panel2)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(589, 432)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TISRP
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.PanelEx1)
        Me.Panel2.Controls.Add(Me.btnRefresh)
        Me.Panel2.Controls.Add(Me.btnDeleteSRP)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(587, 430)
        Me.Panel2.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LVSRP)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 36)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(587, 358)
        Me.Panel3.TabIndex = 8
        '
        'LVSRP
        '
        Me.LVSRP.CheckBoxes = True
        Me.LVSRP.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHName, Me.CHRestorePointType, Me.CHCreationTime})
        Me.LVSRP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVSRP.FullRowSelect = True
        Me.LVSRP.Location = New System.Drawing.Point(0, 0)
        Me.LVSRP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.LVSRP.Name = "LVSRP"
        Me.LVSRP.Size = New System.Drawing.Size(587, 358)
        Me.LVSRP.TabIndex = 5
        Me.LVSRP.UseCompatibleStateImageBehavior = False
        Me.LVSRP.View = System.Windows.Forms.View.Details
        '
        'CHName
        '
        Me.CHName.Text = "还原点名称"
        Me.CHName.Width = 250
        '
        'CHRestorePointType
        '
        Me.CHRestorePointType.Text = "还原点类型"
        Me.CHRestorePointType.Width = 150
        '
        'CHCreationTime
        '
        Me.CHCreationTime.Text = "创建时间"
        Me.CHCreationTime.Width = 160
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(587, 36)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = CType(51, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = CType(52, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = CType(53, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = CType(54, DevComponents.DotNetBar.eColorSchemePart)
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 7
        Me.PanelEx1.Text = "已创建的还原点："
        '
        'btnRefresh
        '
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.Location = New System.Drawing.Point(376, 397)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(100, 27)
        Me.btnRefresh.TabIndex = 6
        Me.btnRefresh.Text = "刷新"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnDeleteSRP
        '
        Me.btnDeleteSRP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteSRP.Location = New System.Drawing.Point(480, 397)
        Me.btnDeleteSRP.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDeleteSRP.Name = "btnDeleteSRP"
        Me.btnDeleteSRP.Size = New System.Drawing.Size(100, 27)
        Me.btnDeleteSRP.TabIndex = 4
        Me.btnDeleteSRP.Text = "删除选择"
        Me.btnDeleteSRP.UseVisualStyleBackColor = True
        '
        'TISRP
        '
        Me.TISRP.AttachedControl = Me.TabControlPanel2
        Me.TISRP.Image = CType(resources.GetObject("TISRP.Image"), System.Drawing.Image)
        Me.TISRP.Name = "TISRP"
        Me.TISRP.Text = "系统还原点"
        '
        'frmShadowStorage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("微软雅黑", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmShadowStorage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grpSRProperty.ResumeLayout(False)
        Me.grpSRProperty.PerformLayout()
        CType(Me.nudRPGlobalInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBShadowCopy.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBSystemRestore.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpSRProperty As System.Windows.Forms.GroupBox
    Friend WithEvents btnSRPropertyOK As System.Windows.Forms.Button
    Friend WithEvents chkRPGlobalInterval As System.Windows.Forms.CheckBox
    Friend WithEvents nudRPGlobalInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents GBShadowCopy As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotalSpace As System.Windows.Forms.Label
    Friend WithEvents lblMaxSpace As System.Windows.Forms.Label
    Friend WithEvents lblUsedSpace As System.Windows.Forms.Label
    Friend WithEvents cboDrives As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents TISRInfo As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISRP As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents lblAdjustSpace As System.Windows.Forms.Label
    Friend WithEvents lblFreePercentTip As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents LVSRP As System.Windows.Forms.ListView
    Friend WithEvents CHName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHRestorePointType As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCreationTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteSRP As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LLSPS As System.Windows.Forms.LinkLabel
    Friend WithEvents GBSystemRestore As System.Windows.Forms.GroupBox
    Friend WithEvents chkDisableSR As System.Windows.Forms.CheckBox
End Class
End Namespace
