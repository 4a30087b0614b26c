' Moves Start menu, taskbar and notification-area settings between this form's controls and the
' shared settings object ObjMyClsPersonalSet. InitTaskbar and InitNotify copy stored values into
' controls, the Save routines write control states back, and the Restore routines reset controls
' only, so defaults reach the settings object only through a later Save. Many numeric and combo
' inputs are paired with a checkbox whose CheckedChanged handler enables the input, and Save
' writes such a value only when that input is enabled or its checkbox is checked. Start menu list
' rows keep their state as text in subitems: column 1 holds the value to store, and columns 2 and
' 3 are read as flags.
Namespace Windows_7_Manager
Partial Public Class frmSystemPersonality
    Inherits System.Windows.Forms.Form

#Region "Start Menu"

    ''' <summary>
    ''' Writes every Start menu row and option control into the settings object. Each row's Tag
    ''' picks the destination: one tag and a group of three take the row's checkbox directly, and
    ''' every other row takes the number held as text in subitem 1.
    ''' </summary>
    Private Sub SaveStartMenu()
        With ObjMyClsPersonalSet
            For Each ObjLVI In livStartMenu.Items
                Select Case ObjLVI.Tag.ToString
                    Case "HideFastUserSwitching"
                        .SMHideFastUserSwitching = ObjLVI.Checked
                    Case "NoStartMenuMorePrograms", "StartMenuLogoff", "NoClose"
                        .ShowSMOtherItems(ObjLVI.Tag.ToString) = ObjLVI.Checked
                    Case Else
                        ' CInt throws for text that is not numeric, and no Try surrounds it, so
                        ' one such row ends the whole save before the options below are written.
                        Dim Value As Short = CInt(ObjLVI.SubItems(1).Text)
                        ' A value of -1 is written only when subitem 3 reads "0", and then as 1;
                        ' for example subitem 1 "-1" with subitem 3 "0" stores SMItemValue(tag) =
                        ' 1, while any other subitem 3 leaves the stored value untouched.
                        If Value = -1 Then
                            If ObjLVI.SubItems(3).Text = "0" Then .SMItemValue(ObjLVI.Tag.ToString) = 1
                        Else
                            .SMItemValue(ObjLVI.Tag.ToString) = Value
                        End If
                End Select
            Next
            .DocumentsToUser = chkDocumentsToUser.Checked
            .PictureToUser = chkPictureToUser.Checked
            .MusicToUser = chkMusicToUser.Checked
            .VideoToUser = chkVideoToUser.Checked
            ' Trackbar positions scale by 100, so position 4 gives 400; position 0 gives 0, which
            ' the next line replaces with 1 so zero is never stored.
            Dim MenuShowDelay As Short = trkbarMenuShowTime.Value * 100
            If MenuShowDelay = 0 Then .MenuShowDelay = 1 Else .MenuShowDelay = MenuShowDelay
            .NoStartMenuPinnedList = chkNoStartMenuPinnedList.Checked
            .NoStartMenuMFUprogramsList = chkNoStartMenuMFUprogramsList.Checked
            .NoChangeStartMenu = chkNoChangeStartMenu.Checked
            .DisableNotifyNewApps = chkDisableNotifyNewApps.Checked
            .NoSMBalloonTip = chkNoSMBalloonTip.Checked
            .Start_LargeMFUIcons = chkStart_LargeMFUIcons.Checked
            .AddSearchInternetLinkInStartMenu = chkAddSearchInternetLinkInStartMenu.Checked
            .AddHibernate = chkAddHibernate.Checked
            .DisableStart_SortByName = chkDisableStart_SortByName.Checked
            .Start_AutoCascade = chkStart_AutoCascade.Checked

            ' Enabled follows chkStart_MinMFU through its handler, so an unticked option leaves
            ' the stored value as it was; the two lines below follow the same rule.
            If nudStart_MinMFU.Enabled Then .Start_MinMFU = nudStart_MinMFU.Value
            If CBStart_PowerButtonAction.Enabled Then .Start_PowerButtonAction = CBStart_PowerButtonAction.SelectedValue
            If CBSearchExtensions.Enabled Then
                ' Element 0 takes index 0 of the selected combo item and element 1 its
                ' SelectedValue, and SearchExtensions receives both as one array.
                Dim Extensions(1) As String
                Extensions(0) = CBSearchExtensions.SelectedItem(0)
                Extensions(1) = CBSearchExtensions.SelectedValue
                .SearchExtensions = Extensions
            End If
        End With
    End Sub

    ''' <summary>
    ''' Resets the Start menu controls to defaults without touching the settings object; only the
    ''' five listed tags start checked. Changing a row's Checked state raises ItemChecked, which
    ''' rewrites subitem 1 as "0" or "1".
    ''' </summary>
    Private Sub RestoreStartMenu()
        For Each ObjLVI In livStartMenu.Items
            Select Case ObjLVI.Tag
                Case "StartMenuFavorites", "Start_AdminToolsRoot", "Start_ShowPrinters", "Start_ShowRun", "Start_ShowVideos"
                    ObjLVI.Checked = True
                Case Else
                    ObjLVI.Checked = False
            End Select
        Next
        ' Runs before the defaults below so that the checkboxes set afterwards keep their state.
        W7MPCL.SetCheckbox.UncheckAllCheckbox(panStartMenu, False)
        ' Position 4 is saved by SaveStartMenu as 400.
        trkbarMenuShowTime.Value = 4
        ' Ticking these raises their CheckedChanged handlers, which enable the paired inputs;
        ' SaveStartMenu writes those inputs only while they are enabled.
        chkStart_MinMFU.Checked = True
        nudStart_MinMFU.Value = 10
        chkStart_PowerButtonAction.Checked = True
        CBStart_PowerButtonAction.SelectedValue = 2
        chkSearchExtensions.Checked = True
        CBSearchExtensions.SelectedValue = "http://search.bing.com/results.aspx?q=%w"
    End Sub

