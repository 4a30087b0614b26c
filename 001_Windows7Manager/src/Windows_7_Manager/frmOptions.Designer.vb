Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtNewPwd = New System.Windows.Forms.TextBox
        Me.txtNewPwdAgain = New System.Windows.Forms.TextBox
        Me.lblNewPWD = New System.Windows.Forms.Label
        Me.lblConfirmPWD = New System.Windows.Forms.Label
        Me.lblOldPWD = New System.Windows.Forms.Label
        Me.txtOldPwd = New System.Windows.Forms.TextBox
        Me.grbOldPwd = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkMinToTray = New System.Windows.Forms.CheckBox
        Me.chkDisableStartupLiveUpdate = New System.Windows.Forms.CheckBox
        Me.cboColorSchemesType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnRestoreColorSchemeType = New System.Windows.Forms.Button
        Me.grbOldPwd.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.[Error]
        '
        'txtNewPwd
        '
        Me.txtNewPwd.Location = New System.Drawing.Point(162, 73)
        Me.txtNewPwd.Name = "txtNewPwd"
        Me.txtNewPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPwd.Size = New System.Drawing.Size(256, 23)
        Me.txtNewPwd.TabIndex = 4
        Me.txtNewPwd.UseSystemPasswordChar = True
        '
        'txtNewPwdAgain
        '
        Me.txtNewPwdAgain.Location = New System.Drawing.Point(162, 115)
        Me.txtNewPwdAgain.Name = "txtNewPwdAgain"
        Me.txtNewPwdAgain.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPwdAgain.Size = New System.Drawing.Size(256, 23)
        Me.txtNewPwdAgain.TabIndex = 5
        Me.txtNewPwdAgain.UseSystemPasswordChar = True
        '
        'lblNewPWD
        '
        Me.lblNewPWD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNewPWD.Location = New System.Drawing.Point(10, 77)
        Me.lblNewPWD.Name = "lblNewPWD"
        Me.lblNewPWD.Size = New System.Drawing.Size(143, 15)
        Me.lblNewPWD.TabIndex = 0
        Me.lblNewPWD.Text = "New Password"
        Me.lblNewPWD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblConfirmPWD
        '
        Me.lblConfirmPWD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblConfirmPWD.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConfirmPWD.Location = New System.Drawing.Point(10, 118)
        Me.lblConfirmPWD.Name = "lblConfirmPWD"
        Me.lblConfirmPWD.Size = New System.Drawing.Size(143, 15)
        Me.lblConfirmPWD.TabIndex = 1
        Me.lblConfirmPWD.Text = "Confirm New Password"
        Me.lblConfirmPWD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblOldPWD
        '
        Me.lblOldPWD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblOldPWD.Location = New System.Drawing.Point(10, 34)
        Me.lblOldPWD.Name = "lblOldPWD"
        Me.lblOldPWD.Size = New System.Drawing.Size(143, 15)
        Me.lblOldPWD.TabIndex = 0
        Me.lblOldPWD.Text = "Old Password"
        Me.lblOldPWD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtOldPwd
        '
        Me.txtOldPwd.Location = New System.Drawing.Point(162, 31)
        Me.txtOldPwd.Name = "txtOldPwd"
        Me.txtOldPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtOldPwd.Size = New System.Drawing.Size(256, 23)
        Me.txtOldPwd.TabIndex = 1
        Me.txtOldPwd.UseSystemPasswordChar = True
        '
        'grbOldPwd
        '
        Me.grbOldPwd.Controls.Add(Me.btnOK)
        Me.grbOldPwd.Controls.Add(Me.txtOldPwd)
        Me.grbOldPwd.Controls.Add(Me.lblOldPWD)
        Me.grbOldPwd.Controls.Add(Me.lblConfirmPWD)
        Me.grbOldPwd.Controls.Add(Me.lblNewPWD)
        Me.grbOldPwd.Controls.Add(Me.txtNewPwdAgain)
        Me.grbOldPwd.Controls.Add(Me.txtNewPwd)
        Me.grbOldPwd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbOldPwd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grbOldPwd.Location = New System.Drawing.Point(17, 12)
        Me.grbOldPwd.Name = "grbOldPwd"
        Me.grbOldPwd.Size = New System.Drawing.Size(555, 151)
        Me.grbOldPwd.TabIndex = 35
        Me.grbOldPwd.TabStop = False
        Me.grbOldPwd.Text = "Set/Change Password To Restrict Unauthorized Users From Using This Software"
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Location = New System.Drawing.Point(445, 111)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(91, 27)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'chkMinToTray
        '
        Me.chkMinToTray.AutoSize = True
        Me.chkMinToTray.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMinToTray.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMinToTray.Location = New System.Drawing.Point(17, 285)
        Me.chkMinToTray.Name = "chkMinToTray"
        Me.chkMinToTray.Size = New System.Drawing.Size(287, 20)
        Me.chkMinToTray.TabIndex = 36
        Me.chkMinToTray.Text = "Minimize to system tray when minimize window"
        '
        'chkDisableStartupLiveUpdate
        '
        Me.chkDisableStartupLiveUpdate.AutoSize = True
        Me.chkDisableStartupLiveUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDisableStartupLiveUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisableStartupLiveUpdate.Location = New System.Drawing.Point(17, 312)
        Me.chkDisableStartupLiveUpdate.Name = "chkDisableStartupLiveUpdate"
        Me.chkDisableStartupLiveUpdate.Size = New System.Drawing.Size(313, 20)
        Me.chkDisableStartupLiveUpdate.TabIndex = 38
        Me.chkDisableStartupLiveUpdate.Text = "Disable checking updates automatically when startup"
        '
        'cboColorSchemesType
        '
        Me.cboColorSchemesType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboColorSchemesType.Location = New System.Drawing.Point(29, 59)
        Me.cboColorSchemesType.Name = "cboColorSchemesType"
        Me.cboColorSchemesType.Size = New System.Drawing.Size(249, 23)
        Me.cboColorSchemesType.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(31, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Please choose a color scheme type"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRestoreColorSchemeType)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cboColorSchemesType)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(15, 174)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(559, 100)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Color Scheme Type"
        '
        'btnRestoreColorSchemeType
        '
        Me.btnRestoreColorSchemeType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestoreColorSchemeType.Location = New System.Drawing.Point(445, 59)
        Me.btnRestoreColorSchemeType.Name = "btnRestoreColorSchemeType"
        Me.btnRestoreColorSchemeType.Size = New System.Drawing.Size(91, 27)
        Me.btnRestoreColorSchemeType.TabIndex = 17
        Me.btnRestoreColorSchemeType.Text = "Restore"
        Me.btnRestoreColorSchemeType.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkDisableStartupLiveUpdate)
        Me.Controls.Add(Me.chkMinToTray)
        Me.Controls.Add(Me.grbOldPwd)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.grbOldPwd.ResumeLayout(False)
        Me.grbOldPwd.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnRestoreColorSchemeType As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtNewPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtNewPwdAgain As System.Windows.Forms.TextBox
    Friend WithEvents lblNewPWD As System.Windows.Forms.Label
    Friend WithEvents lblConfirmPWD As System.Windows.Forms.Label
    Friend WithEvents lblOldPWD As System.Windows.Forms.Label
    Friend WithEvents txtOldPwd As System.Windows.Forms.TextBox
    Friend WithEvents grbOldPwd As System.Windows.Forms.GroupBox
    Friend WithEvents chkMinToTray As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableStartupLiveUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents cboColorSchemesType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

End Class
End Namespace
