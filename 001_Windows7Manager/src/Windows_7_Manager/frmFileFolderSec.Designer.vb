Namespace Windows_7_Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileFolderSec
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileFolderSec))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ILKnownFolder = New System.Windows.Forms.ImageList(Me.components)
        Me.ilTab = New System.Windows.Forms.ImageList(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnFileSecurity = New System.Windows.Forms.Button()
        Me.grbFileShredder = New System.Windows.Forms.GroupBox()
        Me.lblFileShredderDesc = New System.Windows.Forms.Label()
        Me.grbEncryptFile = New System.Windows.Forms.GroupBox()
        Me.lblEncryptFileDesc = New System.Windows.Forms.Label()
        Me.lblMoveSysFolderDesc = New System.Windows.Forms.Label()
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.picMyXP2 = New System.Windows.Forms.PictureBox()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.LivKnownFolder = New System.Windows.Forms.ListView()
        Me.CHKnownFolderName = New System.Windows.Forms.ColumnHeader()
        Me.CHKnownFolderPath = New System.Windows.Forms.ColumnHeader()
        Me.CHGUID = New System.Windows.Forms.ColumnHeader()
        Me.CHDefaultPath = New System.Windows.Forms.ColumnHeader()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grbFileShredder.SuspendLayout()
        Me.grbEncryptFile.SuspendLayout()
        CType(Me.picMyXP2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.ilTab
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(589, 465)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(581, 434)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "File Security"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btnFileSecurity)
        Me.Panel1.Controls.Add(Me.grbFileShredder)
        Me.Panel1.Controls.Add(Me.grbEncryptFile)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(581, 434)
        Me.Panel1.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.ImageIndex = 1
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(581, 434)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Move System Folders"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.lblMoveSysFolderDesc)
        Me.Panel3.Controls.Add(Me.btnOpen)
        Me.Panel3.Controls.Add(Me.picMyXP2)
        Me.Panel3.Controls.Add(Me.btnChange)
        Me.Panel3.Controls.Add(Me.LivKnownFolder)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(581, 434)
        Me.Panel3.TabIndex = 0
        '
        'ILKnownFolder
        '
        Me.ILKnownFolder.ImageStream = CType(resources.GetObject("ILKnownFolder.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILKnownFolder.TransparentColor = System.Drawing.Color.Transparent
        Me.ILKnownFolder.Images.SetKeyName(0, "Folder16.png")
        '
        'ilTab
        '
        Me.ilTab.ImageStream = CType(resources.GetObject("ilTab.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilTab.TransparentColor = System.Drawing.Color.Transparent
        Me.ilTab.Images.SetKeyName(0, "FileSecuiry24.png")
        Me.ilTab.Images.SetKeyName(1, "TranSysFolder24.png")
        '
        'btnFileSecurity
        '
        Me.btnFileSecurity.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFileSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFileSecurity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnFileSecurity.Location = New System.Drawing.Point(121, 380)
        Me.btnFileSecurity.Name = "btnFileSecurity"
        Me.btnFileSecurity.Size = New System.Drawing.Size(339, 29)
        Me.btnFileSecurity.TabIndex = 21
        Me.btnFileSecurity.Text = "Start File Security"
        '
        'grbFileShredder
        '
        Me.grbFileShredder.Controls.Add(Me.lblFileShredderDesc)
        Me.grbFileShredder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbFileShredder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grbFileShredder.Location = New System.Drawing.Point(18, 176)
        Me.grbFileShredder.Name = "grbFileShredder"
        Me.grbFileShredder.Size = New System.Drawing.Size(544, 151)
        Me.grbFileShredder.TabIndex = 23
        Me.grbFileShredder.TabStop = False
        Me.grbFileShredder.Text = "File Shredder"
        '
        'lblFileShredderDesc
        '
        Me.lblFileShredderDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblFileShredderDesc.ForeColor = System.Drawing.Color.DimGray
        Me.lblFileShredderDesc.Image = CType(resources.GetObject("lblFileShredderDesc.Image"), System.Drawing.Image)
        Me.lblFileShredderDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFileShredderDesc.Location = New System.Drawing.Point(9, 21)
        Me.lblFileShredderDesc.Name = "lblFileShredderDesc"
        Me.lblFileShredderDesc.Size = New System.Drawing.Size(526, 117)
        Me.lblFileShredderDesc.TabIndex = 1
        Me.lblFileShredderDesc.Text = "You can shred sensitive files with this feature. Just choose the file you want to destroy and click the 'Shred file,' button. The destroyed files cannot be recovered by other file recovery softwares."
        Me.lblFileShredderDesc.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'grbEncryptFile
        '
        Me.grbEncryptFile.Controls.Add(Me.lblEncryptFileDesc)
        Me.grbEncryptFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grbEncryptFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.grbEncryptFile.Location = New System.Drawing.Point(18, 15)
        Me.grbEncryptFile.Name = "grbEncryptFile"
        Me.grbEncryptFile.Size = New System.Drawing.Size(544, 151)
        Me.grbEncryptFile.TabIndex = 22
        Me.grbEncryptFile.TabStop = False
        Me.grbEncryptFile.Text = "Encrypt/Decrypt files"
        '
        'lblEncryptFileDesc
        '
        Me.lblEncryptFileDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblEncryptFileDesc.ForeColor = System.Drawing.Color.DimGray
        Me.lblEncryptFileDesc.Image = CType(resources.GetObject("lblEncryptFileDesc.Image"), System.Drawing.Image)
        Me.lblEncryptFileDesc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblEncryptFileDesc.Location = New System.Drawing.Point(9, 31)
        Me.lblEncryptFileDesc.Name = "lblEncryptFileDesc"
        Me.lblEncryptFileDesc.Size = New System.Drawing.Size(526, 104)
        Me.lblEncryptFileDesc.TabIndex = 0
        Me.lblEncryptFileDesc.Text = "Here you can easily encrypt files using irreversible encrpytion techniques to prevent viewing or executing files. This will provide the best file encryption security."
        Me.lblEncryptFileDesc.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblMoveSysFolderDesc
        '
        Me.lblMoveSysFolderDesc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMoveSysFolderDesc.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblMoveSysFolderDesc.Location = New System.Drawing.Point(12, 8)
        Me.lblMoveSysFolderDesc.Name = "lblMoveSysFolderDesc"
        Me.lblMoveSysFolderDesc.Size = New System.Drawing.Size(557, 52)
        Me.lblMoveSysFolderDesc.TabIndex = 138
        Me.lblMoveSysFolderDesc.Text = resources.GetString("lblMoveSysFolderDesc.Text")
        '
        'btnOpen
        '
        Me.btnOpen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOpen.Enabled = False
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpen.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOpen.Location = New System.Drawing.Point(377, 400)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(93, 26)
        Me.btnOpen.TabIndex = 137
        Me.btnOpen.Text = "Open Folder"
        '
        'picMyXP2
        '
        Me.picMyXP2.Location = New System.Drawing.Point(12, 400)
        Me.picMyXP2.Name = "picMyXP2"
        Me.picMyXP2.Size = New System.Drawing.Size(127, 26)
        Me.picMyXP2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMyXP2.TabIndex = 136
        Me.picMyXP2.TabStop = False
        '
        'btnChange
        '
        Me.btnChange.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChange.Enabled = False
        Me.btnChange.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.btnChange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnChange.Location = New System.Drawing.Point(472, 400)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(93, 26)
        Me.btnChange.TabIndex = 135
        Me.btnChange.Text = "Change"
        '
        'LivKnownFolder
        '
        Me.LivKnownFolder.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHKnownFolderName, Me.CHKnownFolderPath, Me.CHGUID, Me.CHDefaultPath})
        Me.LivKnownFolder.FullRowSelect = True
        Me.LivKnownFolder.GridLines = True
        Me.LivKnownFolder.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LivKnownFolder.Location = New System.Drawing.Point(15, 64)
        Me.LivKnownFolder.MultiSelect = False
        Me.LivKnownFolder.Name = "LivKnownFolder"
        Me.LivKnownFolder.Size = New System.Drawing.Size(550, 331)
        Me.LivKnownFolder.SmallImageList = Me.ILKnownFolder
        Me.LivKnownFolder.TabIndex = 134
        Me.LivKnownFolder.UseCompatibleStateImageBehavior = False
        Me.LivKnownFolder.View = System.Windows.Forms.View.Details
        '
        'CHKnownFolderName
        '
        Me.CHKnownFolderName.Tag = "CHKnownFolderName"
        Me.CHKnownFolderName.Text = "Folder Name"
        Me.CHKnownFolderName.Width = 135
        '
        'CHKnownFolderPath
        '
        Me.CHKnownFolderPath.Tag = "CHKnownFolderPath"
        Me.CHKnownFolderPath.Text = "Current Path"
        Me.CHKnownFolderPath.Width = 380
        '
        'CHGUID
        '
        Me.CHGUID.Tag = "CHGUID"
        Me.CHGUID.Text = "GUID"
        Me.CHGUID.Width = 0
        '
        'CHDefaultPath
        '
        Me.CHDefaultPath.Tag = "CHDefaultPath"
        Me.CHDefaultPath.Text = "Default Path"
        Me.CHDefaultPath.Width = 0
        '
        'frmFileFolderSec
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(589, 465)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmFileFolderSec"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grbFileShredder.ResumeLayout(False)
        Me.grbEncryptFile.ResumeLayout(False)
        CType(Me.picMyXP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ilTab As System.Windows.Forms.ImageList
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ILKnownFolder As System.Windows.Forms.ImageList
    Friend WithEvents btnFileSecurity As System.Windows.Forms.Button
    Friend WithEvents grbFileShredder As System.Windows.Forms.GroupBox
    Friend WithEvents lblFileShredderDesc As System.Windows.Forms.Label
    Friend WithEvents grbEncryptFile As System.Windows.Forms.GroupBox
    Friend WithEvents lblEncryptFileDesc As System.Windows.Forms.Label
    Friend WithEvents lblMoveSysFolderDesc As System.Windows.Forms.Label
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents picMyXP2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnChange As System.Windows.Forms.Button
    Friend WithEvents LivKnownFolder As System.Windows.Forms.ListView
    Friend WithEvents CHKnownFolderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHKnownFolderPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHGUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHDefaultPath As System.Windows.Forms.ColumnHeader
End Class
End Namespace
