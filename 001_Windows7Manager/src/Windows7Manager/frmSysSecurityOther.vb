' Declares the controls of a Windows Forms window that mixes standard WinForms controls with
' DevComponents DotNetBar tabs and panels, together with the supporting state for its
' restore-point and control panel features. The native SRRemoveRestorePoint binding deletes a
' restore point by its sequence number and returns a Win32 error code, where zero means success. A
' late-bound WMI connection and a ControlPanelManager instance are created as fields, so both
' exist as soon as the form object is constructed.
Imports System.Runtime.InteropServices
Imports System.Management
Imports System.ServiceProcess
Namespace Windows7Manager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSysSecurityOther
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any handler that uses a Handles clause attach automatically whenever one of
    ''' these fields is assigned, including when the field is replaced later.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpSRProperty As System.Windows.Forms.GroupBox
    Friend WithEvents btnSRPropertyOK As System.Windows.Forms.Button
    Friend WithEvents chkRPGlobalInterval As System.Windows.Forms.CheckBox
    Friend WithEvents nudRPGlobalInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents GBShadowCopy As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteALLSRP As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblTotalSpace As System.Windows.Forms.Label
    Friend WithEvents lblMaxSpace As System.Windows.Forms.Label
    Friend WithEvents lblUsedSpace As System.Windows.Forms.Label
    Friend WithEvents cboDrives As System.Windows.Forms.ComboBox
    Friend WithEvents btnSRPOK As System.Windows.Forms.Button
    ''' <summary>
    ''' The tab control and its TabItem and TabControlPanel members are DotNetBar types, so their
    ''' layout and events follow that library rather than System.Windows.Forms.TabControl.
    ''' </summary>
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents picHelp As System.Windows.Forms.PictureBox
    Friend WithEvents tiSRInfo As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tiControlPanel As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents lblFreePercentTip As System.Windows.Forms.Label
    Friend WithEvents lblMin As System.Windows.Forms.Label
    Friend WithEvents lblMax As System.Windows.Forms.Label
    Friend WithEvents LLSPS As System.Windows.Forms.LinkLabel
    Friend WithEvents GBSystemRestore As System.Windows.Forms.GroupBox
    Friend WithEvents chkDisableSR As System.Windows.Forms.CheckBox
    Friend WithEvents ExpandablePanel1 As DevComponents.DotNetBar.ExpandablePanel
    Friend WithEvents btnRefreshSRP As System.Windows.Forms.Button
    Friend WithEvents btnDeleteSRP As System.Windows.Forms.Button
    ''' <summary>
    ''' The three column headers below define the restore-point list's columns, so code that fills
    ''' this list must add sub-items in the same order.
    ''' </summary>
    Friend WithEvents livSRP As System.Windows.Forms.ListView
    Friend WithEvents chRPName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHRPType As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCreationTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Nine column headers follow for this list, and each item's sub-items must line up with that
    ''' column order.
    ''' </summary>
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
    Friend WithEvents ilCP As System.Windows.Forms.ImageList
    Friend WithEvents lblRedTip As System.Windows.Forms.Label
    Friend WithEvents chkNoControlPanel As System.Windows.Forms.CheckBox
    Friend WithEvents CMSAddItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAdvancedUserAccounts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiLocalGroupPolicyEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRegEditor As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sfdBackupReg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnAddCP As System.Windows.Forms.Button
    Friend WithEvents btnHideCP As System.Windows.Forms.Button
    Friend WithEvents btnExecuteCP As System.Windows.Forms.Button
    Friend WithEvents btnRefreshCP As System.Windows.Forms.Button
    Friend WithEvents btnDeleteCP As System.Windows.Forms.Button
    Friend WithEvents tipHelpText As System.Windows.Forms.ToolTip
    Friend WithEvents tsmiSystemConfiguration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiServices As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAllTasks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

#Region "Advanced System Restore"
    'Windows XP SP3及Windows Vista/7/Server 2008自带
    <DllImport("Srclient.dll", EntryPoint:="SRRemoveRestorePoint")> _
    Public Shared Function SRRemoveRestorePoint(ByVal index As Integer) As Integer
    End Function
    ''' <summary>
    ''' These fields are plain per-instance state with default values of False and zero until form
    ''' code assigns them.
    ''' </summary>
    Private hsi9ued As Boolean
    Private hsiusd As Long
    Private vusd74 As Long
    Private vusd31 As Long
    ''' <summary>
    ''' Both lists are created by their field initializers, so they are never Nothing when form code
    ''' first reads them.
    ''' </summary>
    Private vusd33 As ArrayList = New ArrayList
    Private vusd32 As ArrayList = New ArrayList
    ''' <summary>
    ''' The winmgmts moniker binds to the root\default WMI namespace on the local machine. Because
    ''' this runs during construction, a WMI failure here throws out of New. Typing it as Object
    ''' makes every call on it late-bound.
    ''' </summary>
    Dim mStore As Object = GetObject("winmgmts:\\.\root\default")
#End Region

#Region "Advanced Control Panel"
    ''' <summary>
    ''' Each form instance gets its own manager, created before the constructor body runs.
    ''' </summary>
    Dim CPM As ControlPanelManager = New ControlPanelManager
#End Region

    ''' <summary>
    ''' VB runs the field initializers above after the base Form constructor and before this body,
    ''' so they complete before InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call. The components container is
        ' released only then, and only if one was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Form cleanup runs on both paths, including the finalizer path where disposing
        ' is False.
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
