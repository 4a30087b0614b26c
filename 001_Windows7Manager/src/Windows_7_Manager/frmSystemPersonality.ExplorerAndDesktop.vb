' Moves Explorer, desktop and start menu settings between the form's controls and the shared
' settings object ObjMyClsPersonalSet. The Init methods read its properties into checkboxes, combo
' boxes and list views. The Save methods write control states back. The Restore methods only reset
' controls to defaults, so nothing is stored until a Save runs. The CheckedChanged handlers tie
' each option control's Enabled state to a checkbox, and many Save steps test that Enabled state,
' so those checkboxes decide which settings a save writes and which it leaves untouched.
Imports System.IO
Imports W7MPCL
Imports System.Security.AccessControl
Imports Microsoft.Win32
Imports PresentationControls
Imports MyCls

Namespace Windows_7_Manager
Partial Public Class frmSystemPersonality
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the first Explorer panel into the settings object. Each task-button list is stored as
    ''' its checked items' Tag values joined by semicolons: with items tagged "A" and "C" checked
    ''' the result is "A;C", and with none checked it is "". A setting whose combo box is disabled
    ''' keeps its previous stored value.
    ''' </summary>
    Private Sub SaveExplorer1()
        ' The local is just another reference to the shared object, so property writes through it
        ' change ObjMyClsPersonalSet. Setting it to Nothing at the end drops only this local
        ' reference.
        Dim MyClsPersonalSet1 As MyClsPersonalSet = ObjMyClsPersonalSet
        If CBCBTasksItemsSelected.Enabled = True Then
            Dim Val1 As String = ""
            ' An empty Val1 marks the first checked item, so no leading semicolon is added. An
            ' exception from one item is swallowed and skips only that item.
            For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBTasksItemsSelected.CheckBoxItems
                Try
                    If ObjCBCBI.Checked = True Then
                        If Val1 = "" Then
                            Val1 = ObjCBCBI.Tag
                        Else
                            Val1 = Val1 & ";" & ObjCBCBI.Tag
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
            ' This runs only while the combo box is enabled, and it then stores "" when nothing is
            ' checked. That differs from a disabled combo box, where the stored value is not
            ' written at all.
            MyClsPersonalSet1.CommandBarTasksItemsSelectedButton = Val1
        End If

        If CBCBTasksNoItemsSelected.Enabled = True Then
            Dim Val2 As String = ""
            For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBTasksNoItemsSelected.CheckBoxItems
                Try
                    If ObjCBCBI.Checked = True Then
                        If Val2 = "" Then
                            Val2 = ObjCBCBI.Tag
                        Else
                            Val2 = Val2 & ";" & ObjCBCBI.Tag
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
            MyClsPersonalSet1.CommandBarTasksNoItemsSelectedButton = Val2
        End If

        ' TurnOffNavPane is always written. grpNavigatePane is enabled only while this box is
        ' unchecked, so the nav-pane details below are saved only when the pane stays on.
        MyClsPersonalSet1.TurnOffNavPane = chkTurnOffNavPane.Checked
        If grpNavigatePane.Enabled = True Then
            If CBCBRemoveNavPaneItems.Enabled = True Then
                For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBRemoveNavPaneItems.CheckBoxItems
                    Try
                        ' Items with an empty Tag are skipped. A Tag outside the five cases falls
                        ' through the Select and changes nothing.
                        If Not ObjCBCBI.Tag = "" Then
                            Select Case ObjCBCBI.Tag.ToString
                                Case "NavPaneRemoveFavorites"
                                    MyClsPersonalSet1.NavPaneRemoveFavorites = ObjCBCBI.Checked
                                Case "NavPaneRemoveLibraries"
                                    MyClsPersonalSet1.NavPaneRemoveLibraries = ObjCBCBI.Checked
                                Case "NavPaneRemoveHomeGroup"
                                    MyClsPersonalSet1.NavPaneRemoveHomeGroup = ObjCBCBI.Checked
                                Case "NavPaneRemoveComputer"
                                    MyClsPersonalSet1.NavPaneRemoveComputer = ObjCBCBI.Checked
                                Case "NavPaneRemoveNetwork"
                                    MyClsPersonalSet1.NavPaneRemoveNetwork = ObjCBCBI.Checked
                            End Select
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End If
            MyClsPersonalSet1.NavPaneExpandToCurrentFolder = chkNavPaneExpandToCurrentFolder.Checked
            MyClsPersonalSet1.NavPaneShowAllFolders = chkNavPaneShowAllFolders.Checked
        End If
        MyClsPersonalSet1.ShellNoRoam = chkShellNoRoam.Checked

        MyClsPersonalSet1.NoStrCmpLogical = chkNoStrCmpLogical.Checked

        If CBCBDisableAutoArrange.Enabled = True Then
            For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBDisableAutoArrange.CheckBoxItems
                ' Each item writes a boolean through the default indexed property, keyed by its
                ' Tag. There is no Try here, so an exception leaves SaveExplorer1 with the later
                ' settings unwritten.
                MyClsPersonalSet1(ObjCBCBI.Tag) = ObjCBCBI.Checked
            Next
        End If
        If CBFolderType.Enabled = True Then
            ' SelectedValue is the value part of the chosen entry, passed as Object to the
            ' property.
            MyClsPersonalSet1.GetSetFolderType = CBFolderType.SelectedValue
        End If
        MyClsPersonalSet1.DisableThumbnails = chkDisableThumbnails.Checked
        ' The thumbnail sub-options are written only while thumbnails stay enabled, which matches
        ' grbDisableThumbnails being enabled by chkDisableThumbnails_CheckedChanged.
        If chkDisableThumbnails.Checked = False Then
            MyClsPersonalSet1.DisableImageThumbnails = chkDisableImageThumbnails.Checked
            MyClsPersonalSet1.ThumbnailBorder = CBThumbnailBorder.SelectedValue
            MyClsPersonalSet1.DisableThumbnailsOnNetworkFolders = chkDisableThumbnailsOnNetworkFolders.Checked
            MyClsPersonalSet1.NoThumbnailCache = chkNoThumbnailCache.Checked
        End If
        If CBCBComputerAdd.Enabled = True Then
            For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBComputerAdd.CheckBoxItems
                ' Each entry writes its checked state through an indexed property keyed by the
                ' item's Tag.
                MyClsPersonalSet1.AddSystemItemToComputer(ObjCBCBI.Tag) = ObjCBCBI.Checked
            Next
        End If

        MyClsPersonalSet1 = Nothing
    End Sub

    ''' <summary>
    ''' After a Yes answer, the settings object resets the folder views and then
    ''' publicVarFun.SaveAsk is called. A No answer does nothing.
    ''' </summary>
    Private Sub llResetAllFolders_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llResetAllFolders.LinkClicked
        If MessageBox.Show("Are you sure to reset all file and folder views to system default?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ObjMyClsPersonalSet.ResetAllFolders()
            publicVarFun.SaveAsk()
        End If
    End Sub

    ''' <summary>
    ''' Resets the first Explorer panel's controls to defaults without touching the settings object.
    ''' Each enabling checkbox is set to True, so its combo box ends up enabled and the cleared
    ''' lists are actually written by the next SaveExplorer1, as "" strings and False values.
    ''' </summary>
    Private Sub RestoreExplorer1()
        SetCheckbox.UncheckAllCheckbox(Me.panExplorer1, False)


        chkRemoveNavPaneItems.Checked = True
        For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBRemoveNavPaneItems.CheckBoxItems
            ObjCBCBI.Checked = False
        Next

        chkTasksItemsSelected.Checked = True
        For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBTasksItemsSelected.CheckBoxItems
            ObjCBCBI.Checked = False
        Next

        chkTasksNoItemsSelected.Checked = True
        For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBTasksNoItemsSelected.CheckBoxItems
            ObjCBCBI.Checked = False
        Next

        chkRemoveNavPaneItems.Checked = True
        For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBRemoveNavPaneItems.CheckBoxItems
            ObjCBCBI.Checked = False
        Next

        chkDisableAutoArrange.Checked = True
        For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBDisableAutoArrange.CheckBoxItems
            ObjCBCBI.Checked = False
        Next

        chkFolderType.Checked = True
        CBFolderType.SelectedValue = ""

        chkAddControlPanelToComputer.Checked = True
        For Each ObjCBCBI As CheckBoxComboBoxItem In CBCBComputerAdd.CheckBoxItems
            ObjCBCBI.Checked = False
        Next

        chkFolderType.Enabled = True
        CBFolderType.SelectedValue = ""

        chkThumbnailBorder.Checked = True
        CBThumbnailBorder.SelectedValue = "2"

        chkNoStrCmpLogical.Checked = False
    End Sub


    ''' <summary>
    ''' Each handler of this kind makes a combo box's Enabled follow its checkbox. Because the Save
    ''' methods test Enabled, unchecking the box means that setting is skipped at save time rather
    ''' than cleared.
    ''' </summary>
    Private Sub chkTasksItemsSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTasksItemsSelected.CheckedChanged
        CBCBTasksItemsSelected.Enabled = chkTasksItemsSelected.Checked
    End Sub

    Private Sub chkTasksNoItemsSelected_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTasksNoItemsSelected.CheckedChanged
        CBCBTasksNoItemsSelected.Enabled = chkTasksNoItemsSelected.Checked
    End Sub

    ''' <summary>
    ''' This handler is inverted: checking the turn-off box disables the whole navigation group, so
    ''' its options are neither edited nor saved.
    ''' </summary>
    Private Sub chkTurnOffNavPane_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTurnOffNavPane.CheckedChanged
        grpNavigatePane.Enabled = Not chkTurnOffNavPane.Checked
    End Sub

    Private Sub chkRemoveNavPaneItems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRemoveNavPaneItems.CheckedChanged
        CBCBRemoveNavPaneItems.Enabled = chkRemoveNavPaneItems.Checked
    End Sub

    Private Sub chkDisableAutoArrange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableAutoArrange.CheckedChanged
        CBCBDisableAutoArrange.Enabled = chkDisableAutoArrange.Checked
    End Sub

    Private Sub chkFolderType_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFolderType.CheckedChanged
        CBFolderType.Enabled = chkFolderType.Checked
    End Sub
    ''' <summary>
    ''' This handler is also inverted: disabling thumbnails greys out the thumbnail sub-options,
    ''' which SaveExplorer1 then skips.
    ''' </summary>
    Private Sub chkDisableThumbnails_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableThumbnails.CheckedChanged
        grbDisableThumbnails.Enabled = Not chkDisableThumbnails.Checked
    End Sub

    Private Sub chkThumbnailBorder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkThumbnailBorder.CheckedChanged
        CBThumbnailBorder.Enabled = chkThumbnailBorder.Checked
    End Sub


    Private Sub chkAddControlPanelToComputer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAddControlPanelToComputer.CheckedChanged
        CBCBComputerAdd.Enabled = chkAddControlPanelToComputer.Checked
    End Sub

    ''' <summary>
    ''' Loads the second Explorer panel from the settings object. The drive-letter entries each pair
    ''' a caption with the value after "#-#". RestoreExplorer2 selects "0", the entry marked
    ''' Default.
    ''' </summary>
    Private Sub InitExplorer2()
        Dim MyClsPersonalSet1 As MyClsPersonalSet = ObjMyClsPersonalSet
        chkShowDrivesWithNoMedia.Checked = MyClsPersonalSet1.ShowDrivesWithNoMedia
        chkAlwaysShowClassicMenu.Checked = MyClsPersonalSet1.AlwaysShowClassicMenu
        chkAutoCheckSelect.Checked = MyClsPersonalSet1.AutoCheckSelect
        chkAppendCompletion.Checked = MyClsPersonalSet1.AppendCompletion
        chkPersistBrowsers.Checked = MyClsPersonalSet1.PersistBrowsers
        chkSeparateProcess.Checked = MyClsPersonalSet1.SeparateProcess
        chkDisableExplorerNavigationSound.Checked = MyClsPersonalSet1.DisableExplorerNavigationSound
        chkShowHidden.Checked = MyClsPersonalSet1.ShowHidden
        chkShowFileExt.Checked = MyClsPersonalSet1.ShowFileExt
        chkStatusBarOther.Checked = MyClsPersonalSet1.StatusBarOther
        chkShowCompColor.Checked = MyClsPersonalSet1.DisableShowCompColor
        chkNoInternetOpenWith.Checked = MyClsPersonalSet1.NoInternetOpenWith
        chkMultipleInvokePromptMinimum.Checked = MyClsPersonalSet1.MultipleInvokePromptMinimum


        ' Any failure while filling or matching the combo box is swallowed, so the checkboxes
        ' above still load and the combo box keeps whatever it held.
        Try
            Dim Ar As New ArrayList
            Ar.Add("drive letters after drive name (Default)#-#0")
            Ar.Add("drive letters before drive name#-#4")
            Ar.Add("network drive letters before drive name#-#1")
            Ar.Add("no drive letters#-#2")
            ComboBoxSetting.AddDataToComboBox(CBShowDriveLettersFirst, Ar)
            ' The stored number is matched as text. For example, a value of 4 becomes "4", which
            ' selects "drive letters before drive name".
            Dim Str1 As String = MyClsPersonalSet1.ShowDriveLettersFirst.ToString
            ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBShowDriveLettersFirst, True, False, Str1, "")
        Catch ex As Exception
        End Try
        MyClsPersonalSet1 = Nothing
    End Sub

    ''' <summary>
    ''' Writes the second Explorer panel back. Every checkbox is written unconditionally, while the
    ''' drive-letter choice is written only while its combo box is enabled through
    ''' chkShowDriveLettersFirst.
    ''' </summary>
    Private Sub SaveExplorer2()
        Dim MyClsPersonalSet1 As MyClsPersonalSet = ObjMyClsPersonalSet

        MyClsPersonalSet1.ShowDrivesWithNoMedia = chkShowDrivesWithNoMedia.Checked
        MyClsPersonalSet1.SeparateProcess = chkSeparateProcess.Checked
        MyClsPersonalSet1.AlwaysShowClassicMenu = chkAlwaysShowClassicMenu.Checked
        MyClsPersonalSet1.AutoCheckSelect = chkAutoCheckSelect.Checked
        MyClsPersonalSet1.AppendCompletion = chkAppendCompletion.Checked
        MyClsPersonalSet1.PersistBrowsers = chkPersistBrowsers.Checked
        MyClsPersonalSet1.DisableExplorerNavigationSound = chkDisableExplorerNavigationSound.Checked
        MyClsPersonalSet1.ShowHidden = chkShowHidden.Checked
        MyClsPersonalSet1.ShowFileExt = chkShowFileExt.Checked
        MyClsPersonalSet1.StatusBarOther = chkStatusBarOther.Checked
        MyClsPersonalSet1.DisableShowCompColor = chkShowCompColor.Checked
        MyClsPersonalSet1.NoInternetOpenWith = chkNoInternetOpenWith.Checked
        MyClsPersonalSet1.MultipleInvokePromptMinimum = chkMultipleInvokePromptMinimum.Checked


        If CBShowDriveLettersFirst.Enabled = True Then
            MyClsPersonalSet1.ShowDriveLettersFirst = CBShowDriveLettersFirst.SelectedValue
        End If

        MyClsPersonalSet1 = Nothing
    End Sub

    ''' <summary>
    ''' Unchecks the panel's boxes, then re-enables the drive-letter combo box at value "0", so the
    ''' next save writes that default.
    ''' </summary>
    Private Sub RestoreExplorer2()
        SetCheckbox.UncheckAllCheckbox(Me.panExplorer2, False)

        chkShowDriveLettersFirst.Checked = True
        CBShowDriveLettersFirst.SelectedValue = "0"

    End Sub

    Private Sub chkShowDriveLettersFirst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowDriveLettersFirst.CheckedChanged
        CBShowDriveLettersFirst.Enabled = chkShowDriveLettersFirst.Checked
    End Sub

    ''' <summary>
    ''' Loads the desktop panel. The icon list view and image list are handed to the settings
    ''' object. SaveDesktop, the delete button and RestoreDesktop later read the rows' second column
    ''' as each icon's key and the third column as a deletable flag.
    ''' </summary>
    Private Sub InitDesktop()
        Dim MyClsPersonalSet1 As MyClsPersonalSet = ObjMyClsPersonalSet

        chkPaintDesktopVersion.Checked = MyClsPersonalSet1.PaintDesktopVersion
        chkNoIsShortcut.Checked = MyClsPersonalSet1.NoIsShortcut
        chkLink.Checked = MyClsPersonalSet1.Link
        chkAltTabSettings.Checked = MyClsPersonalSet1.AltTabSettings
        chkNoChangingWallPaper.Checked = MyClsPersonalSet1.NoChangingWallPaper
        chkNoDesktop.Checked = MyClsPersonalSet1.NoDesktop
        chkWindowArrangementActive.Checked = MyClsPersonalSet1.WindowArrangementActive
        chkNoWindowMinimizingShortcuts.Checked = MyClsPersonalSet1.NoWindowMinimizingShortcuts
        chkMaterialGlass.Checked = MyClsPersonalSet1.MaterialGlass

        MyClsPersonalSet1.GetDesktopSystemIcons(Me.livDesktopSystemIcon, Me.ILDesktopIcon)

        MyClsPersonalSet1 = Nothing
    End Sub

    Private Sub btnDeletUserDesktopIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletUserDesktopIcon.Click
        If MessageBox.Show("Are you sure to delete the selected desktop icon?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' The first selected row's key, in column two, identifies the icon. This relies on the
            ' button being enabled only when a row is selected. On success,
            ' ListViewMoveToNext.DeleteMoveToNext updates the list; on failure, a message is shown
            ' and the list is left as it was.
            If ObjMyClsPersonalSet.DeleteUserDesktopIcon(livDesktopSystemIcon.SelectedItems(0).SubItems(1).Text) = True Then
                ListViewMoveToNext.DeleteMoveToNext(livDesktopSystemIcon)
            Else
                MessageBox.Show("Fail in deleting desktop icon!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub livDesktopSystemIcon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livDesktopSystemIcon.SelectedIndexChanged
        ' An empty selection disables the button.
        If livDesktopSystemIcon.SelectedItems.Count > 0 Then
            ' Only a row whose third column reads exactly "No" (a case-sensitive comparison)
            ' enables deletion. Any other text disables it.
            If livDesktopSystemIcon.SelectedItems(0).SubItems(2).Text = "No" Then
                btnDeletUserDesktopIcon.Enabled = True
            Else
                btnDeletUserDesktopIcon.Enabled = False
            End If
        Else
            btnDeletUserDesktopIcon.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Writes the desktop panel back. NoWindowMinimizingShortcuts is written only while its box is
    ''' enabled, which happens while chkWindowArrangementActive is unchecked.
    ''' </summary>
    Private Sub SaveDesktop()
        Dim MyClsPersonalSet1 As MyClsPersonalSet = ObjMyClsPersonalSet

        MyClsPersonalSet1.PaintDesktopVersion = chkPaintDesktopVersion.Checked
        MyClsPersonalSet1.NoIsShortcut = chkNoIsShortcut.Checked
        MyClsPersonalSet1.Link = chkLink.Checked
        MyClsPersonalSet1.AltTabSettings = chkAltTabSettings.Checked
        MyClsPersonalSet1.NoChangingWallPaper = chkNoChangingWallPaper.Checked
        MyClsPersonalSet1.NoDesktop = chkNoDesktop.Checked
        MyClsPersonalSet1.WindowArrangementActive = chkWindowArrangementActive.Checked
        MyClsPersonalSet1.MaterialGlass = chkMaterialGlass.Checked

        If chkNoWindowMinimizingShortcuts.Enabled = True Then
            MyClsPersonalSet1.NoWindowMinimizingShortcuts = chkNoWindowMinimizingShortcuts.Checked
        End If

        ' Every row, checked or not, writes its shown state keyed by the text in its second
        ' column.
        For Each ObjLVI As ListViewItem In Me.livDesktopSystemIcon.Items
            MyClsPersonalSet1.DesktopSystemIconShown(ObjLVI.SubItems(1).Text) = ObjLVI.Checked
        Next

        MyClsPersonalSet1 = Nothing
    End Sub

    ''' <summary>
    ''' Resets the desktop controls without saving. In the icon list, only the row whose key equals
    ''' the given GUID, compared case-insensitively, stays checked, and every other row is
    ''' unchecked.
    ''' </summary>
    Private Sub RestoreDesktop()
        SetCheckbox.UncheckAllCheckbox(Me.panDesktop, True)

        For Each ObjLVI As ListViewItem In Me.livDesktopSystemIcon.Items
            ' The empty-string test comes first, so rows with no key are simply unchecked.
            If ObjLVI.SubItems(1).Text <> "" AndAlso ObjLVI.SubItems(1).Text.ToLower = "{645FF040-5081-101B-9F08-00AA002F954E}".ToLower Then
                ObjLVI.Checked = True
            Else
                ObjLVI.Checked = False
            End If
        Next
    End Sub

    Private Sub chkWindowArrangementActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWindowArrangementActive.CheckedChanged
        chkNoWindowMinimizingShortcuts.Enabled = Not chkWindowArrangementActive.Checked
    End Sub

    ''' <summary>
    ''' Loads the start menu panel. Each list row is handled by its Tag: "HideFastUserSwitching" and
    ''' "NoClose" read dedicated properties. The tags "NoStartMenuMorePrograms" and
    ''' "StartMenuLogoff" hit an empty Case and keep their current state. Any other tag reads an
    ''' integer, shows it in column two and derives the check mark from it.
    ''' </summary>
    Private Sub InitDM()
        Dim MyClsPersonalSet1 As MyClsPersonalSet = ObjMyClsPersonalSet
        Try
            For Each ObjLVI As ListViewItem In Me.livStartMenu.Items
                Try
                    ' Each row has its own Try, so a missing Tag or a failed read skips only that
                    ' row and the loop continues.
                    Select Case ObjLVI.Tag.ToString
                        Case "HideFastUserSwitching"
                            ObjLVI.Checked = MyClsPersonalSet1.SMHideFastUserSwitching
                        Case "NoStartMenuMorePrograms", "StartMenuLogoff"
                        Case "NoClose"
                            ObjLVI.Checked = MyClsPersonalSet1.ShowSMOtherItems(ObjLVI.Tag.ToString)
                        Case Else
                            Dim Val As Integer = MyClsPersonalSet1.SMItemValue(ObjLVI.Tag.ToString)
                            ObjLVI.SubItems(1).Text = Val
                            ' When column four is "1", -1 also counts as unchecked. For example,
                            ' Val = -1 gives unchecked with "1" and checked otherwise. Values 0
                            ' and 2 are always unchecked, and 1 is always checked.
                            If ObjLVI.SubItems(3).Text = "1" Then
                                If Val = 0 OrElse Val = 2 OrElse Val = -1 Then
                                    ObjLVI.Checked = False
                                Else
                                    ObjLVI.Checked = True
                                End If
                            Else
                                If Val = 0 OrElse Val = 2 Then
                                    ObjLVI.Checked = False
                                Else
                                    ObjLVI.Checked = True
                                End If
                            End If
                    End Select
                Catch ex As Exception
                End Try
                ' Checked rows are greyed. This also runs after a row's exception, because the Try
                ' covers only the Select, and nothing here sets the colour back for unchecked
                ' rows.
                If ObjLVI.Checked = True Then
                    ObjLVI.ForeColor = Color.Gray
                End If
            Next
        Catch ex As Exception
        End Try

        chkDocumentsToUser.Checked = MyClsPersonalSet1.DocumentsToUser
        chkPictureToUser.Checked = MyClsPersonalSet1.PictureToUser
        chkMusicToUser.Checked = MyClsPersonalSet1.MusicToUser
        chkVideoToUser.Checked = MyClsPersonalSet1.VideoToUser

        Try
            ' The stored delay is shown in hundreds. For example, 400 gives 4, while 450 gives
            ' 4.5, which rounds to 4 when assigned to the integer Value. A result outside the
            ' track bar's range throws, and the exception is swallowed, leaving the bar unchanged.
            trkbarMenuShowTime.Value = MyClsPersonalSet1.MenuShowDelay / 100
        Catch ex As Exception
        End Try

        Me.chkNoStartMenuPinnedList.Checked = MyClsPersonalSet1.NoStartMenuPinnedList
        Me.chkNoStartMenuMFUprogramsList.Checked = MyClsPersonalSet1.NoStartMenuMFUprogramsList
        Me.chkNoChangeStartMenu.Checked = MyClsPersonalSet1.NoChangeStartMenu
        chkDisableNotifyNewApps.Checked = MyClsPersonalSet1.DisableNotifyNewApps
        chkNoSMBalloonTip.Checked = MyClsPersonalSet1.NoSMBalloonTip
        chkStart_LargeMFUIcons.Checked = MyClsPersonalSet1.Start_LargeMFUIcons
        chkAddSearchInternetLinkInStartMenu.Checked = MyClsPersonalSet1.AddSearchInternetLinkInStartMenu
        chkAddHibernate.Checked = MyClsPersonalSet1.AddHibernate
        chkDisableStart_SortByName.Checked = MyClsPersonalSet1.DisableStart_SortByName
        chkStart_AutoCascade.Checked = MyClsPersonalSet1.Start_AutoCascade
        Try
            ' As with the track bar, a value outside the numeric control's Minimum and Maximum
            ' throws and is ignored, so the control keeps its prior value.
            nudStart_MinMFU.Value = MyClsPersonalSet1.Start_MinMFU
        Catch ex As Exception
        End Try

        Try
            Dim Ar As New ArrayList
            Ar.Add("Log off#-#1")
            Ar.Add("Shutdown(Default)#-#2")
            Ar.Add("Restart#-#4")
            Ar.Add("Sleep#-#16")
            Ar.Add("Hibernate#-#64")
            Ar.Add("Switch user#-#256")
            Ar.Add("Lock#-#512")

            ComboBoxSetting.AddDataToComboBox(CBStart_PowerButtonAction, Ar)
            Dim Str1 As String = MyClsPersonalSet1.Start_PowerButtonAction.ToString
            ' The stored action number is matched as text, so 16 selects "Sleep". The last
            ' argument here is "2", the value of the entry marked Default.
            ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBStart_PowerButtonAction, True, False, Str1, "2")
        Catch ex As Exception
        End Try

        Try
            Dim Ar As New ArrayList
            Ar.Add("Google Search#-#http://www.google.com/search?q=%w")
            Ar.Add("Bing Search#-#http://search.bing.com/results.aspx?q=%w")
            Ar.Add("Yahoo Search#-#http://search.yahoo.com/search?&p=%w")
            Ar.Add("Wikipedia Search#-#http://en.wikipedia.org/wiki/%w")
            Ar.Add("Unknown Search#-#")
            ComboBoxSetting.AddDataToComboBox(CBSearchExtensions, Ar)
            ' The current setting is read through SearchExtensions with index 1 and matched
            ' against the entry values. The "Unknown Search" entry carries an empty value.
            Dim Str1 As String = MyClsPersonalSet1.SearchExtensions(1).ToString
            ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBSearchExtensions, True, False, Str1, "")
        Catch ex As Exception
        End Try
        MyClsPersonalSet1 = Nothing
    End Sub

End Class
End Namespace
