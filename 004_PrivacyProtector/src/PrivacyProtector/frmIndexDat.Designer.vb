Namespace PrivacyProtector
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIndexDat
    Inherits System.Windows.Forms.Form

    'Form override dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIndexDat))
        Me.ScanTimer = New System.Windows.Forms.Timer(Me.components)
        Me.IndexEntriesView = New System.Windows.Forms.ListView()
        Me.NameColumn = New System.Windows.Forms.ColumnHeader()
        Me.OpenMainButton = New System.Windows.Forms.Button()
        Me.OpenIndexDatButton = New System.Windows.Forms.Button()
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        Me.BottomSplitter = New DevComponents.DotNetBar.ExpandableSplitter()
        Me.ListPanel = New System.Windows.Forms.Panel()
        Me.HelpPicture = New System.Windows.Forms.PictureBox()
        Me.IndexDatListView = New System.Windows.Forms.ListView()
        Me.FileColumn = New System.Windows.Forms.ColumnHeader()
        Me.SizeColumn = New System.Windows.Forms.ColumnHeader()
        Me.SelectAllCheckBox = New System.Windows.Forms.CheckBox()
        Me.DeleteButton = New System.Windows.Forms.Button()
        Me.ButtonPanel.SuspendLayout()
        Me.ListPanel.SuspendLayout()
        CType(Me.HelpPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScanTimer
        '
        '
        'IndexEntriesView
        '
        Me.IndexEntriesView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn})
        Me.IndexEntriesView.Dock = System.Windows.Forms.DockStyle.Left
        Me.IndexEntriesView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.IndexEntriesView.Location = New System.Drawing.Point(0, 0)
        Me.IndexEntriesView.Name = "livViewIndexDat"
        Me.IndexEntriesView.Size = New System.Drawing.Size(520, 134)
        Me.IndexEntriesView.TabIndex = 49
        Me.IndexEntriesView.UseCompatibleStateImageBehavior = False
        Me.IndexEntriesView.View = System.Windows.Forms.View.Details
        '
        'NameColumn
        '
        Me.NameColumn.Text = "UUREUQ"
        Me.NameColumn.Width = 450
        '
        'OpenMainButton
        '
        Me.OpenMainButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OpenMainButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenMainButton.Enabled = False
        Me.OpenMainButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenMainButton.Location = New System.Drawing.Point(529, 70)
        Me.OpenMainButton.Name = "btnOpenMainURL"
        Me.OpenMainButton.Size = New System.Drawing.Size(80, 26)
        Me.OpenMainButton.TabIndex = 51
        Me.OpenMainButton.Text = "Open"
        '
        'OpenIndexDatButton
        '
        Me.OpenIndexDatButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.OpenIndexDatButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OpenIndexDatButton.Enabled = False
        Me.OpenIndexDatButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenIndexDatButton.Location = New System.Drawing.Point(529, 101)
        Me.OpenIndexDatButton.Name = "btnOpenIndexDatURL"
        Me.OpenIndexDatButton.Size = New System.Drawing.Size(80, 26)
        Me.OpenIndexDatButton.TabIndex = 50
        Me.OpenIndexDatButton.Text = "Open"
        '
        'HelpToolTip
        '
        Me.HelpToolTip.AutoPopDelay = 30000
        Me.HelpToolTip.InitialDelay = 200
        Me.HelpToolTip.ReshowDelay = 100
        '
        'ButtonPanel
        '
        Me.ButtonPanel.Controls.Add(Me.OpenMainButton)
        Me.ButtonPanel.Controls.Add(Me.IndexEntriesView)
        Me.ButtonPanel.Controls.Add(Me.OpenIndexDatButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 333)
        Me.ButtonPanel.Name = "Panel1"
        Me.ButtonPanel.Size = New System.Drawing.Size(620, 134)
        Me.ButtonPanel.TabIndex = 51
        '
        'BottomSplitter
        '
        Me.BottomSplitter.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BottomSplitter.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.BottomSplitter.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.BottomSplitter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomSplitter.ExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BottomSplitter.ExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.BottomSplitter.ExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BottomSplitter.ExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.BottomSplitter.GripDarkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BottomSplitter.GripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.BottomSplitter.GripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BottomSplitter.GripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.BottomSplitter.HotBackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(151, Byte), Integer), CType(CType(61, Byte), Integer))
        Me.BottomSplitter.HotBackColor2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(94, Byte), Integer))
        Me.BottomSplitter.HotBackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground2
        Me.BottomSplitter.HotBackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemPressedBackground
        Me.BottomSplitter.HotExpandFillColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BottomSplitter.HotExpandFillColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.BottomSplitter.HotExpandLineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BottomSplitter.HotExpandLineColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.BottomSplitter.HotGripDarkColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.BottomSplitter.HotGripDarkColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.BottomSplitter.HotGripLightColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BottomSplitter.HotGripLightColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.BottomSplitter.Location = New System.Drawing.Point(0, 330)
        Me.BottomSplitter.Name = "ExpandableSplitter1"
        Me.BottomSplitter.Size = New System.Drawing.Size(620, 3)
        Me.BottomSplitter.Style = DevComponents.DotNetBar.eSplitterStyle.Office2007
        Me.BottomSplitter.TabIndex = 52
        Me.BottomSplitter.TabStop = False
        '
        'ListPanel
        '
        Me.ListPanel.Controls.Add(Me.HelpPicture)
        Me.ListPanel.Controls.Add(Me.IndexDatListView)
        Me.ListPanel.Controls.Add(Me.SelectAllCheckBox)
        Me.ListPanel.Controls.Add(Me.DeleteButton)
        Me.ListPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListPanel.Location = New System.Drawing.Point(0, 0)
        Me.ListPanel.Name = "Panel2"
        Me.ListPanel.Size = New System.Drawing.Size(620, 330)
        Me.ListPanel.TabIndex = 53
        '
        'HelpPicture
        '
        Me.HelpPicture.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.HelpPicture.Image = CType(resources.GetObject("picHelp.Image"), System.Drawing.Image)
        Me.HelpPicture.Location = New System.Drawing.Point(554, 10)
        Me.HelpPicture.Name = "picHelp"
        Me.HelpPicture.Size = New System.Drawing.Size(32, 32)
        Me.HelpPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.HelpPicture.TabIndex = 74
        Me.HelpPicture.TabStop = False
        '
        'IndexDatListView
        '
        Me.IndexDatListView.CheckBoxes = True
        Me.IndexDatListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FileColumn, Me.SizeColumn})
        Me.IndexDatListView.Dock = System.Windows.Forms.DockStyle.Left
        Me.IndexDatListView.Location = New System.Drawing.Point(0, 0)
        Me.IndexDatListView.MultiSelect = False
        Me.IndexDatListView.Name = "livIndexDat"
        Me.IndexDatListView.Size = New System.Drawing.Size(520, 330)
        Me.IndexDatListView.TabIndex = 71
        Me.IndexDatListView.UseCompatibleStateImageBehavior = False
        Me.IndexDatListView.View = System.Windows.Forms.View.Details
        '
        'FileColumn
        '
        Me.FileColumn.Tag = "TAGeliriFileFullName"
        Me.FileColumn.Text = "File Location"
        Me.FileColumn.Width = 400
        '
        'SizeColumn
        '
        Me.SizeColumn.Tag = "TAGeliriSize"
        Me.SizeColumn.Text = "Size (KB)"
        Me.SizeColumn.Width = 85
        '
        'SelectAllCheckBox
        '
        Me.SelectAllCheckBox.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.SelectAllCheckBox.AutoSize = True
        Me.SelectAllCheckBox.Enabled = False
        Me.SelectAllCheckBox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SelectAllCheckBox.Location = New System.Drawing.Point(531, 270)
        Me.SelectAllCheckBox.Name = "chkSelectAll"
        Me.SelectAllCheckBox.Size = New System.Drawing.Size(80, 20)
        Me.SelectAllCheckBox.TabIndex = 73
        Me.SelectAllCheckBox.Text = "Select All"
        Me.SelectAllCheckBox.UseVisualStyleBackColor = True
        '
        'DeleteButton
        '
        Me.DeleteButton.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.DeleteButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DeleteButton.Enabled = False
        Me.DeleteButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteButton.Location = New System.Drawing.Point(529, 296)
        Me.DeleteButton.Name = "btnDelete"
        Me.DeleteButton.Size = New System.Drawing.Size(80, 26)
        Me.DeleteButton.TabIndex = 72
        Me.DeleteButton.Text = "Delete"
        '
        'frmIndexDat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 16)
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(620, 467)
        Me.Controls.Add(Me.ListPanel)
        Me.Controls.Add(Me.BottomSplitter)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmIndexDat"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ButtonPanel.ResumeLayout(False)
        Me.ListPanel.ResumeLayout(False)
        Me.ListPanel.PerformLayout()
        CType(Me.HelpPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ScanTimer As System.Windows.Forms.Timer
    Friend WithEvents IndexEntriesView As System.Windows.Forms.ListView
    Friend WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents OpenIndexDatButton As Button
    Friend WithEvents OpenMainButton As Button
    Friend WithEvents HelpToolTip As ToolTip
    Friend WithEvents ButtonPanel As Panel
    Friend WithEvents BottomSplitter As DevComponents.DotNetBar.ExpandableSplitter
    Friend WithEvents ListPanel As Panel
    Friend WithEvents HelpPicture As PictureBox
    Friend WithEvents IndexDatListView As System.Windows.Forms.ListView
    Friend WithEvents FileColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SizeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SelectAllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DeleteButton As System.Windows.Forms.Button
End Class
End Namespace