#End Region

#Region "Start Menu Events"

    ''' <summary>
    ''' A checked row becomes 0 and an unchecked one 1, replacing any "2" set through
    ''' chkShowSubItem; SaveStartMenu stores that number.
    ''' </summary>
    Private Sub livStartMenu_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles livStartMenu.ItemChecked
        If e.Item.Checked Then e.Item.SubItems(1).Text = "0" Else e.Item.SubItems(1).Text = "1" 'set value in subitem
    End Sub

    ''' <summary>
    ''' Subitem 2 reading "0" marks a row without a sub-item option, which disables chkShowSubItem.
    ''' Otherwise the checkbox mirrors whether subitem 1 is "2". Changing chkShowSubItem.Checked
    ''' here raises its own handler, which writes "2" or "1" back into the selected row.
    ''' </summary>
    Private Sub livStartMenu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livStartMenu.SelectedIndexChanged
        If livStartMenu.SelectedItems.Count = 0 Then Exit Sub
        If livStartMenu.SelectedItems(0).SubItems(2).Text = "0" Then
            chkShowSubItem.Enabled = False
        Else
            chkShowSubItem.Enabled = True
            If livStartMenu.SelectedItems(0).SubItems(1).Text = "2" Then
                chkShowSubItem.Checked = True
            Else
                chkShowSubItem.Checked = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts on the first selected row only. Writing "1" does not change that row's checkbox, so
    ''' subitem 1 and Checked can disagree until the next ItemChecked.
    ''' </summary>
    Private Sub chkShowSubItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowSubItem.CheckedChanged
        If livStartMenu.SelectedItems.Count = 0 Then Exit Sub
        If chkShowSubItem.Checked Then livStartMenu.SelectedItems(0).SubItems(1).Text = "2" Else livStartMenu.SelectedItems(0).SubItems(1).Text = "1"
    End Sub

    ''' <summary>
    ''' Enabling the input is what lets SaveStartMenu write it; the next two handlers follow the
    ''' same pattern.
    ''' </summary>
    Private Sub chkStart_MinMFU_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStart_MinMFU.CheckedChanged
        nudStart_MinMFU.Enabled = chkStart_MinMFU.Checked
    End Sub

    Private Sub chkStart_PowerButtonAction_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStart_PowerButtonAction.CheckedChanged
        CBStart_PowerButtonAction.Enabled = chkStart_PowerButtonAction.Checked
    End Sub

    Private Sub chkSearchExtensions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSearchExtensions.CheckedChanged
        CBSearchExtensions.Enabled = chkSearchExtensions.Checked
    End Sub

#End Region

#Region "Taskbar"

    ''' <summary>
    ''' Fills the grouping combo and copies stored taskbar values into the controls. Each
    ''' NumericUpDown assignment sits in its own Try because setting Value outside Minimum to
    ''' Maximum throws ArgumentOutOfRangeException; the empty Catch leaves that control at its
    ''' designer value and lets the rest load.
    ''' </summary>
    Private Sub InitTaskbar()
        With ObjMyClsPersonalSet

            Try
                Dim DataSource As New ArrayList
                ' Entries pair a caption with the value 0, 1 or 2 after the "#-#" marker, added in
                ' that order so each entry's index equals its value.
                DataSource.Add("Always combine, hide labels#-#0")
                DataSource.Add("Combine when taskbar is full#-#1")
                DataSource.Add("Never combine#-#2")
                W7MPCL.ComboBoxSetting.AddDataToComboBox(CBTaskbarGlomLevel, DataSource)
                Dim TaskbarGlomLevel As String = .TaskbarGlomLevel.ToString
                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBTaskbarGlomLevel, True, False, TaskbarGlomLevel, "0")
            Catch ex As Exception
            End Try

            chkTaskbarSmallIcons.Checked = .TaskbarSmallIcons
            chkTaskbarLockAll.Checked = .TaskbarLockAll
            chkLockTaskbar.Checked = .LockTaskbar
            chkNoTrayContextMenu.Checked = .NoTrayContextMenu
            chkTaskbarNoRedock.Checked = .TaskbarNoRedock
            chkTaskbarNoResize.Checked = .TaskbarNoResize
            chkNoToolbarsOnTaskbar.Checked = .NoToolbarsOnTaskbar
            chkTaskbarNoPinnedList.Checked = .TaskbarNoPinnedList
            chkLastActiveClick.Checked = .LastActiveClick
            chkRemoveWLMIconFromTaskbar.Checked = .RemoveWLMIconFromTaskbar

            Try
                ' A stored value outside the box's range lands in the empty Catch, and the box
                ' keeps its previous value.
                nudStart_JumpListItems.Value = .Start_JumpListItems
            Catch ex As Exception
            End Try
            chkDisableTaskbarThumbnailPreview.Checked = .DisableTaskbarThumbnailPreview

            Try
                nudExtendedUIHoverTime.Value = .ExtendedUIHoverTime
            Catch ex As Exception
            End Try

            Try
                nudTaskbarThumbnailSize.Value = .TaskbarThumbnailSize
            Catch ex As Exception
            End Try

            Try
                nudThumbSpacingXPx.Value = .ThumbSpacingXPx
            Catch ex As Exception
            End Try

            Try
                nudThumbSpacingYPx.Value = .ThumbSpacingYPx
            Catch ex As Exception
            End Try

            Try
                nudNumThumbnails.Value = .NumThumbnails
            Catch ex As Exception
            End Try

            Try
                nudForegroundFlashCount.Value = .ForegroundFlashCount
            Catch ex As Exception
            End Try

            Try
                nudForegroundLockTimeout.Value = .ForegroundLockTimeout
            Catch ex As Exception
            End Try

        End With
    End Sub

    ''' <summary>
    ''' Writes taskbar controls back. Inputs paired with a checkbox are written only while that
    ''' checkbox is ticked (or, for jump list items, while the box is enabled), so an unticked
    ''' option keeps the stored value.
    ''' </summary>
    Private Sub SaveTaskbar()
        With ObjMyClsPersonalSet

            ' Saves SelectedIndex, not SelectedValue; this gives the right number because
            ' InitTaskbar added the entries in value order 0, 1, 2.
            If CBTaskbarGlomLevel.Enabled Then .TaskbarGlomLevel = CBTaskbarGlomLevel.SelectedIndex
            .TaskbarSmallIcons = chkTaskbarSmallIcons.Checked
            .TaskbarLockAll = chkTaskbarLockAll.Checked
            .LockTaskbar = chkLockTaskbar.Checked
            .NoTrayContextMenu = chkNoTrayContextMenu.Checked
            .TaskbarNoResize = chkTaskbarNoResize.Checked
            .TaskbarNoRedock = chkTaskbarNoRedock.Checked
            .NoToolbarsOnTaskbar = chkNoToolbarsOnTaskbar.Checked
            .LastActiveClick = chkLastActiveClick.Checked
            .TaskbarNoPinnedList = chkTaskbarNoPinnedList.Checked
            .RemoveWLMIconFromTaskbar = chkRemoveWLMIconFromTaskbar.Checked

            If nudStart_JumpListItems.Enabled Then .Start_JumpListItems = nudStart_JumpListItems.Value

            .DisableTaskbarThumbnailPreview = chkDisableTaskbarThumbnailPreview.Checked

            ' The remaining paired values follow the same rule: the checkbox gates the write, not
            ' the box's value.
            If chkExtendedUIHoverTime.Checked Then .ExtendedUIHoverTime = nudExtendedUIHoverTime.Value

            If chkTaskbarThumbnailSize.Checked Then .TaskbarThumbnailSize = nudTaskbarThumbnailSize.Value

            If chkThumbSpacingXPx.Checked Then .ThumbSpacingXPx = nudThumbSpacingXPx.Value

            If chkThumbSpacingYPx.Checked Then .ThumbSpacingYPx = nudThumbSpacingYPx.Value

            If chkNumThumbnails.Checked Then .NumThumbnails = nudNumThumbnails.Value

            If chkForegroundFlashCount.Checked Then .ForegroundFlashCount = nudForegroundFlashCount.Value

            If chkForegroundLockTimeout.Checked Then .ForegroundLockTimeout = nudForegroundLockTimeout.Value

        End With
    End Sub

    ''' <summary>
    ''' Resets taskbar controls to defaults without touching the settings object. Each paired
    ''' checkbox is ticked before its value is set, which through its handler enables the input so
    ''' SaveTaskbar will write the default.
    ''' </summary>
    Private Sub RestoreTaskbar()
        W7MPCL.SetCheckbox.UncheckAllCheckbox(PanTaskbar, True)
        chkTaskbarGlomLevel.Checked = True
        ' Value "0" selects "Always combine, hide labels", index 0, which SaveTaskbar stores as
        ' level 0.
        CBTaskbarGlomLevel.SelectedValue = "0"
        chkStart_JumpListItems.Checked = True
        nudStart_JumpListItems.Value = 10
        chkExtendedUIHoverTime.Checked = True
        nudExtendedUIHoverTime.Value = 400
        chkTaskbarThumbnailSize.Checked = True
        nudTaskbarThumbnailSize.Value = 200
        chkThumbSpacingXPx.Checked = True
        nudThumbSpacingXPx.Value = 16
        chkThumbSpacingYPx.Checked = True
        nudThumbSpacingYPx.Value = 16
        chkNumThumbnails.Checked = True
        nudNumThumbnails.Value = 10
        chkForegroundFlashCount.Checked = True
        nudForegroundFlashCount.Value = 7
        chkForegroundLockTimeout.Checked = True
        nudForegroundLockTimeout.Value = 200
    End Sub

    Private Sub chkStart_JumpListItems_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStart_JumpListItems.CheckedChanged
        nudStart_JumpListItems.Enabled = chkStart_JumpListItems.Checked
    End Sub

    Private Sub chkTaskbarGlomLevel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTaskbarGlomLevel.CheckedChanged
        CBTaskbarGlomLevel.Enabled = chkTaskbarGlomLevel.Checked
    End Sub

    ''' <summary>
    ''' Disabling the group box disables every control inside it; SaveTaskbar still writes the
    ''' thumbnail values whose checkboxes are ticked.
    ''' </summary>
    Private Sub chkDisableTaskbarThumbnailPreview_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDisableTaskbarThumbnailPreview.CheckedChanged
        grbThumbnailPreview.Enabled = Not (chkDisableTaskbarThumbnailPreview.Checked)
    End Sub

    Private Sub chkExtendedUIHoverTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExtendedUIHoverTime.CheckedChanged
        nudExtendedUIHoverTime.Enabled = chkExtendedUIHoverTime.Checked
    End Sub

    Private Sub chkTaskbarThumbnailSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTaskbarThumbnailSize.CheckedChanged
        nudTaskbarThumbnailSize.Enabled = chkTaskbarThumbnailSize.Checked
    End Sub

    Private Sub chkThumbSpacingXPx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThumbSpacingXPx.CheckedChanged
        nudThumbSpacingXPx.Enabled = chkThumbSpacingXPx.Checked
    End Sub

    Private Sub chkThumbSpacingYPx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkThumbSpacingYPx.CheckedChanged
        nudThumbSpacingYPx.Enabled = chkThumbSpacingYPx.Checked
    End Sub

    Private Sub chkNumThumbnails_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNumThumbnails.CheckedChanged
        nudNumThumbnails.Enabled = chkNumThumbnails.Checked
    End Sub


    ''' <summary>
    ''' Forms shown with ShowDialog are hidden, not disposed, when closed, so Dispose releases it
    ''' once the dialog returns.
    ''' </summary>
    Private Sub llExplorerTarget_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llExplorerTarget.LinkClicked
        Dim NewForm As New frmExplorerTarget
        NewForm.ShowDialog()
        NewForm.Dispose()
    End Sub

    Private Sub chkForegroundFlashCount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkForegroundFlashCount.CheckedChanged
        nudForegroundFlashCount.Enabled = chkForegroundFlashCount.Checked
    End Sub

    Private Sub chkForegroundLockTimeout_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkForegroundLockTimeout.CheckedChanged
        nudForegroundLockTimeout.Enabled = chkForegroundLockTimeout.Checked
    End Sub

#End Region

#Region "System Tray"

    ''' <summary>
    ''' Copies stored tray settings into the controls and fills the checkbox combo with four icon
    ''' entries, each tagged with the name its value is stored under.
    ''' </summary>
    Private Sub InitNotify()
        With ObjMyClsPersonalSet
            chkNoTrayItemsDisplay.Checked = .NoTrayItemsDisplay
            chkNoAutoTrayNotify.Checked = .NoAutoTrayNotify
            chkEnableAutoTray.Checked = .EnableAutoTray

            Try
                CBCBDisableNotificationIcon.CheckBoxProperties.AutoEllipsis = True
                ' Each call adds a caption, tags the new item with the given name and ticks it
                ' from DisableNotificationIcon for that name.
                AddDisableNotificationIcons(CBCBDisableNotificationIcon, "Action Center Icon", "HideSCAHealth")
                AddDisableNotificationIcons(CBCBDisableNotificationIcon, "Network Icon", "HideSCANetwork")
                AddDisableNotificationIcons(CBCBDisableNotificationIcon, "Power (battery) Icon", "HideSCABattery")
                AddDisableNotificationIcons(CBCBDisableNotificationIcon, "Volume Icon", "HideSCAVolume")
            Catch ex As Exception
            End Try

            Try
                ' Out-of-range values throw here; the empty Catch keeps the box's current value.
                nudMessageDuration.Value = .MessageDuration
            Catch ex As Exception
            End Try

            chkHideClock.Checked = .HideClock
            ' The controls themselves are passed in for GetsTimeFormat to fill; SaveNotify sends
            ' their text back through SetsTimeFormat.
            .GetsTimeFormat(txtTimeText, CBTimeFormat)
            txtDateFormat.Text = .sShortDate

            chkDisablePreviewDesktop.Checked = .DisablePreviewDesktop
            ' This assignment needs no Try, unlike the ones above: the getter keeps the stored
            ' value within the box's range of 0 to 3000.
            nudDesktopLivePreviewHoverTime.Value = .DesktopLivePreviewHoverTime
            chkTaskbarNoNotification.Checked = .TaskbarNoNotification

        End With
    End Sub

    ''' <summary>
    ''' Looks the new item up again by caption to set its Tag and Checked state, so each caption
    ''' passed in must differ. Any failure is swallowed and leaves that entry unticked or missing.
    ''' </summary>
    Private Sub AddDisableNotificationIcons(ByVal CheckBoxComboBoxName As PresentationControls.CheckBoxComboBox, ByVal DisabledIconName As String, ByVal RegistryValueName As String)
        Try
            CheckBoxComboBoxName.Items.Add(DisabledIconName)
            CheckBoxComboBoxName.CheckBoxItems(DisabledIconName).Tag = RegistryValueName
            CheckBoxComboBoxName.CheckBoxItems(DisabledIconName).Checked = ObjMyClsPersonalSet.DisableNotificationIcon(RegistryValueName)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub chkDisableNotificationIcon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDisableNotificationIcon.CheckedChanged
        CBCBDisableNotificationIcon.Enabled = chkDisableNotificationIcon.Checked
    End Sub

    ''' <summary>
    ''' Writes tray controls back. NoToolbarsOnTaskbar is also written by SaveTaskbar from the same
    ''' checkbox, so either order gives the same result.
    ''' </summary>
    Private Sub SaveNotify()
        With ObjMyClsPersonalSet
            .NoTrayItemsDisplay = chkNoTrayItemsDisplay.Checked
            .NoAutoTrayNotify = chkNoAutoTrayNotify.Checked
            .EnableAutoTray = chkEnableAutoTray.Checked
            .NoToolbarsOnTaskbar = chkNoToolbarsOnTaskbar.Checked

            ' The whole icon list is skipped while its combo is disabled, keeping the stored
            ' values.
            If CBCBDisableNotificationIcon.Enabled Then
                For Each Item As PresentationControls.CheckBoxComboBoxItem In CBCBDisableNotificationIcon.CheckBoxItems
                    Try
                        ' Items with an empty Tag are skipped; the Try keeps one failing item from
                        ' stopping the others.
                        If Item.Tag <> "" Then .DisableNotificationIcon(Item.Tag.ToString) = Item.Checked
                    Catch ex As Exception
                    End Try
                Next
            End If

            If chkMessageDuration.Checked Then .MessageDuration = nudMessageDuration.Value
            .HideClock = chkHideClock.Checked
            ' Time and date text are written even while the clock is hidden and grbTimeFormat is
            ' disabled.
            .SetsTimeFormat(txtTimeText.Text, CBTimeFormat.Text)
            .sShortDate = txtDateFormat.Text
            .DisablePreviewDesktop = chkDisablePreviewDesktop.Checked
            If nudDesktopLivePreviewHoverTime.Enabled Then .DesktopLivePreviewHoverTime = nudDesktopLivePreviewHoverTime.Value
            .TaskbarNoNotification = chkTaskbarNoNotification.Checked
        End With
    End Sub

    ''' <summary>
    ''' Resets tray controls without touching the settings object. The icon combo is enabled but
    ''' every item unticked, so a later SaveNotify writes False for each of the four tagged icons.
    ''' </summary>
    Private Sub RestoreNotify()
        W7MPCL.SetCheckbox.UncheckAllCheckbox(PanNotification, False)
        chkDisableNotificationIcon.Checked = True
        For Each Item As PresentationControls.CheckBoxComboBoxItem In CBCBDisableNotificationIcon.CheckBoxItems
            Item.Checked = False
        Next
        chkMessageDuration.Checked = True
        nudMessageDuration.Value = 5
        txtTimeText.Text = ""
        CBTimeFormat.Text = ""
        txtDateFormat.Text = ""
        ' Ticking first enables the box through its handler so SaveNotify will write 1000.
        chkDesktopLivePreviewHoverTime.Checked = True
        nudDesktopLivePreviewHoverTime.Value = 1000

    End Sub

    ''' <summary>
    ''' Builds the date format menu only on the first click, since Items.Count is zero only then, so
    ''' later clicks add no duplicate entries or handlers. Each item's Tag is a custom date format
    ''' specifier that the click handler appends to txtDateFormat.
    ''' </summary>
    Private Sub btnAddDateFormat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddDateFormat.Click
        If cmsDateFormat.Items.Count = 0 Then
            ' The caption shows a sample of the output and the Tag the specifier; for example,
            ' clicking Full Year, Separator (-) and Month (08) in turn builds "yyyy-MM".
            Dim ToolStripMenuItem1 As New ToolStripMenuItem("Abreviated Year (11)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "yy"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Full Year (2011)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "yyyy"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            Dim ToolStripSeparator1 As New ToolStripSeparator()
            cmsDateFormat.Items.Add(ToolStripSeparator1)

            ToolStripMenuItem1 = New ToolStripMenuItem("Month (8)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "M"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Month (08)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "MM"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Abreviated Month Name (Aug)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "MMM"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Full Month Name (August)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "MMMM"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            Dim ToolStripSeparator2 As New ToolStripSeparator()
            cmsDateFormat.Items.Add(ToolStripSeparator2)

            ToolStripMenuItem1 = New ToolStripMenuItem("Day (9)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "d"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Day (09)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "dd"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            Dim ToolStripSeparator3 As New ToolStripSeparator()
            cmsDateFormat.Items.Add(ToolStripSeparator3)

            ToolStripMenuItem1 = New ToolStripMenuItem("Abreviated Week Name (Tue)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "ddd"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Full Week Name (Tuesday)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "dddd"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            Dim ToolStripSeparator4 As New ToolStripSeparator()
            cmsDateFormat.Items.Add(ToolStripSeparator4)

            ToolStripMenuItem1 = New ToolStripMenuItem("Separator (/)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "/"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Separator (-)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "-"
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Separator (.)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = "."
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click

            ToolStripMenuItem1 = New ToolStripMenuItem("Separator (Blank)")
            cmsDateFormat.Items.Add(ToolStripMenuItem1)
            ToolStripMenuItem1.Tag = " "
            AddHandler ToolStripMenuItem1.Click, AddressOf CustomStripMenuItemEvent_Click
        End If

        ' The point is relative to the button, so the menu opens at its left edge just below its
        ' bottom.
        Dim Mypoint As New Point(0, CType(sender, Button).Height)
        cmsDateFormat.Show(CType(sender, Button), Mypoint)
    End Sub

    ''' <summary>
    ''' Shared by every menu item; the sender's Tag chooses the text. It only appends, so separators
    ''' must be picked like any other part.
    ''' </summary>
    Private Sub CustomStripMenuItemEvent_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtDateFormat.Text &= CType(sender, ToolStripMenuItem).Tag
    End Sub


    ''' <summary>
    ''' Disabling the group disables every control inside it while the tray shows no items.
    ''' </summary>
    Private Sub chkNoTrayItemsDisplay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNoTrayItemsDisplay.CheckedChanged
        grbNotifyIcon.Enabled = Not (chkNoTrayItemsDisplay.Checked)
    End Sub

    Private Sub chkMessageDuration_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMessageDuration.CheckedChanged
        nudMessageDuration.Enabled = chkMessageDuration.Checked
    End Sub

    ''' <summary>
    ''' A hidden clock disables the time format inputs, although SaveNotify still passes their text
    ''' on.
    ''' </summary>
    Private Sub chkHideClock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHideClock.CheckedChanged
        grbTimeFormat.Enabled = Not (chkHideClock.Checked)
    End Sub

    Private Sub chkDisablePreviewDesktop_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDisablePreviewDesktop.CheckedChanged
        grbAeroPeek.Enabled = Not (chkDisablePreviewDesktop.Checked)
    End Sub

    ''' <summary>
    ''' Enabled here is what SaveNotify checks before writing the hover time.
    ''' </summary>
    Private Sub chkDesktopLivePreviewHoverTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDesktopLivePreviewHoverTime.CheckedChanged
        nudDesktopLivePreviewHoverTime.Enabled = chkDesktopLivePreviewHoverTime.Checked
    End Sub

#End Region

End Class
End Namespace
