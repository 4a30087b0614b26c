Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecDrvProgram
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
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem44 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"A:\", "", "", "", "", ""}, -1)
        Dim ListViewItem45 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"B:\", "", "", "", "", ""}, -1)
        Dim ListViewItem46 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"C:\", "", "", "", "", ""}, -1)
        Dim ListViewItem47 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"D:\", "", "", "", "", ""}, -1)
        Dim ListViewItem48 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"E:\", "", "", "", "", ""}, -1)
        Dim ListViewItem49 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"F:\", "", "", "", "", ""}, -1)
        Dim ListViewItem50 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"G:\", "", "", "", "", ""}, -1)
        Dim ListViewItem51 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"H:\", "", "", "", "", ""}, -1)
        Dim ListViewItem52 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"I:\", "", "", "", "", ""}, -1)
        Dim ListViewItem53 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"J:\", "", "", "", "", ""}, -1)
        Dim ListViewItem54 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"K:\", "", "", "", "", ""}, -1)
        Dim ListViewItem55 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"L:\", "", "", "", "", ""}, -1)
        Dim ListViewItem56 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"M:\", "", "", "", "", ""}, -1)
        Dim ListViewItem57 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"N:\", "", "", "", "", ""}, -1)
        Dim ListViewItem58 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"O:\", "", "", "", "", ""}, -1)
        Dim ListViewItem59 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"P:\", "", "", "", "", ""}, -1)
        Dim ListViewItem60 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Q:\", "", "", "", "", ""}, -1)
        Dim ListViewItem61 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"R:\", "", "", "", "", ""}, -1)
        Dim ListViewItem62 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"S:\", "", "", "", "", ""}, -1)
        Dim ListViewItem63 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"T:\", "", "", "", "", ""}, -1)
        Dim ListViewItem64 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"U:\", "", "", "", "", ""}, -1)
        Dim ListViewItem65 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"V:\", "", "", "", "", ""}, -1)
        Dim ListViewItem66 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"W:\", "", "", "", "", ""}, -1)
        Dim ListViewItem67 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"X:\", "", "", "", "", ""}, -1)
        Dim ListViewItem68 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Y:\", "", "", "", "", ""}, -1)
        Dim ListViewItem69 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Z:\", "", "", "", "", ""}, -1)
        Dim CheckBoxProperties1 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties
        Dim CheckBoxProperties2 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties
        Dim CheckBoxProperties3 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties
        Dim CheckBoxProperties4 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties
        Dim CheckBoxProperties5 As PresentationControls.CheckBoxProperties = New PresentationControls.CheckBoxProperties
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecDrvProgram))
        Me.OFDExe = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkAllocateDASD = New System.Windows.Forms.CheckBox
        Me.chkEnableNonTPM = New System.Windows.Forms.CheckBox
        Me.chkAllocateCDRoms = New System.Windows.Forms.CheckBox
        Me.chkCDDVD = New System.Windows.Forms.CheckBox
        Me.chkFloppy = New System.Windows.Forms.CheckBox
        Me.chkRemovable = New System.Windows.Forms.CheckBox
        Me.chkTape = New System.Windows.Forms.CheckBox
        Me.chkWPD = New System.Windows.Forms.CheckBox
        Me.chkIdleEnable = New System.Windows.Forms.CheckBox
        Me.chkDisableUSBSTOR = New System.Windows.Forms.CheckBox
        Me.ILDrv = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CMSUser = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMICurrentUser = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMIAllUser = New System.Windows.Forms.ToolStripMenuItem
        Me.TCDrvProgram = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.panHideDrives = New System.Windows.Forms.Panel
        Me.grpHideDrive = New System.Windows.Forms.GroupBox
        Me.btnUnRestrict = New System.Windows.Forms.Button
        Me.btnRestrict = New System.Windows.Forms.Button
        Me.btnUnHide = New System.Windows.Forms.Button
        Me.btnHide = New System.Windows.Forms.Button
        Me.btnApplyHideDrive = New System.Windows.Forms.Button
        Me.lblHideDriveTip = New System.Windows.Forms.Label
        Me.lblHideDriveDesc = New System.Windows.Forms.Label
        Me.livNoDrivesOrNoViewOnDrive = New System.Windows.Forms.ListView
        Me.CHDrvName = New System.Windows.Forms.ColumnHeader
        Me.CHVolumeLabel = New System.Windows.Forms.ColumnHeader
        Me.CHCurrentUserHide = New System.Windows.Forms.ColumnHeader
        Me.CHCurrentUserNoView = New System.Windows.Forms.ColumnHeader
        Me.CHAllUserHide = New System.Windows.Forms.ColumnHeader
        Me.CHAllUserNoView = New System.Windows.Forms.ColumnHeader
        Me.grpOtherSettings = New System.Windows.Forms.GroupBox
        Me.BtnSaveHideDrives = New System.Windows.Forms.Button
        Me.TIHideDrives = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.panImageHijack = New System.Windows.Forms.Panel
        Me.picHelp = New System.Windows.Forms.PictureBox
        Me.btnRefreshImageFile = New System.Windows.Forms.Button
        Me.btnAddImageHiJack = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.livImageFile = New System.Windows.Forms.ListView
        Me.CHImageFileName = New System.Windows.Forms.ColumnHeader
        Me.CHTureRunFile = New System.Windows.Forms.ColumnHeader
        Me.CHRecommand = New System.Windows.Forms.ColumnHeader
        Me.TIImageHijack = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.panRestrictPrograms = New System.Windows.Forms.Panel
        Me.grpRunEXE = New System.Windows.Forms.GroupBox
        Me.lblRunEXEDesc = New System.Windows.Forms.Label
        Me.btnSaveRunExe = New System.Windows.Forms.Button
        Me.btnAddRunExe = New System.Windows.Forms.Button
        Me.btnRemoveRunExe = New System.Windows.Forms.Button
        Me.livRunExe = New System.Windows.Forms.ListView
        Me.CHSort = New System.Windows.Forms.ColumnHeader
        Me.CHName = New System.Windows.Forms.ColumnHeader
        Me.grpRestrictEXE = New System.Windows.Forms.GroupBox
        Me.lblRestrictEXEDesc = New System.Windows.Forms.Label
        Me.livRestrictExe = New System.Windows.Forms.ListView
        Me.CHExeName = New System.Windows.Forms.ColumnHeader
        Me.CHPath = New System.Windows.Forms.ColumnHeader
        Me.btnRemoveRestrictExe = New System.Windows.Forms.Button
        Me.btnAddRestrictEXE = New System.Windows.Forms.Button
        Me.btnSaveRestrictExe = New System.Windows.Forms.Button
        Me.TIRestrictPRogram = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.panRemovable = New System.Windows.Forms.Panel
        Me.grpRestrictAccessRemovable = New System.Windows.Forms.GroupBox
        Me.cbcbWPD = New PresentationControls.CheckBoxComboBox
        Me.cbcbTape = New PresentationControls.CheckBoxComboBox
        Me.cbcbRemovable = New PresentationControls.CheckBoxComboBox
        Me.cbcbFloppy = New PresentationControls.CheckBoxComboBox
        Me.cbcbCDDVD = New PresentationControls.CheckBoxComboBox
        Me.btnRestoreRemovableStorage = New System.Windows.Forms.Button
        Me.picLine2 = New System.Windows.Forms.PictureBox
        Me.picMyXP2 = New System.Windows.Forms.PictureBox
        Me.btnSaveRemovableStorage = New System.Windows.Forms.Button
        Me.TIRSD = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.CMSUser.SuspendLayout()
        CType(Me.TCDrvProgram, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TCDrvProgram.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.panHideDrives.SuspendLayout()
        Me.grpHideDrive.SuspendLayout()
        Me.grpOtherSettings.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.panImageHijack.SuspendLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        Me.panRestrictPrograms.SuspendLayout()
        Me.grpRunEXE.SuspendLayout()
        Me.grpRestrictEXE.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.panRemovable.SuspendLayout()
        Me.grpRestrictAccessRemovable.SuspendLayout()
        CType(Me.picLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMyXP2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OFDExe
        '
        Me.OFDExe.Title = "Please select a EXE file"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        '
        'chkAllocateDASD
        '
        Me.chkAllocateDASD.AutoSize = True
        Me.chkAllocateDASD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllocateDASD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkAllocateDASD.Location = New System.Drawing.Point(25, 81)
        Me.chkAllocateDASD.Name = "chkAllocateDASD"
        Me.chkAllocateDASD.Size = New System.Drawing.Size(211, 20)
        Me.chkAllocateDASD.TabIndex = 47
        Me.chkAllocateDASD.Text = "Secure access to removable drives"
        Me.ToolTip1.SetToolTip(Me.chkAllocateDASD, resources.GetString("chkAllocateDASD.ToolTip"))
        '
        'chkEnableNonTPM
        '
        Me.chkEnableNonTPM.AutoSize = True
        Me.chkEnableNonTPM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableNonTPM.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkEnableNonTPM.Location = New System.Drawing.Point(25, 23)
        Me.chkEnableNonTPM.Name = "chkEnableNonTPM"
        Me.chkEnableNonTPM.Size = New System.Drawing.Size(274, 20)
        Me.chkEnableNonTPM.TabIndex = 46
        Me.chkEnableNonTPM.Text = "Enable Bitlocker encryption with non-TPM PC"
        Me.ToolTip1.SetToolTip(Me.chkEnableNonTPM, resources.GetString("chkEnableNonTPM.ToolTip"))
        '
        'chkAllocateCDRoms
        '
        Me.chkAllocateCDRoms.AutoSize = True
        Me.chkAllocateCDRoms.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllocateCDRoms.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkAllocateCDRoms.Location = New System.Drawing.Point(25, 52)
        Me.chkAllocateCDRoms.Name = "chkAllocateCDRoms"
        Me.chkAllocateCDRoms.Size = New System.Drawing.Size(199, 20)
        Me.chkAllocateCDRoms.TabIndex = 45
        Me.chkAllocateCDRoms.Text = "Secure access to CD/DVD drives"
        Me.ToolTip1.SetToolTip(Me.chkAllocateCDRoms, resources.GetString("chkAllocateCDRoms.ToolTip"))
        '
        'chkCDDVD
        '
        Me.chkCDDVD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCDDVD.Location = New System.Drawing.Point(17, 25)
        Me.chkCDDVD.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.chkCDDVD.Name = "chkCDDVD"
        Me.chkCDDVD.Size = New System.Drawing.Size(152, 20)
        Me.chkCDDVD.TabIndex = 0
        Me.chkCDDVD.Text = "CD and DVD Drives"
        Me.ToolTip1.SetToolTip(Me.chkCDDVD, "All optical devices which includes HD-DVD and Blu-Ray drives.")
        Me.chkCDDVD.UseVisualStyleBackColor = True
        '
        'chkFloppy
        '
        Me.chkFloppy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkFloppy.Location = New System.Drawing.Point(17, 77)
        Me.chkFloppy.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.chkFloppy.Name = "chkFloppy"
        Me.chkFloppy.Size = New System.Drawing.Size(152, 20)
        Me.chkFloppy.TabIndex = 2
        Me.chkFloppy.Text = "Floppy Drives"
        Me.ToolTip1.SetToolTip(Me.chkFloppy, "Floppy disk drives, including USB Floppy Disks.")
        Me.chkFloppy.UseVisualStyleBackColor = True
        '
        'chkRemovable
        '
        Me.chkRemovable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRemovable.Location = New System.Drawing.Point(17, 129)
        Me.chkRemovable.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.chkRemovable.Name = "chkRemovable"
        Me.chkRemovable.Size = New System.Drawing.Size(152, 20)
        Me.chkRemovable.TabIndex = 4
        Me.chkRemovable.Text = "Removable Disks"
        Me.ToolTip1.SetToolTip(Me.chkRemovable, "Flash memory or hard drive based removable disks connected via USB or Firewire.")
        Me.chkRemovable.UseVisualStyleBackColor = True
        '
        'chkTape
        '
        Me.chkTape.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTape.Location = New System.Drawing.Point(17, 181)
        Me.chkTape.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.chkTape.Name = "chkTape"
        Me.chkTape.Size = New System.Drawing.Size(152, 20)
        Me.chkTape.TabIndex = 6
        Me.chkTape.Text = "Tape Drives"
        Me.ToolTip1.SetToolTip(Me.chkTape, "All classes of linear tape device.")
        Me.chkTape.UseVisualStyleBackColor = True
        '
        'chkWPD
        '
        Me.chkWPD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWPD.Location = New System.Drawing.Point(17, 233)
        Me.chkWPD.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.chkWPD.Name = "chkWPD"
        Me.chkWPD.Size = New System.Drawing.Size(152, 20)
        Me.chkWPD.TabIndex = 8
        Me.chkWPD.Text = "WPD Devices"
        Me.ToolTip1.SetToolTip(Me.chkWPD, "Windows Portable Devices. Windows-based smartphones, media players" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & ", auxiliary displays " & _
                "and CE devices.")
        Me.chkWPD.UseVisualStyleBackColor = True
        '
        'chkIdleEnable
        '
        Me.chkIdleEnable.AutoSize = True
        Me.chkIdleEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIdleEnable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkIdleEnable.Location = New System.Drawing.Point(25, 337)
        Me.chkIdleEnable.Name = "chkIdleEnable"
        Me.chkIdleEnable.Size = New System.Drawing.Size(201, 20)
        Me.chkIdleEnable.TabIndex = 134
        Me.chkIdleEnable.Text = "Increase the USB Polling Interval"
        Me.ToolTip1.SetToolTip(Me.chkIdleEnable, resources.GetString("chkIdleEnable.ToolTip"))
        '
        'chkDisableUSBSTOR
        '
        Me.chkDisableUSBSTOR.AutoSize = True
        Me.chkDisableUSBSTOR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableUSBSTOR.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkDisableUSBSTOR.Location = New System.Drawing.Point(25, 308)
        Me.chkDisableUSBSTOR.Name = "chkDisableUSBSTOR"
        Me.chkDisableUSBSTOR.Size = New System.Drawing.Size(180, 20)
        Me.chkDisableUSBSTOR.TabIndex = 133
        Me.chkDisableUSBSTOR.Text = "Disable USB Storage Devices"
        Me.ToolTip1.SetToolTip(Me.chkDisableUSBSTOR, resources.GetString("chkDisableUSBSTOR.ToolTip"))
        '
        'ILDrv
        '
        Me.ILDrv.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILDrv.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILDrv.TransparentColor = System.Drawing.Color.Transparent
        '
        'CMSUser
        '
        Me.CMSUser.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMICurrentUser, Me.TSMIAllUser})
        Me.CMSUser.Name = "CMSUser"
        Me.CMSUser.Size = New System.Drawing.Size(172, 48)
        '
        'TSMICurrentUser
        '
        Me.TSMICurrentUser.Name = "TSMICurrentUser"
        Me.TSMICurrentUser.Size = New System.Drawing.Size(171, 22)
        Me.TSMICurrentUser.Text = "for Current User"
        '
        'TSMIAllUser
        '
        Me.TSMIAllUser.Name = "TSMIAllUser"
        Me.TSMIAllUser.Size = New System.Drawing.Size(171, 22)
        Me.TSMIAllUser.Text = "for All User"
        '
        'TCDrvProgram
        '
        Me.TCDrvProgram.CanReorderTabs = True
        Me.TCDrvProgram.Controls.Add(Me.TabControlPanel1)
        Me.TCDrvProgram.Controls.Add(Me.TabControlPanel4)
        Me.TCDrvProgram.Controls.Add(Me.TabControlPanel3)
        Me.TCDrvProgram.Controls.Add(Me.TabControlPanel2)
        Me.TCDrvProgram.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCDrvProgram.Location = New System.Drawing.Point(0, 0)
        Me.TCDrvProgram.Name = "TCDrvProgram"
        Me.TCDrvProgram.SelectedTabFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.TCDrvProgram.SelectedTabIndex = 0
        Me.TCDrvProgram.Size = New System.Drawing.Size(589, 465)
        Me.TCDrvProgram.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Document
        Me.TCDrvProgram.TabIndex = 0
        Me.TCDrvProgram.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TCDrvProgram.Tabs.Add(Me.TIHideDrives)
        Me.TCDrvProgram.Tabs.Add(Me.TIRSD)
        Me.TCDrvProgram.Tabs.Add(Me.TIRestrictPRogram)
        Me.TCDrvProgram.Tabs.Add(Me.TIImageHijack)
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.panHideDrives)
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
        Me.TabControlPanel1.TabItem = Me.TIHideDrives
        '
        'panHideDrives
        '
        Me.panHideDrives.BackColor = System.Drawing.SystemColors.Window
        Me.panHideDrives.Controls.Add(Me.grpHideDrive)
        Me.panHideDrives.Controls.Add(Me.grpOtherSettings)
        Me.panHideDrives.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panHideDrives.Location = New System.Drawing.Point(1, 1)
        Me.panHideDrives.Name = "panHideDrives"
        Me.panHideDrives.Size = New System.Drawing.Size(587, 430)
        Me.panHideDrives.TabIndex = 1
        '
        'grpHideDrive
        '
        Me.grpHideDrive.Controls.Add(Me.btnUnRestrict)
        Me.grpHideDrive.Controls.Add(Me.btnRestrict)
        Me.grpHideDrive.Controls.Add(Me.btnUnHide)
        Me.grpHideDrive.Controls.Add(Me.btnHide)
        Me.grpHideDrive.Controls.Add(Me.btnApplyHideDrive)
        Me.grpHideDrive.Controls.Add(Me.lblHideDriveTip)
        Me.grpHideDrive.Controls.Add(Me.lblHideDriveDesc)
        Me.grpHideDrive.Controls.Add(Me.livNoDrivesOrNoViewOnDrive)
        Me.grpHideDrive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpHideDrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpHideDrive.Location = New System.Drawing.Point(11, 8)
        Me.grpHideDrive.Name = "grpHideDrive"
        Me.grpHideDrive.Size = New System.Drawing.Size(565, 296)
        Me.grpHideDrive.TabIndex = 116
        Me.grpHideDrive.TabStop = False
        Me.grpHideDrive.Text = "Hide and Restrict Access to Disk Drive"
        '
        'btnUnRestrict
        '
        Me.btnUnRestrict.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUnRestrict.Enabled = False
        Me.btnUnRestrict.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUnRestrict.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnRestrict.Location = New System.Drawing.Point(290, 255)
        Me.btnUnRestrict.Name = "btnUnRestrict"
        Me.btnUnRestrict.Size = New System.Drawing.Size(91, 26)
        Me.btnUnRestrict.TabIndex = 13
        Me.btnUnRestrict.Tag = ""
        Me.btnUnRestrict.Text = "UnRestrict"
        '
        'btnRestrict
        '
        Me.btnRestrict.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestrict.Enabled = False
        Me.btnRestrict.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestrict.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRestrict.Location = New System.Drawing.Point(198, 255)
        Me.btnRestrict.Name = "btnRestrict"
        Me.btnRestrict.Size = New System.Drawing.Size(91, 26)
        Me.btnRestrict.TabIndex = 12
        Me.btnRestrict.Tag = ""
        Me.btnRestrict.Text = "Restrict"
        '
        'btnUnHide
        '
        Me.btnUnHide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUnHide.Enabled = False
        Me.btnUnHide.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUnHide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUnHide.Location = New System.Drawing.Point(106, 255)
        Me.btnUnHide.Name = "btnUnHide"
        Me.btnUnHide.Size = New System.Drawing.Size(91, 26)
        Me.btnUnHide.TabIndex = 11
        Me.btnUnHide.Tag = ""
        Me.btnUnHide.Text = "UnHide"
        '
        'btnHide
        '
        Me.btnHide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHide.Enabled = False
        Me.btnHide.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHide.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnHide.Location = New System.Drawing.Point(14, 255)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(91, 26)
        Me.btnHide.TabIndex = 10
        Me.btnHide.Tag = ""
        Me.btnHide.Text = "Hide"
        '
        'btnApplyHideDrive
        '
        Me.btnApplyHideDrive.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApplyHideDrive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApplyHideDrive.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnApplyHideDrive.Location = New System.Drawing.Point(448, 255)
        Me.btnApplyHideDrive.Name = "btnApplyHideDrive"
        Me.btnApplyHideDrive.Size = New System.Drawing.Size(93, 26)
        Me.btnApplyHideDrive.TabIndex = 9
        Me.btnApplyHideDrive.Text = "Apply"
        '
        'lblHideDriveTip
        '
        Me.lblHideDriveTip.AutoSize = True
        Me.lblHideDriveTip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHideDriveTip.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblHideDriveTip.Location = New System.Drawing.Point(16, 42)
        Me.lblHideDriveTip.Name = "lblHideDriveTip"
        Me.lblHideDriveTip.Size = New System.Drawing.Size(240, 15)
        Me.lblHideDriveTip.TabIndex = 8
        Me.lblHideDriveTip.Text = "(CU) = For Current User; (AU) = For All Users"
        '
        'lblHideDriveDesc
        '
        Me.lblHideDriveDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHideDriveDesc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblHideDriveDesc.Location = New System.Drawing.Point(16, 22)
        Me.lblHideDriveDesc.Name = "lblHideDriveDesc"
        Me.lblHideDriveDesc.Size = New System.Drawing.Size(495, 15)
        Me.lblHideDriveDesc.TabIndex = 4
        Me.lblHideDriveDesc.Text = "Hidden drive is not visible and restricted drive can not be accessed in Windows E" & _
            "xplorer only."
        '
        'livNoDrivesOrNoViewOnDrive
        '
        Me.livNoDrivesOrNoViewOnDrive.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHDrvName, Me.CHVolumeLabel, Me.CHCurrentUserHide, Me.CHCurrentUserNoView, Me.CHAllUserHide, Me.CHAllUserNoView})
        Me.livNoDrivesOrNoViewOnDrive.Cursor = System.Windows.Forms.Cursors.Default
        Me.livNoDrivesOrNoViewOnDrive.FullRowSelect = True
        Me.livNoDrivesOrNoViewOnDrive.GridLines = True
        Me.livNoDrivesOrNoViewOnDrive.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.livNoDrivesOrNoViewOnDrive.HideSelection = False
        ListViewItem44.StateImageIndex = 0
        ListViewItem45.StateImageIndex = 0
        ListViewItem46.StateImageIndex = 0
        ListViewItem47.StateImageIndex = 0
        ListViewItem48.StateImageIndex = 0
        ListViewItem49.StateImageIndex = 0
        ListViewItem50.StateImageIndex = 0
        ListViewItem51.StateImageIndex = 0
        ListViewItem52.StateImageIndex = 0
        ListViewItem53.StateImageIndex = 0
        ListViewItem54.StateImageIndex = 0
        ListViewItem55.StateImageIndex = 0
        ListViewItem56.StateImageIndex = 0
        ListViewItem57.StateImageIndex = 0
        ListViewItem58.StateImageIndex = 0
        ListViewItem59.StateImageIndex = 0
        ListViewItem60.StateImageIndex = 0
        ListViewItem61.StateImageIndex = 0
        ListViewItem62.StateImageIndex = 0
        ListViewItem63.StateImageIndex = 0
        ListViewItem64.StateImageIndex = 0
        ListViewItem65.StateImageIndex = 0
        ListViewItem66.StateImageIndex = 0
        ListViewItem67.StateImageIndex = 0
        ListViewItem68.StateImageIndex = 0
        ListViewItem69.StateImageIndex = 0
        Me.livNoDrivesOrNoViewOnDrive.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem44, ListViewItem45, ListViewItem46, ListViewItem47, ListViewItem48, ListViewItem49, ListViewItem50, ListViewItem51, ListViewItem52, ListViewItem53, ListViewItem54, ListViewItem55, ListViewItem56, ListViewItem57, ListViewItem58, ListViewItem59, ListViewItem60, ListViewItem61, ListViewItem62, ListViewItem63, ListViewItem64, ListViewItem65, ListViewItem66, ListViewItem67, ListViewItem68, ListViewItem69})
        Me.livNoDrivesOrNoViewOnDrive.Location = New System.Drawing.Point(19, 67)
        Me.livNoDrivesOrNoViewOnDrive.MultiSelect = False
        Me.livNoDrivesOrNoViewOnDrive.Name = "livNoDrivesOrNoViewOnDrive"
        Me.livNoDrivesOrNoViewOnDrive.Size = New System.Drawing.Size(527, 179)
        Me.livNoDrivesOrNoViewOnDrive.TabIndex = 1
        Me.livNoDrivesOrNoViewOnDrive.UseCompatibleStateImageBehavior = False
        Me.livNoDrivesOrNoViewOnDrive.View = System.Windows.Forms.View.Details
        '
        'CHDrvName
        '
        Me.CHDrvName.Tag = "CHDrvName"
        Me.CHDrvName.Text = "Letter"
        '
        'CHVolumeLabel
        '
        Me.CHVolumeLabel.Tag = "CHVolumeLabel"
        Me.CHVolumeLabel.Text = "Volume Label"
        Me.CHVolumeLabel.Width = 100
        '
        'CHCurrentUserHide
        '
        Me.CHCurrentUserHide.Tag = "CHCurrentUserHide"
        Me.CHCurrentUserHide.Text = "Hidden(CU)"
        Me.CHCurrentUserHide.Width = 80
        '
        'CHCurrentUserNoView
        '
        Me.CHCurrentUserNoView.Tag = "CHCurrentUserNoView"
        Me.CHCurrentUserNoView.Text = "Restricted(CU)"
        Me.CHCurrentUserNoView.Width = 90
        '
        'CHAllUserHide
        '
        Me.CHAllUserHide.Tag = "CHAllUserHide"
        Me.CHAllUserHide.Text = "Hidden(AU)"
        Me.CHAllUserHide.Width = 80
        '
        'CHAllUserNoView
        '
        Me.CHAllUserNoView.Tag = "CHAllUserNoView"
        Me.CHAllUserNoView.Text = "Restricted(AU)"
        Me.CHAllUserNoView.Width = 90
        '
        'grpOtherSettings
        '
        Me.grpOtherSettings.Controls.Add(Me.BtnSaveHideDrives)
        Me.grpOtherSettings.Controls.Add(Me.chkAllocateDASD)
        Me.grpOtherSettings.Controls.Add(Me.chkEnableNonTPM)
        Me.grpOtherSettings.Controls.Add(Me.chkAllocateCDRoms)
        Me.grpOtherSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpOtherSettings.Location = New System.Drawing.Point(11, 308)
        Me.grpOtherSettings.Name = "grpOtherSettings"
        Me.grpOtherSettings.Size = New System.Drawing.Size(565, 111)
        Me.grpOtherSettings.TabIndex = 49
        Me.grpOtherSettings.TabStop = False
        Me.grpOtherSettings.Text = "Other Settings"
        '
        'BtnSaveHideDrives
        '
        Me.BtnSaveHideDrives.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSaveHideDrives.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSaveHideDrives.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSaveHideDrives.Location = New System.Drawing.Point(462, 75)
        Me.BtnSaveHideDrives.Name = "BtnSaveHideDrives"
        Me.BtnSaveHideDrives.Size = New System.Drawing.Size(93, 26)
        Me.BtnSaveHideDrives.TabIndex = 48
        Me.BtnSaveHideDrives.Text = "Save"
        '
        'TIHideDrives
        '
        Me.TIHideDrives.AttachedControl = Me.TabControlPanel1
        Me.TIHideDrives.Image = CType(resources.GetObject("TIHideDrives.Image"), System.Drawing.Image)
        Me.TIHideDrives.Name = "TIHideDrives"
        Me.TIHideDrives.Text = "Hide Drives"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.panImageHijack)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(589, 432)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TIImageHijack
        '
        'panImageHijack
        '
        Me.panImageHijack.BackColor = System.Drawing.SystemColors.Window
        Me.panImageHijack.Controls.Add(Me.picHelp)
        Me.panImageHijack.Controls.Add(Me.btnRefreshImageFile)
        Me.panImageHijack.Controls.Add(Me.btnAddImageHiJack)
        Me.panImageHijack.Controls.Add(Me.btnDelete)
        Me.panImageHijack.Controls.Add(Me.livImageFile)
        Me.panImageHijack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panImageHijack.Location = New System.Drawing.Point(1, 1)
        Me.panImageHijack.Name = "panImageHijack"
        Me.panImageHijack.Size = New System.Drawing.Size(587, 430)
        Me.panImageHijack.TabIndex = 1
        '
        'picHelp
        '
        Me.picHelp.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.picHelp.Location = New System.Drawing.Point(8, 393)
        Me.picHelp.Name = "picHelp"
        Me.picHelp.Size = New System.Drawing.Size(32, 32)
        Me.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHelp.TabIndex = 62
        Me.picHelp.TabStop = False
        '
        'btnRefreshImageFile
        '
        Me.btnRefreshImageFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefreshImageFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshImageFile.Location = New System.Drawing.Point(320, 396)
        Me.btnRefreshImageFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefreshImageFile.Name = "btnRefreshImageFile"
        Me.btnRefreshImageFile.Size = New System.Drawing.Size(85, 26)
        Me.btnRefreshImageFile.TabIndex = 61
        Me.btnRefreshImageFile.Text = "Refresh"
        Me.btnRefreshImageFile.UseVisualStyleBackColor = True
        '
        'btnAddImageHiJack
        '
        Me.btnAddImageHiJack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddImageHiJack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddImageHiJack.Location = New System.Drawing.Point(406, 396)
        Me.btnAddImageHiJack.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnAddImageHiJack.Name = "btnAddImageHiJack"
        Me.btnAddImageHiJack.Size = New System.Drawing.Size(85, 26)
        Me.btnAddImageHiJack.TabIndex = 59
        Me.btnAddImageHiJack.Text = "Add"
        Me.btnAddImageHiJack.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(492, 396)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(85, 26)
        Me.btnDelete.TabIndex = 58
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'livImageFile
        '
        Me.livImageFile.CheckBoxes = True
        Me.livImageFile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHImageFileName, Me.CHTureRunFile, Me.CHRecommand})
        Me.livImageFile.FullRowSelect = True
        Me.livImageFile.Location = New System.Drawing.Point(9, 9)
        Me.livImageFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.livImageFile.MultiSelect = False
        Me.livImageFile.Name = "livImageFile"
        Me.livImageFile.Size = New System.Drawing.Size(568, 382)
        Me.livImageFile.TabIndex = 57
        Me.livImageFile.UseCompatibleStateImageBehavior = False
        Me.livImageFile.View = System.Windows.Forms.View.Details
        '
        'CHImageFileName
        '
        Me.CHImageFileName.Tag = "CHImageFileName"
        Me.CHImageFileName.Text = "Hijacked File Name"
        Me.CHImageFileName.Width = 170
        '
        'CHTureRunFile
        '
        Me.CHTureRunFile.Tag = "CHTureRunFile"
        Me.CHTureRunFile.Text = "Redirect to File"
        Me.CHTureRunFile.Width = 250
        '
        'CHRecommand
        '
        Me.CHRecommand.Tag = "CHRecommand"
        Me.CHRecommand.Text = "Recommend"
        Me.CHRecommand.Width = 112
        '
        'TIImageHijack
        '
        Me.TIImageHijack.AttachedControl = Me.TabControlPanel4
        Me.TIImageHijack.Image = CType(resources.GetObject("TIImageHijack.Image"), System.Drawing.Image)
        Me.TIImageHijack.Name = "TIImageHijack"
        Me.TIImageHijack.Text = "Image Hijack"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.panRestrictPrograms)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 33)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(589, 432)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TIRestrictPRogram
        '
        'panRestrictPrograms
        '
        Me.panRestrictPrograms.BackColor = System.Drawing.SystemColors.Window
        Me.panRestrictPrograms.Controls.Add(Me.grpRunEXE)
        Me.panRestrictPrograms.Controls.Add(Me.grpRestrictEXE)
        Me.panRestrictPrograms.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panRestrictPrograms.Location = New System.Drawing.Point(1, 1)
        Me.panRestrictPrograms.Name = "panRestrictPrograms"
        Me.panRestrictPrograms.Size = New System.Drawing.Size(587, 430)
        Me.panRestrictPrograms.TabIndex = 2
        '
        'grpRunEXE
        '
        Me.grpRunEXE.Controls.Add(Me.lblRunEXEDesc)
        Me.grpRunEXE.Controls.Add(Me.btnSaveRunExe)
        Me.grpRunEXE.Controls.Add(Me.btnAddRunExe)
        Me.grpRunEXE.Controls.Add(Me.btnRemoveRunExe)
        Me.grpRunEXE.Controls.Add(Me.livRunExe)
        Me.grpRunEXE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRunEXE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpRunEXE.Location = New System.Drawing.Point(10, 208)
        Me.grpRunEXE.Name = "grpRunEXE"
        Me.grpRunEXE.Size = New System.Drawing.Size(566, 213)
        Me.grpRunEXE.TabIndex = 9
        Me.grpRunEXE.TabStop = False
        Me.grpRunEXE.Text = "Specify the Applications that can Run"
        '
        'lblRunEXEDesc
        '
        Me.lblRunEXEDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRunEXEDesc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRunEXEDesc.Location = New System.Drawing.Point(16, 21)
        Me.lblRunEXEDesc.Name = "lblRunEXEDesc"
        Me.lblRunEXEDesc.Size = New System.Drawing.Size(530, 33)
        Me.lblRunEXEDesc.TabIndex = 59
        Me.lblRunEXEDesc.Text = "All programs except those listed(include Windows 7 Manager default) will be restr" & _
            "icted. Remove all items in list and click Save button to restore all the restric" & _
            "ted programs."
        '
        'btnSaveRunExe
        '
        Me.btnSaveRunExe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveRunExe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveRunExe.Location = New System.Drawing.Point(449, 174)
        Me.btnSaveRunExe.Name = "btnSaveRunExe"
        Me.btnSaveRunExe.Size = New System.Drawing.Size(104, 26)
        Me.btnSaveRunExe.TabIndex = 10
        Me.btnSaveRunExe.Text = "Save"
        '
        'btnAddRunExe
        '
        Me.btnAddRunExe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddRunExe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddRunExe.Location = New System.Drawing.Point(449, 118)
        Me.btnAddRunExe.Name = "btnAddRunExe"
        Me.btnAddRunExe.Size = New System.Drawing.Size(104, 26)
        Me.btnAddRunExe.TabIndex = 8
        Me.btnAddRunExe.Text = "Add"
        '
        'btnRemoveRunExe
        '
        Me.btnRemoveRunExe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveRunExe.Enabled = False
        Me.btnRemoveRunExe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemoveRunExe.Location = New System.Drawing.Point(449, 146)
        Me.btnRemoveRunExe.Name = "btnRemoveRunExe"
        Me.btnRemoveRunExe.Size = New System.Drawing.Size(104, 26)
        Me.btnRemoveRunExe.TabIndex = 9
        Me.btnRemoveRunExe.Text = "Remove"
        '
        'livRunExe
        '
        Me.livRunExe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHSort, Me.CHName})
        Me.livRunExe.FullRowSelect = True
        Me.livRunExe.GridLines = True
        Me.livRunExe.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.livRunExe.Location = New System.Drawing.Point(13, 58)
        Me.livRunExe.MultiSelect = False
        Me.livRunExe.Name = "livRunExe"
        Me.livRunExe.Size = New System.Drawing.Size(423, 141)
        Me.livRunExe.TabIndex = 6
        Me.livRunExe.UseCompatibleStateImageBehavior = False
        Me.livRunExe.View = System.Windows.Forms.View.Details
        '
        'CHSort
        '
        Me.CHSort.Tag = "CHSort"
        Me.CHSort.Text = "ID"
        '
        'CHName
        '
        Me.CHName.Tag = "CHName"
        Me.CHName.Text = "Application that can run"
        Me.CHName.Width = 330
        '
        'grpRestrictEXE
        '
        Me.grpRestrictEXE.Controls.Add(Me.lblRestrictEXEDesc)
        Me.grpRestrictEXE.Controls.Add(Me.livRestrictExe)
        Me.grpRestrictEXE.Controls.Add(Me.btnRemoveRestrictExe)
        Me.grpRestrictEXE.Controls.Add(Me.btnAddRestrictEXE)
        Me.grpRestrictEXE.Controls.Add(Me.btnSaveRestrictExe)
        Me.grpRestrictEXE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRestrictEXE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpRestrictEXE.Location = New System.Drawing.Point(10, 12)
        Me.grpRestrictEXE.Name = "grpRestrictEXE"
        Me.grpRestrictEXE.Size = New System.Drawing.Size(566, 188)
        Me.grpRestrictEXE.TabIndex = 8
        Me.grpRestrictEXE.TabStop = False
        Me.grpRestrictEXE.Text = "Specify Restricted Applications"
        '
        'lblRestrictEXEDesc
        '
        Me.lblRestrictEXEDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRestrictEXEDesc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRestrictEXEDesc.Location = New System.Drawing.Point(16, 20)
        Me.lblRestrictEXEDesc.Name = "lblRestrictEXEDesc"
        Me.lblRestrictEXEDesc.Size = New System.Drawing.Size(533, 33)
        Me.lblRestrictEXEDesc.TabIndex = 58
        Me.lblRestrictEXEDesc.Text = "If you want to prevent an application from running, just click the Add button to " & _
            "add the application to the list below. Click the Save button to take effect."
        '
        'livRestrictExe
        '
        Me.livRestrictExe.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHExeName, Me.CHPath})
        Me.livRestrictExe.FullRowSelect = True
        Me.livRestrictExe.GridLines = True
        Me.livRestrictExe.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.livRestrictExe.Location = New System.Drawing.Point(13, 56)
        Me.livRestrictExe.MultiSelect = False
        Me.livRestrictExe.Name = "livRestrictExe"
        Me.livRestrictExe.Size = New System.Drawing.Size(423, 122)
        Me.livRestrictExe.TabIndex = 1
        Me.livRestrictExe.UseCompatibleStateImageBehavior = False
        Me.livRestrictExe.View = System.Windows.Forms.View.Details
        '
        'CHExeName
        '
        Me.CHExeName.Tag = "CHExeName"
        Me.CHExeName.Text = "Name"
        Me.CHExeName.Width = 142
        '
        'CHPath
        '
        Me.CHPath.Tag = "CHPath"
        Me.CHPath.Text = "Path"
        Me.CHPath.Width = 250
        '
        'btnRemoveRestrictExe
        '
        Me.btnRemoveRestrictExe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemoveRestrictExe.Enabled = False
        Me.btnRemoveRestrictExe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRemoveRestrictExe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRemoveRestrictExe.Location = New System.Drawing.Point(449, 122)
        Me.btnRemoveRestrictExe.Name = "btnRemoveRestrictExe"
        Me.btnRemoveRestrictExe.Size = New System.Drawing.Size(104, 26)
        Me.btnRemoveRestrictExe.TabIndex = 2
        Me.btnRemoveRestrictExe.Text = "Remove"
        '
        'btnAddRestrictEXE
        '
        Me.btnAddRestrictEXE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddRestrictEXE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddRestrictEXE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddRestrictEXE.Location = New System.Drawing.Point(449, 94)
        Me.btnAddRestrictEXE.Name = "btnAddRestrictEXE"
        Me.btnAddRestrictEXE.Size = New System.Drawing.Size(104, 26)
        Me.btnAddRestrictEXE.TabIndex = 3
        Me.btnAddRestrictEXE.Text = "Add"
        '
        'btnSaveRestrictExe
        '
        Me.btnSaveRestrictExe.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveRestrictExe.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveRestrictExe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveRestrictExe.Location = New System.Drawing.Point(449, 150)
        Me.btnSaveRestrictExe.Name = "btnSaveRestrictExe"
        Me.btnSaveRestrictExe.Size = New System.Drawing.Size(104, 26)
        Me.btnSaveRestrictExe.TabIndex = 4
        Me.btnSaveRestrictExe.Text = "Save"
        '
        'TIRestrictPRogram
        '
        Me.TIRestrictPRogram.AttachedControl = Me.TabControlPanel3
        Me.TIRestrictPRogram.Image = CType(resources.GetObject("TIRestrictPRogram.Image"), System.Drawing.Image)
        Me.TIRestrictPRogram.Name = "TIRestrictPRogram"
        Me.TIRestrictPRogram.Text = "Restrict Programs"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.panRemovable)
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
        Me.TabControlPanel2.TabItem = Me.TIRSD
        '
        'panRemovable
        '
        Me.panRemovable.BackColor = System.Drawing.SystemColors.Window
        Me.panRemovable.Controls.Add(Me.grpRestrictAccessRemovable)
        Me.panRemovable.Controls.Add(Me.btnRestoreRemovableStorage)
        Me.panRemovable.Controls.Add(Me.picLine2)
        Me.panRemovable.Controls.Add(Me.picMyXP2)
        Me.panRemovable.Controls.Add(Me.btnSaveRemovableStorage)
        Me.panRemovable.Controls.Add(Me.chkIdleEnable)
        Me.panRemovable.Controls.Add(Me.chkDisableUSBSTOR)
        Me.panRemovable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panRemovable.Location = New System.Drawing.Point(1, 1)
        Me.panRemovable.Name = "panRemovable"
        Me.panRemovable.Size = New System.Drawing.Size(587, 430)
        Me.panRemovable.TabIndex = 1
        '
        'grpRestrictAccessRemovable
        '
        Me.grpRestrictAccessRemovable.Controls.Add(Me.cbcbWPD)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.cbcbTape)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.cbcbRemovable)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.cbcbFloppy)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.cbcbCDDVD)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.chkCDDVD)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.chkFloppy)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.chkRemovable)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.chkTape)
        Me.grpRestrictAccessRemovable.Controls.Add(Me.chkWPD)
        Me.grpRestrictAccessRemovable.Location = New System.Drawing.Point(12, 15)
        Me.grpRestrictAccessRemovable.Name = "grpRestrictAccessRemovable"
        Me.grpRestrictAccessRemovable.Size = New System.Drawing.Size(562, 283)
        Me.grpRestrictAccessRemovable.TabIndex = 139
        Me.grpRestrictAccessRemovable.TabStop = False
        Me.grpRestrictAccessRemovable.Text = "Restricting access to removable storage devices"
        '
        'cbcbWPD
        '
        CheckBoxProperties1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbcbWPD.CheckBoxProperties = CheckBoxProperties1
        Me.cbcbWPD.DisplayMemberSingleItem = ""
        Me.cbcbWPD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcbWPD.Enabled = False
        Me.cbcbWPD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbcbWPD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cbcbWPD.FormattingEnabled = True
        Me.cbcbWPD.Location = New System.Drawing.Point(176, 229)
        Me.cbcbWPD.Name = "cbcbWPD"
        Me.cbcbWPD.Size = New System.Drawing.Size(333, 23)
        Me.cbcbWPD.TabIndex = 196
        '
        'cbcbTape
        '
        CheckBoxProperties2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbcbTape.CheckBoxProperties = CheckBoxProperties2
        Me.cbcbTape.DisplayMemberSingleItem = ""
        Me.cbcbTape.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcbTape.Enabled = False
        Me.cbcbTape.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbcbTape.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cbcbTape.FormattingEnabled = True
        Me.cbcbTape.Location = New System.Drawing.Point(176, 178)
        Me.cbcbTape.Name = "cbcbTape"
        Me.cbcbTape.Size = New System.Drawing.Size(333, 23)
        Me.cbcbTape.TabIndex = 195
        '
        'cbcbRemovable
        '
        CheckBoxProperties3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbcbRemovable.CheckBoxProperties = CheckBoxProperties3
        Me.cbcbRemovable.DisplayMemberSingleItem = ""
        Me.cbcbRemovable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcbRemovable.Enabled = False
        Me.cbcbRemovable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbcbRemovable.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cbcbRemovable.FormattingEnabled = True
        Me.cbcbRemovable.Location = New System.Drawing.Point(176, 127)
        Me.cbcbRemovable.Name = "cbcbRemovable"
        Me.cbcbRemovable.Size = New System.Drawing.Size(333, 23)
        Me.cbcbRemovable.TabIndex = 194
        '
        'cbcbFloppy
        '
        CheckBoxProperties4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbcbFloppy.CheckBoxProperties = CheckBoxProperties4
        Me.cbcbFloppy.DisplayMemberSingleItem = ""
        Me.cbcbFloppy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcbFloppy.Enabled = False
        Me.cbcbFloppy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbcbFloppy.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cbcbFloppy.FormattingEnabled = True
        Me.cbcbFloppy.Location = New System.Drawing.Point(176, 76)
        Me.cbcbFloppy.Name = "cbcbFloppy"
        Me.cbcbFloppy.Size = New System.Drawing.Size(333, 23)
        Me.cbcbFloppy.TabIndex = 193
        '
        'cbcbCDDVD
        '
        CheckBoxProperties5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cbcbCDDVD.CheckBoxProperties = CheckBoxProperties5
        Me.cbcbCDDVD.DisplayMemberSingleItem = ""
        Me.cbcbCDDVD.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcbCDDVD.Enabled = False
        Me.cbcbCDDVD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbcbCDDVD.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.cbcbCDDVD.FormattingEnabled = True
        Me.cbcbCDDVD.Location = New System.Drawing.Point(176, 25)
        Me.cbcbCDDVD.Name = "cbcbCDDVD"
        Me.cbcbCDDVD.Size = New System.Drawing.Size(333, 23)
        Me.cbcbCDDVD.TabIndex = 192
        '
        'btnRestoreRemovableStorage
        '
        Me.btnRestoreRemovableStorage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreRemovableStorage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestoreRemovableStorage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRestoreRemovableStorage.Location = New System.Drawing.Point(383, 398)
        Me.btnRestoreRemovableStorage.Name = "btnRestoreRemovableStorage"
        Me.btnRestoreRemovableStorage.Size = New System.Drawing.Size(93, 26)
        Me.btnRestoreRemovableStorage.TabIndex = 138
        Me.btnRestoreRemovableStorage.Text = "Restore"
        '
        'picLine2
        '
        Me.picLine2.Location = New System.Drawing.Point(21, 390)
        Me.picLine2.Name = "picLine2"
        Me.picLine2.Size = New System.Drawing.Size(539, 2)
        Me.picLine2.TabIndex = 137
        Me.picLine2.TabStop = False
        '
        'picMyXP2
        '
        Me.picMyXP2.Location = New System.Drawing.Point(18, 398)
        Me.picMyXP2.Name = "picMyXP2"
        Me.picMyXP2.Size = New System.Drawing.Size(127, 26)
        Me.picMyXP2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMyXP2.TabIndex = 136
        Me.picMyXP2.TabStop = False
        '
        'btnSaveRemovableStorage
        '
        Me.btnSaveRemovableStorage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSaveRemovableStorage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveRemovableStorage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnSaveRemovableStorage.Location = New System.Drawing.Point(482, 398)
        Me.btnSaveRemovableStorage.Name = "btnSaveRemovableStorage"
        Me.btnSaveRemovableStorage.Size = New System.Drawing.Size(93, 26)
        Me.btnSaveRemovableStorage.TabIndex = 135
        Me.btnSaveRemovableStorage.Text = "Save"
        '
        'TIRSD
        '
        Me.TIRSD.AttachedControl = Me.TabControlPanel2
        Me.TIRSD.Image = CType(resources.GetObject("TIRSD.Image"), System.Drawing.Image)
        Me.TIRSD.Name = "TIRSD"
        Me.TIRSD.Text = "Removable Storage Devices"
        '
        'frmSecDrvProgram
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.TCDrvProgram)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSecDrvProgram"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.CMSUser.ResumeLayout(False)
        CType(Me.TCDrvProgram, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TCDrvProgram.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        Me.panHideDrives.ResumeLayout(False)
        Me.grpHideDrive.ResumeLayout(False)
        Me.grpHideDrive.PerformLayout()
        Me.grpOtherSettings.ResumeLayout(False)
        Me.grpOtherSettings.PerformLayout()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.panImageHijack.ResumeLayout(False)
        Me.panImageHijack.PerformLayout()
        CType(Me.picHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.panRestrictPrograms.ResumeLayout(False)
        Me.grpRunEXE.ResumeLayout(False)
        Me.grpRestrictEXE.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.panRemovable.ResumeLayout(False)
        Me.panRemovable.PerformLayout()
        Me.grpRestrictAccessRemovable.ResumeLayout(False)
        CType(Me.picLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMyXP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OFDExe As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ILDrv As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CMSUser As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMICurrentUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIAllUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCDrvProgram As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIHideDrives As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIRSD As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIRestrictPRogram As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIImageHijack As DevComponents.DotNetBar.TabItem
    Friend WithEvents panRestrictPrograms As System.Windows.Forms.Panel
    Friend WithEvents grpRunEXE As System.Windows.Forms.GroupBox
    Friend WithEvents lblRunEXEDesc As System.Windows.Forms.Label
    Friend WithEvents btnSaveRunExe As System.Windows.Forms.Button
    Friend WithEvents btnAddRunExe As System.Windows.Forms.Button
    Friend WithEvents btnRemoveRunExe As System.Windows.Forms.Button
    Friend WithEvents livRunExe As System.Windows.Forms.ListView
    Friend WithEvents CHSort As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHName As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpRestrictEXE As System.Windows.Forms.GroupBox
    Friend WithEvents lblRestrictEXEDesc As System.Windows.Forms.Label
    Friend WithEvents livRestrictExe As System.Windows.Forms.ListView
    Friend WithEvents CHExeName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRemoveRestrictExe As System.Windows.Forms.Button
    Friend WithEvents btnAddRestrictEXE As System.Windows.Forms.Button
    Friend WithEvents btnSaveRestrictExe As System.Windows.Forms.Button
    Friend WithEvents panRemovable As System.Windows.Forms.Panel
    Friend WithEvents grpRestrictAccessRemovable As System.Windows.Forms.GroupBox
    Friend WithEvents cbcbWPD As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbcbTape As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbcbRemovable As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbcbFloppy As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbcbCDDVD As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkCDDVD As System.Windows.Forms.CheckBox
    Friend WithEvents chkFloppy As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemovable As System.Windows.Forms.CheckBox
    Friend WithEvents chkTape As System.Windows.Forms.CheckBox
    Friend WithEvents chkWPD As System.Windows.Forms.CheckBox
    Friend WithEvents btnRestoreRemovableStorage As System.Windows.Forms.Button
    Friend WithEvents picLine2 As System.Windows.Forms.PictureBox
    Friend WithEvents picMyXP2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSaveRemovableStorage As System.Windows.Forms.Button
    Friend WithEvents chkIdleEnable As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableUSBSTOR As System.Windows.Forms.CheckBox
    Friend WithEvents panHideDrives As System.Windows.Forms.Panel
    Friend WithEvents grpHideDrive As System.Windows.Forms.GroupBox
    Friend WithEvents btnUnRestrict As System.Windows.Forms.Button
    Friend WithEvents btnRestrict As System.Windows.Forms.Button
    Friend WithEvents btnUnHide As System.Windows.Forms.Button
    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents btnApplyHideDrive As System.Windows.Forms.Button
    Friend WithEvents lblHideDriveTip As System.Windows.Forms.Label
    Friend WithEvents lblHideDriveDesc As System.Windows.Forms.Label
    Friend WithEvents livNoDrivesOrNoViewOnDrive As System.Windows.Forms.ListView
    Friend WithEvents CHDrvName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHVolumeLabel As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCurrentUserHide As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCurrentUserNoView As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHAllUserHide As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHAllUserNoView As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpOtherSettings As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSaveHideDrives As System.Windows.Forms.Button
    Friend WithEvents chkAllocateDASD As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableNonTPM As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllocateCDRoms As System.Windows.Forms.CheckBox
    Friend WithEvents panImageHijack As System.Windows.Forms.Panel
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents btnRefreshImageFile As System.Windows.Forms.Button
    Friend WithEvents btnAddImageHiJack As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents livImageFile As System.Windows.Forms.ListView
    Friend WithEvents CHImageFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHTureRunFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHRecommand As System.Windows.Forms.ColumnHeader
End Class
End Namespace
