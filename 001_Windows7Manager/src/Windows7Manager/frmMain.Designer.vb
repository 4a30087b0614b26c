Namespace Windows7Manager
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.HeaderPanel = New DevComponents.DotNetBar.PanelEx
        Me.FooterPanel = New DevComponents.DotNetBar.PanelEx
        Me.lblUnregistered = New System.Windows.Forms.Label
        Me.lblVer = New System.Windows.Forms.Label
        Me.PrimaryButton = New DevComponents.DotNetBar.ButtonX
        Me.biOptions = New DevComponents.DotNetBar.ButtonItem
        Me.BiHelp = New DevComponents.DotNetBar.ButtonItem
        Me.BiBuyAndRegister = New DevComponents.DotNetBar.ButtonItem
        Me.BiAbout = New DevComponents.DotNetBar.ButtonItem
        Me.btnXUpdates = New DevComponents.DotNetBar.ButtonX
        Me.picMin = New System.Windows.Forms.PictureBox
        Me.picClose = New System.Windows.Forms.PictureBox
        Me.BannerPictureBox = New System.Windows.Forms.PictureBox
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.NavigationPanel = New DevComponents.DotNetBar.PanelEx
        Me.SidebarPanel = New DevComponents.DotNetBar.PanelEx
        Me.StatusPanel = New DevComponents.DotNetBar.PanelEx
        Me.LoadWorker = New System.ComponentModel.BackgroundWorker
        Me.ScanWorker = New System.ComponentModel.BackgroundWorker
        Me.MainTabControl = New DevComponents.DotNetBar.SuperTabControl
        Me.MainTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.btnXSystemRestore = New DevComponents.DotNetBar.ButtonX
        Me.biCreate = New DevComponents.DotNetBar.ButtonItem
        Me.biRestore = New DevComponents.DotNetBar.ButtonItem
        Me.BackupButton = New DevComponents.DotNetBar.ButtonX
        Me.RestoreButton = New DevComponents.DotNetBar.ButtonX
        Me.CleanButton = New DevComponents.DotNetBar.ButtonX
        Me.DefragButton = New DevComponents.DotNetBar.ButtonX
        Me.RegistryButton = New DevComponents.DotNetBar.ButtonX
        Me.MainTabItem = New DevComponents.DotNetBar.SuperTabItem
        Me.SecondTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SeventhButton = New DevComponents.DotNetBar.ButtonX
        Me.EighthButton = New DevComponents.DotNetBar.ButtonX
        Me.NinthButton = New DevComponents.DotNetBar.ButtonX
        Me.TenthButton = New DevComponents.DotNetBar.ButtonX
        Me.ButtonNoCues = New DevComponents.DotNetBar.ButtonX
        Me.ThirdTabItem = New DevComponents.DotNetBar.SuperTabItem
        Me.FourthTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.NineteenthButton = New DevComponents.DotNetBar.ButtonX
        Me.TwentiethButton = New DevComponents.DotNetBar.ButtonX
        Me.TwentyFirstButton = New DevComponents.DotNetBar.ButtonX
        Me.btnXBCD = New DevComponents.DotNetBar.ButtonX
        Me.btnXSystemSpeed = New DevComponents.DotNetBar.ButtonX
        Me.FifthTabItem = New DevComponents.DotNetBar.SuperTabItem
        Me.ThirdTabPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.TwelfthButton = New DevComponents.DotNetBar.ButtonX
        Me.ThirteenthButton = New DevComponents.DotNetBar.ButtonX
        Me.FourteenthButton = New DevComponents.DotNetBar.ButtonX
        Me.FifteenthButton = New DevComponents.DotNetBar.ButtonX
        Me.SixteenthButton = New DevComponents.DotNetBar.ButtonX
        Me.SeventeenthButton = New DevComponents.DotNetBar.ButtonX
        Me.ButtonWithCues = New DevComponents.DotNetBar.ButtonX
        Me.FourthTabItem = New DevComponents.DotNetBar.SuperTabItem
        Me.SecondaryTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.TwentyFourthButton = New DevComponents.DotNetBar.ButtonX
        Me.ApplyButton = New DevComponents.DotNetBar.ButtonX
        Me.ResetButton = New DevComponents.DotNetBar.ButtonX
        Me.ExitButton = New DevComponents.DotNetBar.ButtonX
        Me.AboutButton = New DevComponents.DotNetBar.ButtonX
        Me.HelpButton = New DevComponents.DotNetBar.ButtonX
        Me.btnXCustomSystem = New DevComponents.DotNetBar.ButtonX
        Me.SecondaryTabItem = New DevComponents.DotNetBar.SuperTabItem
        Me.ThirdTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.ServicesButton = New DevComponents.DotNetBar.ButtonX
        Me.btnXFilesAndFolder = New DevComponents.DotNetBar.ButtonX
        Me.btnXOtherSecurity = New DevComponents.DotNetBar.ButtonX
        Me.NetworkButton = New DevComponents.DotNetBar.ButtonX
        Me.btnXPrivacyProtector = New DevComponents.DotNetBar.ButtonX
        Me.btnXDrivesAndPrograms = New DevComponents.DotNetBar.ButtonX
        Me.btnXSystemSecurity = New DevComponents.DotNetBar.ButtonX
        Me.FirstTabItem = New DevComponents.DotNetBar.SuperTabItem
        Me.FirstTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.btnXWifiManager = New DevComponents.DotNetBar.ButtonX
        Me.ThirdButton = New DevComponents.DotNetBar.ButtonX
        Me.FourthButton = New DevComponents.DotNetBar.ButtonX
        Me.FifthButton = New DevComponents.DotNetBar.ButtonX
        Me.btnXSystemNetwork = New DevComponents.DotNetBar.ButtonX
        Me.SecondTabItem = New DevComponents.DotNetBar.SuperTabItem
        Me.FifthTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SixthTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.SeventhTabPanel = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.lbiOS = New DevComponents.DotNetBar.LabelItem
        Me.HeaderPanel.SuspendLayout()
        Me.FooterPanel.SuspendLayout()
        CType(Me.picMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BannerPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabControl.SuspendLayout()
        Me.MainTabPanel.SuspendLayout()
        Me.SecondTabPanel.SuspendLayout()
        Me.FourthTabPanel.SuspendLayout()
        Me.ThirdTabPanel2.SuspendLayout()
        Me.SecondaryTabPanel.SuspendLayout()
        Me.ThirdTabPanel.SuspendLayout()
        Me.FirstTabPanel.SuspendLayout()
        Me.SuspendLayout()
        'HeaderPanel
        Me.HeaderPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.HeaderPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.HeaderPanel.Controls.Add(Me.FooterPanel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Name = "PanelEx2"
        Me.HeaderPanel.Size = New System.Drawing.Size(826, 65)
        Me.HeaderPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.HeaderPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.HeaderPanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.HeaderPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.HeaderPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.HeaderPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.HeaderPanel.Style.GradientAngle = 90
        Me.HeaderPanel.TabIndex = 0
        'FooterPanel
        Me.FooterPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.FooterPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.FooterPanel.Controls.Add(Me.lblUnregistered)
        Me.FooterPanel.Controls.Add(Me.lblVer)
        Me.FooterPanel.Controls.Add(Me.PrimaryButton)
        Me.FooterPanel.Controls.Add(Me.btnXUpdates)
        Me.FooterPanel.Controls.Add(Me.picMin)
        Me.FooterPanel.Controls.Add(Me.picClose)
        Me.FooterPanel.Controls.Add(Me.BannerPictureBox)
        Me.FooterPanel.Controls.Add(Me.StatusLabel)
        Me.FooterPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FooterPanel.Location = New System.Drawing.Point(0, 0)
        Me.FooterPanel.Name = "PanelEx1"
        Me.FooterPanel.Size = New System.Drawing.Size(826, 65)
        Me.FooterPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.FooterPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.FooterPanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.FooterPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.FooterPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.FooterPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.FooterPanel.Style.GradientAngle = 90
        Me.FooterPanel.TabIndex = 10
        'lblUnregistered
        Me.lblUnregistered.AutoSize = True
        Me.lblUnregistered.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblUnregistered.ForeColor = System.Drawing.Color.DarkOrange
        Me.lblUnregistered.Location = New System.Drawing.Point(404, 38)
        Me.lblUnregistered.Name = "LabelX7"
        Me.lblUnregistered.Size = New System.Drawing.Size(100, 20)
        Me.lblUnregistered.TabIndex = 29
        Me.lblUnregistered.Text = "ابحث عن البرامج"
        'lblVer
        Me.lblVer.AutoSize = True
        Me.lblVer.BackColor = System.Drawing.Color.Transparent
        Me.lblVer.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVer.ForeColor = System.Drawing.Color.White
        Me.lblVer.Location = New System.Drawing.Point(540, 38)
        Me.lblVer.Name = "LabelX1"
        Me.lblVer.Size = New System.Drawing.Size(62, 20)
        Me.lblVer.TabIndex = 1
        Me.lblVer.Text = "تـخصيص"
        'PrimaryButton
        Me.PrimaryButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.PrimaryButton.AutoExpandOnClick = True
        Me.PrimaryButton.BackColor = System.Drawing.Color.Transparent
        Me.PrimaryButton.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.PrimaryButton.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PrimaryButton.ForeColor = System.Drawing.Color.White
        Me.PrimaryButton.Image = CType(resources.GetObject("ButtonX11.Image"), System.Drawing.Image)
        Me.PrimaryButton.ImageFixedSize = New System.Drawing.Size(18, 18)
        Me.PrimaryButton.Location = New System.Drawing.Point(732, 39)
        Me.PrimaryButton.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PrimaryButton.Name = "ButtonX11"
        Me.PrimaryButton.PopupSide = DevComponents.DotNetBar.ePopupSide.Bottom
        Me.PrimaryButton.Size = New System.Drawing.Size(84, 21)
        Me.PrimaryButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PrimaryButton.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biOptions, Me.BiHelp, Me.BiBuyAndRegister, Me.BiAbout})
        Me.PrimaryButton.TabIndex = 3
        Me.PrimaryButton.Text = "إجعلني جميلاً"
        'biOptions
        Me.biOptions.Name = "ButtonItem38"
        Me.biOptions.PopupSide = DevComponents.DotNetBar.ePopupSide.Bottom
        Me.biOptions.Text = "إدارة اللغات"
        'BiHelp
        Me.BiHelp.Name = "ButtonItem39"
        Me.BiHelp.Text = "تفضيلات البرنامج"
        'BiBuyAndRegister
        Me.BiBuyAndRegister.Name = "ButtonItem40"
        Me.BiBuyAndRegister.Text = "إختصارات لوحة المفاتيح"
        'BiAbout
        Me.BiAbout.Name = "ButtonItem41"
        Me.BiAbout.Text = "إجعلني جميلاً"
        'btnXUpdates
        Me.btnXUpdates.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXUpdates.BackColor = System.Drawing.Color.Transparent
        Me.btnXUpdates.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btnXUpdates.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnXUpdates.ForeColor = System.Drawing.Color.White
        Me.btnXUpdates.Image = CType(resources.GetObject("ButtonX12.Image"), System.Drawing.Image)
        Me.btnXUpdates.ImageFixedSize = New System.Drawing.Size(18, 18)
        Me.btnXUpdates.Location = New System.Drawing.Point(627, 39)
        Me.btnXUpdates.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnXUpdates.Name = "ButtonX12"
        Me.btnXUpdates.Size = New System.Drawing.Size(88, 21)
        Me.btnXUpdates.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXUpdates.TabIndex = 2
        Me.btnXUpdates.Text = "توصيات الخبراء"
        'picMin
        Me.picMin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMin.BackColor = System.Drawing.Color.Transparent
        Me.picMin.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.picMin.Location = New System.Drawing.Point(750, 4)
        Me.picMin.Name = "PictureBox3"
        Me.picMin.Size = New System.Drawing.Size(28, 28)
        Me.picMin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMin.TabIndex = 27
        Me.picMin.TabStop = False
        'picClose
        Me.picClose.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.picClose.Location = New System.Drawing.Point(788, 4)
        Me.picClose.Name = "PictureBox2"
        Me.picClose.Size = New System.Drawing.Size(28, 28)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picClose.TabIndex = 28
        Me.picClose.TabStop = False
        'BannerPictureBox
        Me.BannerPictureBox.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.BannerPictureBox.Location = New System.Drawing.Point(34, 11)
        Me.BannerPictureBox.Name = "PictureBox1"
        Me.BannerPictureBox.Size = New System.Drawing.Size(45, 45)
        Me.BannerPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.BannerPictureBox.TabIndex = 26
        Me.BannerPictureBox.TabStop = False
        'StatusLabel
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.StatusLabel.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.Color.White
        Me.StatusLabel.Location = New System.Drawing.Point(99, 13)
        Me.StatusLabel.Name = "Label57"
        Me.StatusLabel.Size = New System.Drawing.Size(281, 37)
        Me.StatusLabel.TabIndex = 0
        Me.StatusLabel.Text = "W7 Manager HD"
        'NavigationPanel
        Me.NavigationPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.NavigationPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.NavigationPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.NavigationPanel.Location = New System.Drawing.Point(825, 65)
        Me.NavigationPanel.Name = "PanelEx5"
        Me.NavigationPanel.Size = New System.Drawing.Size(1, 510)
        Me.NavigationPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.NavigationPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.NavigationPanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.NavigationPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.NavigationPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.NavigationPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.NavigationPanel.Style.GradientAngle = 90
        Me.NavigationPanel.TabIndex = 13
        'SidebarPanel
        Me.SidebarPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.SidebarPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SidebarPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.SidebarPanel.Location = New System.Drawing.Point(0, 65)
        Me.SidebarPanel.Name = "PanelEx4"
        Me.SidebarPanel.Size = New System.Drawing.Size(1, 510)
        Me.SidebarPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.SidebarPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.SidebarPanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.SidebarPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.SidebarPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.SidebarPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.SidebarPanel.Style.GradientAngle = 90
        Me.SidebarPanel.TabIndex = 14
        'StatusPanel
        Me.StatusPanel.CanvasColor = System.Drawing.SystemColors.Control
        Me.StatusPanel.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.StatusPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusPanel.Location = New System.Drawing.Point(1, 574)
        Me.StatusPanel.Name = "PanelEx3"
        Me.StatusPanel.Size = New System.Drawing.Size(824, 1)
        Me.StatusPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.StatusPanel.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.StatusPanel.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.StatusPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.StatusPanel.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.StatusPanel.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.StatusPanel.Style.GradientAngle = 90
        Me.StatusPanel.TabIndex = 15
        'MainTabControl
        Me.MainTabControl.AntiAlias = True
        Me.MainTabControl.ControlBox.CloseBox.Name = ""
        Me.MainTabControl.ControlBox.MenuBox.Name = ""
        Me.MainTabControl.ControlBox.Name = ""
        Me.MainTabControl.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MainTabControl.ControlBox.MenuBox, Me.MainTabControl.ControlBox.CloseBox})
        Me.MainTabControl.ControlBox.Visible = False
        Me.MainTabControl.Controls.Add(Me.MainTabPanel)
        Me.MainTabControl.Controls.Add(Me.SecondTabPanel)
        Me.MainTabControl.Controls.Add(Me.FourthTabPanel)
        Me.MainTabControl.Controls.Add(Me.ThirdTabPanel2)
        Me.MainTabControl.Controls.Add(Me.SecondaryTabPanel)
        Me.MainTabControl.Controls.Add(Me.ThirdTabPanel)
        Me.MainTabControl.Controls.Add(Me.FirstTabPanel)
        Me.MainTabControl.Controls.Add(Me.FifthTabPanel)
        Me.MainTabControl.Controls.Add(Me.SixthTabPanel)
        Me.MainTabControl.Controls.Add(Me.SeventhTabPanel)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabControl.FixedTabSize = New System.Drawing.Size(185, 58)
        Me.MainTabControl.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MainTabControl.Location = New System.Drawing.Point(1, 65)
        Me.MainTabControl.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.MainTabControl.Name = "SuperTabControl1"
        Me.MainTabControl.ReorderTabsEnabled = True
        Me.MainTabControl.SelectedTabFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.MainTabControl.SelectedTabIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(824, 509)
        Me.MainTabControl.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.MainTabControl.TabFont = New System.Drawing.Font("_Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MainTabControl.TabIndex = 16
        Me.MainTabControl.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.MainTabItem, Me.FifthTabItem, Me.FourthTabItem, Me.SecondaryTabItem, Me.FirstTabItem, Me.SecondTabItem, Me.ThirdTabItem, Me.lbiOS})
        Me.MainTabControl.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        'MainTabPanel
        Me.MainTabPanel.Controls.Add(Me.btnXSystemRestore)
        Me.MainTabPanel.Controls.Add(Me.BackupButton)
        Me.MainTabPanel.Controls.Add(Me.RestoreButton)
        Me.MainTabPanel.Controls.Add(Me.CleanButton)
        Me.MainTabPanel.Controls.Add(Me.DefragButton)
        Me.MainTabPanel.Controls.Add(Me.RegistryButton)
        Me.MainTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.MainTabPanel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.MainTabPanel.Name = "SuperTabControlPanel3"
        Me.MainTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.MainTabPanel.TabIndex = 0
        Me.MainTabPanel.TabItem = Me.MainTabItem
        'btnXSystemRestore
        Me.btnXSystemRestore.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXSystemRestore.AutoExpandOnClick = True
        Me.btnXSystemRestore.BackColor = System.Drawing.Color.Transparent
        Me.btnXSystemRestore.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXSystemRestore.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXSystemRestore.Image = CType(resources.GetObject("ButtonX24.Image"), System.Drawing.Image)
        Me.btnXSystemRestore.ImageTextSpacing = 6
        Me.btnXSystemRestore.Location = New System.Drawing.Point(25, 8)
        Me.btnXSystemRestore.Name = "ButtonX24"
        Me.btnXSystemRestore.Size = New System.Drawing.Size(275, 85)
        Me.btnXSystemRestore.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXSystemRestore.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.biCreate, Me.biRestore})
        Me.btnXSystemRestore.TabIndex = 18
        Me.btnXSystemRestore.Text = "خادمك الشخصي؟"
        Me.btnXSystemRestore.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'biCreate
        Me.biCreate.GlobalItem = False
        Me.biCreate.Name = "ButtonItem66"
        Me.biCreate.Text = "ImageEx.ir 4000GB"
        'biRestore
        Me.biRestore.GlobalItem = False
        Me.biRestore.Name = "ButtonItem67"
        Me.biRestore.Text = "خصائص أكثر"
        'BackupButton
        Me.BackupButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BackupButton.BackColor = System.Drawing.Color.Transparent
        Me.BackupButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BackupButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BackupButton.Image = CType(resources.GetObject("ButtonX25.Image"), System.Drawing.Image)
        Me.BackupButton.ImageTextSpacing = 6
        Me.BackupButton.Location = New System.Drawing.Point(321, 202)
        Me.BackupButton.Name = "ButtonX25"
        Me.BackupButton.Size = New System.Drawing.Size(275, 85)
        Me.BackupButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BackupButton.TabIndex = 11
        Me.BackupButton.Text = "الكهرباء المفقودة؟"
        Me.BackupButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'RestoreButton
        Me.RestoreButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.RestoreButton.BackColor = System.Drawing.Color.Transparent
        Me.RestoreButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.RestoreButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RestoreButton.Image = CType(resources.GetObject("ButtonX26.Image"), System.Drawing.Image)
        Me.RestoreButton.ImageTextSpacing = 6
        Me.RestoreButton.Location = New System.Drawing.Point(321, 105)
        Me.RestoreButton.Name = "ButtonX26"
        Me.RestoreButton.Size = New System.Drawing.Size(275, 85)
        Me.RestoreButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RestoreButton.TabIndex = 2
        Me.RestoreButton.Text = "العملاء & المحادثة"
        Me.RestoreButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'CleanButton
        Me.CleanButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CleanButton.BackColor = System.Drawing.Color.Transparent
        Me.CleanButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.CleanButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CleanButton.Image = CType(resources.GetObject("ButtonX27.Image"), System.Drawing.Image)
        Me.CleanButton.ImageTextSpacing = 6
        Me.CleanButton.Location = New System.Drawing.Point(25, 202)
        Me.CleanButton.Name = "ButtonX27"
        Me.CleanButton.Size = New System.Drawing.Size(275, 85)
        Me.CleanButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CleanButton.TabIndex = 1
        Me.CleanButton.Text = "الكومبيوتر الخاص بك مشغول"
        Me.CleanButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'DefragButton
        Me.DefragButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.DefragButton.BackColor = System.Drawing.Color.Transparent
        Me.DefragButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.DefragButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.DefragButton.Image = CType(resources.GetObject("ButtonX28.Image"), System.Drawing.Image)
        Me.DefragButton.ImageTextSpacing = 6
        Me.DefragButton.Location = New System.Drawing.Point(25, 105)
        Me.DefragButton.Name = "ButtonX28"
        Me.DefragButton.Size = New System.Drawing.Size(275, 85)
        Me.DefragButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DefragButton.TabIndex = 1
        Me.DefragButton.Text = "الشبكة & العميل"
        Me.DefragButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'RegistryButton
        Me.RegistryButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.RegistryButton.BackColor = System.Drawing.Color.Transparent
        Me.RegistryButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.RegistryButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.RegistryButton.Image = CType(resources.GetObject("ButtonX29.Image"), System.Drawing.Image)
        Me.RegistryButton.ImageTextSpacing = 6
        Me.RegistryButton.Location = New System.Drawing.Point(321, 8)
        Me.RegistryButton.Name = "ButtonX29"
        Me.RegistryButton.Size = New System.Drawing.Size(275, 85)
        Me.RegistryButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RegistryButton.TabIndex = 0
        Me.RegistryButton.Text = "أخباري عاجل؟"
        Me.RegistryButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'MainTabItem
        Me.MainTabItem.AttachedControl = Me.MainTabPanel
        Me.MainTabItem.CanCustomize = False
        Me.MainTabItem.CloseButtonVisible = False
        Me.MainTabItem.GlobalItem = False
        Me.MainTabItem.Name = "STab0101"
        Me.MainTabItem.Stretch = True
        Me.MainTabItem.TabFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MainTabItem.Text = "خدمات الويب"
        Me.MainTabItem.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Near
        'SecondTabPanel
        Me.SecondTabPanel.Controls.Add(Me.SeventhButton)
        Me.SecondTabPanel.Controls.Add(Me.EighthButton)
        Me.SecondTabPanel.Controls.Add(Me.NinthButton)
        Me.SecondTabPanel.Controls.Add(Me.TenthButton)
        Me.SecondTabPanel.Controls.Add(Me.ButtonNoCues)
        Me.SecondTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.SecondTabPanel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.SecondTabPanel.Name = "SuperTabControlPanel4"
        Me.SecondTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.SecondTabPanel.TabIndex = 6
        Me.SecondTabPanel.TabItem = Me.ThirdTabItem
        'SeventhButton
        Me.SeventhButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.SeventhButton.BackColor = System.Drawing.Color.Transparent
        Me.SeventhButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.SeventhButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SeventhButton.Image = CType(resources.GetObject("ButtonX35.Image"), System.Drawing.Image)
        Me.SeventhButton.ImageTextSpacing = 6
        Me.SeventhButton.Location = New System.Drawing.Point(25, 202)
        Me.SeventhButton.Name = "ButtonX35"
        Me.SeventhButton.Size = New System.Drawing.Size(275, 85)
        Me.SeventhButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SeventhButton.TabIndex = 14
        Me.SeventhButton.Text = "المراجعة الصرفية"
        Me.SeventhButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'EighthButton
        Me.EighthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.EighthButton.BackColor = System.Drawing.Color.Transparent
        Me.EighthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.EighthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.EighthButton.Image = CType(resources.GetObject("ButtonX36.Image"), System.Drawing.Image)
        Me.EighthButton.ImageTextSpacing = 6
        Me.EighthButton.Location = New System.Drawing.Point(321, 105)
        Me.EighthButton.Name = "ButtonX36"
        Me.EighthButton.Size = New System.Drawing.Size(275, 85)
        Me.EighthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.EighthButton.TabIndex = 13
        Me.EighthButton.Text = "كلمة السر"
        Me.EighthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'NinthButton
        Me.NinthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.NinthButton.BackColor = System.Drawing.Color.Transparent
        Me.NinthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.NinthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NinthButton.Image = CType(resources.GetObject("ButtonX37.Image"), System.Drawing.Image)
        Me.NinthButton.ImageTextSpacing = 6
        Me.NinthButton.Location = New System.Drawing.Point(25, 105)
        Me.NinthButton.Name = "ButtonX37"
        Me.NinthButton.Size = New System.Drawing.Size(275, 85)
        Me.NinthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.NinthButton.TabIndex = 12
        Me.NinthButton.Text = "صيانة الكمبيوتر"
        Me.NinthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'TenthButton
        Me.TenthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.TenthButton.BackColor = System.Drawing.Color.Transparent
        Me.TenthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.TenthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TenthButton.Image = CType(resources.GetObject("ButtonX38.Image"), System.Drawing.Image)
        Me.TenthButton.ImageTextSpacing = 6
        Me.TenthButton.Location = New System.Drawing.Point(321, 8)
        Me.TenthButton.Name = "ButtonX38"
        Me.TenthButton.Size = New System.Drawing.Size(275, 85)
        Me.TenthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TenthButton.TabIndex = 1
        Me.TenthButton.Text = "تقسيم واروقة"
        Me.TenthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'ButtonNoCues
        Me.ButtonNoCues.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonNoCues.BackColor = System.Drawing.Color.Transparent
        Me.ButtonNoCues.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonNoCues.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonNoCues.Image = CType(resources.GetObject("ButtonX39.Image"), System.Drawing.Image)
        Me.ButtonNoCues.ImageTextSpacing = 6
        Me.ButtonNoCues.Location = New System.Drawing.Point(25, 8)
        Me.ButtonNoCues.Name = "ButtonX39"
        Me.ButtonNoCues.Size = New System.Drawing.Size(275, 85)
        Me.ButtonNoCues.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonNoCues.TabIndex = 0
        Me.ButtonNoCues.Text = "تهيئة ويندوز 7"
        Me.ButtonNoCues.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'ThirdTabItem
        Me.ThirdTabItem.AttachedControl = Me.SecondTabPanel
        Me.ThirdTabItem.CanCustomize = False
        Me.ThirdTabItem.CloseButtonVisible = False
        Me.ThirdTabItem.GlobalItem = False
        Me.ThirdTabItem.Name = "STab0102"
        Me.ThirdTabItem.Stretch = True
        Me.ThirdTabItem.TabFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ThirdTabItem.Text = "أدوات تشخيصية عامة"
        Me.ThirdTabItem.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Near
        'FourthTabPanel
        Me.FourthTabPanel.Controls.Add(Me.NineteenthButton)
        Me.FourthTabPanel.Controls.Add(Me.TwentiethButton)
        Me.FourthTabPanel.Controls.Add(Me.TwentyFirstButton)
        Me.FourthTabPanel.Controls.Add(Me.btnXBCD)
        Me.FourthTabPanel.Controls.Add(Me.btnXSystemSpeed)
        Me.FourthTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FourthTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.FourthTabPanel.Name = "SuperTabControlPanel6"
        Me.FourthTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.FourthTabPanel.TabIndex = 0
        Me.FourthTabPanel.TabItem = Me.FifthTabItem
        'NineteenthButton
        Me.NineteenthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.NineteenthButton.BackColor = System.Drawing.Color.Transparent
        Me.NineteenthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.NineteenthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NineteenthButton.Image = CType(resources.GetObject("ButtonX47.Image"), System.Drawing.Image)
        Me.NineteenthButton.ImageTextSpacing = 6
        Me.NineteenthButton.Location = New System.Drawing.Point(25, 202)
        Me.NineteenthButton.Name = "ButtonX47"
        Me.NineteenthButton.Size = New System.Drawing.Size(275, 85)
        Me.NineteenthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.NineteenthButton.TabIndex = 9
        Me.NineteenthButton.Text = "إزالة البرامج بشكل كامل"
        Me.NineteenthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'TwentiethButton
        Me.TwentiethButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.TwentiethButton.BackColor = System.Drawing.Color.Transparent
        Me.TwentiethButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.TwentiethButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TwentiethButton.Image = CType(resources.GetObject("ButtonX48.Image"), System.Drawing.Image)
        Me.TwentiethButton.ImageTextSpacing = 6
        Me.TwentiethButton.Location = New System.Drawing.Point(321, 105)
        Me.TwentiethButton.Name = "ButtonX48"
        Me.TwentiethButton.Size = New System.Drawing.Size(275, 85)
        Me.TwentiethButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TwentiethButton.TabIndex = 8
        Me.TwentiethButton.Text = "فتح بلدي"
        Me.TwentiethButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'TwentyFirstButton
        Me.TwentyFirstButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.TwentyFirstButton.BackColor = System.Drawing.Color.Transparent
        Me.TwentyFirstButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.TwentyFirstButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TwentyFirstButton.Image = CType(resources.GetObject("ButtonX50.Image"), System.Drawing.Image)
        Me.TwentyFirstButton.ImageTextSpacing = 6
        Me.TwentyFirstButton.Location = New System.Drawing.Point(25, 105)
        Me.TwentyFirstButton.Name = "ButtonX50"
        Me.TwentyFirstButton.Size = New System.Drawing.Size(275, 85)
        Me.TwentyFirstButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TwentyFirstButton.TabIndex = 7
        Me.TwentyFirstButton.Text = "علامات التبويب إغلاق"
        Me.TwentyFirstButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXBCD
        Me.btnXBCD.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXBCD.BackColor = System.Drawing.Color.Transparent
        Me.btnXBCD.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXBCD.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXBCD.Image = CType(resources.GetObject("ButtonX49.Image"), System.Drawing.Image)
        Me.btnXBCD.ImageTextSpacing = 6
        Me.btnXBCD.Location = New System.Drawing.Point(321, 8)
        Me.btnXBCD.Name = "ButtonX49"
        Me.btnXBCD.Size = New System.Drawing.Size(275, 85)
        Me.btnXBCD.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXBCD.TabIndex = 6
        Me.btnXBCD.Text = "ما تفضله"
        Me.btnXBCD.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXSystemSpeed
        Me.btnXSystemSpeed.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXSystemSpeed.BackColor = System.Drawing.Color.Transparent
        Me.btnXSystemSpeed.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXSystemSpeed.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXSystemSpeed.Image = CType(resources.GetObject("ButtonX51.Image"), System.Drawing.Image)
        Me.btnXSystemSpeed.ImageTextSpacing = 6
        Me.btnXSystemSpeed.Location = New System.Drawing.Point(25, 8)
        Me.btnXSystemSpeed.Name = "ButtonX51"
        Me.btnXSystemSpeed.Size = New System.Drawing.Size(275, 85)
        Me.btnXSystemSpeed.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXSystemSpeed.TabIndex = 5
        Me.btnXSystemSpeed.Text = "منظر اسطواني"
        Me.btnXSystemSpeed.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'FifthTabItem
        Me.FifthTabItem.AttachedControl = Me.FourthTabPanel
        Me.FifthTabItem.GlobalItem = False
        Me.FifthTabItem.Name = "SuperTabItem5"
        Me.FifthTabItem.TabFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.FifthTabItem.Text = "إعادة الظهور"
        'ThirdTabPanel2
        Me.ThirdTabPanel2.Controls.Add(Me.TwelfthButton)
        Me.ThirdTabPanel2.Controls.Add(Me.ThirteenthButton)
        Me.ThirdTabPanel2.Controls.Add(Me.FourteenthButton)
        Me.ThirdTabPanel2.Controls.Add(Me.FifteenthButton)
        Me.ThirdTabPanel2.Controls.Add(Me.SixteenthButton)
        Me.ThirdTabPanel2.Controls.Add(Me.SeventeenthButton)
        Me.ThirdTabPanel2.Controls.Add(Me.ButtonWithCues)
        Me.ThirdTabPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdTabPanel2.Location = New System.Drawing.Point(187, 0)
        Me.ThirdTabPanel2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ThirdTabPanel2.Name = "SuperTabControlPanel5"
        Me.ThirdTabPanel2.Size = New System.Drawing.Size(637, 509)
        Me.ThirdTabPanel2.TabIndex = 2
        Me.ThirdTabPanel2.TabItem = Me.FourthTabItem
        'TwelfthButton
        Me.TwelfthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.TwelfthButton.BackColor = System.Drawing.Color.Transparent
        Me.TwelfthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.TwelfthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TwelfthButton.Image = CType(resources.GetObject("ButtonX44.Image"), System.Drawing.Image)
        Me.TwelfthButton.ImageTextSpacing = 6
        Me.TwelfthButton.Location = New System.Drawing.Point(25, 299)
        Me.TwelfthButton.Name = "ButtonX44"
        Me.TwelfthButton.Size = New System.Drawing.Size(275, 85)
        Me.TwelfthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TwelfthButton.TabIndex = 13
        Me.TwelfthButton.Text = "تجديد و الصيانة"
        Me.TwelfthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'ThirteenthButton
        Me.ThirteenthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ThirteenthButton.BackColor = System.Drawing.Color.Transparent
        Me.ThirteenthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ThirteenthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ThirteenthButton.Image = CType(resources.GetObject("ButtonX40.Image"), System.Drawing.Image)
        Me.ThirteenthButton.ImageTextSpacing = 6
        Me.ThirteenthButton.Location = New System.Drawing.Point(321, 202)
        Me.ThirteenthButton.Name = "ButtonX40"
        Me.ThirteenthButton.Size = New System.Drawing.Size(275, 85)
        Me.ThirteenthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ThirteenthButton.TabIndex = 12
        Me.ThirteenthButton.Text = "الإدارة العقبة"
        Me.ThirteenthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'FourteenthButton
        Me.FourteenthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.FourteenthButton.BackColor = System.Drawing.Color.Transparent
        Me.FourteenthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.FourteenthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FourteenthButton.Image = CType(resources.GetObject("ButtonX46.Image"), System.Drawing.Image)
        Me.FourteenthButton.ImageTextSpacing = 6
        Me.FourteenthButton.Location = New System.Drawing.Point(25, 202)
        Me.FourteenthButton.Name = "ButtonX46"
        Me.FourteenthButton.Size = New System.Drawing.Size(275, 85)
        Me.FourteenthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.FourteenthButton.TabIndex = 11
        Me.FourteenthButton.Text = "واجهات المستخدم؟"
        Me.FourteenthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'FifteenthButton
        Me.FifteenthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.FifteenthButton.BackColor = System.Drawing.Color.Transparent
        Me.FifteenthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.FifteenthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FifteenthButton.Image = CType(resources.GetObject("ButtonX41.Image"), System.Drawing.Image)
        Me.FifteenthButton.ImageTextSpacing = 6
        Me.FifteenthButton.Location = New System.Drawing.Point(321, 105)
        Me.FifteenthButton.Name = "ButtonX41"
        Me.FifteenthButton.Size = New System.Drawing.Size(275, 85)
        Me.FifteenthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.FifteenthButton.TabIndex = 10
        Me.FifteenthButton.Text = "منصات الاختبار إضافية"
        Me.FifteenthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'SixteenthButton
        Me.SixteenthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.SixteenthButton.BackColor = System.Drawing.Color.Transparent
        Me.SixteenthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.SixteenthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SixteenthButton.Image = CType(resources.GetObject("ButtonX45.Image"), System.Drawing.Image)
        Me.SixteenthButton.ImageTextSpacing = 6
        Me.SixteenthButton.Location = New System.Drawing.Point(25, 105)
        Me.SixteenthButton.Name = "ButtonX45"
        Me.SixteenthButton.Size = New System.Drawing.Size(275, 85)
        Me.SixteenthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SixteenthButton.TabIndex = 9
        Me.SixteenthButton.Text = "ويندوز"
        Me.SixteenthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'SeventeenthButton
        Me.SeventeenthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.SeventeenthButton.BackColor = System.Drawing.Color.Transparent
        Me.SeventeenthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.SeventeenthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SeventeenthButton.Image = CType(resources.GetObject("ButtonX42.Image"), System.Drawing.Image)
        Me.SeventeenthButton.ImageTextSpacing = 6
        Me.SeventeenthButton.Location = New System.Drawing.Point(321, 8)
        Me.SeventeenthButton.Name = "ButtonX42"
        Me.SeventeenthButton.Size = New System.Drawing.Size(275, 85)
        Me.SeventeenthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SeventeenthButton.TabIndex = 8
        Me.SeventeenthButton.Text = "المجمل العام"
        Me.SeventeenthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'ButtonWithCues
        Me.ButtonWithCues.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonWithCues.BackColor = System.Drawing.Color.Transparent
        Me.ButtonWithCues.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonWithCues.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ButtonWithCues.Image = CType(resources.GetObject("ButtonX43.Image"), System.Drawing.Image)
        Me.ButtonWithCues.ImageTextSpacing = 6
        Me.ButtonWithCues.Location = New System.Drawing.Point(25, 8)
        Me.ButtonWithCues.Name = "ButtonX43"
        Me.ButtonWithCues.Size = New System.Drawing.Size(275, 85)
        Me.ButtonWithCues.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonWithCues.TabIndex = 7
        Me.ButtonWithCues.Text = "انضمام ووثائق"
        Me.ButtonWithCues.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'FourthTabItem
        Me.FourthTabItem.AttachedControl = Me.ThirdTabPanel2
        Me.FourthTabItem.CanCustomize = False
        Me.FourthTabItem.CloseButtonVisible = False
        Me.FourthTabItem.GlobalItem = False
        Me.FourthTabItem.Name = "STab0201"
        Me.FourthTabItem.Stretch = True
        Me.FourthTabItem.TabFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FourthTabItem.Text = "أدوات تشخيصية خاصة"
        Me.FourthTabItem.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Near
        'SecondaryTabPanel
        Me.SecondaryTabPanel.Controls.Add(Me.TwentyFourthButton)
        Me.SecondaryTabPanel.Controls.Add(Me.ApplyButton)
        Me.SecondaryTabPanel.Controls.Add(Me.ResetButton)
        Me.SecondaryTabPanel.Controls.Add(Me.ExitButton)
        Me.SecondaryTabPanel.Controls.Add(Me.AboutButton)
        Me.SecondaryTabPanel.Controls.Add(Me.HelpButton)
        Me.SecondaryTabPanel.Controls.Add(Me.btnXCustomSystem)
        Me.SecondaryTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SecondaryTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.SecondaryTabPanel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.SecondaryTabPanel.Name = "SecondaryTabPanel"
        Me.SecondaryTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.SecondaryTabPanel.TabIndex = 3
        Me.SecondaryTabPanel.TabItem = Me.SecondaryTabItem
        'TwentyFourthButton
        Me.TwentyFourthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.TwentyFourthButton.BackColor = System.Drawing.Color.Transparent
        Me.TwentyFourthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.TwentyFourthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TwentyFourthButton.Image = CType(resources.GetObject("TwentyFourthButton.Image"), System.Drawing.Image)
        Me.TwentyFourthButton.ImageTextSpacing = 6
        Me.TwentyFourthButton.Location = New System.Drawing.Point(322, 8)
        Me.TwentyFourthButton.Name = "TwentyFourthButton"
        Me.TwentyFourthButton.Size = New System.Drawing.Size(275, 85)
        Me.TwentyFourthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TwentyFourthButton.TabIndex = 17
        Me.TwentyFourthButton.Text = "Utilities"
        Me.TwentyFourthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'ApplyButton
        Me.ApplyButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ApplyButton.BackColor = System.Drawing.Color.Transparent
        Me.ApplyButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ApplyButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ApplyButton.Image = CType(resources.GetObject("ApplyButton.Image"), System.Drawing.Image)
        Me.ApplyButton.ImageTextSpacing = 6
        Me.ApplyButton.Location = New System.Drawing.Point(26, 299)
        Me.ApplyButton.Name = "ApplyButton"
        Me.ApplyButton.Size = New System.Drawing.Size(275, 85)
        Me.ApplyButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ApplyButton.TabIndex = 14
        Me.ApplyButton.Text = "Apply"
        Me.ApplyButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'ResetButton
        Me.ResetButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ResetButton.BackColor = System.Drawing.Color.Transparent
        Me.ResetButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ResetButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ResetButton.Image = CType(resources.GetObject("ResetButton.Image"), System.Drawing.Image)
        Me.ResetButton.ImageTextSpacing = 6
        Me.ResetButton.Location = New System.Drawing.Point(322, 202)
        Me.ResetButton.Name = "ResetButton"
        Me.ResetButton.Size = New System.Drawing.Size(275, 85)
        Me.ResetButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ResetButton.TabIndex = 13
        Me.ResetButton.Text = "Reset"
        Me.ResetButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'ExitButton
        Me.ExitButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ExitButton.BackColor = System.Drawing.Color.Transparent
        Me.ExitButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ExitButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ExitButton.Image = CType(resources.GetObject("ExitButton.Image"), System.Drawing.Image)
        Me.ExitButton.ImageTextSpacing = 6
        Me.ExitButton.Location = New System.Drawing.Point(26, 202)
        Me.ExitButton.Name = "ExitButton"
        Me.ExitButton.Size = New System.Drawing.Size(275, 85)
        Me.ExitButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ExitButton.TabIndex = 11
        Me.ExitButton.Text = "Exit"
        Me.ExitButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'AboutButton
        Me.AboutButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.AboutButton.BackColor = System.Drawing.Color.Transparent
        Me.AboutButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.AboutButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.AboutButton.Image = CType(resources.GetObject("AboutButton.Image"), System.Drawing.Image)
        Me.AboutButton.ImageTextSpacing = 6
        Me.AboutButton.Location = New System.Drawing.Point(322, 105)
        Me.AboutButton.Name = "AboutButton"
        Me.AboutButton.Size = New System.Drawing.Size(275, 85)
        Me.AboutButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.AboutButton.TabIndex = 10
        Me.AboutButton.Text = "About"
        Me.AboutButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'HelpButton
        Me.HelpButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.HelpButton.BackColor = System.Drawing.Color.Transparent
        Me.HelpButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.HelpButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.HelpButton.Image = CType(resources.GetObject("HelpButton.Image"), System.Drawing.Image)
        Me.HelpButton.ImageTextSpacing = 6
        Me.HelpButton.Location = New System.Drawing.Point(26, 105)
        Me.HelpButton.Name = "HelpButton"
        Me.HelpButton.Size = New System.Drawing.Size(275, 85)
        Me.HelpButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.HelpButton.TabIndex = 9
        Me.HelpButton.Text = "Help"
        Me.HelpButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXCustomSystem
        Me.btnXCustomSystem.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXCustomSystem.BackColor = System.Drawing.Color.Transparent
        Me.btnXCustomSystem.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXCustomSystem.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXCustomSystem.Image = CType(resources.GetObject("SettingsButton.Image"), System.Drawing.Image)
        Me.btnXCustomSystem.ImageTextSpacing = 6
        Me.btnXCustomSystem.Location = New System.Drawing.Point(26, 8)
        Me.btnXCustomSystem.Name = "SettingsButton"
        Me.btnXCustomSystem.Size = New System.Drawing.Size(275, 85)
        Me.btnXCustomSystem.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXCustomSystem.TabIndex = 8
        Me.btnXCustomSystem.Text = "Settings"
        Me.btnXCustomSystem.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'SecondaryTabItem
        Me.SecondaryTabItem.AttachedControl = Me.SecondaryTabPanel
        Me.SecondaryTabItem.CanCustomize = False
        Me.SecondaryTabItem.CloseButtonVisible = False
        Me.SecondaryTabItem.GlobalItem = False
        Me.SecondaryTabItem.Name = "SecondaryTabItem"
        Me.SecondaryTabItem.Stretch = True
        Me.SecondaryTabItem.TabFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SecondaryTabItem.Text = "Options"
        Me.SecondaryTabItem.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Near
        'ThirdTabPanel
        Me.ThirdTabPanel.Controls.Add(Me.ServicesButton)
        Me.ThirdTabPanel.Controls.Add(Me.btnXFilesAndFolder)
        Me.ThirdTabPanel.Controls.Add(Me.btnXOtherSecurity)
        Me.ThirdTabPanel.Controls.Add(Me.NetworkButton)
        Me.ThirdTabPanel.Controls.Add(Me.btnXPrivacyProtector)
        Me.ThirdTabPanel.Controls.Add(Me.btnXDrivesAndPrograms)
        Me.ThirdTabPanel.Controls.Add(Me.btnXSystemSecurity)
        Me.ThirdTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ThirdTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.ThirdTabPanel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.ThirdTabPanel.Name = "ThirdTabPanel"
        Me.ThirdTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.ThirdTabPanel.TabIndex = 4
        Me.ThirdTabPanel.TabItem = Me.FirstTabItem
        'ServicesButton
        Me.ServicesButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ServicesButton.BackColor = System.Drawing.Color.Transparent
        Me.ServicesButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ServicesButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ServicesButton.Image = CType(resources.GetObject("ServicesButton.Image"), System.Drawing.Image)
        Me.ServicesButton.ImageTextSpacing = 6
        Me.ServicesButton.Location = New System.Drawing.Point(322, 202)
        Me.ServicesButton.Name = "ServicesButton"
        Me.ServicesButton.Size = New System.Drawing.Size(275, 85)
        Me.ServicesButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ServicesButton.TabIndex = 12
        Me.ServicesButton.Text = "Services"
        Me.ServicesButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXFilesAndFolder
        Me.btnXFilesAndFolder.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXFilesAndFolder.BackColor = System.Drawing.Color.Transparent
        Me.btnXFilesAndFolder.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXFilesAndFolder.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXFilesAndFolder.Image = CType(resources.GetObject("StartupButton.Image"), System.Drawing.Image)
        Me.btnXFilesAndFolder.ImageTextSpacing = 6
        Me.btnXFilesAndFolder.Location = New System.Drawing.Point(322, 105)
        Me.btnXFilesAndFolder.Name = "StartupButton"
        Me.btnXFilesAndFolder.Size = New System.Drawing.Size(275, 85)
        Me.btnXFilesAndFolder.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXFilesAndFolder.TabIndex = 10
        Me.btnXFilesAndFolder.Text = "Startup"
        Me.btnXFilesAndFolder.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXOtherSecurity
        Me.btnXOtherSecurity.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXOtherSecurity.BackColor = System.Drawing.Color.Transparent
        Me.btnXOtherSecurity.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXOtherSecurity.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXOtherSecurity.Image = CType(resources.GetObject("ProcessesButton.Image"), System.Drawing.Image)
        Me.btnXOtherSecurity.ImageTextSpacing = 6
        Me.btnXOtherSecurity.Location = New System.Drawing.Point(322, 8)
        Me.btnXOtherSecurity.Name = "ProcessesButton"
        Me.btnXOtherSecurity.Size = New System.Drawing.Size(275, 85)
        Me.btnXOtherSecurity.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXOtherSecurity.TabIndex = 8
        Me.btnXOtherSecurity.Text = "Processes"
        Me.btnXOtherSecurity.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'NetworkButton
        Me.NetworkButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.NetworkButton.BackColor = System.Drawing.Color.Transparent
        Me.NetworkButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.NetworkButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.NetworkButton.Image = CType(resources.GetObject("NetworkButton.Image"), System.Drawing.Image)
        Me.NetworkButton.ImageTextSpacing = 6
        Me.NetworkButton.Location = New System.Drawing.Point(26, 299)
        Me.NetworkButton.Name = "NetworkButton"
        Me.NetworkButton.Size = New System.Drawing.Size(275, 85)
        Me.NetworkButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.NetworkButton.TabIndex = 13
        Me.NetworkButton.Text = "Network"
        Me.NetworkButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXPrivacyProtector
        Me.btnXPrivacyProtector.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXPrivacyProtector.BackColor = System.Drawing.Color.Transparent
        Me.btnXPrivacyProtector.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXPrivacyProtector.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXPrivacyProtector.Image = CType(resources.GetObject("UsersButton.Image"), System.Drawing.Image)
        Me.btnXPrivacyProtector.ImageTextSpacing = 6
        Me.btnXPrivacyProtector.Location = New System.Drawing.Point(26, 202)
        Me.btnXPrivacyProtector.Name = "UsersButton"
        Me.btnXPrivacyProtector.Size = New System.Drawing.Size(275, 85)
        Me.btnXPrivacyProtector.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXPrivacyProtector.TabIndex = 11
        Me.btnXPrivacyProtector.Text = "Users"
        Me.btnXPrivacyProtector.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXDrivesAndPrograms
        Me.btnXDrivesAndPrograms.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXDrivesAndPrograms.BackColor = System.Drawing.Color.Transparent
        Me.btnXDrivesAndPrograms.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXDrivesAndPrograms.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXDrivesAndPrograms.Image = CType(resources.GetObject("DriversButton.Image"), System.Drawing.Image)
        Me.btnXDrivesAndPrograms.ImageTextSpacing = 6
        Me.btnXDrivesAndPrograms.Location = New System.Drawing.Point(26, 105)
        Me.btnXDrivesAndPrograms.Name = "DriversButton"
        Me.btnXDrivesAndPrograms.Size = New System.Drawing.Size(275, 85)
        Me.btnXDrivesAndPrograms.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXDrivesAndPrograms.TabIndex = 9
        Me.btnXDrivesAndPrograms.Text = "Drivers"
        Me.btnXDrivesAndPrograms.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXSystemSecurity
        Me.btnXSystemSecurity.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXSystemSecurity.BackColor = System.Drawing.Color.Transparent
        Me.btnXSystemSecurity.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXSystemSecurity.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXSystemSecurity.Image = CType(resources.GetObject("FirstButton.Image"), System.Drawing.Image)
        Me.btnXSystemSecurity.ImageTextSpacing = 6
        Me.btnXSystemSecurity.Location = New System.Drawing.Point(26, 8)
        Me.btnXSystemSecurity.Name = "FirstButton"
        Me.btnXSystemSecurity.Size = New System.Drawing.Size(275, 85)
        Me.btnXSystemSecurity.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXSystemSecurity.TabIndex = 7
        Me.btnXSystemSecurity.Text = "System Information"
        Me.btnXSystemSecurity.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'FirstTabItem
        Me.FirstTabItem.AttachedControl = Me.ThirdTabPanel
        Me.FirstTabItem.CanCustomize = False
        Me.FirstTabItem.CloseButtonVisible = False
        Me.FirstTabItem.GlobalItem = False
        Me.FirstTabItem.Name = "FirstTabItem"
        Me.FirstTabItem.Stretch = True
        Me.FirstTabItem.TabFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FirstTabItem.Text = "System"
        Me.FirstTabItem.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Near
        'FirstTabPanel
        Me.FirstTabPanel.Controls.Add(Me.btnXWifiManager)
        Me.FirstTabPanel.Controls.Add(Me.ThirdButton)
        Me.FirstTabPanel.Controls.Add(Me.FourthButton)
        Me.FirstTabPanel.Controls.Add(Me.FifthButton)
        Me.FirstTabPanel.Controls.Add(Me.btnXSystemNetwork)
        Me.FirstTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FirstTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.FirstTabPanel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.FirstTabPanel.Name = "SuperTabControlPanel7"
        Me.FirstTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.FirstTabPanel.TabIndex = 5
        Me.FirstTabPanel.TabItem = Me.SecondTabItem
        'btnXWifiManager
        Me.btnXWifiManager.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXWifiManager.BackColor = System.Drawing.Color.Transparent
        Me.btnXWifiManager.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXWifiManager.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXWifiManager.Image = CType(resources.GetObject("ButtonX53.Image"), System.Drawing.Image)
        Me.btnXWifiManager.ImageTextSpacing = 6
        Me.btnXWifiManager.Location = New System.Drawing.Point(25, 202)
        Me.btnXWifiManager.Name = "ButtonX53"
        Me.btnXWifiManager.Size = New System.Drawing.Size(275, 85)
        Me.btnXWifiManager.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXWifiManager.TabIndex = 9
        Me.btnXWifiManager.Text = "إخلاء"
        Me.btnXWifiManager.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'ThirdButton
        Me.ThirdButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ThirdButton.BackColor = System.Drawing.Color.Transparent
        Me.ThirdButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ThirdButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ThirdButton.Image = CType(resources.GetObject("ButtonX54.Image"), System.Drawing.Image)
        Me.ThirdButton.ImageTextSpacing = 6
        Me.ThirdButton.Location = New System.Drawing.Point(321, 105)
        Me.ThirdButton.Name = "ButtonX54"
        Me.ThirdButton.Size = New System.Drawing.Size(275, 85)
        Me.ThirdButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ThirdButton.TabIndex = 8
        Me.ThirdButton.Text = "الأمن"
        Me.ThirdButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'FourthButton
        Me.FourthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.FourthButton.BackColor = System.Drawing.Color.Transparent
        Me.FourthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.FourthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FourthButton.Image = CType(resources.GetObject("ButtonX56.Image"), System.Drawing.Image)
        Me.FourthButton.ImageTextSpacing = 6
        Me.FourthButton.Location = New System.Drawing.Point(25, 105)
        Me.FourthButton.Name = "ButtonX56"
        Me.FourthButton.Size = New System.Drawing.Size(275, 85)
        Me.FourthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.FourthButton.TabIndex = 7
        Me.FourthButton.Text = "اللغات"
        Me.FourthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'FifthButton
        Me.FifthButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.FifthButton.BackColor = System.Drawing.Color.Transparent
        Me.FifthButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.FifthButton.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FifthButton.Image = CType(resources.GetObject("ButtonX55.Image"), System.Drawing.Image)
        Me.FifthButton.ImageTextSpacing = 6
        Me.FifthButton.Location = New System.Drawing.Point(321, 8)
        Me.FifthButton.Name = "ButtonX55"
        Me.FifthButton.Size = New System.Drawing.Size(275, 85)
        Me.FifthButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.FifthButton.TabIndex = 6
        Me.FifthButton.Text = "العرض"
        Me.FifthButton.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'btnXSystemNetwork
        Me.btnXSystemNetwork.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXSystemNetwork.BackColor = System.Drawing.Color.Transparent
        Me.btnXSystemNetwork.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnXSystemNetwork.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnXSystemNetwork.Image = CType(resources.GetObject("ButtonX57.Image"), System.Drawing.Image)
        Me.btnXSystemNetwork.ImageTextSpacing = 6
        Me.btnXSystemNetwork.Location = New System.Drawing.Point(25, 8)
        Me.btnXSystemNetwork.Name = "ButtonX57"
        Me.btnXSystemNetwork.Size = New System.Drawing.Size(275, 85)
        Me.btnXSystemNetwork.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnXSystemNetwork.TabIndex = 5
        Me.btnXSystemNetwork.Text = "خيارات الموقع العام"
        Me.btnXSystemNetwork.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        'SecondTabItem
        Me.SecondTabItem.AttachedControl = Me.FirstTabPanel
        Me.SecondTabItem.CanCustomize = False
        Me.SecondTabItem.CloseButtonVisible = False
        Me.SecondTabItem.GlobalItem = False
        Me.SecondTabItem.Name = "SuperTabItem6"
        Me.SecondTabItem.Stretch = True
        Me.SecondTabItem.TabFont = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.SecondTabItem.Text = "شخصي"
        Me.SecondTabItem.TextAlignment = DevComponents.DotNetBar.eItemAlignment.Near
        'FifthTabPanel
        Me.FifthTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FifthTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.FifthTabPanel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.FifthTabPanel.Name = "SuperTabControlPanel13"
        Me.FifthTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.FifthTabPanel.TabIndex = 0
        'SixthTabPanel
        Me.SixthTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SixthTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.SixthTabPanel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.SixthTabPanel.Name = "SuperTabControlPanel14"
        Me.SixthTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.SixthTabPanel.TabIndex = 0
        'SeventhTabPanel
        Me.SeventhTabPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SeventhTabPanel.Location = New System.Drawing.Point(187, 0)
        Me.SeventhTabPanel.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.SeventhTabPanel.Name = "SuperTabControlPanel15"
        Me.SeventhTabPanel.Size = New System.Drawing.Size(637, 509)
        Me.SeventhTabPanel.TabIndex = 0
        'lbiOS
        Me.lbiOS.BeginGroup = True
        Me.lbiOS.Font = New System.Drawing.Font("Tahoma", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbiOS.Name = "LabelItem1"
        Me.lbiOS.TextAlignment = System.Drawing.StringAlignment.Center
        Me.lbiOS.WordWrap = True
        'frmMain
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(826, 575)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.StatusPanel)
        Me.Controls.Add(Me.SidebarPanel)
        Me.Controls.Add(Me.NavigationPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.HeaderPanel.ResumeLayout(False)
        Me.FooterPanel.ResumeLayout(False)
        Me.FooterPanel.PerformLayout()
        CType(Me.picMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BannerPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabControl.ResumeLayout(False)
        Me.MainTabPanel.ResumeLayout(False)
        Me.SecondTabPanel.ResumeLayout(False)
        Me.FourthTabPanel.ResumeLayout(False)
        Me.ThirdTabPanel2.ResumeLayout(False)
        Me.SecondaryTabPanel.ResumeLayout(False)
        Me.ThirdTabPanel.ResumeLayout(False)
        Me.FirstTabPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
