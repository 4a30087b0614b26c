Namespace Windows7Manager
Partial Class frmSecDrvProgram
    Inherits System.Windows.Forms.Form

    Private objHelper As New Utilities.SystemHelper()
    Private m_DriveInfo As frmSecDrvProgram.DriveInfoItem
    Private components As System.ComponentModel.IContainer
    Friend WithEvents OFDExe As System.Windows.Forms.OpenFileDialog
    Friend WithEvents tipImmunity As System.Windows.Forms.ToolTip
    Friend WithEvents ilDrv As System.Windows.Forms.ImageList
    Friend WithEvents CMSUser As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMICurrentUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIAllUser As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TCDrvProgram As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tiHideDrives As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tiRSD As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tiRestrictPRogram As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tiImmunity As DevComponents.DotNetBar.TabItem
    Friend WithEvents panRestrictPrograms As System.Windows.Forms.Panel
    Friend WithEvents grpRunEXE As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveRunExe As System.Windows.Forms.Button
    Friend WithEvents btnAddRunExe As System.Windows.Forms.Button
    Friend WithEvents btnRemoveRunExe As System.Windows.Forms.Button
    Friend WithEvents livRunExe As System.Windows.Forms.ListView
    Friend WithEvents CHSort As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHName As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpRestrictEXE As System.Windows.Forms.GroupBox
    Friend WithEvents livRestrictExe As System.Windows.Forms.ListView
    Friend WithEvents CHExeName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRemoveRestrictExe As System.Windows.Forms.Button
    Friend WithEvents btnAddRestrictEXE As System.Windows.Forms.Button
    Friend WithEvents btnSaveRestrictExe As System.Windows.Forms.Button
    Friend WithEvents panRemovable As System.Windows.Forms.Panel
    Friend WithEvents grpRestrictAccessRemovable As System.Windows.Forms.GroupBox
    Friend WithEvents cbcbWPD As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbcbRemovable As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbcbCDDVD As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkCDDVD As System.Windows.Forms.CheckBox
    Friend WithEvents chkRemovable As System.Windows.Forms.CheckBox
    Friend WithEvents chkWPD As System.Windows.Forms.CheckBox
    Friend WithEvents btnRestoreRemovableStorage As System.Windows.Forms.Button
    Friend WithEvents btnSaveRemovableStorage As System.Windows.Forms.Button
    Friend WithEvents chkIdleEnable As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableUSBSTOR As System.Windows.Forms.CheckBox
    Friend WithEvents panHideDrives As System.Windows.Forms.Panel
    Friend WithEvents grpHideDrive As System.Windows.Forms.GroupBox
    Friend WithEvents btnUnRestrict As System.Windows.Forms.Button
    Friend WithEvents btnRestrict As System.Windows.Forms.Button
    Friend WithEvents btnUnHide As System.Windows.Forms.Button
    Friend WithEvents btnHide As System.Windows.Forms.Button
    Friend WithEvents btnApplyHideDrive As System.Windows.Forms.Button
    Friend WithEvents livNoDrivesOrNoViewOnDrive As System.Windows.Forms.ListView
    Friend WithEvents CHDrvName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHVolumeLabel As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCurrentUserHide As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHCurrentUserNoView As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHAllUserHide As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHAllUserNoView As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpOtherSettings As System.Windows.Forms.GroupBox
    Friend WithEvents BtnSaveHideDrives As System.Windows.Forms.Button
    Friend WithEvents chkAllocateDASD As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableNonTPM As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllocateCDRoms As System.Windows.Forms.CheckBox
    Friend WithEvents picAppCanRunHelp As System.Windows.Forms.PictureBox
    Friend WithEvents picRestrictAppHelp As System.Windows.Forms.PictureBox
    Friend WithEvents tipRestrictedApp As System.Windows.Forms.ToolTip
    Friend WithEvents tipAppCanRun As System.Windows.Forms.ToolTip
    Friend WithEvents picHideRestrictDriveHelp As System.Windows.Forms.PictureBox
    Friend WithEvents tipHideRestrictDrive As System.Windows.Forms.ToolTip
    Friend WithEvents PanImmunity As System.Windows.Forms.Panel
    Friend WithEvents picImmunityHelp As System.Windows.Forms.PictureBox
    Friend WithEvents llSystemAutoPlay As System.Windows.Forms.LinkLabel
    Friend WithEvents livImmunityDrive As System.Windows.Forms.ListView
    Friend WithEvents CHDirveName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHDriveType As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHFileSystem As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHImmunity As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDeleteImmunition As System.Windows.Forms.Button
    Friend WithEvents btnStartImmunize As System.Windows.Forms.Button
    Friend WithEvents chbImmunitySelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents ilImmunityDrive As System.Windows.Forms.ImageList
    Friend WithEvents chbDisableOnSoftRemove As System.Windows.Forms.CheckBox
    Friend WithEvents tipTweaks As System.Windows.Forms.ToolTip
    Friend WithEvents grbDeny_All As System.Windows.Forms.GroupBox
    Friend WithEvents chbDeny_All As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
End Namespace
