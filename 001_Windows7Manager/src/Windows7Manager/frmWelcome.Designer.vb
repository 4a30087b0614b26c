Namespace Windows7Manager
Partial Class frmWelcome
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents llRestoreSystem As System.Windows.Forms.LinkLabel
    Friend WithEvents llBuyNow As System.Windows.Forms.LinkLabel
    Friend WithEvents llCreateSystemRestorePoint As System.Windows.Forms.LinkLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWelcome))
        Me.llRestoreSystem = New System.Windows.Forms.LinkLabel
        Me.llBuyNow = New System.Windows.Forms.LinkLabel
        Me.llCreateSystemRestorePoint = New System.Windows.Forms.LinkLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblUnRegistered = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'llRestoreSystem
        '
        Me.llRestoreSystem.AutoSize = True
        Me.llRestoreSystem.BackColor = System.Drawing.Color.Transparent
        Me.llRestoreSystem.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llRestoreSystem.LinkColor = System.Drawing.Color.Black
        Me.llRestoreSystem.Location = New System.Drawing.Point(66, 461)
        Me.llRestoreSystem.Name = "llRestoreSystem"
        Me.llRestoreSystem.Size = New System.Drawing.Size(128, 17)
        Me.llRestoreSystem.TabIndex = 11
        Me.llRestoreSystem.TabStop = True
        Me.llRestoreSystem.Text = "Restore Your System"
        '
        'llBuyNow
        '
        Me.llBuyNow.BackColor = System.Drawing.Color.Transparent
        Me.llBuyNow.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llBuyNow.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llBuyNow.Location = New System.Drawing.Point(171, 249)
        Me.llBuyNow.Name = "llBuyNow"
        Me.llBuyNow.Size = New System.Drawing.Size(292, 42)
        Me.llBuyNow.TabIndex = 10
        Me.llBuyNow.TabStop = True
        Me.llBuyNow.Text = "Buy Now!"
        Me.llBuyNow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llCreateSystemRestorePoint
        '
        Me.llCreateSystemRestorePoint.AutoSize = True
        Me.llCreateSystemRestorePoint.BackColor = System.Drawing.Color.Transparent
        Me.llCreateSystemRestorePoint.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llCreateSystemRestorePoint.LinkColor = System.Drawing.Color.Black
        Me.llCreateSystemRestorePoint.Location = New System.Drawing.Point(66, 437)
        Me.llCreateSystemRestorePoint.Name = "llCreateSystemRestorePoint"
        Me.llCreateSystemRestorePoint.Size = New System.Drawing.Size(173, 17)
        Me.llCreateSystemRestorePoint.TabIndex = 9
        Me.llCreateSystemRestorePoint.TabStop = True
        Me.llCreateSystemRestorePoint.Text = "Create a System Restore Point"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 433)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'lblUnRegistered
        '
        Me.lblUnRegistered.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUnRegistered.BackColor = System.Drawing.Color.Transparent
        Me.lblUnRegistered.Location = New System.Drawing.Point(86, 203)
        Me.lblUnRegistered.Name = "lblUnRegistered"
        Me.lblUnRegistered.Size = New System.Drawing.Size(462, 39)
        Me.lblUnRegistered.TabIndex = 7
        Me.lblUnRegistered.Text = "You are currently running the trial version of Windows 7 Manager and your trial h" & _
            "as expired.  The program will now exit."
        Me.lblUnRegistered.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmWelcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(635, 495)
        Me.Controls.Add(Me.llRestoreSystem)
        Me.Controls.Add(Me.llBuyNow)
        Me.Controls.Add(Me.llCreateSystemRestorePoint)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblUnRegistered)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmWelcome"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblUnRegistered As System.Windows.Forms.Label
End Class
End Namespace
