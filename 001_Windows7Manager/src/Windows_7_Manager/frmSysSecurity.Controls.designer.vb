Namespace Windows_7_Manager
Partial Class frmSysSecurity
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkNoFolderOptions As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoShowAllHiddenFile As System.Windows.Forms.CheckBox
    Friend WithEvents gbSys As System.Windows.Forms.GroupBox
    Friend WithEvents chkLowRiskFileTypes As System.Windows.Forms.CheckBox
    Friend WithEvents chkTurnOffUserInstalledGadgets As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableMSI As System.Windows.Forms.CheckBox
    Friend WithEvents chkNtfsDisableCompression As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoWinKeys As System.Windows.Forms.CheckBox
    Friend WithEvents chkNtfsDisableEncryption As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableSystemKeys As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoDispAppearancePage As System.Windows.Forms.CheckBox
    Friend WithEvents chkRestrictToPermittedSnapins As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableConfig As System.Windows.Forms.CheckBox
    Friend WithEvents chkIgnoreShiftOveride As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableCMDAndBAT As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoRegFile As System.Windows.Forms.CheckBox
    Friend WithEvents chkClearPageFileAtShutdown As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoChangingWallPaper As System.Windows.Forms.CheckBox
    Friend WithEvents cboDisableSystemKeys As System.Windows.Forms.ComboBox
    Friend WithEvents GBVisualization As System.Windows.Forms.GroupBox
    Friend WithEvents chkNoThemesTab As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoChangingSoundScheme As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoDispScrSavPage As System.Windows.Forms.CheckBox
End Class
End Namespace
