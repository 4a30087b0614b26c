Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.lblRegister = New System.Windows.Forms.Label()
        Me.lnkSupport = New System.Windows.Forms.LinkLabel()
        Me.lnkSuggestion = New System.Windows.Forms.LinkLabel()
        Me.llHttp = New System.Windows.Forms.LinkLabel()
        Me.lblHttp = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRegister
        '
        Me.lblRegister.AutoSize = True
        Me.lblRegister.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegister.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRegister.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRegister.Location = New System.Drawing.Point(125, 229)
        Me.lblRegister.Name = "lblRegister"
        Me.lblRegister.Size = New System.Drawing.Size(49, 15)
        Me.lblRegister.TabIndex = 44
        Me.lblRegister.Text = "Register"
        '
        'lnkSupport
        '
        Me.lnkSupport.AutoSize = True
        Me.lnkSupport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSupport.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.lnkSupport.Location = New System.Drawing.Point(214, 163)
        Me.lnkSupport.Name = "lnkSupport"
        Me.lnkSupport.Size = New System.Drawing.Size(0, 15)
        Me.lnkSupport.TabIndex = 43
        '
        'lnkSuggestion
        '
        Me.lnkSuggestion.AutoSize = True
        Me.lnkSuggestion.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkSuggestion.Location = New System.Drawing.Point(214, 189)
        Me.lnkSuggestion.Name = "lnkSuggestion"
        Me.lnkSuggestion.Size = New System.Drawing.Size(0, 15)
        Me.lnkSuggestion.TabIndex = 42
        '
        'llHttp
        '
        Me.llHttp.AutoSize = True
        Me.llHttp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.llHttp.Location = New System.Drawing.Point(214, 133)
        Me.llHttp.Name = "llHttp"
        Me.llHttp.Size = New System.Drawing.Size(0, 15)
        Me.llHttp.TabIndex = 41
        '
        'lblHttp
        '
        Me.lblHttp.AutoSize = True
        Me.lblHttp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblHttp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHttp.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHttp.Location = New System.Drawing.Point(125, 134)
        Me.lblHttp.Name = "lblHttp"
        Me.lblHttp.Size = New System.Drawing.Size(69, 15)
        Me.lblHttp.TabIndex = 40
        Me.lblHttp.Text = "Home Page"
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEmail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEmail.Location = New System.Drawing.Point(125, 164)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(39, 15)
        Me.lblEmail.TabIndex = 39
        Me.lblEmail.Text = "Email:"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCompany.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompany.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCompany.Location = New System.Drawing.Point(125, 104)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(55, 15)
        Me.lblCompany.TabIndex = 38
        Me.lblCompany.Text = "Producer"
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyright.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCopyright.Location = New System.Drawing.Point(125, 74)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(60, 15)
        Me.lblCopyright.TabIndex = 36
        Me.lblCopyright.Text = "Copyright"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(125, 44)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(67, 15)
        Me.lblDescription.TabIndex = 35
        Me.lblDescription.Text = "Description"
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVersion.Location = New System.Drawing.Point(125, 14)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(46, 15)
        Me.lblVersion.TabIndex = 34
        Me.lblVersion.Text = "Version"
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(95, 302)
        Me.Panel2.TabIndex = 46
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(95, 264)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(407, 38)
        Me.Panel1.TabIndex = 47
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Location = New System.Drawing.Point(310, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 27)
        Me.btnOK.TabIndex = 39
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(502, 302)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.lblRegister)
        Me.Controls.Add(Me.lnkSupport)
        Me.Controls.Add(Me.lnkSuggestion)
        Me.Controls.Add(Me.llHttp)
        Me.Controls.Add(Me.lblHttp)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblVersion)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblRegister As System.Windows.Forms.Label
    Friend WithEvents lnkSupport As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkSuggestion As System.Windows.Forms.LinkLabel
    Friend WithEvents llHttp As System.Windows.Forms.LinkLabel
    Friend WithEvents lblHttp As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblVersion As System.Windows.Forms.Label
End Class
End Namespace
