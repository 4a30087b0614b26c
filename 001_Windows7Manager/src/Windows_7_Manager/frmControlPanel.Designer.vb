Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmControlPanel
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
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Additional Options", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Appearance and Personalization", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Hardware and Sound", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Network and Internet", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("System and Maintenance", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Clock, Language, and Region", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup7 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Ease of Access", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup8 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Programs", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup9 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("User Accounts and Family Safety", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup10 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Security", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup11 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Mobile PC", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup12 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Compatible Applets with CPL File", System.Windows.Forms.HorizontalAlignment.Left)
        Me.ilCP = New System.Windows.Forms.ImageList(Me.components)
        Me.sfdBackupReg = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkNoControlPanel = New System.Windows.Forms.CheckBox()
        Me.CMSAddItem = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMIAdvancedUserAccounts = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMILocalGroupPolicyEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.TMSIRegEditor = New System.Windows.Forms.ToolStripMenuItem()
        Me.livControlPanel = New System.Windows.Forms.ListView()
        Me.CHDefault = New System.Windows.Forms.ColumnHeader()
        Me.CHKey = New System.Windows.Forms.ColumnHeader()
        Me.CHInfoTip = New System.Windows.Forms.ColumnHeader()
        Me.CHLocalizedString = New System.Windows.Forms.ColumnHeader()
        Me.CHApplicationName = New System.Windows.Forms.ColumnHeader()
        Me.CHCategory = New System.Windows.Forms.ColumnHeader()
        Me.CHTasksFileUrl = New System.Windows.Forms.ColumnHeader()
        Me.CHDefaultIcon = New System.Windows.Forms.ColumnHeader()
        Me.CHCommand = New System.Windows.Forms.ColumnHeader()
        Me.lblRedTip = New System.Windows.Forms.Label()
        Me.btnAddItem = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnHide = New System.Windows.Forms.Button()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.CMSAddItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'ilCP
        '
        Me.ilCP.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ilCP.ImageSize = New System.Drawing.Size(32, 32)
        Me.ilCP.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 30000
        Me.ToolTip1.InitialDelay = 200
        Me.ToolTip1.ReshowDelay = 100
        '
        'chkNoControlPanel
        '
        Me.chkNoControlPanel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkNoControlPanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNoControlPanel.Location = New System.Drawing.Point(13, 7)
        Me.chkNoControlPanel.Name = "chkNoControlPanel"
        Me.chkNoControlPanel.Size = New System.Drawing.Size(228, 20)
        Me.chkNoControlPanel.TabIndex = 57
        Me.chkNoControlPanel.Text = "Disable Control Panel"
        Me.ToolTip1.SetToolTip(Me.chkNoControlPanel, "This setting allows you to disable the ability to access to the Windows Control" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Panel options.")
        '
        'CMSAddItem
        '
        Me.CMSAddItem.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIAdvancedUserAccounts, Me.TSMILocalGroupPolicyEditor, Me.TMSIRegEditor})
        Me.CMSAddItem.Name = "CMSAddItem"
        Me.CMSAddItem.Size = New System.Drawing.Size(224, 70)
        '
        'TSMIAdvancedUserAccounts
        '
        Me.TSMIAdvancedUserAccounts.Name = "TSMIAdvancedUserAccounts"
        Me.TSMIAdvancedUserAccounts.Size = New System.Drawing.Size(223, 22)
        Me.TSMIAdvancedUserAccounts.Text = "Advanced User Accounts"
        '
        'TSMILocalGroupPolicyEditor
        '
        Me.TSMILocalGroupPolicyEditor.Name = "TSMILocalGroupPolicyEditor"
        Me.TSMILocalGroupPolicyEditor.Size = New System.Drawing.Size(223, 22)
        Me.TSMILocalGroupPolicyEditor.Text = "Local Group Policy Editor"
        '
        'TMSIRegEditor
        '
        Me.TMSIRegEditor.Name = "TMSIRegEditor"
        Me.TMSIRegEditor.Size = New System.Drawing.Size(223, 22)
        Me.TMSIRegEditor.Text = "Registry Editor"
        '
        'livControlPanel
        '
        Me.livControlPanel.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHDefault, Me.CHKey, Me.CHInfoTip, Me.CHLocalizedString, Me.CHApplicationName, Me.CHCategory, Me.CHTasksFileUrl, Me.CHDefaultIcon, Me.CHCommand})
        ListViewGroup1.Header = "Additional Options"
        ListViewGroup1.Name = "0"
        ListViewGroup2.Header = "Appearance and Personalization"
        ListViewGroup2.Name = "1"
        ListViewGroup3.Header = "Hardware and Sound"
        ListViewGroup3.Name = "2"
        ListViewGroup4.Header = "Network and Internet"
        ListViewGroup4.Name = "3"
        ListViewGroup5.Header = "System and Maintenance"
        ListViewGroup5.Name = "5"
        ListViewGroup5.Tag = ""
        ListViewGroup6.Header = "Clock, Language, and Region"
        ListViewGroup6.Name = "6"
        ListViewGroup7.Header = "Ease of Access"
        ListViewGroup7.Name = "7"
        ListViewGroup8.Header = "Programs"
        ListViewGroup8.Name = "8"
        ListViewGroup9.Header = "User Accounts and Family Safety"
        ListViewGroup9.Name = "9"
        ListViewGroup10.Header = "Security"
        ListViewGroup10.Name = "10"
        ListViewGroup11.Header = "Mobile PC"
        ListViewGroup11.Name = "11"
        ListViewGroup12.Header = "Compatible Applets with CPL File"
        ListViewGroup12.Name = "lvgOld"
        Me.livControlPanel.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2, ListViewGroup3, ListViewGroup4, ListViewGroup5, ListViewGroup6, ListViewGroup7, ListViewGroup8, ListViewGroup9, ListViewGroup10, ListViewGroup11, ListViewGroup12})
        Me.livControlPanel.LargeImageList = Me.ilCP
        Me.livControlPanel.Location = New System.Drawing.Point(12, 34)
        Me.livControlPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.livControlPanel.MultiSelect = False
        Me.livControlPanel.Name = "livControlPanel"
        Me.livControlPanel.ShowItemToolTips = True
        Me.livControlPanel.Size = New System.Drawing.Size(562, 389)
        Me.livControlPanel.TabIndex = 60
        Me.livControlPanel.UseCompatibleStateImageBehavior = False
        '
        'CHDefault
        '
        Me.CHDefault.Text = "DefaultName"
        Me.CHDefault.Width = 87
        '
        'CHKey
        '
        Me.CHKey.Text = "Key"
        '
        'CHInfoTip
        '
        Me.CHInfoTip.Text = "InfoTip"
        '
        'CHLocalizedString
        '
        Me.CHLocalizedString.Text = "LocalizedString"
        '
        'CHApplicationName
        '
        Me.CHApplicationName.Text = "ApplicationName"
        Me.CHApplicationName.Width = 124
        '
        'CHCategory
        '
        Me.CHCategory.Text = "Category"
        Me.CHCategory.Width = 90
        '
        'CHTasksFileUrl
        '
        Me.CHTasksFileUrl.Text = "TasksFileUrl"
        Me.CHTasksFileUrl.Width = 117
        '
        'CHDefaultIcon
        '
        Me.CHDefaultIcon.Text = "DefaultIcon"
        '
        'CHCommand
        '
        Me.CHCommand.Text = "Command"
        '
        'lblRedTip
        '
        Me.lblRedTip.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRedTip.ForeColor = System.Drawing.Color.Red
        Me.lblRedTip.Location = New System.Drawing.Point(438, 10)
        Me.lblRedTip.Name = "lblRedTip"
        Me.lblRedTip.Size = New System.Drawing.Size(135, 15)
        Me.lblRedTip.TabIndex = 58
        Me.lblRedTip.Text = "Red = Hidden"
        Me.lblRedTip.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAddItem
        '
        Me.btnAddItem.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddItem.Location = New System.Drawing.Point(268, 431)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(77, 26)
        Me.btnAddItem.TabIndex = 59
        Me.btnAddItem.Text = "Add"
        Me.btnAddItem.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(499, 431)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(77, 26)
        Me.btnDelete.TabIndex = 56
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnHide
        '
        Me.btnHide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHide.Enabled = False
        Me.btnHide.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHide.Location = New System.Drawing.Point(422, 431)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(77, 26)
        Me.btnHide.TabIndex = 55
        Me.btnHide.Tag = "Hide"
        Me.btnHide.Text = "Hide"
        Me.btnHide.UseVisualStyleBackColor = True
        '
        'btnExecute
        '
        Me.btnExecute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExecute.Enabled = False
        Me.btnExecute.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExecute.Location = New System.Drawing.Point(345, 431)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(77, 26)
        Me.btnExecute.TabIndex = 54
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(191, 431)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(77, 26)
        Me.btnRefresh.TabIndex = 53
        Me.btnRefresh.Text = "Refresh"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'frmControlPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.livControlPanel)
        Me.Controls.Add(Me.lblRedTip)
        Me.Controls.Add(Me.chkNoControlPanel)
        Me.Controls.Add(Me.btnAddItem)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnHide)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.btnRefresh)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmControlPanel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.CMSAddItem.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ilCP As System.Windows.Forms.ImageList
    Friend WithEvents sfdBackupReg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CMSAddItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMIAdvancedUserAccounts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMILocalGroupPolicyEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TMSIRegEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents livControlPanel As System.Windows.Forms.ListView
    Friend WithEvents CHDefault As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHKey As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHInfoTip As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHLocalizedString As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHApplicationName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHTasksFileUrl As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHDefaultIcon As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCommand As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblRedTip As System.Windows.Forms.Label
    Friend WithEvents chkNoControlPanel As System.Windows.Forms.CheckBox
    Friend WithEvents btnAddItem As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
End Class
End Namespace
