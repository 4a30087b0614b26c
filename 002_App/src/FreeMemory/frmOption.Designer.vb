Namespace FreeMemory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOption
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
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelOptionButton = New System.Windows.Forms.Button()
        Me.DefaultButton = New System.Windows.Forms.Button()
        Me.PercentSignLabel = New System.Windows.Forms.Label()
        Me.AutoStartupCheckBox = New System.Windows.Forms.CheckBox()
        Me.AutoCleanGroupBox = New System.Windows.Forms.GroupBox()
        Me.AutoCleanCheckBox = New System.Windows.Forms.CheckBox()
        Me.CleanPromptLabel = New System.Windows.Forms.Label()
        Me.SecondsLabel = New System.Windows.Forms.Label()
        Me.AutoCleanSecondsUpDown = New System.Windows.Forms.NumericUpDown()
        Me.CleanPercentLabel = New System.Windows.Forms.Label()
        Me.StopCleanOnBusyCheckBox = New System.Windows.Forms.CheckBox()
        Me.EmptyClipboardCheckBox = New System.Windows.Forms.CheckBox()
        Me.CleanPercentUpDown = New System.Windows.Forms.NumericUpDown()
        Me.BottomPanel = New System.Windows.Forms.Panel()
        Me.AutoCleanGroupBox.SuspendLayout()
        CType(Me.AutoCleanSecondsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CleanPercentUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BottomPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(291, 5)
        Me.OkButton.Name = "btnOK"
        Me.OkButton.Size = New System.Drawing.Size(78, 29)
        Me.OkButton.TabIndex = 71
        Me.OkButton.Text = "确定(&O)"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'CancelOptionButton
        '
        Me.CancelOptionButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelOptionButton.Location = New System.Drawing.Point(369, 5)
        Me.CancelOptionButton.Name = "btnCancel"
        Me.CancelOptionButton.Size = New System.Drawing.Size(78, 29)
        Me.CancelOptionButton.TabIndex = 72
        Me.CancelOptionButton.Text = "取消(&C)"
        Me.CancelOptionButton.UseVisualStyleBackColor = True
        '
        'DefaultButton
        '
        Me.DefaultButton.Location = New System.Drawing.Point(213, 5)
        Me.DefaultButton.Name = "btnDefault"
        Me.DefaultButton.Size = New System.Drawing.Size(78, 29)
        Me.DefaultButton.TabIndex = 73
        Me.DefaultButton.Text = "恢复默认(&E)"
        Me.DefaultButton.UseVisualStyleBackColor = True
        '
        'PercentSignLabel
        '
        Me.PercentSignLabel.AutoSize = True
        Me.PercentSignLabel.Location = New System.Drawing.Point(325, 124)
        Me.PercentSignLabel.Name = "Label1"
        Me.PercentSignLabel.Size = New System.Drawing.Size(19, 17)
        Me.PercentSignLabel.TabIndex = 83
        Me.PercentSignLabel.Text = "秒"
        '
        'AutoStartupCheckBox
        '
        Me.AutoStartupCheckBox.AutoSize = True
        Me.AutoStartupCheckBox.BackColor = System.Drawing.SystemColors.Window
        Me.AutoStartupCheckBox.Checked = True
        Me.AutoStartupCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoStartupCheckBox.Location = New System.Drawing.Point(26, 15)
        Me.AutoStartupCheckBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.AutoStartupCheckBox.Name = "chkAutoStartup"
        Me.AutoStartupCheckBox.Size = New System.Drawing.Size(153, 21)
        Me.AutoStartupCheckBox.TabIndex = 82
        Me.AutoStartupCheckBox.Text = "Windows 登录时自动运行"
        Me.AutoStartupCheckBox.UseVisualStyleBackColor = True
        '
        'AutoCleanGroupBox
        '
        Me.AutoCleanGroupBox.Controls.Add(Me.AutoCleanCheckBox)
        Me.AutoCleanGroupBox.Controls.Add(Me.CleanPromptLabel)
        Me.AutoCleanGroupBox.Controls.Add(Me.SecondsLabel)
        Me.AutoCleanGroupBox.Controls.Add(Me.AutoCleanSecondsUpDown)
        Me.AutoCleanGroupBox.Location = New System.Drawing.Point(15, 176)
        Me.AutoCleanGroupBox.Name = "GroupBox2"
        Me.AutoCleanGroupBox.Size = New System.Drawing.Size(424, 73)
        Me.AutoCleanGroupBox.TabIndex = 81
        Me.AutoCleanGroupBox.TabStop = False
        '
        'AutoCleanCheckBox
        '
        Me.AutoCleanCheckBox.AutoSize = True
        Me.AutoCleanCheckBox.BackColor = System.Drawing.SystemColors.Window
        Me.AutoCleanCheckBox.Checked = True
        Me.AutoCleanCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoCleanCheckBox.Location = New System.Drawing.Point(17, -2)
        Me.AutoCleanCheckBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.AutoCleanCheckBox.Name = "chkAutoClean"
        Me.AutoCleanCheckBox.Size = New System.Drawing.Size(177, 21)
        Me.AutoCleanCheckBox.TabIndex = 74
        Me.AutoCleanCheckBox.Text = "启用定时自动清理(秒)"
        Me.AutoCleanCheckBox.UseVisualStyleBackColor = True
        '
        'CleanPromptLabel
        '
        Me.CleanPromptLabel.AutoSize = True
        Me.CleanPromptLabel.Location = New System.Drawing.Point(14, 36)
        Me.CleanPromptLabel.Name = "Label4"
        Me.CleanPromptLabel.Size = New System.Drawing.Size(211, 17)
        Me.CleanPromptLabel.TabIndex = 73
        Me.CleanPromptLabel.Text = "定时自动清理内存间隔时间设置"
        '
        'SecondsLabel
        '
        Me.SecondsLabel.AutoSize = True
        Me.SecondsLabel.Location = New System.Drawing.Point(304, 36)
        Me.SecondsLabel.Name = "Label3"
        Me.SecondsLabel.Size = New System.Drawing.Size(50, 17)
        Me.SecondsLabel.TabIndex = 71
        Me.SecondsLabel.Text = "(10-300)"
        '
        'AutoCleanSecondsUpDown
        '
        Me.AutoCleanSecondsUpDown.BackColor = System.Drawing.Color.White
        Me.AutoCleanSecondsUpDown.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.AutoCleanSecondsUpDown.Location = New System.Drawing.Point(230, 34)
        Me.AutoCleanSecondsUpDown.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.AutoCleanSecondsUpDown.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.AutoCleanSecondsUpDown.Name = "nudAutoCleanSecond"
        Me.AutoCleanSecondsUpDown.ReadOnly = True
        Me.AutoCleanSecondsUpDown.Size = New System.Drawing.Size(70, 24)
        Me.AutoCleanSecondsUpDown.TabIndex = 72
        Me.AutoCleanSecondsUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AutoCleanSecondsUpDown.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'CleanPercentLabel
        '
        Me.CleanPercentLabel.AutoSize = True
        Me.CleanPercentLabel.Location = New System.Drawing.Point(26, 124)
        Me.CleanPercentLabel.Name = "Label2"
        Me.CleanPercentLabel.Size = New System.Drawing.Size(237, 17)
        Me.CleanPercentLabel.TabIndex = 80
        Me.CleanPercentLabel.Text = "自动清理时只要占用内存超过(5-60)%"
        '
        'StopCleanOnBusyCheckBox
        '
        Me.StopCleanOnBusyCheckBox.AutoSize = True
        Me.StopCleanOnBusyCheckBox.BackColor = System.Drawing.SystemColors.Window
        Me.StopCleanOnBusyCheckBox.Checked = True
        Me.StopCleanOnBusyCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StopCleanOnBusyCheckBox.Location = New System.Drawing.Point(26, 51)
        Me.StopCleanOnBusyCheckBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.StopCleanOnBusyCheckBox.Name = "chkStopCleanWithCPUBusy"
        Me.StopCleanOnBusyCheckBox.Size = New System.Drawing.Size(233, 21)
        Me.StopCleanOnBusyCheckBox.TabIndex = 78
        Me.StopCleanOnBusyCheckBox.Text = "CPU 繁忙时停止清理可以改善系统效率"
        Me.StopCleanOnBusyCheckBox.UseVisualStyleBackColor = True
        '
        'EmptyClipboardCheckBox
        '
        Me.EmptyClipboardCheckBox.AutoSize = True
        Me.EmptyClipboardCheckBox.BackColor = System.Drawing.SystemColors.Window
        Me.EmptyClipboardCheckBox.Checked = True
        Me.EmptyClipboardCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EmptyClipboardCheckBox.Location = New System.Drawing.Point(26, 87)
        Me.EmptyClipboardCheckBox.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.EmptyClipboardCheckBox.Name = "chkEmptyClipboard"
        Me.EmptyClipboardCheckBox.Size = New System.Drawing.Size(257, 21)
        Me.EmptyClipboardCheckBox.TabIndex = 77
        Me.EmptyClipboardCheckBox.Text = "清空系统剪贴板(不影响 Windows 系统功能)"
        Me.EmptyClipboardCheckBox.UseVisualStyleBackColor = True
        '
        'CleanPercentUpDown
        '
        Me.CleanPercentUpDown.BackColor = System.Drawing.Color.White
        Me.CleanPercentUpDown.Location = New System.Drawing.Point(269, 121)
        Me.CleanPercentUpDown.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.CleanPercentUpDown.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.CleanPercentUpDown.Name = "nudCleanPercent"
        Me.CleanPercentUpDown.ReadOnly = True
        Me.CleanPercentUpDown.Size = New System.Drawing.Size(50, 24)
        Me.CleanPercentUpDown.TabIndex = 79
        Me.CleanPercentUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CleanPercentUpDown.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'BottomPanel
        '
        Me.BottomPanel.BackColor = System.Drawing.SystemColors.Control
        Me.BottomPanel.Controls.Add(Me.CancelOptionButton)
        Me.BottomPanel.Controls.Add(Me.OkButton)
        Me.BottomPanel.Controls.Add(Me.DefaultButton)
        Me.BottomPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomPanel.Location = New System.Drawing.Point(0, 267)
        Me.BottomPanel.Name = "Panel1"
        Me.BottomPanel.Size = New System.Drawing.Size(454, 40)
        Me.BottomPanel.TabIndex = 84
        '
        'frmOption
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.CancelOptionButton
        Me.ClientSize = New System.Drawing.Size(454, 307)
        Me.Controls.Add(Me.BottomPanel)
        Me.Controls.Add(Me.PercentSignLabel)
        Me.Controls.Add(Me.AutoStartupCheckBox)
        Me.Controls.Add(Me.AutoCleanGroupBox)
        Me.Controls.Add(Me.CleanPercentLabel)
        Me.Controls.Add(Me.StopCleanOnBusyCheckBox)
        Me.Controls.Add(Me.EmptyClipboardCheckBox)
        Me.Controls.Add(Me.CleanPercentUpDown)
        Me.Font = New System.Drawing.Font("微软雅黑", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOption"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "选项"
        Me.AutoCleanGroupBox.ResumeLayout(False)
        Me.AutoCleanGroupBox.PerformLayout()
        CType(Me.AutoCleanSecondsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CleanPercentUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BottomPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelOptionButton As System.Windows.Forms.Button
    Friend WithEvents DefaultButton As System.Windows.Forms.Button
    Friend WithEvents PercentSignLabel As System.Windows.Forms.Label
    Friend WithEvents AutoStartupCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AutoCleanGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AutoCleanCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CleanPromptLabel As System.Windows.Forms.Label
    Friend WithEvents SecondsLabel As System.Windows.Forms.Label
    Friend WithEvents AutoCleanSecondsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents CleanPercentLabel As System.Windows.Forms.Label
    Friend WithEvents StopCleanOnBusyCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EmptyClipboardCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CleanPercentUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents BottomPanel As System.Windows.Forms.Panel
End Class
End Namespace
