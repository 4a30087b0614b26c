Namespace Windows7Manager
Partial Class frmSysPersonality
    Inherits System.Windows.Forms.Form

    Friend WithEvents chkRecycleBin As System.Windows.Forms.CheckBox
    Friend WithEvents chkLaptop As System.Windows.Forms.CheckBox
    Friend WithEvents chkPCSE As System.Windows.Forms.CheckBox
    Friend WithEvents chkDesktop As System.Windows.Forms.CheckBox
    Friend WithEvents gbHomeEditions As System.Windows.Forms.GroupBox
    Friend WithEvents gbBusiness As System.Windows.Forms.GroupBox
    Friend WithEvents gbComputers As System.Windows.Forms.GroupBox
    Friend WithEvents chkLowMemoryMode As System.Windows.Forms.CheckBox
    Friend WithEvents rbFiltering As System.Windows.Forms.CheckBox
    Friend WithEvents gbCredits As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTheme As System.Windows.Forms.ComboBox
    Friend WithEvents cmbSoundScheme As System.Windows.Forms.ComboBox
    Friend WithEvents rbTaskbar As System.Windows.Forms.CheckBox
    Friend WithEvents chkMethod As System.Windows.Forms.CheckBox
    Friend WithEvents chkSlideShow As System.Windows.Forms.CheckBox
    Friend WithEvents gbOtherTasks As System.Windows.Forms.GroupBox
    Friend WithEvents linkBack As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbBackground As System.Windows.Forms.ComboBox
    Friend WithEvents numMaxImages As System.Windows.Forms.NumericUpDown
    Friend WithEvents numSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbBackgroungFittings As System.Windows.Forms.ComboBox
    Friend WithEvents chkIconsThemes As System.Windows.Forms.CheckBox
    Friend WithEvents lblLogoffImg As System.Windows.Forms.Label
    Friend WithEvents chkBetaEd As System.Windows.Forms.CheckBox
    Friend WithEvents chkVersionInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chkShuffle As System.Windows.Forms.CheckBox
    Friend WithEvents gbBackground As System.Windows.Forms.GroupBox
    Friend WithEvents chkFindFile As System.Windows.Forms.CheckBox
    Friend WithEvents txtUsername As System.Windows.Forms.CheckBox
    Friend WithEvents linkLogoff As System.Windows.Forms.LinkLabel
    Friend WithEvents linkDefaultLocation As System.Windows.Forms.LinkLabel
    Friend WithEvents linkSetSound As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbWallpapers As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkBackground As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogonScreen As System.Windows.Forms.CheckBox
    Friend WithEvents gbLogon As System.Windows.Forms.GroupBox
    Friend WithEvents chkUserPicture As System.Windows.Forms.CheckBox
    Friend WithEvents btnChangeUserpicture As System.Windows.Forms.PictureBox
    Friend WithEvents btnChangeLogoffImg As System.Windows.Forms.PictureBox
    Friend WithEvents btnChangeLoginImg As System.Windows.Forms.PictureBox
    Friend WithEvents linkLoginText As System.Windows.Forms.PictureBox
    Friend WithEvents gbDetails As System.Windows.Forms.GroupBox
    Friend WithEvents chkChangeIcons As System.Windows.Forms.CheckBox
    Friend WithEvents rbInternet As System.Windows.Forms.CheckBox
    Friend WithEvents rbTime As System.Windows.Forms.CheckBox

End Class
End Namespace
