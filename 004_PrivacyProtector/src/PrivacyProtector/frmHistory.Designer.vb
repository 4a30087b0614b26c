Namespace PrivacyProtector
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistory))
        Me.MainTabControl = New DevComponents.DotNetBar.TabControl
        Me.HistoryPanel = New DevComponents.DotNetBar.TabControlPanel
        Me.HistoryList = New System.Windows.Forms.ListView
        Me.HistoryUrlColumn = New System.Windows.Forms.ColumnHeader
        Me.HistoryLatColumn = New System.Windows.Forms.ColumnHeader
        Me.HistoryHitRateColumn = New System.Windows.Forms.ColumnHeader
        Me.HistoryTab = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.CookiePanel = New DevComponents.DotNetBar.TabControlPanel
        Me.CookieList = New System.Windows.Forms.ListView
        Me.CookiesColumn = New System.Windows.Forms.ColumnHeader
        Me.CookieLatColumn = New System.Windows.Forms.ColumnHeader
        Me.CookieExpireColumn = New System.Windows.Forms.ColumnHeader
        Me.CookieHitsColumn = New System.Windows.Forms.ColumnHeader
        Me.CookieFileNameColumn = New System.Windows.Forms.ColumnHeader
        Me.CookieTab = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TempPanel = New DevComponents.DotNetBar.TabControlPanel
        Me.TempList = New System.Windows.Forms.ListView
        Me.TempFileColumn = New System.Windows.Forms.ColumnHeader
        Me.TempLatColumn = New System.Windows.Forms.ColumnHeader
        Me.TempHitsColumn = New System.Windows.Forms.ColumnHeader
        Me.TempTab = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.KeywordsPanel = New DevComponents.DotNetBar.TabControlPanel
        Me.KeywordsList = New System.Windows.Forms.ListView
        Me.KeywordsColumn = New System.Windows.Forms.ColumnHeader
        Me.SearchEngineColumn = New System.Windows.Forms.ColumnHeader
        Me.SearchLatColumn = New System.Windows.Forms.ColumnHeader
        Me.SearchUrlColumn = New System.Windows.Forms.ColumnHeader
        Me.KeywordsTab = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ViewButton = New System.Windows.Forms.Button
        Me.DeleteCheckedButton = New System.Windows.Forms.Button
        Me.StartupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SelectAllCheckBox = New System.Windows.Forms.CheckBox
        Me.FindPictureBox = New System.Windows.Forms.PictureBox
        Me.FindTextBox = New System.Windows.Forms.TextBox
        CType(Me.MainTabControl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainTabControl.SuspendLayout()
        Me.HistoryPanel.SuspendLayout()
        Me.CookiePanel.SuspendLayout()
        Me.TempPanel.SuspendLayout()
        Me.KeywordsPanel.SuspendLayout()
        CType(Me.FindPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainTabControl
        '
        Me.MainTabControl.BackColor = System.Drawing.SystemColors.Window
        Me.MainTabControl.CanReorderTabs = False
        Me.MainTabControl.Controls.Add(Me.HistoryPanel)
        Me.MainTabControl.Controls.Add(Me.CookiePanel)
        Me.MainTabControl.Controls.Add(Me.TempPanel)
        Me.MainTabControl.Controls.Add(Me.KeywordsPanel)
        Me.MainTabControl.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainTabControl.Location = New System.Drawing.Point(0, 0)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedTabFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel)
        Me.MainTabControl.SelectedTabIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(620, 430)
        Me.MainTabControl.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Document
        Me.MainTabControl.TabIndex = 5
        Me.MainTabControl.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.MainTabControl.Tabs.Add(Me.HistoryTab)
        Me.MainTabControl.Tabs.Add(Me.CookieTab)
        Me.MainTabControl.Tabs.Add(Me.TempTab)
        Me.MainTabControl.Tabs.Add(Me.KeywordsTab)
        '
        'HistoryPanel
        '
        Me.HistoryPanel.Controls.Add(Me.HistoryList)
        Me.HistoryPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryPanel.Location = New System.Drawing.Point(0, 25)
        Me.HistoryPanel.Name = "HistoryPanel"
        Me.HistoryPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.HistoryPanel.Size = New System.Drawing.Size(620, 405)
        Me.HistoryPanel.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.HistoryPanel.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.HistoryPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.HistoryPanel.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.HistoryPanel.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.HistoryPanel.Style.GradientAngle = 90
        Me.HistoryPanel.TabIndex = 1
        Me.HistoryPanel.TabItem = Me.HistoryTab
        '
        'HistoryList
        '
        Me.HistoryList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HistoryList.CheckBoxes = True
        Me.HistoryList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HistoryUrlColumn, Me.HistoryLatColumn, Me.HistoryHitRateColumn})
        Me.HistoryList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HistoryList.FullRowSelect = True
        Me.HistoryList.Location = New System.Drawing.Point(1, 1)
        Me.HistoryList.Name = "HistoryList"
        Me.HistoryList.Size = New System.Drawing.Size(618, 403)
        Me.HistoryList.TabIndex = 21
        Me.HistoryList.UseCompatibleStateImageBehavior = False
        Me.HistoryList.View = System.Windows.Forms.View.Details
        '
        'HistoryUrlColumn
        '
        Me.HistoryUrlColumn.Tag = "StartWith"
        Me.HistoryUrlColumn.Text = "地址"
        Me.HistoryUrlColumn.Width = 415
        '
        'HistoryLatColumn
        '
        Me.HistoryLatColumn.Tag = "DateTime"
        Me.HistoryLatColumn.Text = "访问时间"
        Me.HistoryLatColumn.Width = 130
        '
        'HistoryHitRateColumn
        '
        Me.HistoryHitRateColumn.Tag = "Numeric"
        Me.HistoryHitRateColumn.Text = "访问次数"
        Me.HistoryHitRateColumn.Width = 42
        '
        'HistoryTab
        '
        Me.HistoryTab.AttachedControl = Me.HistoryPanel
        Me.HistoryTab.Image = CType(resources.GetObject("HistoryTab.Image"), System.Drawing.Image)
        Me.HistoryTab.Name = "HistoryTab"
        Me.HistoryTab.Text = "历史记录"
        '
        'CookiePanel
        '
        Me.CookiePanel.Controls.Add(Me.CookieList)
        Me.CookiePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CookiePanel.Location = New System.Drawing.Point(0, 25)
        Me.CookiePanel.Name = "CookiePanel"
        Me.CookiePanel.Padding = New System.Windows.Forms.Padding(1)
        Me.CookiePanel.Size = New System.Drawing.Size(620, 405)
        Me.CookiePanel.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CookiePanel.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.CookiePanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.CookiePanel.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.CookiePanel.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.CookiePanel.Style.GradientAngle = 90
        Me.CookiePanel.TabIndex = 4
        Me.CookiePanel.TabItem = Me.CookieTab
        '
        'CookieList
        '
        Me.CookieList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CookieList.CheckBoxes = True
        Me.CookieList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CookiesColumn, Me.CookieLatColumn, Me.CookieExpireColumn, Me.CookieHitsColumn, Me.CookieFileNameColumn})
        Me.CookieList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CookieList.FullRowSelect = True
        Me.CookieList.Location = New System.Drawing.Point(1, 1)
        Me.CookieList.Name = "CookieList"
        Me.CookieList.Size = New System.Drawing.Size(618, 403)
        Me.CookieList.TabIndex = 22
        Me.CookieList.UseCompatibleStateImageBehavior = False
        Me.CookieList.View = System.Windows.Forms.View.Details
        '
        'CookiesColumn
        '
        Me.CookiesColumn.Tag = "StartWith"
        Me.CookiesColumn.Text = "网站"
        Me.CookiesColumn.Width = 290
        '
        'CookieLatColumn
        '
        Me.CookieLatColumn.Tag = "DateTime"
        Me.CookieLatColumn.Text = "访问时间"
        Me.CookieLatColumn.Width = 130
        '
        'CookieExpireColumn
        '
        Me.CookieExpireColumn.Tag = "DateTime"
        Me.CookieExpireColumn.Text = "过期时间"
        Me.CookieExpireColumn.Width = 130
        '
        'CookieHitsColumn
        '
        Me.CookieHitsColumn.Tag = "Numeric"
        Me.CookieHitsColumn.Text = "访问次数"
        Me.CookieHitsColumn.Width = 40
        '
        'CookieFileNameColumn
        '
        Me.CookieFileNameColumn.Tag = "StartWith"
        Me.CookieFileNameColumn.Text = "Cookie"
        Me.CookieFileNameColumn.Width = 0
        '
        'CookieTab
        '
        Me.CookieTab.AttachedControl = Me.CookiePanel
        Me.CookieTab.Image = CType(resources.GetObject("CookieTab.Image"), System.Drawing.Image)
        Me.CookieTab.Name = "CookieTab"
        Me.CookieTab.Text = "Cookies"
        '
        'TempPanel
        '
        Me.TempPanel.Controls.Add(Me.TempList)
        Me.TempPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TempPanel.Location = New System.Drawing.Point(0, 25)
        Me.TempPanel.Name = "TempPanel"
        Me.TempPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.TempPanel.Size = New System.Drawing.Size(620, 405)
        Me.TempPanel.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TempPanel.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TempPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TempPanel.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TempPanel.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TempPanel.Style.GradientAngle = 90
        Me.TempPanel.TabIndex = 2
        Me.TempPanel.TabItem = Me.TempTab
        '
        'TempList
        '
        Me.TempList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TempList.CheckBoxes = True
        Me.TempList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TempFileColumn, Me.TempLatColumn, Me.TempHitsColumn})
        Me.TempList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TempList.FullRowSelect = True
        Me.TempList.Location = New System.Drawing.Point(1, 1)
        Me.TempList.Name = "TempList"
        Me.TempList.Size = New System.Drawing.Size(618, 403)
        Me.TempList.TabIndex = 22
        Me.TempList.UseCompatibleStateImageBehavior = False
        Me.TempList.View = System.Windows.Forms.View.Details
        '
        'TempFileColumn
        '
        Me.TempFileColumn.Tag = "StartWith"
        Me.TempFileColumn.Text = "文件"
        Me.TempFileColumn.Width = 410
        '
        'TempLatColumn
        '
        Me.TempLatColumn.Tag = "DateTime"
        Me.TempLatColumn.Text = "访问时间"
        Me.TempLatColumn.Width = 130
        '
        'TempHitsColumn
        '
        Me.TempHitsColumn.Tag = "Numeric"
        Me.TempHitsColumn.Text = "访问次数"
        Me.TempHitsColumn.Width = 40
        '
        'TempTab
        '
        Me.TempTab.AttachedControl = Me.TempPanel
        Me.TempTab.Image = CType(resources.GetObject("TempTab.Image"), System.Drawing.Image)
        Me.TempTab.Name = "TempTab"
        Me.TempTab.Text = "临时文件"
        '
        'KeywordsPanel
        '
        Me.KeywordsPanel.Controls.Add(Me.KeywordsList)
        Me.KeywordsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KeywordsPanel.Location = New System.Drawing.Point(0, 25)
        Me.KeywordsPanel.Name = "KeywordsPanel"
        Me.KeywordsPanel.Padding = New System.Windows.Forms.Padding(1)
        Me.KeywordsPanel.Size = New System.Drawing.Size(620, 405)
        Me.KeywordsPanel.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.KeywordsPanel.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.KeywordsPanel.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.KeywordsPanel.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.KeywordsPanel.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.KeywordsPanel.Style.GradientAngle = 90
        Me.KeywordsPanel.TabIndex = 5
        Me.KeywordsPanel.TabItem = Me.KeywordsTab
        '
        'KeywordsList
        '
        Me.KeywordsList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KeywordsList.CheckBoxes = True
        Me.KeywordsList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.KeywordsColumn, Me.SearchEngineColumn, Me.SearchLatColumn, Me.SearchUrlColumn})
        Me.KeywordsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KeywordsList.FullRowSelect = True
        Me.KeywordsList.Location = New System.Drawing.Point(1, 1)
        Me.KeywordsList.MultiSelect = False
        Me.KeywordsList.Name = "KeywordsList"
        Me.KeywordsList.Size = New System.Drawing.Size(618, 403)
        Me.KeywordsList.TabIndex = 23
        Me.KeywordsList.UseCompatibleStateImageBehavior = False
        Me.KeywordsList.View = System.Windows.Forms.View.Details
        '
        'KeywordsColumn
        '
        Me.KeywordsColumn.Tag = "StartWith"
        Me.KeywordsColumn.Text = "搜索内容"
        Me.KeywordsColumn.Width = 340
        '
        'SearchEngineColumn
        '
        Me.SearchEngineColumn.Tag = "StartWith"
        Me.SearchEngineColumn.Text = "搜索引擎"
        Me.SearchEngineColumn.Width = 100
        '
        'SearchLatColumn
        '
        Me.SearchLatColumn.Tag = "DateTime"
        Me.SearchLatColumn.Text = "访问时间"
        Me.SearchLatColumn.Width = 150
        '
        'SearchUrlColumn
        '
        Me.SearchUrlColumn.Tag = "StartWith"
        Me.SearchUrlColumn.Text = "地址"
        Me.SearchUrlColumn.Width = 0
        '
        'KeywordsTab
        '
        Me.KeywordsTab.AttachedControl = Me.KeywordsPanel
        Me.KeywordsTab.Image = CType(resources.GetObject("KeywordsTab.Image"), System.Drawing.Image)
        Me.KeywordsTab.Name = "KeywordsTab"
        Me.KeywordsTab.Text = "搜索关键词"
        '
        'ViewButton
        '
        Me.ViewButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ViewButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ViewButton.Location = New System.Drawing.Point(437, 435)
        Me.ViewButton.Name = "ViewButton"
        Me.ViewButton.Size = New System.Drawing.Size(86, 26)
        Me.ViewButton.TabIndex = 26
        Me.ViewButton.Text = "打开"
        '
        'DeleteCheckedButton
        '
        Me.DeleteCheckedButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteCheckedButton.Enabled = False
        Me.DeleteCheckedButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteCheckedButton.Location = New System.Drawing.Point(527, 435)
        Me.DeleteCheckedButton.Name = "DeleteCheckedButton"
        Me.DeleteCheckedButton.Size = New System.Drawing.Size(86, 26)
        Me.DeleteCheckedButton.TabIndex = 24
        Me.DeleteCheckedButton.Text = "删除选中项"
        '
        'StartupTimer
        '
        '
        'SelectAllCheckBox
        '
        Me.SelectAllCheckBox.AutoSize = True
        Me.SelectAllCheckBox.Location = New System.Drawing.Point(8, 439)
        Me.SelectAllCheckBox.Name = "SelectAllCheckBox"
        Me.SelectAllCheckBox.Size = New System.Drawing.Size(74, 19)
        Me.SelectAllCheckBox.TabIndex = 31
        Me.SelectAllCheckBox.Text = "全部选中"
        Me.SelectAllCheckBox.UseVisualStyleBackColor = True
        '
        'FindPictureBox
        '
        Me.FindPictureBox.Enabled = False
        Me.FindPictureBox.Image = CType(resources.GetObject("FindPictureBox.Image"), System.Drawing.Image)
        Me.FindPictureBox.Location = New System.Drawing.Point(209, 440)
        Me.FindPictureBox.Name = "FindPictureBox"
        Me.FindPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.FindPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FindPictureBox.TabIndex = 43
        Me.FindPictureBox.TabStop = False
        '
        'FindTextBox
        '
        Me.FindTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FindTextBox.Location = New System.Drawing.Point(108, 437)
        Me.FindTextBox.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.FindTextBox.Name = "FindTextBox"
        Me.FindTextBox.Size = New System.Drawing.Size(119, 23)
        Me.FindTextBox.TabIndex = 42
        '
        'frmHistory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(620, 467)
        Me.Controls.Add(Me.FindPictureBox)
        Me.Controls.Add(Me.FindTextBox)
        Me.Controls.Add(Me.SelectAllCheckBox)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.DeleteCheckedButton)
        Me.Controls.Add(Me.MainTabControl)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.MainTabControl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainTabControl.ResumeLayout(False)
        Me.HistoryPanel.ResumeLayout(False)
        Me.CookiePanel.ResumeLayout(False)
        Me.TempPanel.ResumeLayout(False)
        Me.KeywordsPanel.ResumeLayout(False)
        CType(Me.FindPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FindPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MainTabControl As DevComponents.DotNetBar.TabControl
    Friend WithEvents HistoryPanel As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents CookiePanel As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TempPanel As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents HistoryTab As DevComponents.DotNetBar.TabItem
    Friend WithEvents CookieTab As DevComponents.DotNetBar.TabItem
    Friend WithEvents TempTab As DevComponents.DotNetBar.TabItem
    Friend WithEvents HistoryList As System.Windows.Forms.ListView
    Friend WithEvents HistoryUrlColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HistoryLatColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents HistoryHitRateColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents TempFileColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents TempLatColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents TempHitsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CookiesColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CookieLatColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CookieExpireColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents CookieHitsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents DeleteCheckedButton As System.Windows.Forms.Button
    Friend WithEvents CookieList As System.Windows.Forms.ListView
    Friend WithEvents TempList As System.Windows.Forms.ListView
    Friend WithEvents CookieFileNameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StartupTimer As System.Windows.Forms.Timer
    Friend WithEvents SelectAllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents KeywordsPanel As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents KeywordsList As System.Windows.Forms.ListView
    Friend WithEvents KeywordsColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SearchEngineColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SearchLatColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SearchUrlColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents KeywordsTab As DevComponents.DotNetBar.TabItem
End Class
End Namespace
