Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegister))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpPurchaseSoftware = New System.Windows.Forms.GroupBox
        Me.lbltrial = New System.Windows.Forms.Label
        Me.btnBuyNow = New System.Windows.Forms.Button
        Me.lblUpgrade = New System.Windows.Forms.Label
        Me.grpRegCode = New System.Windows.Forms.GroupBox
        Me.btnActivate = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt4 = New System.Windows.Forms.TextBox
        Me.txt3 = New System.Windows.Forms.TextBox
        Me.txt2 = New System.Windows.Forms.TextBox
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.lblRegCode = New System.Windows.Forms.Label
        Me.lblRegisterDesc = New System.Windows.Forms.Label
        Me.ReflectionLabel1 = New DevComponents.DotNetBar.Controls.ReflectionLabel
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPurchaseSoftware.SuspendLayout()
        Me.grpRegCode.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Purchase Software"
        '
        'ToolTip2
        '
        Me.ToolTip2.IsBalloon = True
        Me.ToolTip2.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip2.ToolTipTitle = "Register Software"
        '
        'grpPurchaseSoftware
        '
        Me.grpPurchaseSoftware.BackColor = System.Drawing.SystemColors.Window
        Me.grpPurchaseSoftware.Controls.Add(Me.lbltrial)
        Me.grpPurchaseSoftware.Controls.Add(Me.btnBuyNow)
        Me.grpPurchaseSoftware.Controls.Add(Me.lblUpgrade)
        Me.grpPurchaseSoftware.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpPurchaseSoftware.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpPurchaseSoftware.Location = New System.Drawing.Point(12, 56)
        Me.grpPurchaseSoftware.Name = "grpPurchaseSoftware"
        Me.grpPurchaseSoftware.Size = New System.Drawing.Size(531, 109)
        Me.grpPurchaseSoftware.TabIndex = 32
        Me.grpPurchaseSoftware.TabStop = False
        Me.grpPurchaseSoftware.Text = "Purchase Software"
        '
        'lbltrial
        '
        Me.lbltrial.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbltrial.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lbltrial.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lbltrial.Location = New System.Drawing.Point(15, 19)
        Me.lbltrial.Name = "lbltrial"
        Me.lbltrial.Size = New System.Drawing.Size(501, 43)
        Me.lbltrial.TabIndex = 18
        Me.lbltrial.Text = "If you have not yet paid the registration fee, you have a 15-Day trial. You can c" & _
            "lick BUY NOW button to make an online secure purchase, you will receive the regi" & _
            "stration code right away!"
        '
        'btnBuyNow
        '
        Me.btnBuyNow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBuyNow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBuyNow.Location = New System.Drawing.Point(423, 70)
        Me.btnBuyNow.Name = "btnBuyNow"
        Me.btnBuyNow.Size = New System.Drawing.Size(92, 25)
        Me.btnBuyNow.TabIndex = 21
        Me.btnBuyNow.Text = "Buy Now"
        '
        'lblUpgrade
        '
        Me.lblUpgrade.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUpgrade.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblUpgrade.Location = New System.Drawing.Point(15, 72)
        Me.lblUpgrade.Name = "lblUpgrade"
        Me.lblUpgrade.Size = New System.Drawing.Size(400, 31)
        Me.lblUpgrade.TabIndex = 25
        Me.lblUpgrade.Text = "Upgrades will be FREE for registered users for two years upon registration."
        '
        'grpRegCode
        '
        Me.grpRegCode.BackColor = System.Drawing.SystemColors.Window
        Me.grpRegCode.Controls.Add(Me.btnActivate)
        Me.grpRegCode.Controls.Add(Me.Label8)
        Me.grpRegCode.Controls.Add(Me.Label7)
        Me.grpRegCode.Controls.Add(Me.Label1)
        Me.grpRegCode.Controls.Add(Me.txt4)
        Me.grpRegCode.Controls.Add(Me.txt3)
        Me.grpRegCode.Controls.Add(Me.txt2)
        Me.grpRegCode.Controls.Add(Me.txt1)
        Me.grpRegCode.Controls.Add(Me.txtUserName)
        Me.grpRegCode.Controls.Add(Me.lblName)
        Me.grpRegCode.Controls.Add(Me.lblRegCode)
        Me.grpRegCode.Controls.Add(Me.lblRegisterDesc)
        Me.grpRegCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpRegCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grpRegCode.Location = New System.Drawing.Point(12, 178)
        Me.grpRegCode.Name = "grpRegCode"
        Me.grpRegCode.Size = New System.Drawing.Size(531, 186)
        Me.grpRegCode.TabIndex = 31
        Me.grpRegCode.TabStop = False
        Me.grpRegCode.Text = "Enter your Name and Registration Code"
        '
        'btnActivate
        '
        Me.btnActivate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnActivate.Enabled = False
        Me.btnActivate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnActivate.Location = New System.Drawing.Point(423, 96)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(92, 25)
        Me.btnActivate.TabIndex = 30
        Me.btnActivate.Text = "Activate"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(381, 154)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 15)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "-"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(295, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 15)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(213, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(12, 15)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "-"
        '
        'txt4
        '
        Me.txt4.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt4.Location = New System.Drawing.Point(399, 148)
        Me.txt4.MaxLength = 5
        Me.txt4.Name = "txt4"
        Me.txt4.Size = New System.Drawing.Size(63, 23)
        Me.txt4.TabIndex = 25
        '
        'txt3
        '
        Me.txt3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt3.Location = New System.Drawing.Point(314, 148)
        Me.txt3.MaxLength = 5
        Me.txt3.Name = "txt3"
        Me.txt3.Size = New System.Drawing.Size(62, 23)
        Me.txt3.TabIndex = 24
        '
        'txt2
        '
        Me.txt2.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt2.Location = New System.Drawing.Point(229, 148)
        Me.txt2.MaxLength = 5
        Me.txt2.Name = "txt2"
        Me.txt2.Size = New System.Drawing.Size(62, 23)
        Me.txt2.TabIndex = 23
        '
        'txt1
        '
        Me.txt1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt1.Location = New System.Drawing.Point(144, 148)
        Me.txt1.MaxLength = 5
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(62, 23)
        Me.txt1.TabIndex = 22
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(144, 98)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(201, 23)
        Me.txtUserName.TabIndex = 0
        '
        'lblName
        '
        Me.lblName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblName.Location = New System.Drawing.Point(19, 100)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(117, 15)
        Me.lblName.TabIndex = 9
        Me.lblName.Text = "Your Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegCode
        '
        Me.lblRegCode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegCode.Location = New System.Drawing.Point(19, 150)
        Me.lblRegCode.Name = "lblRegCode"
        Me.lblRegCode.Size = New System.Drawing.Size(117, 15)
        Me.lblRegCode.TabIndex = 19
        Me.lblRegCode.Text = "Registration Code"
        Me.lblRegCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRegisterDesc
        '
        Me.lblRegisterDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegisterDesc.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.lblRegisterDesc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRegisterDesc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblRegisterDesc.Location = New System.Drawing.Point(15, 29)
        Me.lblRegisterDesc.Name = "lblRegisterDesc"
        Me.lblRegisterDesc.Size = New System.Drawing.Size(501, 59)
        Me.lblRegisterDesc.TabIndex = 24
        Me.lblRegisterDesc.Text = "If you paid the registration fee and received a registration code from an authori" & _
            "zed reseller or company, please enter your name and registration code here EXACT" & _
            "LY as they appear in the instructions."
        '
        'ReflectionLabel1
        '
        Me.ReflectionLabel1.BackgroundStyle.Class = ""
        Me.ReflectionLabel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionLabel1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReflectionLabel1.Location = New System.Drawing.Point(150, 5)
        Me.ReflectionLabel1.Name = "ReflectionLabel1"
        Me.ReflectionLabel1.Size = New System.Drawing.Size(280, 44)
        Me.ReflectionLabel1.TabIndex = 0
        Me.ReflectionLabel1.Text = "<b><font size=""+4""><font color=""#FFFFFF""><i>Thank you for your support</i></fon" & _
            "t></font></b>"
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.PictureBox1)
        Me.PanelEx3.Controls.Add(Me.ReflectionLabel1)
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(554, 54)
        '
        '
        '
        Me.PanelEx3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.PanelEx3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.Style.MarginLeft = 8
        Me.PanelEx3.TabIndex = 35
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 372)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(554, 25)
        Me.Panel1.TabIndex = 36
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(371, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(178, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Quanoren Copyright 2009 - 2012"
        '
        'frmRegister
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(554, 397)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.grpPurchaseSoftware)
        Me.Controls.Add(Me.grpRegCode)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPurchaseSoftware.ResumeLayout(False)
        Me.grpRegCode.ResumeLayout(False)
        Me.grpRegCode.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPurchaseSoftware As System.Windows.Forms.GroupBox
    Friend WithEvents lbltrial As System.Windows.Forms.Label
    Friend WithEvents btnBuyNow As System.Windows.Forms.Button
    Friend WithEvents lblUpgrade As System.Windows.Forms.Label
    Friend WithEvents grpRegCode As System.Windows.Forms.GroupBox
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt4 As System.Windows.Forms.TextBox
    Friend WithEvents txt3 As System.Windows.Forms.TextBox
    Friend WithEvents txt2 As System.Windows.Forms.TextBox
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblRegCode As System.Windows.Forms.Label
    Friend WithEvents lblRegisterDesc As System.Windows.Forms.Label
    Friend WithEvents ReflectionLabel1 As DevComponents.DotNetBar.Controls.ReflectionLabel
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
End Class
End Namespace
