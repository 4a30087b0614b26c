Imports Microsoft.Win32
Imports Windows7Manager
Imports Windows_7_Manager
Imports W7MPCL

''' <summary>The Customization screen (frmSystemPersonality) and its Explorer target dialog.</summary>
Public Class CustomizationTests
    Implements IDisposable

    ''' <summary>
    ''' Both keys are under HKCU and are deleted before each test, so the screen reads its defaults
    ''' unless a test writes values first.
    ''' </summary>
    Private Const Desktop As String = "Control Panel\Desktop"
    Private Const Advanced As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced"
    ''' <summary>
    ''' An HKLM entry here with a default value shows as a row in the desktop icon list, with that
    ''' value as the row's text.
    ''' </summary>
    Private Const NameSpaceKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\"
    ''' <summary>
    ''' Class id of the test's own icon row; the tests that add it remove it again, one directly and
    ''' one through the screen's delete button.
    ''' </summary>
    Private Const UserIcon As String = "{12345678-1234-1234-1234-123456789ABC}"

    ''' <summary>
    ''' Starts from a fresh trial and with no Desktop or Advanced values, so each test sets up only
    ''' what it writes itself.
    ''' </summary>
    Public Sub New()
        Licence.StartFreshTrial()
        Registry.CurrentUser.DeleteSubKeyTree(Desktop, False)
        Registry.CurrentUser.DeleteSubKeyTree(Advanced, False)
    End Sub

    ''' <summary>
    ''' Disposes every form still open, including screens shown by OpenScreen, so no window outlives
    ''' its test; the tests run one at a time in one process.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Show raises the form's Load, so its controls are filled from the registry before the test
    ''' reads or changes them.
    ''' </summary>
    Private Shared Function OpenScreen() As frmSystemPersonality
        Dim screen As New frmSystemPersonality
        screen.Show()
        Return screen
    End Function

    <Fact>
    Public Sub CustomSystemButton_OpensTheScreen_WithItsPagesFilledFromTheRegistry()
        ' CaretWidth is a DWord and WheelScrollLines the string "-1". The screen should show 4 and
        ' the "One Page" choice, and ShowInfoTip 0 shows as a checked box, as the save test
        ' confirms from the other side.
        Registry.CurrentUser.CreateSubKey(Desktop).SetValue("CaretWidth", 4, RegistryValueKind.DWord)
        Registry.CurrentUser.CreateSubKey(Desktop).SetValue("WheelScrollLines", "-1")
        Registry.CurrentUser.CreateSubKey(Advanced).SetValue("ShowInfoTip", 0, RegistryValueKind.DWord)
        Registry.LocalMachine.CreateSubKey(NameSpaceKey & UserIcon).SetValue("", "Test Icon")
        Dim main As frmMain = MainWindow.Open()
        ' Selects the tab holding the Customization button before pressing it.
        main.MainTabControl.SelectedTab = main.SecondaryTabItem
        Dim caret As Decimal, infoTip As Boolean, wheel As String = "", icons As New List(Of String)
        ' The screen opens modally, so its values are read inside the answer while it is shown;
        ' closing it lets PerformClick return.
        Dim opened As List(Of String) = Answering(Sub() main.btnXCustomSystem.PerformClick(),
                                                  Sub(f)
                                                      Dim screen As frmSystemPersonality = DirectCast(f, frmSystemPersonality)
                                                      caret = screen.nudCaretWidth.Value
                                                      infoTip = screen.chkShowInfoTip.Checked
                                                      wheel = screen.CBWheelScrollLines.Text
                                                      ' Each row gives its text and third column; the test
                                                      ' icon should appear as "Test Icon|No".
                                                      icons.AddRange(screen.livDesktopSystemIcon.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & "|" & i.SubItems(2).Text))
                                                      f.Close()
                                                  End Sub)
        Assert.Single(opened)
        Assert.Equal(4D, caret)
        Assert.True(infoTip)
        Assert.Equal("One Page", wheel)
        Assert.Contains("Test Icon|No", icons)
        ' The constructor clears only HKCU keys, so the test removes its HKLM icon key itself.
        Registry.LocalMachine.DeleteSubKeyTree(NameSpaceKey & UserIcon, False)
    End Sub

    <Fact>
    Public Sub CheckBoxes_EnableTheirControls_AndTheWheelScrollComboFollowsTheNumber()
        Dim screen As frmSystemPersonality = OpenScreen()
        ' Each check box turns its own controls on and off.
        screen.chkCaretWidth.Checked = True
        Assert.True(screen.nudCaretWidth.Enabled)
        screen.chkCaretWidth.Checked = False
        Assert.False(screen.nudCaretWidth.Enabled)
        screen.chkWheelScrollLines.Checked = True
        Assert.True(screen.CBWheelScrollLines.Enabled AndAlso screen.nudWheelScrollLines.Enabled)
        ' The combo follows the number and the number the combo: 0 selects "Disable", ScrollLines
        ' sets 3 and OnePage sets -1, the value the first test wrote.
        screen.nudWheelScrollLines.Value = 0
        Assert.Equal("Disable", screen.CBWheelScrollLines.Text)
        screen.CBWheelScrollLines.SelectedValue = "ScrollLines"
        Assert.Equal(3D, screen.nudWheelScrollLines.Value)
        Assert.Equal("Scroll Lines", screen.CBWheelScrollLines.Text)
        screen.CBWheelScrollLines.SelectedValue = "OnePage"
        Assert.Equal(-1D, screen.nudWheelScrollLines.Value)
    End Sub

    <Fact>
    Public Sub Save_WritesTheScreenToTheRegistry_AsksAboutTheRestart_AndReopeningShowsIt()
        Dim screen As frmSystemPersonality = OpenScreen()
        screen.chkCaretWidth.Checked = True
        ' Save should write CaretWidth 5 under Desktop and ShowInfoTip 0 for the checked box, then
        ' ask one question about the changes taking effect; answering No keeps the values.
        screen.nudCaretWidth.Value = 5
        screen.chkShowInfoTip.Checked = True
        Dim asked As List(Of String) = Answering(Sub() screen.btnSaveCustomize.PerformClick(), Press("No"))
        Assert.Contains("take effect immediately", Assert.Single(asked))
        Assert.Equal(5, Registry.CurrentUser.OpenSubKey(Desktop).GetValue("CaretWidth"))
        Assert.Equal(0, Registry.CurrentUser.OpenSubKey(Advanced).GetValue("ShowInfoTip"))
        ' A new screen shows the saved values, so they are read back on load.
        screen.Dispose()

        Dim again As frmSystemPersonality = OpenScreen()
        Assert.Equal(5D, again.nudCaretWidth.Value)
        Assert.True(again.chkShowInfoTip.Checked)
    End Sub

    <Fact>
    Public Sub Restore_AsksFirst_ThenPutsTheDefaultsBackAndSavesThem()
        ' Restore asks before changing anything: answering No leaves the caret width read from the
        ' registry, 5, as it was.
        Registry.CurrentUser.CreateSubKey(Desktop).SetValue("CaretWidth", 5, RegistryValueKind.DWord)
        Dim screen As frmSystemPersonality = OpenScreen()
        Answering(Sub() screen.btnRestoreCustomize.PerformClick(), Press("No"))
        Assert.Equal(5D, screen.nudCaretWidth.Value)

        ' Yes to the first prompt and No to the one titled "Question" make two windows. The
        ' defaults come back (caret width 1, its box checked), CaretWidth is removed and
        ' WheelScrollLines is saved as "3".
        Dim asked As List(Of String) = Answering(Sub() screen.btnRestoreCustomize.PerformClick(), Sub(f) Press(If(f.Text = "Question", "No", "Yes"))(f))
        Assert.Equal(2, asked.Count)
        Assert.Equal(1D, screen.nudCaretWidth.Value)
        Assert.True(screen.chkCaretWidth.Checked)
        Assert.Null(Registry.CurrentUser.OpenSubKey(Desktop).GetValue("CaretWidth"))
        Assert.Equal("3", Registry.CurrentUser.OpenSubKey(Desktop).GetValue("WheelScrollLines"))
    End Sub

    <Fact>
    Public Sub DesktopIconDelete_FolderReset_AndTheDateFormatMenu_DoWhatTheySay()
        Registry.LocalMachine.CreateSubKey(NameSpaceKey & UserIcon).SetValue("", "Test Icon")
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\HideDesktopIcons\NewStartPanel").SetValue(UserIcon, 1)
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\Shell\Bags\1").SetValue("Mode", 4)
        Dim screen As frmSystemPersonality = OpenScreen()
        ' Reading Handle makes sure the list view's window exists before rows are selected and the
        ' handler reads the selection.
        Assert.NotEqual(IntPtr.Zero, screen.livDesktopSystemIcon.Handle)
        ' The row is found by its second column, the class id, compared without regard to case.
        Dim row As ListViewItem = screen.livDesktopSystemIcon.Items.Cast(Of ListViewItem)().Single(Function(i) String.Equals(i.SubItems(1).Text, UserIcon, StringComparison.OrdinalIgnoreCase))
        row.Selected = True
        ' The handler is called directly, with no sender, to run what a selection change would; a
        ' selected user icon enables the delete button.
        CallPrivate(screen, "livDesktopSystemIcon_SelectedIndexChanged", Nothing, EventArgs.Empty)
        Assert.True(screen.btnDeletUserDesktopIcon.Enabled)
        ' An emptied selection turns the button off again.
        screen.livDesktopSystemIcon.SelectedItems.Clear()
        CallPrivate(screen, "livDesktopSystemIcon_SelectedIndexChanged", Nothing, EventArgs.Empty)
        Assert.False(screen.btnDeletUserDesktopIcon.Enabled)
        row.Selected = True
        CallPrivate(screen, "livDesktopSystemIcon_SelectedIndexChanged", Nothing, EventArgs.Empty)
        ' Deleting after Yes removes both the HKLM namespace key and the row from the list.
        Answering(Sub() CallPrivate(screen, "btnDeletUserDesktopIcon_Click", Nothing, EventArgs.Empty), Press("Yes"))
        Assert.Null(Registry.LocalMachine.OpenSubKey(NameSpaceKey & UserIcon))
        Assert.DoesNotContain(row, screen.livDesktopSystemIcon.Items.Cast(Of ListViewItem)())

        ' The folder reset asks twice, like Restore: No to the window titled "Question" and Yes to
        ' the other. Afterwards the whole Shell\Bags key under HKCU is gone.
        Answering(Sub() CallPrivate(screen, "llResetAllFolders_LinkClicked", Nothing, Nothing), Sub(f) Press(If(f.Text = "Question", "No", "Yes"))(f))
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\Shell\Bags"))

        ' With the text box empty, the add button's handler runs with the button as sender. Each
        ' menu item's Tag is the token it appends, so dd, /, MM, /, yyyy build "dd/MM/yyyy".
        screen.txtDateFormat.Text = ""
        CallPrivate(screen, "btnAddDateFormat_Click", screen.btnAddDateFormat, EventArgs.Empty)
        For Each token As String In {"dd", "/", "MM", "/", "yyyy"}
            screen.cmsDateFormat.Items.OfType(Of ToolStripMenuItem)().First(Function(i) CStr(i.Tag) = token).PerformClick()
        Next
        Assert.Equal("dd/MM/yyyy", screen.txtDateFormat.Text)
        screen.cmsDateFormat.Close()
    End Sub

    <Fact>
    Public Sub ExplorerTarget_ReadsAndRewritesTheExplorerShortcut()
        ' The pinned Explorer shortcut under the user's application data folder is written first,
        ' with a system target, so the dialog has one to read.
        Dim link As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft/Internet Explorer/Quick Launch/User Pinned/TaskBar/Windows Explorer.lnk")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(link))
        Dim shortcut As New clsShortcut.ShellShortcut(link)
        shortcut.Path = "%windir%\explorer.exe"
        shortcut.Arguments = "/n,::{20d04fe0-3aea-1069-a2d8-08002b30309d}"
        shortcut.Save()
        Dim screen As frmSystemPersonality = OpenScreen()
        ' Two modal windows should open: the target dialog, handled below, and another one,
        ' answered with OK.
        Dim shown As List(Of String) = Answering(Sub() CallPrivate(screen, "llExplorerTarget_LinkClicked", Nothing, Nothing),
                                                 Sub(f)
                                                     If TypeOf f IsNot frmExplorerTarget Then
                                                         Press("OK")(f)
                                                         Return
                                                     End If
                                                     Dim target As frmExplorerTarget = DirectCast(f, frmExplorerTarget)
                                                     ' The stored arguments should select the System
                                                     ' choice and the matching entry in the path list.
                                                     Assert.True(target.radExplorerTargetSystem.Checked)
                                                     Assert.Equal("/n,::{20d04fe0-3aea-1069-a2d8-08002b30309d}", CStr(target.cboSelectSystemPath.SelectedValue))
                                                     ' Choosing Custom turns on the folder box; OK then
                                                     ' rewrites the shortcut.
                                                     target.radExplorerTargetCustom.Checked = True
                                                     Assert.True(target.txtCustomFolder.Enabled)
                                                     target.txtCustomFolder.Text = "/srv/work"
                                                     target.cboWindowStyle.SelectedValue = "Maximized"
                                                     target.btnOK.PerformClick()
                                                 End Sub)
        Assert.Equal(2, shown.Count)
        ' Read back from disk: the path is kept, the arguments become "/n /e, " followed by the
        ' folder, and the window style is Maximized.
        Dim saved As New clsShortcut.ShellShortcut(link)
        Assert.Equal("%windir%\explorer.exe", saved.Path)
        Assert.Equal("/n /e, /srv/work", saved.Arguments)
        Assert.Equal(ProcessWindowStyle.Maximized, saved.WindowStyle)
    End Sub
End Class
