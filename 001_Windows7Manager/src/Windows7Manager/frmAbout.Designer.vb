Imports System.ComponentModel


Namespace Windows7Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LogoPanel As System.Windows.Forms.Panel
    Friend WithEvents RegisterLabel As System.Windows.Forms.Label
    Friend WithEvents SupportLink As System.Windows.Forms.LinkLabel
    Friend WithEvents SuggestionLink As System.Windows.Forms.LinkLabel
    Friend WithEvents WebsiteLink As System.Windows.Forms.LinkLabel
    Friend WithEvents WebsiteLabel As System.Windows.Forms.Label
    Friend WithEvents EmailLabel As System.Windows.Forms.Label
    Friend WithEvents CompanyLabel As System.Windows.Forms.Label
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel
    Friend WithEvents OkButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents VersionLabel As System.Windows.Forms.Label


    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.RegisterLabel = New System.Windows.Forms.Label
        Me.SupportLink = New System.Windows.Forms.LinkLabel
        Me.SuggestionLink = New System.Windows.Forms.LinkLabel
        Me.WebsiteLink = New System.Windows.Forms.LinkLabel
        Me.WebsiteLabel = New System.Windows.Forms.Label
        Me.EmailLabel = New System.Windows.Forms.Label
        Me.CompanyLabel = New System.Windows.Forms.Label
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.DescriptionLabel = New System.Windows.Forms.Label
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.LogoPanel = New System.Windows.Forms.Panel
        Me.ButtonPanel = New System.Windows.Forms.Panel
        Me.OkButton = New DevComponents.DotNetBar.ButtonX
        Me.ButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'RegisterLabel
        '
        Me.RegisterLabel.AutoSize = True
        Me.RegisterLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RegisterLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RegisterLabel.Location = New System.Drawing.Point(104, 233)
        Me.RegisterLabel.Name = "RegisterLabel"
        Me.RegisterLabel.Size = New System.Drawing.Size(56, 17)
        Me.RegisterLabel.TabIndex = 10
        Me.RegisterLabel.Text = "注册用户:"
        '
        'SupportLink
        '
        Me.SupportLink.AutoSize = True
        Me.SupportLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SupportLink.Location = New System.Drawing.Point(193, 175)
        Me.SupportLink.Name = "SupportLink"
        Me.SupportLink.Size = New System.Drawing.Size(0, 17)
        Me.SupportLink.TabIndex = 8
        '
        'SuggestionLink
        '
        Me.SuggestionLink.AutoSize = True
        Me.SuggestionLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SuggestionLink.Location = New System.Drawing.Point(193, 205)
        Me.SuggestionLink.Name = "SuggestionLink"
        Me.SuggestionLink.Size = New System.Drawing.Size(0, 17)
        Me.SuggestionLink.TabIndex = 9
        '
        'WebsiteLink
        '
        Me.WebsiteLink.AutoSize = True
        Me.WebsiteLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.WebsiteLink.Location = New System.Drawing.Point(193, 142)
        Me.WebsiteLink.Name = "WebsiteLink"
        Me.WebsiteLink.Size = New System.Drawing.Size(0, 17)
        Me.WebsiteLink.TabIndex = 6
        '
        'WebsiteLabel
        '
        Me.WebsiteLabel.AutoSize = True
        Me.WebsiteLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WebsiteLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.WebsiteLabel.Location = New System.Drawing.Point(104, 142)
        Me.WebsiteLabel.Name = "WebsiteLabel"
        Me.WebsiteLabel.Size = New System.Drawing.Size(76, 17)
        Me.WebsiteLabel.TabIndex = 5
        Me.WebsiteLabel.Text = "公司 Email:"
        '
        'EmailLabel
        '
        Me.EmailLabel.AutoSize = True
        Me.EmailLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EmailLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.EmailLabel.Location = New System.Drawing.Point(104, 175)
        Me.EmailLabel.Name = "EmailLabel"
        Me.EmailLabel.Size = New System.Drawing.Size(42, 17)
        Me.EmailLabel.TabIndex = 7
        Me.EmailLabel.Text = "支持:"
        '
        'CompanyLabel
        '
        Me.CompanyLabel.AutoSize = True
        Me.CompanyLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CompanyLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CompanyLabel.Location = New System.Drawing.Point(104, 108)
        Me.CompanyLabel.Name = "CompanyLabel"
        Me.CompanyLabel.Size = New System.Drawing.Size(61, 17)
        Me.CompanyLabel.TabIndex = 4
        Me.CompanyLabel.Text = "公司名称:"
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.AutoSize = True
        Me.CopyrightLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyrightLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CopyrightLabel.Location = New System.Drawing.Point(104, 74)
        Me.CopyrightLabel.Name = "CopyrightLabel"
        Me.CopyrightLabel.Size = New System.Drawing.Size(65, 17)
        Me.CopyrightLabel.TabIndex = 3
        Me.CopyrightLabel.Text = "版权所有:"
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DescriptionLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescriptionLabel.Location = New System.Drawing.Point(104, 41)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(74, 17)
        Me.DescriptionLabel.TabIndex = 2
        Me.DescriptionLabel.Text = "修订说明:"
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VersionLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.VersionLabel.Location = New System.Drawing.Point(104, 7)
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(52, 17)
        Me.VersionLabel.TabIndex = 1
        Me.VersionLabel.Text = "修订版:"
        '
        'LogoPanel
        '
        Me.LogoPanel.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), Global.System.Drawing.Image)
        Me.LogoPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.LogoPanel.Location = New System.Drawing.Point(0, 0)
        Me.LogoPanel.Name = "LogoPanel"
        Me.LogoPanel.Size = New System.Drawing.Size(95, 303)
        Me.LogoPanel.TabIndex = 11
        '
        'ButtonPanel
        '
        Me.ButtonPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonPanel.Controls.Add(Me.OkButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 262)
        Me.ButtonPanel.Name = "ButtonPanel"
        Me.ButtonPanel.Size = New System.Drawing.Size(502, 41)
        Me.ButtonPanel.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.OkButton.Location = New System.Drawing.Point(407, 6)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(86, 29)
        Me.OkButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "确定(&O)"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.OkButton
        Me.ClientSize = New System.Drawing.Size(502, 303)
        Me.Controls.Add(Me.LogoPanel)
        Me.Controls.Add(Me.RegisterLabel)
        Me.Controls.Add(Me.SupportLink)
        Me.Controls.Add(Me.SuggestionLink)
        Me.Controls.Add(Me.WebsiteLink)
        Me.Controls.Add(Me.WebsiteLabel)
        Me.Controls.Add(Me.EmailLabel)
        Me.Controls.Add(Me.CompanyLabel)
        Me.Controls.Add(Me.CopyrightLabel)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.VersionLabel)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Font = New System.Drawing.Font("华文细黑", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "关于"
        Me.ButtonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
