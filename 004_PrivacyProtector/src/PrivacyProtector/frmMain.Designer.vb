Namespace PrivacyProtector
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Pages = New System.Windows.Forms.TabControl
        Me.HistoryPage = New System.Windows.Forms.TabPage
        Me.lblInfo = New System.Windows.Forms.Label
        Me.IndexDatPage = New System.Windows.Forms.TabPage
        Me.IndexDatStatus = New System.Windows.Forms.StatusStrip
        Me.LabelItem13 = New DevComponents.DotNetBar.LabelItem
        Me.RecentDocPage = New System.Windows.Forms.TabPage
        Me.lblFileFolder = New System.Windows.Forms.Label
        Me.TypedURLsPage = New System.Windows.Forms.TabPage
        Me.lblTypedURLs = New System.Windows.Forms.Label
        Me.Pages.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pages
        '
        Me.Pages.Controls.Add(Me.HistoryPage)
        Me.Pages.Controls.Add(Me.IndexDatPage)
        Me.Pages.Controls.Add(Me.RecentDocPage)
        Me.Pages.Controls.Add(Me.TypedURLsPage)
        Me.Pages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pages.Name = "Pages"
        '
        'HistoryPage
        '
        Me.HistoryPage.Controls.Add(Me.lblInfo)
        Me.HistoryPage.Name = "HistoryPage"
        Me.HistoryPage.Text = "History"
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(620, 20)
        '
        'IndexDatPage
        '
        Me.IndexDatPage.Controls.Add(Me.IndexDatStatus)
        Me.IndexDatPage.Name = "IndexDatPage"
        Me.IndexDatPage.Text = "Index.dat"
        '
        'IndexDatStatus
        '
        Me.IndexDatStatus.Items.Add(Me.LabelItem13)
        Me.IndexDatStatus.Name = "IndexDatStatus"
        '
        'LabelItem13
        '
        Me.LabelItem13.Name = "LabelItem13"
        '
        'RecentDocPage
        '
        Me.RecentDocPage.Controls.Add(Me.lblFileFolder)
        Me.RecentDocPage.Name = "RecentDocPage"
        Me.RecentDocPage.Text = "Recent documents"
        '
        'lblFileFolder
        '
        Me.lblFileFolder.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFileFolder.Name = "lblFileFolder"
        Me.lblFileFolder.Size = New System.Drawing.Size(620, 20)
        '
        'TypedURLsPage
        '
        Me.TypedURLsPage.Controls.Add(Me.lblTypedURLs)
        Me.TypedURLsPage.Name = "TypedURLsPage"
        Me.TypedURLsPage.Text = "Typed URLs"
        '
        'lblTypedURLs
        '
        Me.lblTypedURLs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblTypedURLs.Name = "lblTypedURLs"
        Me.lblTypedURLs.Size = New System.Drawing.Size(620, 20)
        '
        'frmMain
        '
        Me.ClientSize = New System.Drawing.Size(640, 530)
        Me.Controls.Add(Me.Pages)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Privacy Protector"
        Me.Pages.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents Pages As System.Windows.Forms.TabControl
    Friend WithEvents HistoryPage As System.Windows.Forms.TabPage
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents IndexDatPage As System.Windows.Forms.TabPage
    Friend WithEvents IndexDatStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents LabelItem13 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents RecentDocPage As System.Windows.Forms.TabPage
    Friend WithEvents lblFileFolder As System.Windows.Forms.Label
    Friend WithEvents TypedURLsPage As System.Windows.Forms.TabPage
    Friend WithEvents lblTypedURLs As System.Windows.Forms.Label
End Class
End Namespace
