Namespace Windows7Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWiFiManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWiFiManager))
        Me.livWiFiProfilesManager = New System.Windows.Forms.ListView()
        Me.chSSID = New System.Windows.Forms.ColumnHeader()
        Me.chConnectonMode = New System.Windows.Forms.ColumnHeader()
        Me.chAuthentication = New System.Windows.Forms.ColumnHeader()
        Me.chKey = New System.Windows.Forms.ColumnHeader()
        Me.chStatus = New System.Windows.Forms.ColumnHeader()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnDetails = New System.Windows.Forms.Button()
        Me.btnManualConnect = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.btnDown = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'livWiFiProfilesManager
        '
        Me.livWiFiProfilesManager.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chSSID, Me.chConnectonMode, Me.chAuthentication, Me.chKey, Me.chStatus})
        Me.livWiFiProfilesManager.FullRowSelect = True
        Me.livWiFiProfilesManager.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.livWiFiProfilesManager.Location = New System.Drawing.Point(8, 72)
        Me.livWiFiProfilesManager.MultiSelect = False
        Me.livWiFiProfilesManager.Name = "livWiFiProfilesManager"
        Me.livWiFiProfilesManager.Size = New System.Drawing.Size(619, 379)
        Me.livWiFiProfilesManager.TabIndex = 9
        Me.livWiFiProfilesManager.UseCompatibleStateImageBehavior = False
        Me.livWiFiProfilesManager.View = System.Windows.Forms.View.Details
        '
        'chSSID
        '
        Me.chSSID.Text = "SSID"
        Me.chSSID.Width = 140
        '
        'chConnectonMode
        '
        Me.chConnectonMode.Text = "Connection Mode"
        Me.chConnectonMode.Width = 120
        '
        'chAuthentication
        '
        Me.chAuthentication.Text = "Authentication"
        Me.chAuthentication.Width = 100
        '
        'chKey
        '
        Me.chKey.Text = "Key"
        Me.chKey.Width = 120
        '
        'chStatus
        '
        Me.chStatus.Text = "Status"
        Me.chStatus.Width = 100
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(316, 458)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(77, 29)
        Me.btnRefresh.TabIndex = 16
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnDetails
        '
        Me.btnDetails.Location = New System.Drawing.Point(394, 458)
        Me.btnDetails.Name = "btnDetails"
        Me.btnDetails.Size = New System.Drawing.Size(77, 29)
        Me.btnDetails.TabIndex = 15
        Me.btnDetails.Text = "Details"
        Me.btnDetails.UseVisualStyleBackColor = True
        '
        'btnManualConnect
        '
        Me.btnManualConnect.Location = New System.Drawing.Point(472, 458)
        Me.btnManualConnect.Name = "btnManualConnect"
        Me.btnManualConnect.Size = New System.Drawing.Size(77, 29)
        Me.btnManualConnect.TabIndex = 14
        Me.btnManualConnect.Text = "Connect"
        Me.btnManualConnect.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(550, 458)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(77, 29)
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(78, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(541, 55)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'Timer1
        '
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'btnUp
        '
        Me.btnUp.Location = New System.Drawing.Point(160, 458)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(77, 29)
        Me.btnUp.TabIndex = 19
        Me.btnUp.Text = "Up"
        Me.btnUp.UseVisualStyleBackColor = True
        '
        'btnDown
        '
        Me.btnDown.Location = New System.Drawing.Point(238, 458)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(77, 29)
        Me.btnDown.TabIndex = 20
        Me.btnDown.Text = "Down"
        Me.btnDown.UseVisualStyleBackColor = True
        '
        'frmWiFiManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(635, 495)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnDetails)
        Me.Controls.Add(Me.btnManualConnect)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.livWiFiProfilesManager)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWiFiManager"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents livWiFiProfilesManager As System.Windows.Forms.ListView
    Friend WithEvents chSSID As System.Windows.Forms.ColumnHeader
    Friend WithEvents chStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents chConnectonMode As System.Windows.Forms.ColumnHeader
    Friend WithEvents chAuthentication As System.Windows.Forms.ColumnHeader
    Friend WithEvents chKey As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnDetails As System.Windows.Forms.Button
    Friend WithEvents btnManualConnect As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
End Class
End Namespace
