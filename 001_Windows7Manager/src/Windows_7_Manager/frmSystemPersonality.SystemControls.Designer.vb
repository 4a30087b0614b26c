Namespace Windows_7_Manager
Partial Class frmSystemPersonality
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblInstallName As Label
    Friend WithEvents txtOSVer As TextBox
    Friend WithEvents txtOSBuildNumber As TextBox
    Friend WithEvents picOpenSetupPath As PictureBox
    Friend WithEvents txtSourcePath As TextBox
    Friend WithEvents txtRegisteredOrganization As TextBox
    Friend WithEvents txtRegisteredOwner As TextBox
    Friend WithEvents txtProductId As TextBox
    Friend WithEvents lblInstallPath As Label
    Friend WithEvents lblOrganization As Label
    Friend WithEvents lblOwner As Label
    Friend WithEvents lblProductID As Label
    Friend WithEvents lblBuildNumber As Label
    Friend WithEvents lblVersion As Label
    Friend WithEvents chkMaterialGlass As CheckBox
    Friend WithEvents chkMultipleInvokePromptMinimum As CheckBox
    Friend WithEvents chkInitialKeyboardIndicators As CheckBox
    Friend WithEvents CBInitialKeyboardIndicators As ComboBox
    Friend WithEvents CBCBDisableNotificationIcon As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkDisableNotificationIcon As CheckBox
End Class
End Namespace
