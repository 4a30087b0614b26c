Namespace Windows7Manager
Partial Public Class frmSecDrvProgram
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnAllow As System.Windows.Forms.Button
    Friend WithEvents btnDeny As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents pnlReliabilityMonitor As System.Windows.Forms.Panel
    Friend WithEvents grpFilters As System.Windows.Forms.GroupBox
    Friend WithEvents cbxEventTypes As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbxSources As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbxCategories As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkFilterHigh As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilterMedium As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilterLow As System.Windows.Forms.CheckBox
    Friend WithEvents btnViewReliabilityActivity As System.Windows.Forms.Button
    Friend WithEvents btnViewReliabilityData As System.Windows.Forms.Button
    Friend WithEvents chkFilterHigh1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkFilterLow1 As System.Windows.Forms.CheckBox
    Friend WithEvents pnlEventsList As System.Windows.Forms.Panel
    Friend WithEvents grpFilters1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTab1 As System.Windows.Forms.Button
    Friend WithEvents btnTab2 As System.Windows.Forms.Button
    Friend WithEvents btnTab3 As System.Windows.Forms.Button
    Friend WithEvents btnTab4 As System.Windows.Forms.Button
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents lvRestorePoints As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents grpStatus As System.Windows.Forms.GroupBox
    Friend WithEvents btnCheckForUpdates As System.Windows.Forms.Button
    Friend WithEvents chkUAC As System.Windows.Forms.CheckBox
    Friend WithEvents chkFirewall As System.Windows.Forms.CheckBox
    Friend WithEvents chkInternetSettings As System.Windows.Forms.CheckBox
    Friend WithEvents pctActionCenter As System.Windows.Forms.PictureBox
    Friend WithEvents pctUpdates As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTip3 As System.Windows.Forms.ToolTip
    Friend WithEvents pctBackups As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip4 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlHeader4 As System.Windows.Forms.Panel
    Friend WithEvents pictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents lblHeader4 As System.Windows.Forms.LinkLabel
    Friend WithEvents lvPrograms As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnRunMemoryDiag As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox

End Class
End Namespace
