Namespace PrivacyProtector
Partial Class frmRecentDoc
    Inherits System.Windows.Forms.Form

    Friend WithEvents RecentDocList As System.Windows.Forms.ListView
    Friend WithEvents ShortcutNameHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ExecuteButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents SelectAllCheck As System.Windows.Forms.CheckBox
    Friend WithEvents GoToFolderButton As System.Windows.Forms.Button
    Friend WithEvents FilePathHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents LastAccessHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents RecentImages As System.Windows.Forms.ImageList
    Friend WithEvents FileExistHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents FindPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents FindTextBox As System.Windows.Forms.TextBox
    Private Components As System.ComponentModel.IContainer

    Protected Overrides Sub Dispose(ByVal Disp As Boolean)

        If Disp Then
            If Not (Components Is Nothing) Then
                Components.Dispose()
            End If
        End If
        MyBase.Dispose(Disp)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub Initializing()
        Components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecentDoc))
        Me.RecentDocList = New System.Windows.Forms.ListView
        Me.ShortcutNameHeader = New System.Windows.Forms.ColumnHeader
        Me.FilePathHeader = New System.Windows.Forms.ColumnHeader
        Me.LastAccessHeader = New System.Windows.Forms.ColumnHeader
        Me.FileExistHeader = New System.Windows.Forms.ColumnHeader
        Me.RecentImages = New System.Windows.Forms.ImageList(Me.Components)
        Me.ExecuteButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.SelectAllCheck = New System.Windows.Forms.CheckBox
        Me.GoToFolderButton = New System.Windows.Forms.Button
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.Components)
        Me.FindPictureBox = New System.Windows.Forms.PictureBox
        Me.FindTextBox = New System.Windows.Forms.TextBox
        CType(Me.FindPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'RecentDocList
        Me.RecentDocList.CheckBoxes = True
        Me.RecentDocList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ShortcutNameHeader, Me.FilePathHeader, Me.LastAccessHeader, Me.FileExistHeader})
        Me.RecentDocList.Dock = System.Windows.Forms.DockStyle.Top
        Me.RecentDocList.FullRowSelect = True
        Me.RecentDocList.Location = New System.Drawing.Point(0, 0)
        Me.RecentDocList.MultiSelect = False
        Me.RecentDocList.Name = "livRecentDoc"
        Me.RecentDocList.Size = New System.Drawing.Size(620, 429)
        Me.RecentDocList.SmallImageList = Me.RecentImages
        Me.RecentDocList.TabIndex = 1
        Me.RecentDocList.UseCompatibleStateImageBehavior = False
        Me.RecentDocList.View = System.Windows.Forms.View.Details
        'ShortcutNameHeader
        Me.ShortcutNameHeader.Tag = "FILENAME"
        Me.ShortcutNameHeader.Text = "File Name"
        Me.ShortcutNameHeader.Width = 110
        'FilePathHeader
        Me.FilePathHeader.Tag = "FILEPATH"
        Me.FilePathHeader.Text = "File Path"
        Me.FilePathHeader.Width = 300
        'LastAccessHeader
        Me.LastAccessHeader.Tag = "LASTACCESSDATE"
        Me.LastAccessHeader.Text = "Last Access Date"
        Me.LastAccessHeader.Width = 120
        'FileExistHeader
        Me.FileExistHeader.Tag = "FILEEXIST"
        Me.FileExistHeader.Text = ""
        'RecentImages
        Me.RecentImages.ImageStream = CType(resources.GetObject("ilRecent.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.RecentImages.TransparentColor = System.Drawing.Color.Transparent
        Me.RecentImages.Images.SetKeyName(0, "")
        Me.RecentImages.Images.SetKeyName(1, "")
        'ExecuteButton
        Me.ExecuteButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ExecuteButton.Enabled = False
        Me.ExecuteButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ExecuteButton.Location = New System.Drawing.Point(441, 435)
        Me.ExecuteButton.Name = "btnExecute"
        Me.ExecuteButton.Size = New System.Drawing.Size(87, 26)
        Me.ExecuteButton.TabIndex = 30
        Me.ExecuteButton.Text = "Open"
        'DeleteButton
        Me.DeleteButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteButton.Enabled = False
        Me.DeleteButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteButton.Location = New System.Drawing.Point(530, 435)
        Me.DeleteButton.Name = "btnDelete"
        Me.DeleteButton.Size = New System.Drawing.Size(87, 26)
        Me.DeleteButton.TabIndex = 29
        Me.DeleteButton.Text = "Delete"
        'SelectAllCheck
        Me.SelectAllCheck.AutoSize = True
        Me.SelectAllCheck.Enabled = False
        Me.SelectAllCheck.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SelectAllCheck.Location = New System.Drawing.Point(8, 439)
        Me.SelectAllCheck.Name = "chkSelectAll"
        Me.SelectAllCheck.Size = New System.Drawing.Size(80, 20)
        Me.SelectAllCheck.TabIndex = 45
        Me.SelectAllCheck.Text = "Select All"
        Me.SelectAllCheck.UseVisualStyleBackColor = True
        'GoToFolderButton
        Me.GoToFolderButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GoToFolderButton.Enabled = False
        Me.GoToFolderButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GoToFolderButton.Location = New System.Drawing.Point(352, 435)
        Me.GoToFolderButton.Name = "btnGoToFolder"
        Me.GoToFolderButton.Size = New System.Drawing.Size(87, 26)
        Me.GoToFolderButton.TabIndex = 48
        Me.GoToFolderButton.Text = "Go to Folder"
        'FindPictureBox
        Me.FindPictureBox.Enabled = False
        Me.FindPictureBox.Image = CType(resources.GetObject("PBFind.Image"), System.Drawing.Image)
        Me.FindPictureBox.Location = New System.Drawing.Point(198, 440)
        Me.FindPictureBox.Name = "PBFind"
        Me.FindPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.FindPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.FindPictureBox.TabIndex = 58
        Me.FindPictureBox.TabStop = False
        'FindTextBox
        Me.FindTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FindTextBox.Location = New System.Drawing.Point(97, 437)
        Me.FindTextBox.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.FindTextBox.Name = "txtFind"
        Me.FindTextBox.Size = New System.Drawing.Size(119, 23)
        Me.FindTextBox.TabIndex = 57
        'frmRecentDoc
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(620, 467)
        Me.Controls.Add(Me.FindPictureBox)
        Me.Controls.Add(Me.FindTextBox)
        Me.Controls.Add(Me.GoToFolderButton)
        Me.Controls.Add(Me.SelectAllCheck)
        Me.Controls.Add(Me.ExecuteButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.RecentDocList)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRecentDoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.FindPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
