Namespace Windows7Manager
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents HeaderPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents NavigationPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SidebarPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents StatusPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents FooterPanel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PrimaryButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BannerPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents LoadWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ScanWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents MainTabControl As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents MainTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents BackupButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RestoreButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents CleanButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DefragButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents RegistryButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents MainTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SecondaryTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents ApplyButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ResetButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ExitButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents AboutButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents HelpButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SecondaryTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents ThirdTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents ServicesButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents NetworkButton As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
