Namespace PrivacyProtector
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTypedURLs
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not (components) Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents UrlListView As System.Windows.Forms.ListView
    Friend WithEvents IdColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents UrlColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ViewButton As System.Windows.Forms.Button
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
    Friend WithEvents SelectAllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FindTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SearchPictureBox As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> _
      Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTypedURLs))
        Me.UrlListView = New System.Windows.Forms.ListView
        Me.IdColumn = New System.Windows.Forms.ColumnHeader
        Me.UrlColumn = New System.Windows.Forms.ColumnHeader
        Me.ViewButton = New System.Windows.Forms.Button
        Me.DeleteButton = New System.Windows.Forms.Button
        Me.SelectAllCheckBox = New System.Windows.Forms.CheckBox
        Me.SearchPictureBox = New System.Windows.Forms.PictureBox
        Me.FindTextBox = New System.Windows.Forms.TextBox
        CType(Me.SearchPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UrlListView
        '
        Me.UrlListView.CheckBoxes = True
        Me.UrlListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.IdColumn, Me.UrlColumn})
        Me.UrlListView.Dock = System.Windows.Forms.DockStyle.Top
        Me.UrlListView.FullRowSelect = True
        Me.UrlListView.Location = New System.Drawing.Point(0, 0)
        Me.UrlListView.MultiSelect = False
        Me.UrlListView.Name = "LVTypedURLs"
        Me.UrlListView.Size = New System.Drawing.Size(620, 428)
        Me.UrlListView.TabIndex = 1
        Me.UrlListView.UseCompatibleStateImageBehavior = False
        Me.UrlListView.View = System.Windows.Forms.View.Details
        '
        'IdColumn
        '
        Me.IdColumn.Tag = "ID"
        Me.IdColumn.Text = "ID"
        Me.IdColumn.Width = 72
        '
        'UrlColumn
        '
        Me.UrlColumn.Tag = "Key"
        Me.UrlColumn.Text = "URLs"
        Me.UrlColumn.Width = 500
        '
        'ViewButton
        '
        Me.ViewButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ViewButton.Enabled = False
        Me.ViewButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ViewButton.Location = New System.Drawing.Point(436, 433)
        Me.ViewButton.Name = "btnView"
        Me.ViewButton.Size = New System.Drawing.Size(88, 26)
        Me.ViewButton.TabIndex = 30
        Me.ViewButton.Text = "View"
        '
        'DeleteButton
        '
        Me.DeleteButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteButton.Enabled = False
        Me.DeleteButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteButton.Location = New System.Drawing.Point(529, 433)
        Me.DeleteButton.Name = "btnDelete"
        Me.DeleteButton.Size = New System.Drawing.Size(88, 26)
        Me.DeleteButton.TabIndex = 29
        Me.DeleteButton.Text = "&Delete"
        '
        'SelectAllCheckBox
        '
        Me.SelectAllCheckBox.AutoSize = True
        Me.SelectAllCheckBox.Enabled = False
        Me.SelectAllCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SelectAllCheckBox.Location = New System.Drawing.Point(7, 437)
        Me.SelectAllCheckBox.Name = "chkSelectAll"
        Me.SelectAllCheckBox.Size = New System.Drawing.Size(80, 20)
        Me.SelectAllCheckBox.TabIndex = 45
        Me.SelectAllCheckBox.Text = "Select All"
        Me.SelectAllCheckBox.UseVisualStyleBackColor = True
        '
        'SearchPictureBox
        '
        Me.SearchPictureBox.Enabled = False
        Me.SearchPictureBox.Image = CType(resources.GetObject("PBFind.Image"), System.Drawing.Image)
        Me.SearchPictureBox.Location = New System.Drawing.Point(200, 439)
        Me.SearchPictureBox.Name = "PBFind"
        Me.SearchPictureBox.Size = New System.Drawing.Size(16, 16)
        Me.SearchPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.SearchPictureBox.TabIndex = 54
        Me.SearchPictureBox.TabStop = False
        '
        'FindTextBox
        '
        Me.FindTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FindTextBox.Location = New System.Drawing.Point(99, 436)
        Me.FindTextBox.Margin = New System.Windows.Forms.Padding(2, 4, 2, 4)
        Me.FindTextBox.Name = "txtFind"
        Me.FindTextBox.Size = New System.Drawing.Size(119, 23)
        Me.FindTextBox.TabIndex = 53
        '
        'frmTypedURLs
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(620, 467)
        Me.Controls.Add(Me.SearchPictureBox)
        Me.Controls.Add(Me.FindTextBox)
        Me.Controls.Add(Me.SelectAllCheckBox)
        Me.Controls.Add(Me.ViewButton)
        Me.Controls.Add(Me.DeleteButton)
        Me.Controls.Add(Me.UrlListView)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTypedURLs"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.SearchPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
