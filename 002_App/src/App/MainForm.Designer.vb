Namespace App
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents GetDataTimer As System.Windows.Forms.Timer
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.GetDataTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HeaderPicture = New System.Windows.Forms.PictureBox()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.AbortButton = New System.Windows.Forms.Button()
        Me.PhysicalMemoryGroup = New System.Windows.Forms.GroupBox()
        Me.PhysicalFreeLabel = New System.Windows.Forms.Label()
        Me.PhysicalTotalLabel = New System.Windows.Forms.Label()
        Me.MemoryUsageGroup = New System.Windows.Forms.GroupBox()
        Me.MemoryTracker = New WinControls.Tracker()
        Me.MemoryUsageLabel = New System.Windows.Forms.Label()
        Me.MemoryPicture = New System.Windows.Forms.PictureBox()
        Me.StartButton = New System.Windows.Forms.Button()
        Me.CpuGroup = New System.Windows.Forms.GroupBox()
        Me.CpuTracker = New WinControls.Tracker()
        Me.CpuUsageLabel = New System.Windows.Forms.Label()
        Me.CpuPicture = New System.Windows.Forms.PictureBox()
        Me.NotifyButton = New System.Windows.Forms.Button()
        Me.OptionsButton = New System.Windows.Forms.Button()
        Me.AutoTimer = New System.Windows.Forms.Timer(Me.components)
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TrayMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.CleanMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HeaderPanel = New DevComponents.DotNetBar.PanelEx()
        Me.ButtonPanel = New System.Windows.Forms.Panel()
        CType(Me.HeaderPicture,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PhysicalMemoryGroup.SuspendLayout
        Me.MemoryUsageGroup.SuspendLayout
        CType(Me.MemoryPicture,System.ComponentModel.ISupportInitialize).BeginInit
        Me.CpuGroup.SuspendLayout
        CType(Me.CpuPicture,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TrayMenu.SuspendLayout
        Me.HeaderPanel.SuspendLayout
        Me.ButtonPanel.SuspendLayout
        Me.SuspendLayout
        '
        'GetDataTimer
        '
        Me.GetDataTimer.Interval = 1000
        '
        'HeaderPicture
        '
        Me.HeaderPicture.BackColor = System.Drawing.Color.Transparent
        Me.HeaderPicture.Image = CType(resources.GetObject("PictureBox1.Image"),System.Drawing.Image)
        Me.HeaderPicture.Location = New System.Drawing.Point(7, 9)
        Me.HeaderPicture.Name = "PictureBox1"
        Me.HeaderPicture.Size = New System.Drawing.Size(48, 48)
        Me.HeaderPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.HeaderPicture.TabIndex = 65
        Me.HeaderPicture.TabStop = false
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.HeaderLabel.BackColor = System.Drawing.Color.Transparent
        Me.HeaderLabel.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.HeaderLabel.Location = New System.Drawing.Point(68, 5)
        Me.HeaderLabel.Name = "Label1"
        Me.HeaderLabel.Size = New System.Drawing.Size(428, 60)
        Me.HeaderLabel.TabIndex = 66
        Me.HeaderLabel.Text = "Free Memory will automatically release your allocated physical memory when it loo"& _ 
    "ks like your computer is running to fast."
        '
        'AbortButton
        '
        Me.AbortButton.BackColor = System.Drawing.SystemColors.Control
        Me.AbortButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AbortButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AbortButton.Location = New System.Drawing.Point(413, 6)
        Me.AbortButton.Name = "btnCanel"
        Me.AbortButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AbortButton.Size = New System.Drawing.Size(86, 29)
        Me.AbortButton.TabIndex = 67
        Me.AbortButton.Text = "Exit"
        Me.AbortButton.UseVisualStyleBackColor = true
        '
        'PhysicalMemoryGroup
        '
        Me.PhysicalMemoryGroup.BackColor = System.Drawing.SystemColors.Window
        Me.PhysicalMemoryGroup.Controls.Add(Me.PhysicalFreeLabel)
        Me.PhysicalMemoryGroup.Controls.Add(Me.PhysicalTotalLabel)
        Me.PhysicalMemoryGroup.Location = New System.Drawing.Point(12, 270)
        Me.PhysicalMemoryGroup.Name = "grbPM"
        Me.PhysicalMemoryGroup.Size = New System.Drawing.Size(482, 48)
        Me.PhysicalMemoryGroup.TabIndex = 61
        Me.PhysicalMemoryGroup.TabStop = false
        Me.PhysicalMemoryGroup.Text = "Physical memory (KB)"
        '
        'PhysicalFreeLabel
        '
        Me.PhysicalFreeLabel.AutoSize = true
        Me.PhysicalFreeLabel.Location = New System.Drawing.Point(256, 20)
        Me.PhysicalFreeLabel.Name = "lblPMFree"
        Me.PhysicalFreeLabel.Size = New System.Drawing.Size(60, 17)
        Me.PhysicalFreeLabel.TabIndex = 4
        Me.PhysicalFreeLabel.Text = "Free: 146K"
        '
        'PhysicalTotalLabel
        '
        Me.PhysicalTotalLabel.AutoSize = true
        Me.PhysicalTotalLabel.Location = New System.Drawing.Point(30, 20)
        Me.PhysicalTotalLabel.Name = "lblPMTotal"
        Me.PhysicalTotalLabel.Size = New System.Drawing.Size(37, 17)
        Me.PhysicalTotalLabel.TabIndex = 3
        Me.PhysicalTotalLabel.Text = "Total"
        '
        'MemoryUsageGroup
        '
        Me.MemoryUsageGroup.BackColor = System.Drawing.SystemColors.Window
        Me.MemoryUsageGroup.Controls.Add(Me.MemoryTracker)
        Me.MemoryUsageGroup.Controls.Add(Me.MemoryUsageLabel)
        Me.MemoryUsageGroup.Controls.Add(Me.MemoryPicture)
        Me.MemoryUsageGroup.Location = New System.Drawing.Point(12, 75)
        Me.MemoryUsageGroup.Name = "grbAPM"
        Me.MemoryUsageGroup.Size = New System.Drawing.Size(482, 91)
        Me.MemoryUsageGroup.TabIndex = 59
        Me.MemoryUsageGroup.TabStop = false
        Me.MemoryUsageGroup.Text = "Available physical memory"
        '
        'MemoryTracker
        '
        Me.MemoryTracker.BackColor = System.Drawing.SystemColors.WindowText
        Me.MemoryTracker.Location = New System.Drawing.Point(98, 21)
        Me.MemoryTracker.LowerRange = 0
        Me.MemoryTracker.Name = "trkAPM"
        Me.MemoryTracker.Size = New System.Drawing.Size(378, 63)
        Me.MemoryTracker.TabIndex = 22
        Me.MemoryTracker.Text = "Tracker1"
        Me.MemoryTracker.UpperRange = 80
        '
        'MemoryUsageLabel
        '
        Me.MemoryUsageLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.MemoryUsageLabel.BackColor = System.Drawing.Color.Black
        Me.MemoryUsageLabel.ForeColor = System.Drawing.Color.Lime
        Me.MemoryUsageLabel.Location = New System.Drawing.Point(15, 63)
        Me.MemoryUsageLabel.Name = "lblAPM"
        Me.MemoryUsageLabel.Size = New System.Drawing.Size(54, 16)
        Me.MemoryUsageLabel.TabIndex = 21
        Me.MemoryUsageLabel.Text = "0%"
        Me.MemoryUsageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MemoryPicture
        '
        Me.MemoryPicture.BackColor = System.Drawing.Color.Black
        Me.MemoryPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MemoryPicture.Location = New System.Drawing.Point(10, 21)
        Me.MemoryPicture.Name = "picAPM"
        Me.MemoryPicture.Size = New System.Drawing.Size(66, 63)
        Me.MemoryPicture.TabIndex = 18
        Me.MemoryPicture.TabStop = false
        '
        'StartButton
        '
        Me.StartButton.BackColor = System.Drawing.SystemColors.Control
        Me.StartButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.StartButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartButton.Location = New System.Drawing.Point(327, 6)
        Me.StartButton.Name = "btnStart"
        Me.StartButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartButton.Size = New System.Drawing.Size(86, 29)
        Me.StartButton.TabIndex = 58
        Me.StartButton.Text = "Start"
        Me.StartButton.UseVisualStyleBackColor = true
        '
        'CpuGroup
        '
        Me.CpuGroup.BackColor = System.Drawing.SystemColors.Window
        Me.CpuGroup.Controls.Add(Me.CpuTracker)
        Me.CpuGroup.Controls.Add(Me.CpuUsageLabel)
        Me.CpuGroup.Controls.Add(Me.CpuPicture)
        Me.CpuGroup.Location = New System.Drawing.Point(12, 172)
        Me.CpuGroup.Name = "GroupBox2"
        Me.CpuGroup.Size = New System.Drawing.Size(482, 91)
        Me.CpuGroup.TabIndex = 60
        Me.CpuGroup.TabStop = false
        Me.CpuGroup.Text = "Caching memory, page tables, and file driver"
        '
        'CpuTracker
        '
        Me.CpuTracker.BackColor = System.Drawing.SystemColors.WindowText
        Me.CpuTracker.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CpuTracker.Location = New System.Drawing.Point(98, 21)
        Me.CpuTracker.LowerRange = 0
        Me.CpuTracker.Name = "trkCPU"
        Me.CpuTracker.Size = New System.Drawing.Size(378, 63)
        Me.CpuTracker.TabIndex = 23
        Me.CpuTracker.Text = "Tracker1"
        Me.CpuTracker.UpperRange = 80
        '
        'CpuUsageLabel
        '
        Me.CpuUsageLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.CpuUsageLabel.BackColor = System.Drawing.Color.Black
        Me.CpuUsageLabel.ForeColor = System.Drawing.Color.Lime
        Me.CpuUsageLabel.Location = New System.Drawing.Point(15, 63)
        Me.CpuUsageLabel.Name = "lblCPU"
        Me.CpuUsageLabel.Size = New System.Drawing.Size(54, 16)
        Me.CpuUsageLabel.TabIndex = 16
        Me.CpuUsageLabel.Text = "0%"
        Me.CpuUsageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CpuPicture
        '
        Me.CpuPicture.BackColor = System.Drawing.Color.Black
        Me.CpuPicture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CpuPicture.Location = New System.Drawing.Point(10, 21)
        Me.CpuPicture.Name = "picCPU"
        Me.CpuPicture.Size = New System.Drawing.Size(66, 63)
        Me.CpuPicture.TabIndex = 14
        Me.CpuPicture.TabStop = false
        '
        'NotifyButton
        '
        Me.NotifyButton.BackColor = System.Drawing.SystemColors.Control
        Me.NotifyButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NotifyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NotifyButton.Location = New System.Drawing.Point(241, 6)
        Me.NotifyButton.Name = "btnNotify"
        Me.NotifyButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NotifyButton.Size = New System.Drawing.Size(86, 29)
        Me.NotifyButton.TabIndex = 69
        Me.NotifyButton.Text = "Notify"
        Me.NotifyButton.UseVisualStyleBackColor = true
        '
        'OptionsButton
        '
        Me.OptionsButton.BackColor = System.Drawing.SystemColors.Control
        Me.OptionsButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OptionsButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionsButton.Location = New System.Drawing.Point(3, 6)
        Me.OptionsButton.Name = "btnOptions"
        Me.OptionsButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OptionsButton.Size = New System.Drawing.Size(86, 29)
        Me.OptionsButton.TabIndex = 70
        Me.OptionsButton.Text = "Options"
        Me.OptionsButton.UseVisualStyleBackColor = true
        '
        'AutoTimer
        '
        Me.AutoTimer.Interval = 10000
        '
        'TrayIcon
        '
        Me.TrayIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TrayIcon.ContextMenuStrip = Me.TrayMenu
        Me.TrayIcon.Icon = CType(resources.GetObject("NotifyIcon1.Icon"),System.Drawing.Icon)
        '
        'TrayMenu
        '
        Me.TrayMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowMenuItem, Me.FirstSeparator, Me.CleanMenuItem, Me.SecondSeparator, Me.ExitMenuItem})
        Me.TrayMenu.Name = "ContextMenuStrip1"
        Me.TrayMenu.Size = New System.Drawing.Size(164, 82)
        '
        'ShowMenuItem
        '
        Me.ShowMenuItem.Name = "TSMIShow"
        Me.ShowMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ShowMenuItem.Text = "Show Main Window"
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = "ToolStripSeparator1"
        Me.FirstSeparator.Size = New System.Drawing.Size(160, 6)
        '
        'CleanMenuItem
        '
        Me.CleanMenuItem.Name = "TSMIClean"
        Me.CleanMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.CleanMenuItem.Text = "Free Memory"
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = "ToolStripSeparator2"
        Me.SecondSeparator.Size = New System.Drawing.Size(160, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.Name = "TSMIExit"
        Me.ExitMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.ExitMenuItem.Text = "Exit"
        '
        'HeaderPanel
        '
        Me.HeaderPanel.Controls.Add(Me.HeaderPicture)
        Me.HeaderPanel.Controls.Add(Me.HeaderLabel)
        Me.HeaderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.HeaderPanel.Location = New System.Drawing.Point(0, 0)
        Me.HeaderPanel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.HeaderPanel.Name = "panelEx1"
        Me.HeaderPanel.Size = New System.Drawing.Size(507, 71)
        Me.HeaderPanel.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.HeaderPanel.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(95,Byte),Integer), CType(CType(136,Byte),Integer), CType(CType(215,Byte),Integer))
        Me.HeaderPanel.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(67,Byte),Integer), CType(CType(108,Byte),Integer), CType(CType(191,Byte),Integer))
        Me.HeaderPanel.Style.Font = New System.Drawing.Font("Verdana", 11!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.HeaderPanel.Style.ForeColor.Color = System.Drawing.Color.White
        Me.HeaderPanel.Style.GradientAngle = 90
        Me.HeaderPanel.Style.MarginLeft = 8
        Me.HeaderPanel.TabIndex = 71
        '
        'ButtonPanel
        '
        Me.ButtonPanel.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonPanel.Controls.Add(Me.StartButton)
        Me.ButtonPanel.Controls.Add(Me.AbortButton)
        Me.ButtonPanel.Controls.Add(Me.NotifyButton)
        Me.ButtonPanel.Controls.Add(Me.OptionsButton)
        Me.ButtonPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonPanel.Location = New System.Drawing.Point(0, 323)
        Me.ButtonPanel.Name = "Panel1"
        Me.ButtonPanel.Size = New System.Drawing.Size(507, 41)
        Me.ButtonPanel.TabIndex = 72
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96!, 96!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(507, 364)
        Me.Controls.Add(Me.ButtonPanel)
        Me.Controls.Add(Me.HeaderPanel)
        Me.Controls.Add(Me.PhysicalMemoryGroup)
        Me.Controls.Add(Me.MemoryUsageGroup)
        Me.Controls.Add(Me.CpuGroup)
        Me.Font = New System.Drawing.Font("Verdana", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = false
        Me.Name = "frmFreeMemory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.HeaderPicture,System.ComponentModel.ISupportInitialize).EndInit
        Me.PhysicalMemoryGroup.ResumeLayout(false)
        Me.PhysicalMemoryGroup.PerformLayout
        Me.MemoryUsageGroup.ResumeLayout(false)
        CType(Me.MemoryPicture,System.ComponentModel.ISupportInitialize).EndInit
        Me.CpuGroup.ResumeLayout(false)
        CType(Me.CpuPicture,System.ComponentModel.ISupportInitialize).EndInit
        Me.TrayMenu.ResumeLayout(false)
        Me.HeaderPanel.ResumeLayout(false)
        Me.HeaderPanel.PerformLayout
        Me.ButtonPanel.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Public WithEvents AbortButton As System.Windows.Forms.Button
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents HeaderPicture As System.Windows.Forms.PictureBox
    Friend WithEvents PhysicalMemoryGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PhysicalFreeLabel As System.Windows.Forms.Label
    Friend WithEvents PhysicalTotalLabel As System.Windows.Forms.Label
    Friend WithEvents MemoryUsageGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MemoryTracker As WinControls.Tracker
    Friend WithEvents MemoryUsageLabel As System.Windows.Forms.Label
    Friend WithEvents MemoryPicture As System.Windows.Forms.PictureBox
    Public WithEvents StartButton As System.Windows.Forms.Button
    Friend WithEvents CpuGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CpuTracker As WinControls.Tracker
    Friend WithEvents CpuUsageLabel As System.Windows.Forms.Label
    Friend WithEvents CpuPicture As System.Windows.Forms.PictureBox
    Public WithEvents NotifyButton As System.Windows.Forms.Button
    Public WithEvents OptionsButton As System.Windows.Forms.Button
    Friend WithEvents AutoTimer As System.Windows.Forms.Timer
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TrayMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CleanMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StartupTimer As System.Windows.Forms.Timer
    Friend WithEvents HeaderPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ButtonPanel As System.Windows.Forms.Panel

End Class
End Namespace
