Namespace Windows7Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBCD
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
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.PartitionPanel = New System.Windows.Forms.Panel
        Me.UpButton = New DevComponents.DotNetBar.ButtonX
        Me.DownButton = New DevComponents.DotNetBar.ButtonX
        Me.RenameButton = New DevComponents.DotNetBar.ButtonX
        Me.AddButton = New DevComponents.DotNetBar.ButtonX
        Me.DeleteButton = New DevComponents.DotNetBar.ButtonX
        Me.RefreshButton = New DevComponents.DotNetBar.ButtonX
        Me.VolumeLabel = New System.Windows.Forms.Label
        Me.PartitionCombo = New System.Windows.Forms.ComboBox
        Me.TimeoutUpDown = New System.Windows.Forms.NumericUpDown
        Me.BootList = New System.Windows.Forms.ListView
        Me.DescriptionHeader = New System.Windows.Forms.ColumnHeader
        Me.PathHeader = New System.Windows.Forms.ColumnHeader
        Me.DescHeader = New System.Windows.Forms.ColumnHeader
        Me.IdHeader = New System.Windows.Forms.ColumnHeader
        Me.PartitionCheck = New System.Windows.Forms.CheckBox
        Me.BootTimeoutLabel = New System.Windows.Forms.Label
        Me.SecondLabel = New System.Windows.Forms.Label
        Me.BackupButton = New DevComponents.DotNetBar.ButtonX
        Me.SaveButton = New DevComponents.DotNetBar.ButtonX
        Me.CloseButton = New DevComponents.DotNetBar.ButtonX
        Me.RestoreButton = New DevComponents.DotNetBar.ButtonX
        Me.PartitionPanel.SuspendLayout()
        CType(Me.TimeoutUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenDialog
        '
        Me.OpenDialog.FileName = "I-BCD.cfg"
        '
        'PartitionPanel
        '
        Me.PartitionPanel.BackColor = System.Drawing.SystemColors.Window
        Me.PartitionPanel.Controls.Add(Me.UpButton)
        Me.PartitionPanel.Controls.Add(Me.DownButton)
        Me.PartitionPanel.Controls.Add(Me.RenameButton)
        Me.PartitionPanel.Controls.Add(Me.AddButton)
        Me.PartitionPanel.Controls.Add(Me.DeleteButton)
        Me.PartitionPanel.Controls.Add(Me.RefreshButton)
        Me.PartitionPanel.Controls.Add(Me.VolumeLabel)
        Me.PartitionPanel.Controls.Add(Me.PartitionCombo)
        Me.PartitionPanel.Controls.Add(Me.TimeoutUpDown)
        Me.PartitionPanel.Controls.Add(Me.BootList)
        Me.PartitionPanel.Controls.Add(Me.PartitionCheck)
        Me.PartitionPanel.Controls.Add(Me.BootTimeoutLabel)
        Me.PartitionPanel.Controls.Add(Me.SecondLabel)
        Me.PartitionPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.PartitionPanel.Location = New System.Drawing.Point(0, 0)
        Me.PartitionPanel.Name = "PartitionPanel"
        Me.PartitionPanel.Size = New System.Drawing.Size(684, 450)
        Me.PartitionPanel.TabIndex = 0
        '
        'UpButton
        '
        Me.UpButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.UpButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.UpButton.Enabled = False
        Me.UpButton.Location = New System.Drawing.Point(278, 325)
        Me.UpButton.Name = "UpButton"
        Me.UpButton.Size = New System.Drawing.Size(77, 29)
        Me.UpButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.UpButton.TabIndex = 2
        Me.UpButton.Text = "上移"
        '
        'DownButton
        '
        Me.DownButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.DownButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.DownButton.Enabled = False
        Me.DownButton.Location = New System.Drawing.Point(357, 325)
        Me.DownButton.Name = "DownButton"
        Me.DownButton.Size = New System.Drawing.Size(77, 29)
        Me.DownButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DownButton.TabIndex = 3
        Me.DownButton.Text = "下移"
        '
        'RenameButton
        '
        Me.RenameButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.RenameButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.RenameButton.Enabled = False
        Me.RenameButton.Location = New System.Drawing.Point(436, 325)
        Me.RenameButton.Name = "RenameButton"
        Me.RenameButton.Size = New System.Drawing.Size(77, 29)
        Me.RenameButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RenameButton.TabIndex = 4
        Me.RenameButton.Text = "重命名"
        '
        'AddButton
        '
        Me.AddButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.AddButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.AddButton.Location = New System.Drawing.Point(515, 325)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(77, 29)
        Me.AddButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.AddButton.TabIndex = 5
        Me.AddButton.Text = "添加"
        '
        'DeleteButton
        '
        Me.DeleteButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.DeleteButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.DeleteButton.Enabled = False
        Me.DeleteButton.Location = New System.Drawing.Point(594, 325)
        Me.DeleteButton.Name = "DeleteButton"
        Me.DeleteButton.Size = New System.Drawing.Size(77, 29)
        Me.DeleteButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DeleteButton.TabIndex = 6
        Me.DeleteButton.Text = "删除"
        '
        'RefreshButton
        '
        Me.RefreshButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.RefreshButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.RefreshButton.Location = New System.Drawing.Point(13, 325)
        Me.RefreshButton.Name = "RefreshButton"
        Me.RefreshButton.Size = New System.Drawing.Size(77, 29)
        Me.RefreshButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RefreshButton.TabIndex = 1
        Me.RefreshButton.Text = "刷新"
        '
        'VolumeLabel
        '
        Me.VolumeLabel.AutoSize = True
        Me.VolumeLabel.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.VolumeLabel.Location = New System.Drawing.Point(331, 376)
        Me.VolumeLabel.Name = "VolumeLabel"
        Me.VolumeLabel.Size = New System.Drawing.Size(0, 17)
        Me.VolumeLabel.TabIndex = 9
        '
        'PartitionCombo
        '
        Me.PartitionCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PartitionCombo.DropDownWidth = 50
        Me.PartitionCombo.Enabled = False
        Me.PartitionCombo.FormattingEnabled = True
        Me.PartitionCombo.Items.AddRange(New Object() {"C:", "D:", "E:", "F:", "G:", "H:", "I:", "J:", "K:", "L:", "M:", "N:", "O:", "P:", "Q:", "R:", "S:", "T:", "U:", "V:", "W:", "X:", "Y:", "Z:"})
        Me.PartitionCombo.Location = New System.Drawing.Point(256, 372)
        Me.PartitionCombo.Name = "PartitionCombo"
        Me.PartitionCombo.Size = New System.Drawing.Size(58, 25)
        Me.PartitionCombo.TabIndex = 8
        '
        'TimeoutUpDown
        '
        Me.TimeoutUpDown.Location = New System.Drawing.Point(214, 409)
        Me.TimeoutUpDown.Name = "TimeoutUpDown"
        Me.TimeoutUpDown.Size = New System.Drawing.Size(60, 24)
        Me.TimeoutUpDown.TabIndex = 11
        Me.TimeoutUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeoutUpDown.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'BootList
        '
        Me.BootList.CheckBoxes = True
        Me.BootList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.DescriptionHeader, Me.PathHeader, Me.DescHeader, Me.IdHeader})
        Me.BootList.FullRowSelect = True
        Me.BootList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.BootList.LabelEdit = True
        Me.BootList.Location = New System.Drawing.Point(12, 9)
        Me.BootList.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BootList.MultiSelect = False
        Me.BootList.Name = "BootList"
        Me.BootList.Size = New System.Drawing.Size(660, 307)
        Me.BootList.TabIndex = 0
        Me.BootList.UseCompatibleStateImageBehavior = False
        Me.BootList.View = System.Windows.Forms.View.Details
        '
        'DescriptionHeader
        '
        Me.DescriptionHeader.Tag = "描述"
        Me.DescriptionHeader.Text = "描述"
        Me.DescriptionHeader.Width = 210
        '
        'PathHeader
        '
        Me.PathHeader.Tag = "路径"
        Me.PathHeader.Text = "路径"
        Me.PathHeader.Width = 280
        '
        'DescHeader
        '
        Me.DescHeader.Tag = "标识"
        Me.DescHeader.Text = "标识"
        Me.DescHeader.Width = 120
        '
        'IdHeader
        '
        Me.IdHeader.Tag = "ID"
        Me.IdHeader.Text = "ID"
        Me.IdHeader.Width = 0
        '
        'PartitionCheck
        '
        Me.PartitionCheck.AutoSize = True
        Me.PartitionCheck.Location = New System.Drawing.Point(21, 374)
        Me.PartitionCheck.Name = "PartitionCheck"
        Me.PartitionCheck.Size = New System.Drawing.Size(229, 21)
        Me.PartitionCheck.TabIndex = 7
        Me.PartitionCheck.Text = "将默认启动项目设定到此分区"
        Me.PartitionCheck.UseVisualStyleBackColor = True
        '
        'BootTimeoutLabel
        '
        Me.BootTimeoutLabel.AutoSize = True
        Me.BootTimeoutLabel.Location = New System.Drawing.Point(22, 412)
        Me.BootTimeoutLabel.Name = "BootTimeoutLabel"
        Me.BootTimeoutLabel.Size = New System.Drawing.Size(188, 17)
        Me.BootTimeoutLabel.TabIndex = 10
        Me.BootTimeoutLabel.Text = "等待系统启动的默认时间："
        '
        'SecondLabel
        '
        Me.SecondLabel.AutoSize = True
        Me.SecondLabel.Location = New System.Drawing.Point(282, 412)
        Me.SecondLabel.Name = "SecondLabel"
        Me.SecondLabel.Size = New System.Drawing.Size(56, 17)
        Me.SecondLabel.TabIndex = 12
        Me.SecondLabel.Text = "Second"
        '
        'BackupButton
        '
        Me.BackupButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BackupButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BackupButton.Location = New System.Drawing.Point(320, 458)
        Me.BackupButton.Name = "BackupButton"
        Me.BackupButton.Size = New System.Drawing.Size(86, 29)
        Me.BackupButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BackupButton.TabIndex = 1
        Me.BackupButton.Text = "备份启动配置"
        '
        'SaveButton
        '
        Me.SaveButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.SaveButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.SaveButton.Location = New System.Drawing.Point(500, 458)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(86, 29)
        Me.SaveButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SaveButton.TabIndex = 3
        Me.SaveButton.Text = "保存启动项"
        '
        'CloseButton
        '
        Me.CloseButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.CloseButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.CloseButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CloseButton.Location = New System.Drawing.Point(590, 458)
        Me.CloseButton.Name = "CloseButton"
        Me.CloseButton.Size = New System.Drawing.Size(86, 29)
        Me.CloseButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.CloseButton.TabIndex = 4
        Me.CloseButton.Text = "取消"
        '
        'RestoreButton
        '
        Me.RestoreButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.RestoreButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.RestoreButton.Location = New System.Drawing.Point(410, 458)
        Me.RestoreButton.Name = "RestoreButton"
        Me.RestoreButton.Size = New System.Drawing.Size(86, 29)
        Me.RestoreButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.RestoreButton.TabIndex = 2
        Me.RestoreButton.Text = "还原启动配置"
        '
        'frmBCD
        '
        Me.AcceptButton = Me.SaveButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.CloseButton
        Me.ClientSize = New System.Drawing.Size(684, 492)
        Me.Controls.Add(Me.BackupButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.CloseButton)
        Me.Controls.Add(Me.RestoreButton)
        Me.Controls.Add(Me.PartitionPanel)
        Me.Font = New System.Drawing.Font("宋体", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBCD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "启动项管理器"
        Me.PartitionPanel.ResumeLayout(False)
        Me.PartitionPanel.PerformLayout()
        CType(Me.TimeoutUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PartitionPanel As System.Windows.Forms.Panel
    Friend WithEvents UpButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DownButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RenameButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents AddButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DeleteButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RefreshButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents VolumeLabel As System.Windows.Forms.Label
    Friend WithEvents PartitionCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TimeoutUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents BootList As System.Windows.Forms.ListView
    Friend WithEvents DescriptionHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PathHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents DescHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents IdHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents PartitionCheck As System.Windows.Forms.CheckBox
    Friend WithEvents BootTimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents SecondLabel As System.Windows.Forms.Label
    Friend WithEvents BackupButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SaveButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CloseButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RestoreButton As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
