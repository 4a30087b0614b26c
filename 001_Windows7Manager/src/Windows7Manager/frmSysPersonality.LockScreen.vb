' Connects machine-wide settings held by a shared MachineWaver to the checkboxes, numeric boxes
' and text fields of this form. ReadMachineValues copies waver properties into the controls,
' SaveMachineValues writes them back, and UncheckAll puts the controls into a reset state.
' btnModify_Click runs SaveMachineValues last, after the other sections' save methods, and
' btnClear_Click runs every reset method and then btnModify_Click so the cleared state is written.
' CheckedChanged handlers enable or disable dependent controls, and SaveMachineValues reads those
' Checked and Enabled states to decide which values to write. waver is dereferenced directly, so
' it must hold an instance before ReadMachineValues, LoadAddItemInfo or SaveMachineValues run.
Imports W7MPCL
Imports Windows7Manager.SysPers
Imports PresentationControls

Namespace Windows7Manager
Partial Public Class frmSysPersonality
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single source and target for the machine values: ReadMachineValues and LoadAddItemInfo read
    ''' from it, and SaveMachineValues writes to it.
    ''' </summary>
    Private waver As SysPers.MachineWaver

    Friend WithEvents cmnuMostFrecuentItems As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents pnlEditComputerDescription As System.Windows.Forms.Panel
    Friend WithEvents chkEnableLockScreen As System.Windows.Forms.CheckBox
    Friend WithEvents grboxLockScreen As System.Windows.Forms.GroupBox
    Friend WithEvents chkLockScreenTimeout As System.Windows.Forms.CheckBox
    Friend WithEvents numLockScreenTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents chklegalnotice As System.Windows.Forms.CheckBox
    Friend WithEvents gbLegalNotice As System.Windows.Forms.GroupBox
    Friend WithEvents numRenameFileLength As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkRenameFileLength As System.Windows.Forms.CheckBox
    Friend WithEvents chkLegalNoticePromptAtLogon As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableSecureMode As System.Windows.Forms.CheckBox
    Friend WithEvents chkHideDownloadsShortcut As System.Windows.Forms.CheckBox
    Friend WithEvents chkLockScreenHideFastUserSwitching As System.Windows.Forms.CheckBox
    Friend WithEvents gbDomainName As System.Windows.Forms.GroupBox
    Friend WithEvents txtdomainname As System.Windows.Forms.TextBox
    Friend WithEvents txtFileNameExclude As System.Windows.Forms.ComboBox
    Friend WithEvents txtFileNameInclude As System.Windows.Forms.TextBox
    Friend WithEvents NumContentIdleTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkContentIdleEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAllShutdownOptions As System.Windows.Forms.CheckBox
    Friend WithEvents chkOptDataEx_Password As System.Windows.Forms.CheckBox
    Friend WithEvents chkOptDataEx_RemovePassword As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowOnDesktop As PresentationControls.CheckBoxComboBox
    Friend WithEvents chkDesktopIcons As System.Windows.Forms.CheckBox
    Friend WithEvents gb_Shutdown As System.Windows.Forms.GroupBox
    Friend WithEvents gbLockScreen As System.Windows.Forms.GroupBox
    Friend WithEvents chkNoLockScreen As System.Windows.Forms.CheckBox

    Private Sub chkOptDataEx_RemovePassword_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkOptDataEx_RemovePassword.CheckedChanged
        chkOptDataEx_Password.Enabled = Not chkOptDataEx_RemovePassword.Checked
    End Sub

    ''' <summary>
    ''' Inverted link: checking the box disables the lock screen group, and unchecking enables it
    ''' again.
    ''' </summary>
    Private Sub chkNoLockScreen_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkNoLockScreen.CheckedChanged
        gbLockScreen.Enabled = Not chkNoLockScreen.Checked
    End Sub

    Private Sub ReadMachineValues()
        With waver
            chklegalnotice.Checked = .EnableLegalNotice
            chkEnableSecureMode.Checked = .EnableSecureMode
            chkLegalNoticePromptAtLogon.Checked = .EnableSecureLogonPrompt
            Try
                chkShowOnDesktop.CheckBoxProperties.AutoEllipsis = True
                ' Each item is added with a display name and a value key kept in its Tag.
                ' LoadAddItemInfo catches its own errors, so this outer Try only catches failures
                ' raised here, and any such failure skips the remaining items.
                LoadAddItemInfo(chkShowOnDesktop, IW(98769), IW(98806))
                LoadAddItemInfo(chkShowOnDesktop, IW(98833), IW(98858))
                LoadAddItemInfo(chkShowOnDesktop, IW(98887), IW(98928))
                LoadAddItemInfo(chkShowOnDesktop, IW(98957), IW(98980))
            Catch ex As Exception
            End Try
            Try
                ' NumericUpDown.Value throws if the stored length lies outside Minimum..Maximum.
                ' The exception is swallowed and the control keeps its previous value.
                numRenameFileLength.Value = .RenameFilesMaxLength
            Catch ex As Exception
            End Try
            chkHideDownloadsShortcut.Checked = .HideDownloadsShortcut
            .LoadFileNameFilters(txtFileNameInclude, txtFileNameExclude)
            txtdomainname.Text = .DomainNamepattern
            chkEnableLockScreen.Checked = .EnableLockScreen
            ' Unlike the rename length above, this assignment has no Try, so an out-of-range
            ' timeout propagates to the caller of ReadMachineValues.
            numLockScreenTimeout.Value = .LockScreenTimeout
            chkLockScreenHideFastUserSwitching.Checked = .LockScreenHideLogIn
        End With
    End Sub

    ''' <summary>
    ''' Adds the display name, then looks the new item up by that same name to store the value key
    ''' in Tag and set its check from waver.RegKeyValueIsEnabled. If a step fails, the item can
    ''' remain without a Tag. SaveMachineValues skips such items.
    ''' </summary>
    Private Sub LoadAddItemInfo(ByVal checkcombo As CheckBoxComboBox, itemname As String, itemvalue As String)
        Try
            checkcombo.Items.Add(itemname)
            checkcombo.CheckBoxItems.Item(itemname).Tag = itemvalue
            checkcombo.CheckBoxItems.Item(itemname).Checked = waver.RegKeyValueIsEnabled(itemvalue)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Inverted link: checking the box disables the group, the same pattern as the no-lock-screen
    ''' box.
    ''' </summary>
    Private Sub chkEnableLockScreen_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEnableLockScreen.CheckedChanged
        grboxLockScreen.Enabled = Not chkEnableLockScreen.Checked
    End Sub

    Private Sub SaveMachineValues()
        With waver
            .EnableLegalNotice = chklegalnotice.Checked
            .EnableSecureMode = chkEnableSecureMode.Checked
            .EnableSecureLogonPrompt = chkLegalNoticePromptAtLogon.Checked
            ' The desktop items are written only while the combo is enabled, which follows
            ' chkDesktopIcons. When the combo is disabled, the stored item values are left
            ' untouched.
            If chkShowOnDesktop.Enabled Then
                For Each chk As CheckBoxComboBoxItem In chkShowOnDesktop.CheckBoxItems
                    Try
                        ' Items without a Tag are skipped. Each write has its own Try, so one
                        ' failing key does not stop the remaining items.
                        If chk.Tag IsNot Nothing Then
                            .RegKeyValueIsEnabled(chk.Tag.ToString) = chk.Checked
                        End If
                    Catch ex As Exception

                    End Try
                Next
            End If
            ' Gated by the checkbox itself. The timeout below is gated by the numeric box's
            ' Enabled state instead, which chkLockScreenTimeout_CheckedChanged keeps equal to that
            ' checkbox.
            If chkRenameFileLength.Checked Then
                .RenameFilesMaxLength = numRenameFileLength.Value
            End If
            .HideDownloadsShortcut = chkHideDownloadsShortcut.Checked
            .SaveFileNameFilters(txtFileNameInclude.Text, txtFileNameExclude.Text)
            .DomainNamepattern = txtdomainname.Text
            .EnableLockScreen = chkEnableLockScreen.Checked
            If numLockScreenTimeout.Enabled Then
                .LockScreenTimeout = numLockScreenTimeout.Value
            End If
            .LockScreenHideLogIn = chkLockScreenHideFastUserSwitching.Checked
        End With
    End Sub

    Private Sub chkDesktopIcons_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDesktopIcons.CheckedChanged
        chkShowOnDesktop.Enabled = chkDesktopIcons.Checked
    End Sub

    ''' <summary>
    ''' Applied after the generic uncheck of the panel, so these explicit values win.
    ''' chkDesktopIcons is set to True so the combo stays enabled and SaveMachineValues writes its
    ''' now-unchecked items. With chkRenameFileLength checked, a clear followed by save writes
    ''' RenameFilesMaxLength = 5. With chkLockScreenTimeout checked, the numeric box is enabled, so
    ''' LockScreenTimeout = 1000 is written too.
    ''' </summary>
    Private Sub UncheckAll()
        SetCheckbox.UncheckAllCheckbox(pnlEditComputerDescription, False)
        chkDesktopIcons.Checked = True
        For Each chk As CheckBoxComboBoxItem In chkShowOnDesktop.CheckBoxItems
            chk.Checked = False
        Next
        chkRenameFileLength.Checked = True
        numRenameFileLength.Value = 5
        txtFileNameInclude.Text = ""
        txtFileNameExclude.Text = ""
        txtdomainname.Text = ""
        chkLockScreenTimeout.Checked = True
        numLockScreenTimeout.Value = 1000
    End Sub

    ''' <summary>
    ''' The menu is filled only while it is empty, so the items and their Click handlers are added
    ''' on the first click only and reused afterwards. Separators split the entries into groups.
    ''' Each item's Tag holds the text that AddNameToTextbox appends.
    ''' </summary>
    Private Sub DropDownButton3_Click(sender As System.Object, e As System.EventArgs) Handles DropDownButton3.Click
        Dim point As Point

        If cmnuMostFrecuentItems.Items.Count = 0 Then
            Dim item As New ToolStripMenuItem(IW(99007))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99048)
            AddHandler item.Click, AddressOf AddNameToTextbox
            item = New ToolStripMenuItem(IW(99053))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99086)
            AddHandler item.Click, AddressOf AddNameToTextbox
            Dim separator As New ToolStripSeparator
            cmnuMostFrecuentItems.Items.Add(separator)
            item = New ToolStripMenuItem(IW(99095))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99114)
            AddHandler item.Click, AddressOf AddNameToTextbox

            item = New ToolStripMenuItem(IW(99117))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99138)
            AddHandler item.Click, AddressOf AddNameToTextbox

            item = New ToolStripMenuItem(IW(99143))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99198)
            AddHandler item.Click, AddressOf AddNameToTextbox

            item = New ToolStripMenuItem(IW(99205))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99254)
            AddHandler item.Click, AddressOf AddNameToTextbox

            Dim separator3 As New ToolStripSeparator
            cmnuMostFrecuentItems.Items.Add(separator3)

            item = New ToolStripMenuItem(IW(99263))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99278)
            AddHandler item.Click, AddressOf AddNameToTextbox

            item = New ToolStripMenuItem(IW(99281))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99298)
            AddHandler item.Click, AddressOf AddNameToTextbox

            Dim separator4 As New ToolStripSeparator
            cmnuMostFrecuentItems.Items.Add(separator4)

            item = New ToolStripMenuItem(IW(99303))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99356)
            AddHandler item.Click, AddressOf AddNameToTextbox

            item = New ToolStripMenuItem(IW(99363))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99412)
            AddHandler item.Click, AddressOf AddNameToTextbox

            Dim separator5 As New ToolStripSeparator
            cmnuMostFrecuentItems.Items.Add(separator5)


            item = New ToolStripMenuItem(IW(99421))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(99448)
            AddHandler item.Click, AddressOf AddNameToTextbox

            item = New ToolStripMenuItem(IW(99451))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(49602)
            AddHandler item.Click, AddressOf AddNameToTextbox

            item = New ToolStripMenuItem(IW(99478))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(2440)
            AddHandler item.Click, AddressOf AddNameToTextbox

            item = New ToolStripMenuItem(IW(99505))
            cmnuMostFrecuentItems.Items.Add(item)
            item.Tag = IW(1753)
            AddHandler item.Click, AddressOf AddNameToTextbox

        End If

        ' The offset (0, Height) is in the button's own coordinates, so the menu opens right under
        ' the button's left edge. The casts require the sender to be a Button.
        point = New Point(0, CType(sender, Button).Height)
        cmnuMostFrecuentItems.Show(CType(sender, Button), point)
    End Sub

    ''' <summary>
    ''' Appends rather than replaces. Clicking two entries in turn leaves both Tag strings joined in
    ''' click order after any text already typed.
    ''' </summary>
    Private Sub AddNameToTextbox(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.txtdomainname.Text = txtdomainname.Text & CType(sender, ToolStripMenuItem).Tag.ToString
    End Sub


    ''' <summary>
    ''' Keeps numLockScreenTimeout.Enabled equal to this checkbox. SaveMachineValues relies on that
    ''' state to decide whether to write the timeout.
    ''' </summary>
    Private Sub chkLockScreenTimeout_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkLockScreenTimeout.CheckedChanged
        numLockScreenTimeout.Enabled = chkLockScreenTimeout.Checked
    End Sub

    ''' <summary>
    ''' Checking the box disables the domain name group. SaveMachineValues still writes
    ''' txtdomainname.Text either way.
    ''' </summary>
    Private Sub chkHideDownloadsShortcut_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkHideDownloadsShortcut.CheckedChanged
        gbDomainName.Enabled = Not chkHideDownloadsShortcut.Checked
    End Sub

    Private Sub chkContentIdleEnabled_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkContentIdleEnabled.CheckedChanged
        NumContentIdleTime.Enabled = chkContentIdleEnabled.Checked
    End Sub

    Private Sub chklegalnotice_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chklegalnotice.CheckedChanged
        gbLegalNotice.Enabled = Not chklegalnotice.Checked
    End Sub

    ''' <summary>
    ''' Inverted link: the shutdown group is editable only while the box is unchecked.
    ''' </summary>
    Private Sub chkShowAllShutdownOptions_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowAllShutdownOptions.CheckedChanged
        gb_Shutdown.Enabled = Not chkShowAllShutdownOptions.Checked
    End Sub

    ''' <summary>
    ''' Besides enabling the numeric box, this checkbox decides whether SaveMachineValues writes
    ''' RenameFilesMaxLength.
    ''' </summary>
    Private Sub chkRenameFileLength_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRenameFileLength.CheckedChanged
        numRenameFileLength.Enabled = chkRenameFileLength.Checked
    End Sub


    ''' <summary>
    ''' SaveMachineValues runs last among the section saves. MainForm.GetStatistics is called only
    ''' after every save has returned.
    ''' </summary>
    Private Sub btnModify_Click(sender As System.Object, e As System.EventArgs) Handles btnModify.Click
        Me.Cursor = Cursors.WaitCursor
        SaveAppsAndDocumentsValues()
        SaveIESharingValues()
        SaveLogonScreensValues()
        SaveContentAndPrivacyValues()
        SaveWindowsSliderValues()
        SavePersonalDisksValues()
        SaveMachineValues()
        Me.Cursor = Cursors.Default
        MainForm.GetStatistics()
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        ' Answering No leaves every control and stored value unchanged.
        If MessageBox.Show(IW(46303), My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        UncheckAppsAndDocuments()
        UncheckIESharing()
        UncheckLogonScreens()
        UncheckContentAndPrivacy()
        UncheckWindowsSlider()
        UncheckPersonalDisks()
        UncheckAll()
        ' Reuses the save path so the cleared controls are written immediately. btnModify_Click
        ' does not read its arguments, so Nothing is passed for both.
        btnModify_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same add-then-look-up-by-name sequence as LoadAddItemInfo, except that the check state comes
    ''' from the caller rather than from waver. Failures are swallowed and can leave the item
    ''' without a Tag.
    ''' </summary>
    Private Sub AddCheckItem(checkcombo As CheckBoxComboBox, itemname As String, itemvalue As String, itemcheck As Boolean)
        Try
            With checkcombo
                .Items.Add(itemname)
                .CheckBoxItems.Item(itemname).Tag = itemvalue
                .CheckBoxItems.Item(itemname).Checked = itemcheck
            End With
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three combos. It focuses whichever one was clicked, and a failed cast
    ''' or focus is ignored.
    ''' </summary>
    Private Sub CheckBoxComboBox_Click(sender As Object, e As System.EventArgs) Handles CheckBoxComboBox1.Click, chkShowOnDesktop.Click, CheckBoxComboBox2.Click
        Try
            CType(sender, PresentationControls.CheckBoxComboBox).Focus()
        Catch ex As Exception

        End Try
    End Sub
End Class
End Namespace
