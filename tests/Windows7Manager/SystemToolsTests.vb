Imports Microsoft.Win32
Imports Windows7Manager
Imports Windows_7_Manager
Imports W7MPCL

''' <summary>The Control Panel, System Restore, Network and Wi-Fi screens.</summary>
Public Class SystemToolsTests
    Implements IDisposable

    ''' <summary>
    ''' The Control Panel tools are listed as subkeys of this key. The constructor creates it
    ''' because the tests' registry starts empty.
    ''' </summary>
    Private Const NameSpaceKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace"
    ''' <summary>
    ''' The Registry Editor entry's subkey name. Hiding the entry renames the subkey to this id with
    ''' a leading "-".
    ''' </summary>
    Private Const RegEditor As String = "{77708248-f839-436b-8919-527c410f48b9}"
    ''' <summary>
    ''' The network screen writes DefaultTTL here and MTU under this key's Interfaces subkey.
    ''' </summary>
    Private Const TcpipParameters As String = "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters"

    Public Sub New()
        Licence.StartFreshTrial()
        ' Windows always has these; the tests' empty registry and environment get them here.
        Registry.LocalMachine.CreateSubKey(NameSpaceKey)
        Environment.SetEnvironmentVariable("ProgramFiles(x86)", "/opt")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Matches on the second column, ignoring case. It returns Nothing when no row matches, and
    ''' SingleOrDefault throws when two rows match, so a duplicate entry fails the test.
    ''' </summary>
    Private Shared Function Row(ByVal list As ListView, ByVal key As String) As ListViewItem
        Return list.Items.Cast(Of ListViewItem)().SingleOrDefault(Function(i) String.Equals(i.SubItems(1).Text, key, StringComparison.OrdinalIgnoreCase))
    End Function

    <Fact>
    Public Sub ControlPanel_AddsTheThreeTools_HidesUnhidesAndDeletesAnItem_AndSetsThePolicy()
        Dim main As frmMain = MainWindow.Open()
        main.MainTabControl.SelectedTab = main.FirstTabItem
        ' Opening the tool from the main window must show exactly one form, which is closed at
        ' once; the test then builds its own frmControlPanel.
        Assert.Single(Answering(Sub() main.btnXOtherSecurity.PerformClick(), Sub(f) f.Close()))

        Dim panel As New frmControlPanel
        panel.Show()
        ' Each of the three menu items must answer with a single message containing "Added
        ' successfully!". The list must then hold exactly those three names, compared after
        ' sorting.
        For Each add As ToolStripMenuItem In {panel.TSMIAdvancedUserAccounts, panel.TSMILocalGroupPolicyEditor, panel.TMSIRegEditor}
            Assert.Contains("Added successfully!", Assert.Single(Answering(Sub() add.PerformClick(), PressAny("OK"))))
        Next
        Assert.Equal({"Advanced User Accounts", "Local Group Policy Editor", "Registry Editor"}, panel.livControlPanel.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(t) t))

        ' Selecting a plain row labels the button Hide. Hiding renames the subkey to "-" plus the
        ' id and paints the row red. Selecting the hidden row turns the button into Unhide, which
        ' brings the plain id back.
        Row(panel.livControlPanel, RegEditor).Selected = True
        Assert.Equal("Hide", panel.btnHide.Text)
        Answering(Sub() panel.btnHide.PerformClick(), PressAny("OK"))
        Dim hidden As ListViewItem = Row(panel.livControlPanel, "-" & RegEditor)
        Assert.Equal(Color.Red, hidden.BackColor)
        Assert.NotNull(Registry.LocalMachine.OpenSubKey(NameSpaceKey & "\-" & RegEditor))
        hidden.Selected = True
        Assert.Equal("Unhide", panel.btnHide.Text)
        Answering(Sub() panel.btnHide.PerformClick(), PressAny("OK"))
        Assert.NotNull(Row(panel.livControlPanel, RegEditor))

        Row(panel.livControlPanel, RegEditor).Selected = True
        ' Deleting, confirmed with Yes, removes both the list row and the registry subkey.
        Answering(Sub() panel.btnDelete.PerformClick(), PressAny("Yes"))
        Assert.Null(Row(panel.livControlPanel, RegEditor))
        Assert.Null(Registry.LocalMachine.OpenSubKey(NameSpaceKey & "\" & RegEditor))

        ' Checked is set first, then the handler is called directly so its OK message can be
        ' answered. A new ControlPanelManager must read NoControlPanel as True, so the setting is
        ' stored and not only held by the form.
        panel.chkNoControlPanel.Checked = True
        Answering(Sub() CallPrivate(panel, "chkNoControlPanel_CheckedChanged", Nothing, EventArgs.Empty), PressAny("OK"))
        Assert.False(panel.livControlPanel.Enabled)
        Assert.True(New ControlPanel.ControlPanelManager().NoControlPanel)
    End Sub

    <Fact>
    Public Sub SystemRestore_KeepsItsPolicies_AndReportsWhatOnlyWindowsCanDo()
        Dim main As frmMain = MainWindow.Open()
        ' The System Restore button must open exactly one form, which is closed straight away.
        Assert.Single(Answering(Sub() main.btnXSystemRestore.PerformClick(), Sub(f) f.Close()))

        Dim restore As New frmShadowStorage
        restore.Show()
        ' Shadow storage and restore points come from WMI, which has none here.
        Assert.Empty(restore.cboDrives.Items)
        Assert.False(restore.GBShadowCopy.Enabled)
        Assert.Empty(restore.LVSRP.Items)
        ' Turning on the global interval enables both the number box and OK. Seven days is stored
        ' as SRPoliciesPeriod in seconds: 7 × 86400 = 604800.
        restore.chkRPGlobalInterval.Checked = True
        Assert.True(restore.nudRPGlobalInterval.Enabled AndAlso restore.btnSRPropertyOK.Enabled)
        restore.nudRPGlobalInterval.Value = 7
        ' The confirmation is answered with whichever of the two captions it carries.
        Answering(Sub() restore.btnSRPropertyOK.PerformClick(), PressAny("OK", "确定"))
        Dim policy As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore")
        Assert.Equal(7 * 86400, policy.GetValue("SRPoliciesPeriod"))

        ' Checking the disable box greys out the restore group and writes
        ' SRPoliciesCreateSettingsInterval as 1 at once, without pressing OK. It is unchecked
        ' again so the later steps run with the group enabled.
        restore.chkDisableSR.Checked = True
        Assert.False(restore.GBSystemRestore.Enabled)
        Assert.Equal(1, Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows NT\SystemRestore").GetValue("SRPoliciesCreateSettingsInterval"))
        restore.chkDisableSR.Checked = False

        ' Setting the trackbar does not raise Scroll, so the handler is called by hand to refresh
        ' the tip text for position zero.
        restore.TrackBar1.Value = 0
        CallPrivate(restore, "TrackBar1_Scroll", Nothing, EventArgs.Empty)
        Assert.Contains("无限制", restore.lblFreePercentTip.Text)
        ' Even with no shadow storage found, the delete handler must answer with exactly one
        ' message.
        Assert.Single(Answering(Sub() CallPrivate(restore, "btnDelete_Click", Nothing, EventArgs.Empty), PressAny("OK", "确定")))
    End Sub

    <Fact>
    Public Sub Network_PresetsFillTheValues_SaveWritesThem_RestorePutsTheDefaultsBack()
        Dim main As frmMain = MainWindow.Open()
        main.MainTabControl.SelectedTab = main.SecondTabItem
        ' shares starts at −1, so the later check for 0 fails if the dialog handler never ran.
        Dim shares As Integer = -1
        Assert.Single(Answering(Sub() main.btnXSystemNetwork.PerformClick(),
                                Sub(f)
                                    shares = DirectCast(f, frmNetWork).livShareList.Items.Count
                                    f.Close()
                                End Sub))
        ' The share list comes from WMI (Win32_Share), which finds no share here.
        Assert.Equal(0, shares)

        Dim network As New frmNetWork
        network.Show()
        network.radISDN.Checked = True
        ' The handler named for T1 is called with the ISDN button as sender and fills in the ISDN
        ' values (MTU 576, TTL 64, SACK on), so it picks its preset from the sender.
        CallPrivate(network, "radT1_Click", network.radISDN, EventArgs.Empty)
        Assert.Equal(576D, network.nudMTU.Value)
        Assert.Equal(64D, network.nudDefaultTTL.Value)
        Assert.True(network.chkSackOpts.Checked)
        network.radLimitNetworkThrottlingIndex.Checked = True
        Assert.True(network.nudNetworkThrottlingIndex.Enabled)
        network.chkMaxIdleTime.Checked = True
        ' "2 hours" must be stored as MaxIdleTime 7200000, that is 2 × 3600 × 1000 milliseconds.
        network.CBMaxIdleTime.SelectedIndex = network.CBMaxIdleTime.FindStringExact("2 hours")
        ' A user without Explorer policies gets the key with the first one he turns on.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", False)
        network.chkNoRecentDocsNetHood.Checked = True

        ' Saving, with its prompt answered No, writes each value to its own key. NetworkType keeps
        ' the Tag of the chosen preset button.
        Answering(Sub() CallPrivate(network, "btnSaveNetwork_Click", Nothing, EventArgs.Empty), PressAny("No"))
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer").GetValue("NoRecentDocsNetHood"))
        Assert.Equal(64, Registry.LocalMachine.OpenSubKey(TcpipParameters).GetValue("DefaultTTL"))
        Assert.Equal(576, Registry.LocalMachine.OpenSubKey(TcpipParameters & "\Interfaces").GetValue("MTU"))
        Assert.Equal(7200000, Registry.LocalMachine.OpenSubKey("SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services").GetValue("MaxIdleTime"))
        Assert.Equal(CStr(network.radISDN.Tag), MyCls.MyClsRegConfig.NetworkType)

        ' A freshly opened form must read the saved values back, with ISDN checked and MTU 576.
        Dim again As New frmNetWork
        again.Show()
        Assert.True(again.radISDN.Checked)
        Assert.Equal(576D, again.nudMTU.Value)

        ' Restoring, answered with Yes or No captions, puts the defaults back: TTL 32 and MTU
        ' 1500.
        Answering(Sub() CallPrivate(again, "btnRestoreNetwork_Click", Nothing, EventArgs.Empty), PressAny("Yes", "No"))
        Assert.Equal(32, Registry.LocalMachine.OpenSubKey(TcpipParameters).GetValue("DefaultTTL"))
        Assert.Equal(1500, Registry.LocalMachine.OpenSubKey(TcpipParameters & "\Interfaces").GetValue("MTU"))
        network.Dispose()
        again.Dispose()
    End Sub

    <Fact>
    Public Sub WiFi_ListsTheAdaptersProfilesFromNetsh_MovesDeletesConnects()
        Dim main As frmMain = MainWindow.Open()
        main.MainTabControl.SelectedTab = main.SecondTabItem
        Assert.Single(Answering(Sub() main.btnXWifiManager.PerformClick(), Sub(f) f.Close()))

        ' The script's path is put into the private l_netsh field before Show, so every netsh call
        ' the form makes runs the script and is logged.
        Dim netsh As New FakeNetsh()
        Dim wifi As New frmWiFiManager
        SetField(wifi, "l_netsh", netsh.Program)
        wifi.Show()
        CallPrivate(wifi, "RefreshProfiles", Nothing, EventArgs.Empty)
        Dim rows As List(Of ListViewItem) = wifi.livWiFiProfilesManager.Items.Cast(Of ListViewItem)().ToList()
        ' Rows appear in profile order, tagged by name and grouped under the adapter name. Home,
        ' which the interface output names as its current profile, must be red, and its key column
        ' comes from the Key Content line.
        Assert.Equal({"Home", "Office"}, rows.Select(Function(r) CStr(r.Tag)))
        Assert.Equal("Wi-Fi", rows(0).Group.Header)
        Assert.Equal({"Home", "Connect automatically", "WPA2-Personal", "secret-home", "Next to connect"}, rows(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text))
        Assert.Equal(Color.Red, rows(0).ForeColor)

        ' On the first row, Delete and Up are off while Down is on. On the second row, Delete and
        ' Up are on, and moving Office up sends profileorder with priority=1.
        rows(0).Selected = True
        Assert.False(wifi.btnDelete.Enabled)
        Assert.True(wifi.btnDown.Enabled AndAlso Not wifi.btnUp.Enabled)
        wifi.livWiFiProfilesManager.Items(1).Selected = True
        Assert.True(wifi.btnDelete.Enabled AndAlso wifi.btnUp.Enabled)
        CallPrivate(wifi, "MovePosUp", Nothing, EventArgs.Empty)
        Assert.Contains("wlan set profileorder name=Office interface=Wi-Fi priority=1", netsh.Calls)

        wifi.livWiFiProfilesManager.Items(1).Selected = True
        CallPrivate(wifi, "ConnectManually", Nothing, EventArgs.Empty)
        ' Manual connect must send connectionmode=manual, and delete, confirmed with Yes, must
        ' send delete profile for the selected profile and interface.
        Assert.Contains("wlan set profileparameter name=Office interface=Wi-Fi connectionmode=manual", netsh.Calls)
        wifi.livWiFiProfilesManager.Items(1).Selected = True
        Answering(Sub() CallPrivate(wifi, "DeleteProfile", Nothing, EventArgs.Empty), PressAny("Yes"))
        Assert.Contains("wlan delete profile name=Office interface=Wi-Fi", netsh.Calls)
    End Sub

    ''' <summary>
    ''' A stand-in, for the tests only, of the Windows netsh program: it prints the text netsh
    ''' prints for one adapter with two saved profiles, and writes down each call.
    ''' </summary>
    Private Class FakeNetsh
        ''' <summary>
        ''' Path of the executable script handed to the form.
        ''' </summary>
        Public ReadOnly Program As String
        ''' <summary>
        ''' File the script appends its arguments to, one line per call.
        ''' </summary>
        Private ReadOnly log As String

        Public Sub New()
            ' A random folder under the temp path keeps each instance's script and log apart.
            Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
            IO.Directory.CreateDirectory(folder)
            Program = IO.Path.Combine(folder, "netsh")
            log = IO.Path.Combine(folder, "calls")
            Dim interfaces As String = String.Join(vbLf, {"", "There is 1 interface on the system:", "", "    Name                   : Wi-Fi",
                "    Description            : Wireless adapter", "    GUID                   : 1", "    Physical address       : 00:11:22:33:44:55",
                "    State                  : connected", "    SSID                   : Home", "    BSSID                  : 00:11:22:33:44:66",
                "    Network type           : Infrastructure", "    Radio type             : 802.11n", "    Authentication         : WPA2-Personal",
                "    Cipher                 : CCMP", "    Connection mode        : Auto Connect", "    Channel                : 6",
                "    Receive rate (Mbps)    : 150", "    Transmit rate (Mbps)   : 150", "    Signal                 : 90%",
                "    Profile                : Home", "", "    Hosted network status  : Not available"})
            Dim profiles As String = String.Join(vbLf, {"", "Profiles on interface Wi-Fi:", "", "Group policy profiles (read only)",
                "---------------------------------", "    <None>", "", "User profiles", "-------------",
                "    All User Profile     : Home", "    All User Profile     : Office", ""})
            ' The script logs its arguments, then chooses output by matching the argument text.
            ' For a profile query, sed takes the text between name= and the next space as n. The
            ' unquoted heredoc then expands $n and $(…) in Details. Arguments that match no case
            ' print nothing but are still logged.
            IO.File.WriteAllText(Program, "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & log & "'" & vbLf &
                "case ""$*"" in" & vbLf &
                "*'show interfaces'*) cat <<'EOF'" & vbLf & interfaces & vbLf & "EOF" & vbLf & ";;" & vbLf &
                "*'show profiles interface'*) cat <<'EOF'" & vbLf & profiles & vbLf & "EOF" & vbLf & ";;" & vbLf &
                "*'show profiles name'*) n=$(echo ""$*"" | sed 's/.*name=\([^ ]*\) .*/\1/'); cat <<EOF" & vbLf & Details() & vbLf & "EOF" & vbLf & ";;" & vbLf &
                "esac" & vbLf)
            ' File.WriteAllText does not set the execute bit, so chmod +x is run and awaited
            ' before the form starts the script.
            Process.Start("chmod", "+x " & Program).WaitForExit()
        End Sub

        ''' <summary>
        ''' The template uses $n for the profile name. Key Content becomes "secret-" plus the
        ''' lowercased name, so Home gives secret-home, the value the test expects.
        ''' </summary>
        Private Shared Function Details() As String
            Return String.Join(vbLf, {"", "Profile $n on interface Wi-Fi:", "=======", "", "Applied: All User Profile", "",
                "Profile information", "-------------------", "    Version                : 1", "    Type                   : Wireless LAN",
                "    Name                   : $n", "    Control options        :", "        Connection mode    : Connect automatically",
                "        Network broadcast  : Connect only if this network is broadcasting", "",
                "Connectivity settings", "---------------------", "    Number of SSIDs        : 1", "    SSID name              : ""$n""",
                "    Network type           : Infrastructure", "", "Security settings", "-----------------",
                "    Authentication         : WPA2-Personal", "    Cipher                 : CCMP", "    Security key           : Present",
                "    Key Content            : secret-$(echo $n | tr A-Z a-z)", ""})
        End Function

        Public ReadOnly Property Calls As String()
            Get
                ' Trimming each line removes trailing spaces and carriage returns, so
                ' Assert.Contains can compare whole commands exactly. ReadAllLines throws if no
                ' call has written the log yet.
                Return IO.File.ReadAllLines(log).Select(Function(l) l.Trim()).ToArray()
            End Get
        End Property
    End Class
End Class
