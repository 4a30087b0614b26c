Namespace Windows7Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTry))
        Me.BalloonTip1 = New DevComponents.DotNetBar.BalloonTip()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnXBuyNow = New DevComponents.DotNetBar.ButtonX()
        Me.BtnXTryIt = New DevComponents.DotNetBar.ButtonX()
        Me.LblRemainDay = New System.Windows.Forms.Label()
        Me.LnkSupport = New System.Windows.Forms.LinkLabel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblTrialDay = New System.Windows.Forms.Label()
        Me.LnkContact = New System.Windows.Forms.LinkLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 500
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.BtnXBuyNow)
        Me.Panel1.Controls.Add(Me.BtnXTryIt)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 196)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(373, 41)
        Me.Panel1.TabIndex = 61
        '
        'BtnXBuyNow
        '
        Me.BtnXBuyNow.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnXBuyNow.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnXBuyNow.Location = New System.Drawing.Point(218, 6)
        Me.BtnXBuyNow.Name = "btnXBuyNow"
        Me.BtnXBuyNow.Size = New System.Drawing.Size(148, 29)
        Me.BtnXBuyNow.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnXBuyNow.TabIndex = 45
        Me.BtnXBuyNow.Text = "Buy Now |"
        '
        'BtnXTryIt
        '
        Me.BtnXTryIt.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnXTryIt.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.BtnXTryIt.Enabled = False
        Me.BtnXTryIt.Location = New System.Drawing.Point(64, 6)
        Me.BtnXTryIt.Name = "btnXTryIt"
        Me.BtnXTryIt.Size = New System.Drawing.Size(148, 29)
        Me.BtnXTryIt.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnXTryIt.TabIndex = 44
        Me.BtnXTryIt.Text = "Try It"
        '
        'LblRemainDay
        '
        Me.LblRemainDay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblRemainDay.BackColor = System.Drawing.Color.Transparent
        Me.LblRemainDay.Location = New System.Drawing.Point(8, 48)
        Me.LblRemainDay.Name = "lblRemainDay"
        Me.LblRemainDay.Size = New System.Drawing.Size(357, 40)
        Me.LblRemainDay.TabIndex = 54
        Me.LblRemainDay.Text = "lblRemainDay"
        Me.LblRemainDay.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'LnkSupport
        '
        Me.LnkSupport.AutoSize = True
        Me.LnkSupport.BackColor = System.Drawing.Color.Transparent
        Me.LnkSupport.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LnkSupport.LinkColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LnkSupport.Location = New System.Drawing.Point(128, 162)
        Me.LnkSupport.Name = "lnkSupport"
        Me.LnkSupport.Size = New System.Drawing.Size(0, 17)
        Me.LnkSupport.TabIndex = 60
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(18, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(15, 17)
        Me.Label2.TabIndex = 57
        Me.Label2.Text = "0"
        '
        'LblTrialDay
        '
        Me.LblTrialDay.AutoSize = True
        Me.LblTrialDay.BackColor = System.Drawing.Color.Transparent
        Me.LblTrialDay.Location = New System.Drawing.Point(339, 91)
        Me.LblTrialDay.Name = "lblTrialDay"
        Me.LblTrialDay.Size = New System.Drawing.Size(22, 17)
        Me.LblTrialDay.TabIndex = 58
        Me.LblTrialDay.Text = "15"
        '
        'LnkContact
        '
        Me.LnkContact.AutoSize = True
        Me.LnkContact.BackColor = System.Drawing.Color.Transparent
        Me.LnkContact.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LnkContact.LinkColor = System.Drawing.SystemColors.ControlDarkDark
        Me.LnkContact.Location = New System.Drawing.Point(128, 130)
        Me.LnkContact.Name = "lnkContact"
        Me.LnkContact.Size = New System.Drawing.Size(0, 17)
        Me.LnkContact.TabIndex = 55
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(39, 93)
        Me.ProgressBar1.Maximum = 15
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(294, 15)
        Me.ProgressBar1.TabIndex = 56
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(85, 138)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 59
        Me.PictureBox1.TabStop = False
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.PictureBox2)
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(373, 40)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 62
        Me.PanelEx1.Text = "Windows® 7 Manager"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(7, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'frmTry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(373, 237)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.LnkContact)
        Me.Controls.Add(Me.LblTrialDay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LnkSupport)
        Me.Controls.Add(Me.LblRemainDay)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BalloonTip1 As DevComponents.DotNetBar.BalloonTip
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LblRemainDay As System.Windows.Forms.Label
    Friend WithEvents LnkSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblTrialDay As System.Windows.Forms.Label
    Friend WithEvents LnkContact As System.Windows.Forms.LinkLabel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnXBuyNow As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnXTryIt As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
End Namespace
