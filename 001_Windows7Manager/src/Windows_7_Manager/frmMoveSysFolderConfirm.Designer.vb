Namespace Windows_7_Manager
Partial Class frmMoveSysFolderConfirm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.lblMSFCFolderName = New System.Windows.Forms.Label()
        Me.lblMSFCOriginalLocation = New System.Windows.Forms.Label()
        Me.lblMSFCTarget = New System.Windows.Forms.Label()
        Me.txtTargetPath = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpMSFCFileOptions = New System.Windows.Forms.GroupBox()
        Me.radMSFCNothing = New System.Windows.Forms.RadioButton()
        Me.radMSFCCopy = New System.Windows.Forms.RadioButton()
        Me.radMSFCMove = New System.Windows.Forms.RadioButton()
        Me.lblOriginalPath = New System.Windows.Forms.Label()
        Me.lblFolderName = New System.Windows.Forms.Label()
        Me.picSpecialFolder = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grpMSFCFileOptions.SuspendLayout()
        CType(Me.picSpecialFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnRestore
        '
        Me.btnRestore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestore.Location = New System.Drawing.Point(286, 6)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(88, 26)
        Me.btnRestore.TabIndex = 124
        Me.btnRestore.Text = "Restore"
        '
        'lblMSFCFolderName
        '
        Me.lblMSFCFolderName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMSFCFolderName.Location = New System.Drawing.Point(11, 11)
        Me.lblMSFCFolderName.Name = "lblMSFCFolderName"
        Me.lblMSFCFolderName.Size = New System.Drawing.Size(108, 15)
        Me.lblMSFCFolderName.TabIndex = 123
        Me.lblMSFCFolderName.Text = "Folder Name:"
        Me.lblMSFCFolderName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMSFCOriginalLocation
        '
        Me.lblMSFCOriginalLocation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMSFCOriginalLocation.Location = New System.Drawing.Point(11, 45)
        Me.lblMSFCOriginalLocation.Name = "lblMSFCOriginalLocation"
        Me.lblMSFCOriginalLocation.Size = New System.Drawing.Size(108, 15)
        Me.lblMSFCOriginalLocation.TabIndex = 122
        Me.lblMSFCOriginalLocation.Text = "Original Location:"
        Me.lblMSFCOriginalLocation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMSFCTarget
        '
        Me.lblMSFCTarget.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMSFCTarget.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblMSFCTarget.Location = New System.Drawing.Point(9, 119)
        Me.lblMSFCTarget.Name = "lblMSFCTarget"
        Me.lblMSFCTarget.Size = New System.Drawing.Size(55, 16)
        Me.lblMSFCTarget.TabIndex = 115
        Me.lblMSFCTarget.Text = "Target"
        Me.lblMSFCTarget.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTargetPath
        '
        Me.txtTargetPath.BackColor = System.Drawing.Color.White
        Me.txtTargetPath.Location = New System.Drawing.Point(71, 118)
        Me.txtTargetPath.Multiline = True
        Me.txtTargetPath.Name = "txtTargetPath"
        Me.txtTargetPath.ReadOnly = True
        Me.txtTargetPath.Size = New System.Drawing.Size(353, 71)
        Me.txtTargetPath.TabIndex = 114
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Enabled = False
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(376, 6)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 26)
        Me.btnOK.TabIndex = 121
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(196, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(88, 26)
        Me.btnCancel.TabIndex = 120
        Me.btnCancel.Text = "Cancel"
        '
        'grpMSFCFileOptions
        '
        Me.grpMSFCFileOptions.Controls.Add(Me.radMSFCNothing)
        Me.grpMSFCFileOptions.Controls.Add(Me.radMSFCCopy)
        Me.grpMSFCFileOptions.Controls.Add(Me.radMSFCMove)
        Me.grpMSFCFileOptions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.grpMSFCFileOptions.Location = New System.Drawing.Point(25, 204)
        Me.grpMSFCFileOptions.Name = "grpMSFCFileOptions"
        Me.grpMSFCFileOptions.Size = New System.Drawing.Size(421, 62)
        Me.grpMSFCFileOptions.TabIndex = 119
        Me.grpMSFCFileOptions.TabStop = False
        Me.grpMSFCFileOptions.Text = "File Options"
        '
        'radMSFCNothing
        '
        Me.radMSFCNothing.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radMSFCNothing.Location = New System.Drawing.Point(295, 27)
        Me.radMSFCNothing.Name = "radMSFCNothing"
        Me.radMSFCNothing.Size = New System.Drawing.Size(114, 20)
        Me.radMSFCNothing.TabIndex = 2
        Me.radMSFCNothing.Text = "Do Nothing"
        '
        'radMSFCCopy
        '
        Me.radMSFCCopy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radMSFCCopy.Location = New System.Drawing.Point(167, 27)
        Me.radMSFCCopy.Name = "radMSFCCopy"
        Me.radMSFCCopy.Size = New System.Drawing.Size(116, 20)
        Me.radMSFCCopy.TabIndex = 1
        Me.radMSFCCopy.Text = "Copy Files"
        '
        'radMSFCMove
        '
        Me.radMSFCMove.Checked = True
        Me.radMSFCMove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.radMSFCMove.Location = New System.Drawing.Point(38, 27)
        Me.radMSFCMove.Name = "radMSFCMove"
        Me.radMSFCMove.Size = New System.Drawing.Size(117, 20)
        Me.radMSFCMove.TabIndex = 0
        Me.radMSFCMove.TabStop = True
        Me.radMSFCMove.Text = "Move Files"
        '
        'lblOriginalPath
        '
        Me.lblOriginalPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblOriginalPath.Location = New System.Drawing.Point(128, 46)
        Me.lblOriginalPath.Name = "lblOriginalPath"
        Me.lblOriginalPath.Size = New System.Drawing.Size(326, 55)
        Me.lblOriginalPath.TabIndex = 118
        '
        'lblFolderName
        '
        Me.lblFolderName.AutoSize = True
        Me.lblFolderName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFolderName.Location = New System.Drawing.Point(128, 11)
        Me.lblFolderName.Name = "lblFolderName"
        Me.lblFolderName.Size = New System.Drawing.Size(0, 15)
        Me.lblFolderName.TabIndex = 117
        '
        'picSpecialFolder
        '
        Me.picSpecialFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSpecialFolder.Location = New System.Drawing.Point(430, 138)
        Me.picSpecialFolder.Name = "picSpecialFolder"
        Me.picSpecialFolder.Size = New System.Drawing.Size(29, 26)
        Me.picSpecialFolder.TabIndex = 116
        Me.picSpecialFolder.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnRestore)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 284)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(471, 40)
        Me.Panel1.TabIndex = 125
        '
        'frmMoveSysFolderConfirm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(471, 324)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblMSFCFolderName)
        Me.Controls.Add(Me.lblMSFCOriginalLocation)
        Me.Controls.Add(Me.lblMSFCTarget)
        Me.Controls.Add(Me.txtTargetPath)
        Me.Controls.Add(Me.grpMSFCFileOptions)
        Me.Controls.Add(Me.lblOriginalPath)
        Me.Controls.Add(Me.lblFolderName)
        Me.Controls.Add(Me.picSpecialFolder)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMoveSysFolderConfirm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Transfer System Folder"
        Me.grpMSFCFileOptions.ResumeLayout(False)
        CType(Me.picSpecialFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents lblMSFCFolderName As System.Windows.Forms.Label
    Friend WithEvents lblMSFCOriginalLocation As System.Windows.Forms.Label
    Friend WithEvents lblMSFCTarget As System.Windows.Forms.Label
    Friend WithEvents txtTargetPath As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpMSFCFileOptions As System.Windows.Forms.GroupBox
    Friend WithEvents radMSFCNothing As System.Windows.Forms.RadioButton
    Friend WithEvents radMSFCCopy As System.Windows.Forms.RadioButton
    Friend WithEvents radMSFCMove As System.Windows.Forms.RadioButton
    Friend WithEvents lblOriginalPath As System.Windows.Forms.Label
    Friend WithEvents lblFolderName As System.Windows.Forms.Label
    Friend WithEvents picSpecialFolder As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
End Namespace
