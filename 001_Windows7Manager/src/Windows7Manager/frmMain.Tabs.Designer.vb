Namespace Windows7Manager
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents FirstTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents ThirdButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FourthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FifthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SecondTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SecondTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SeventhButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents EighthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents NinthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TenthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonNoCues As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ThirdTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents ThirdTabPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TwelfthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ThirteenthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FourteenthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FifteenthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SixteenthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SeventeenthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonWithCues As DevComponents.DotNetBar.ButtonX
    Friend WithEvents FourthTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents FourthTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents NineteenthButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TwentiethButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TwentyFirstButton As DevComponents.DotNetBar.ButtonX
    Private WithEvents FifthTabItem As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents FifthTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SixthTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SeventhTabPanel As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents TwentyFourthButton As DevComponents.DotNetBar.ButtonX
End Class
End Namespace
