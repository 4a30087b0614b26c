Namespace Windows7Manager
Partial Class frmNetWork
    Inherits System.Windows.Forms.Form

    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents AdapterLabel As System.Windows.Forms.Label
    Friend WithEvents AddressLabel As System.Windows.Forms.Label
    Friend WithEvents AdapterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents StaticIpRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DhcpRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DnsAutoRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DnsManualRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ProxyOnRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ProxyOffRadio As System.Windows.Forms.RadioButton
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents SettingsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents NetworkList As System.Windows.Forms.ListView
    Friend WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents AddressColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents TypeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents FilterGroup As System.Windows.Forms.GroupBox
    Friend WithEvents AutoConnectCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowHiddenCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StartupCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OptionsPanel As System.Windows.Forms.Panel
    Friend WithEvents LogCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LogGroup As System.Windows.Forms.GroupBox
    Friend WithEvents VerboseCheck As System.Windows.Forms.CheckBox
    Friend WithEvents NotifyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ReconnectCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ThresholdLabel As System.Windows.Forms.Label
    Friend WithEvents ThresholdInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents AllowTrafficCheck As System.Windows.Forms.CheckBox
    Friend WithEvents KeepAliveCheck As System.Windows.Forms.CheckBox
    Friend WithEvents MonitorCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TrayIconCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowBalloonCheck As System.Windows.Forms.CheckBox
    Friend WithEvents AlertGroup As System.Windows.Forms.GroupBox
    Friend WithEvents SecureOnlyCheck As System.Windows.Forms.CheckBox
    Friend WithEvents InterfaceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ProfileCombo As System.Windows.Forms.ComboBox
    Friend WithEvents EnableFirewallCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ToolbarItemPanel As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents ConnectButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents DisconnectButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RefreshButtonItem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RememberCheck As System.Windows.Forms.CheckBox
    Friend WithEvents SilentModeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DebugCheck As System.Windows.Forms.CheckBox
    Friend WithEvents UseCacheCheck As System.Windows.Forms.CheckBox
    Friend WithEvents StatusBalloon As DevComponents.DotNetBar.BalloonTip
End Class
End Namespace
