Namespace Windows7Manager
Partial Class frmSysPersonality
    Inherits System.Windows.Forms.Form

    Friend WithEvents cbStartupPage As System.Windows.Forms.ComboBox
    Friend WithEvents cbCalculateDirectorySize As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowSearchToolbar As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowProtectedOSFiles As System.Windows.Forms.CheckBox
    Friend WithEvents cbSeparateProcessInitiatedByFolder As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowAllComputersInComputerContainer As System.Windows.Forms.CheckBox
    Friend WithEvents cbHighlightNewAppInstalled As System.Windows.Forms.CheckBox
    Friend WithEvents cbReuseExplorerWindows As System.Windows.Forms.CheckBox
    Friend WithEvents cbStartExplorerWithFolderWindow As System.Windows.Forms.CheckBox
    Friend WithEvents cbClearPMFPageFiles As System.Windows.Forms.CheckBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cbUseSharedParentProcess As System.Windows.Forms.CheckBox
    Friend WithEvents gbHibernateFileMaxSize As System.Windows.Forms.GroupBox
    Friend WithEvents cbSecurityCredentialsLogonGroup As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbHibernateFileWithFastStartup As System.Windows.Forms.CheckBox
    Friend WithEvents cbStartServiceAfterOtherServiceGroup As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbLiveSearchInSearchBar As System.Windows.Forms.CheckBox
    Friend WithEvents cbHideFileExt As System.Windows.Forms.CheckBox
    Friend WithEvents gbSelectFileExt As System.Windows.Forms.GroupBox
    Friend WithEvents cbTermsrvUserSpecificConfigDirectories As System.Windows.Forms.CheckBox
    Friend WithEvents cbUseSharedRemoteDesktopDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents cbUseStartMenuForLaunchingApp As System.Windows.Forms.ComboBox
    Friend WithEvents cbUseRemoteDesktopSessionDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents cbAdaptRemoteDesktopDirectory As System.Windows.Forms.CheckBox
    Friend WithEvents gbUseStartMenuForLaunching As System.Windows.Forms.GroupBox
    Friend WithEvents cbReverseThumbWindowPos As System.Windows.Forms.CheckBox
    Friend WithEvents lnkHelpForFileExt As System.Windows.Forms.LinkLabel
    Friend WithEvents cbAddMenuItemInSend2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbSendToTarget As System.Windows.Forms.ComboBox
    Friend WithEvents gbSendTo As System.Windows.Forms.GroupBox
    Friend WithEvents cbShowPrintedNameInTaskbar As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbFlashWindowTranlucent As System.Windows.Forms.CheckBox
    Friend WithEvents cbOpenBkgWithMaximizeAnim As System.Windows.Forms.CheckBox
    Friend WithEvents cbOpenWithMinimizeAnim As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents gbFlashTaskItem As System.Windows.Forms.GroupBox
    Friend WithEvents cbRestoreDragMaximizeWindow As System.Windows.Forms.CheckBox
    Friend WithEvents cbStretchMinMax As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowJumpList As System.Windows.Forms.CheckBox
    Friend WithEvents cbSendToGroup As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbEnableBoot As System.Windows.Forms.CheckBox
    Friend WithEvents gbDisplayMinMaxAnimContent As System.Windows.Forms.GroupBox
    Friend WithEvents cbDisplayPrevAction As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonItem160 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem147 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem143 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem139 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ceUsePrintIconForPrintTask As PresentationControls.CheckBoxComboBox
    Friend WithEvents cbRemoveRecentFolderPrint As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowBellowSearchBox As System.Windows.Forms.CheckBox
    Friend WithEvents gbPrint As System.Windows.Forms.GroupBox
    Friend WithEvents cbDisableHomegroupComputer As System.Windows.Forms.CheckBox
    Friend WithEvents cbRetainPrintingDocumentInOldStyle As System.Windows.Forms.ComboBox
    Friend WithEvents cbAllowCreditTransfer As System.Windows.Forms.CheckBox
    Friend WithEvents gbRetainPrintingDocumentInOldStyle As System.Windows.Forms.GroupBox
    Friend WithEvents cbPinToStartmenu As System.Windows.Forms.CheckBox
    Friend WithEvents cbExpandToLibrary As System.Windows.Forms.CheckBox
    Friend WithEvents gbPinToStartmenu As System.Windows.Forms.GroupBox
    Friend WithEvents cbNeverShowSafetyScanner As System.Windows.Forms.CheckBox
    Friend WithEvents cbTopPatchPanel As DevComponents.DotNetBar.ExpandablePanel
End Class
End Namespace
