Namespace FreeMemory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    'Примечание: следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.timerGetData = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCanel = New System.Windows.Forms.Button()
        Me.grbPM = New System.Windows.Forms.GroupBox()
        Me.lblPMFree = New System.Windows.Forms.Label()
        Me.lblPMTotal = New System.Windows.Forms.Label()
        Me.grbAPM = New System.Windows.Forms.GroupBox()
        Me.trkAPM = New WinControls.Tracker()
        Me.lblAPM = New System.Windows.Forms.Label()
        Me.picAPM = New System.Windows.Forms.PictureBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.trkCPU = New WinControls.Tracker()
        Me.lblCPU = New System.Windows.Forms.Label()
        Me.picCPU = New System.Windows.Forms.PictureBox()
        Me.btnNotify = New System.Windows.Forms.Button()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.TimerAuto = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMIShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMIClean = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMIExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerStarutp = New System.Windows.Forms.Timer(Me.components)
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbPM.SuspendLayout()
        Me.grbAPM.SuspendLayout()
        CType(Me.picAPM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picCPU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.panelEx1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'timerGetData
        '
        Me.timerGetData.Interval = 1000
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(7, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 65
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Label1.Location = New System.Drawing.Point(68, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(428, 60)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "Free Memory can monitor the Real-time situation of Physical Memory and CPU usage," &
    " you should reorganize and release as much RAM as possible."
        '
        'btnCanel
        '
        Me.btnCanel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCanel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCanel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCanel.Location = New System.Drawing.Point(413, 6)
        Me.btnCanel.Name = "btnCanel"
        Me.btnCanel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnCanel.Size = New System.Drawing.Size(86, 29)
        Me.btnCanel.TabIndex = 67
        Me.btnCanel.Text = "Exit"
        Me.btnCanel.UseVisualStyleBackColor = True
        '
        'grbPM
        '
        Me.grbPM.BackColor = System.Drawing.SystemColors.Window
        Me.grbPM.Controls.Add(Me.lblPMFree)
        Me.grbPM.Controls.Add(Me.lblPMTotal)
        Me.grbPM.Location = New System.Drawing.Point(12, 270)
        Me.grbPM.Name = "grbPM"
        Me.grbPM.Size = New System.Drawing.Size(482, 48)
        Me.grbPM.TabIndex = 61
        Me.grbPM.TabStop = False
        Me.grbPM.Text = "Physical Memory"
        '
        'lblPMFree
        '
        Me.lblPMFree.AutoSize = True
        Me.lblPMFree.Location = New System.Drawing.Point(256, 20)
        Me.lblPMFree.Name = "lblPMFree"
        Me.lblPMFree.Size = New System.Drawing.Size(60, 17)
        Me.lblPMFree.TabIndex = 4
        Me.lblPMFree.Text = "Available"
        '
        'lblPMTotal
        '
        Me.lblPMTotal.AutoSize = True
        Me.lblPMTotal.Location = New System.Drawing.Point(30, 20)
        Me.lblPMTotal.Name = "lblPMTotal"
        Me.lblPMTotal.Size = New System.Drawing.Size(37, 17)
        Me.lblPMTotal.TabIndex = 3
        Me.lblPMTotal.Text = "Total"
        '
        'grbAPM
        '
        Me.grbAPM.BackColor = System.Drawing.SystemColors.Window
        Me.grbAPM.Controls.Add(Me.trkAPM)
        Me.grbAPM.Controls.Add(Me.lblAPM)
        Me.grbAPM.Controls.Add(Me.picAPM)
        Me.grbAPM.Location = New System.Drawing.Point(12, 75)
        Me.grbAPM.Name = "grbAPM"
        Me.grbAPM.Size = New System.Drawing.Size(482, 91)
        Me.grbAPM.TabIndex = 59
        Me.grbAPM.TabStop = False
        Me.grbAPM.Text = "Free Physical Memory"
        '
        'trkAPM
        '
        Me.trkAPM.BackColor = System.Drawing.SystemColors.WindowText
        Me.trkAPM.Location = New System.Drawing.Point(98, 21)
        Me.trkAPM.LowerRange = 0
        Me.trkAPM.Name = "trkAPM"
        Me.trkAPM.Size = New System.Drawing.Size(378, 63)
        Me.trkAPM.TabIndex = 22
        Me.trkAPM.Text = "Tracker1"
        Me.trkAPM.UpperRange = 80
        '
        'lblAPM
        '
        Me.lblAPM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblAPM.BackColor = System.Drawing.Color.Black
        Me.lblAPM.ForeColor = System.Drawing.Color.Lime
        Me.lblAPM.Location = New System.Drawing.Point(15, 63)
        Me.lblAPM.Name = "lblAPM"
        Me.lblAPM.Size = New System.Drawing.Size(54, 16)
        Me.lblAPM.TabIndex = 21
        Me.lblAPM.Text = "0%"
        Me.lblAPM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picAPM
        '
        Me.picAPM.BackColor = System.Drawing.Color.Black
        Me.picAPM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picAPM.Location = New System.Drawing.Point(10, 21)
        Me.picAPM.Name = "picAPM"
        Me.picAPM.Size = New System.Drawing.Size(66, 63)
        Me.picAPM.TabIndex = 18
        Me.picAPM.TabStop = False
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.SystemColors.Control
        Me.btnStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStart.Location = New System.Drawing.Point(327, 6)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnStart.Size = New System.Drawing.Size(86, 29)
        Me.btnStart.TabIndex = 58
        Me.btnStart.Text = "Free"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Window
        Me.GroupBox2.Controls.Add(Me.trkCPU)
        Me.GroupBox2.Controls.Add(Me.lblCPU)
        Me.GroupBox2.Controls.Add(Me.picCPU)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(482, 91)
        Me.GroupBox2.TabIndex = 60
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CPU Usage"
        '
        'trkCPU
        '
        Me.trkCPU.BackColor = System.Drawing.SystemColors.WindowText
        Me.trkCPU.ForeColor = System.Drawing.SystemColors.ControlText
        Me.trkCPU.Location = New System.Drawing.Point(98, 21)
        Me.trkCPU.LowerRange = 0
        Me.trkCPU.Name = "trkCPU"
        Me.trkCPU.Size = New System.Drawing.Size(378, 63)
        Me.trkCPU.TabIndex = 23
        Me.trkCPU.Text = "Tracker2"
        Me.trkCPU.UpperRange = 80
        '
        'lblCPU
        '
        Me.lblCPU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblCPU.BackColor = System.Drawing.Color.Black
        Me.lblCPU.ForeColor = System.Drawing.Color.Lime
        Me.lblCPU.Location = New System.Drawing.Point(15, 63)
        Me.lblCPU.Name = "lblCPU"
        Me.lblCPU.Size = New System.Drawing.Size(54, 16)
        Me.lblCPU.TabIndex = 16
        Me.lblCPU.Text = "0%"
        Me.lblCPU.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCPU
        '
        Me.picCPU.BackColor = System.Drawing.Color.Black
        Me.picCPU.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.picCPU.Location = New System.Drawing.Point(10, 21)
        Me.picCPU.Name = "picCPU"
        Me.picCPU.Size = New System.Drawing.Size(66, 63)
        Me.picCPU.TabIndex = 14
        Me.picCPU.TabStop = False
        '
        'btnNotify
        '
        Me.btnNotify.BackColor = System.Drawing.SystemColors.Control
        Me.btnNotify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNotify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNotify.Location = New System.Drawing.Point(241, 6)
        Me.btnNotify.Name = "btnNotify"
        Me.btnNotify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnNotify.Size = New System.Drawing.Size(86, 29)
        Me.btnNotify.TabIndex = 69
        Me.btnNotify.Text = "Background"
        Me.btnNotify.UseVisualStyleBackColor = True
        '
        'btnOptions
        '
        Me.btnOptions.BackColor = System.Drawing.SystemColors.Control
        Me.btnOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOptions.Location = New System.Drawing.Point(3, 6)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnOptions.Size = New System.Drawing.Size(86, 29)
        Me.btnOptions.TabIndex = 70
        Me.btnOptions.Text = "Options"
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'TimerAuto
        '
        Me.TimerAuto.Interval = 10000
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIShow, Me.ToolStripSeparator1, Me.TSMIClean, Me.ToolStripSeparator2, Me.TSMIExit})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(164, 82)
        '
        'TSMIShow
        '
        Me.TSMIShow.Name = "TSMIShow"
        Me.TSMIShow.Size = New System.Drawing.Size(163, 22)
        Me.TSMIShow.Text = "Open Program"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(160, 6)
        '
        'TSMIClean
        '
        Me.TSMIClean.Name = "TSMIClean"
        Me.TSMIClean.Size = New System.Drawing.Size(163, 22)
        Me.TSMIClean.Text = "Free Memory"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(160, 6)
        '
        'TSMIExit
        '
        Me.TSMIExit.Name = "TSMIExit"
        Me.TSMIExit.Size = New System.Drawing.Size(163, 22)
        Me.TSMIExit.Text = "Exit"
        '
        'panelEx1
        '
        Me.panelEx1.Controls.Add(Me.PictureBox1)
        Me.panelEx1.Controls.Add(Me.Label1)
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(507, 71)
        Me.panelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.panelEx1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.panelEx1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(108, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.panelEx1.Style.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.panelEx1.Style.ForeColor.Color = System.Drawing.Color.White
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.Style.MarginLeft = 8
        Me.panelEx1.TabIndex = 71
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.btnStart)
        Me.Panel1.Controls.Add(Me.btnCanel)
        Me.Panel1.Controls.Add(Me.btnNotify)
        Me.Panel1.Controls.Add(Me.btnOptions)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 323)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(507, 41)
        Me.Panel1.TabIndex = 72
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(507, 364)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.panelEx1)
        Me.Controls.Add(Me.grbPM)
        Me.Controls.Add(Me.grbAPM)
        Me.Controls.Add(Me.GroupBox2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbPM.ResumeLayout(False)
        Me.grbPM.PerformLayout()
        Me.grbAPM.ResumeLayout(False)
        CType(Me.picAPM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.picCPU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.panelEx1.ResumeLayout(False)
        Me.panelEx1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents timerGetData As System.Windows.Forms.Timer
    Public WithEvents btnCanel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grbPM As System.Windows.Forms.GroupBox
    Friend WithEvents lblPMFree As System.Windows.Forms.Label
    Friend WithEvents lblPMTotal As System.Windows.Forms.Label
    Friend WithEvents grbAPM As System.Windows.Forms.GroupBox
    Friend WithEvents trkAPM As WinControls.Tracker
    Friend WithEvents lblAPM As System.Windows.Forms.Label
    Friend WithEvents picAPM As System.Windows.Forms.PictureBox
    Public WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents trkCPU As WinControls.Tracker
    Friend WithEvents lblCPU As System.Windows.Forms.Label
    Friend WithEvents picCPU As System.Windows.Forms.PictureBox
    Public WithEvents btnNotify As System.Windows.Forms.Button
    Public WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents TimerAuto As System.Windows.Forms.Timer
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMIShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMIClean As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMIExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerStarutp As System.Windows.Forms.Timer
    Friend WithEvents panelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
End Namespace
