' Loads Outlook, ribbon-tab, menu-item and IE tab options from SetUpInfo into this form's
' controls, and writes them back on save. LoadProfileSetup fills the CheckBoxComboBox lists
' through AddDataToRemoveRibbonTabComboBox and AddDataToRemoveMenuComboBox, tagging each entry
' with its key so SaveProfileSetup can rebuild semicolon-joined key strings from the checked
' entries. SaveProfileSetup copies a group back only when its gating control is enabled or
' checked. The CheckedChanged handlers at the end set those Enabled states, so they decide which
' settings get persisted. SetUpGeneralSetting puts the controls into a default state without
' writing to SetUpInfo.
Imports PresentationControls
Imports W7MPCL

Namespace Windows7Manager
Partial Public Class frmSysPersonality
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each group is filled inside its own Try, so an exception while filling one combo box leaves
    ''' the other groups loaded. The plain checkbox assignments between the groups run outside any
    ''' Try.
    ''' </summary>
    Private Sub LoadProfileSetup()
        With SetUpInfo
            Try
                ' AutoEllipsis shortens long entry text with an ellipsis instead of clipping it.
                chkRemoveRibbonTab.CheckBoxProperties.AutoEllipsis = True
                ' The helper skips any key for which GetNameInListByTag returns no name, so the
                ' list holds only keys that resolve to a display name.
                AddDataToRemoveRibbonTabComboBox(OutlookRegKeyPath)
                AddDataToRemoveRibbonTabComboBox(OutlookFontsRegKeyPath)
                AddDataToRemoveRibbonTabComboBox(OutlookMailRegKeyPath)
                AddDataToRemoveRibbonTabComboBox(IETabsRegKeyPath)
                AddDataToRemoveRibbonTabComboBox(IETabsPopupRegKeyPath)
                AddDataToRemoveRibbonTabComboBox(ExcelStartUpPane)
                AddDataToRemoveRibbonTabComboBox(ExcelCalculateAccuracy)
                AddDataToRemoveRibbonTabComboBox(ExcelAlternativeStartupFileLocaiton)
            Catch ex As Exception

            End Try
            Try
                chkRemoveMenuItem.CheckBoxProperties.AutoEllipsis = True
                AddDataToRemoveMenuComboBox(Registry_OpenXML_Word_Display)
                AddDataToRemoveMenuComboBox(Registry_OpenXML_Word_Save)
                AddDataToRemoveMenuComboBox(Registry_OpenXML_Word_Trusted)
                AddDataToRemoveMenuComboBox(Registry_OpenXML_Word_Options)
                AddDataToRemoveMenuComboBox(Registry_OpenXML_Word_Customizable)
                AddDataToRemoveMenuComboBox(Registry_OpenXML_PowerPoint_Display)
                AddDataToRemoveMenuComboBox(Registry_OpenXML_PowerPoint_Save)
                AddDataToRemoveMenuComboBox(Registry_OpenXML_PowerPoint_Trusted)
                AddDataToRemoveMenuComboBox(Registry_OpenXML_PowerPoint_Options)
            Catch ex As Exception

            End Try
            ' If this changes the value, chkIETab_CheckedChanged runs and enables pnlIETabs only
            ' while the box is unchecked.
            chkRemoveIETab.Checked = .RemoveIETabAndPopupMessage
            Try
                cmbAllowUserToChangeSetting.CheckBoxProperties.AutoEllipsis = True
                ' The third argument becomes the entry's tag, and the last is the stored flag.
                ' SaveProfileSetup matches entries back to these same properties by comparing tag
                ' text against the same constants.
                AddDataToCheckBoxComboBox(cmbAllowUserToChangeSetting, IEnumerators.English.OutlookSetting, IEnumerators.English.OutlookRegKeyPath, .OutlookRegKeyPath)
                AddDataToCheckBoxComboBox(cmbAllowUserToChangeSetting, IEnumerators.English.OutlookFontsSetting, IEnumerators.English.OutlookFontsRegKeyPath, .OutlookFontsRegKeyPath)
                AddDataToCheckBoxComboBox(cmbAllowUserToChangeSetting, IEnumerators.English.OutlookMailSetting, IEnumerators.English.OutlookMailRegKeyPath, .OutlookMailRegKeyPath)
                AddDataToCheckBoxComboBox(cmbAllowUserToChangeSetting, IEnumerators.English.IETabsSetting, IEnumerators.English.IETabsRegKeyPath, .IETabsRegKeyPath)
                AddDataToCheckBoxComboBox(cmbAllowUserToChangeSetting, IEnumerators.English.IETabsPopupSetting, IEnumerators.English.IETabsPopupRegKeyPath, .IETabsPopupRegKeyPath)
            Catch ex As Exception

            End Try
            chkIETabExitPrompt.Checked = .IETabExitPrompt
            chkIETabOpenLinksInNewTab.Checked = .IETabOpenLinksInNewTab
            Try
                Dim Items As New ArrayList
                Items.Add(IEnumerators.English.DefaultFont)
                ' Each entry joins the value that GetSettingValue returns for a name setting with
                ' a fixed size constant. The first entry is a fixed default item.
                Items.Add(.GetSettingValue(IEnumerators.English.OutlookDefaultFontName) & IEnumerators.English.OutlookDefaultFontSize)
                Items.Add(.GetSettingValue(IEnumerators.English.OutlookReplyForwardFontName) & IEnumerators.English.OutlookReplyForwardFontSize)
                Items.Add(.GetSettingValue(IEnumerators.English.OutlookSmallIconFontName) & IEnumerators.English.OutlookSmallIconFontSize)
                Items.Add(.GetSettingValue(IEnumerators.English.OutlookMinimizedFontName) & IEnumerators.English.OutlookMinimizedFontSize)
                Items.Add(.GetSettingValue(IEnumerators.English.OutlookSpacingFontName) & IEnumerators.English.OutlookSpacingFontSize)
                ComboBoxSetting.AddDataToComboBox(cmbOutlookFonts, Items)
                Dim SelectedValue As String = .OutlookFont
                ' Selects the entry that matches the saved OutlookFont. The final argument is the
                ' fallback, and the two calls below pass a named default there.
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cmbOutlookFonts, True, False, SelectedValue, "")
            Catch ex As Exception

            End Try
            Try
                Dim Items As New ArrayList
                Items.Add(IEnumerators.English.PlainText)
                Items.Add(IEnumerators.English.Rich)
                ComboBoxSetting.AddDataToComboBox(cmbOutlookMailSendForMat, Items)
                Dim SelectedValue As String
                ' MailSendPlainText is a Boolean, so it maps onto one of two format values. Rich
                ' is also the fallback handed to the matcher.
                If .MailSendPlainText Then
                    SelectedValue = IEnumerators.English.MailFormatPlainText
                Else
                    SelectedValue = IEnumerators.English.MailFormatRich
                End If
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cmbOutlookMailSendForMat, True, False, SelectedValue, IEnumerators.English.MailFormatRich)
            Catch ex As Exception

            End Try
            chkOutlookMail.Checked = .OutlookEmailSetup
            chkRemoveNavigationPane.Checked = .RemoveNavigationPane
            chkAutoArchive.Checked = .AutoArchive
            chkSpamFilter.Checked = .OutlookSpamFilter
            chkPop3UIDL.Checked = .OutlookPop3UIDL
            Try
                Dim Items As New ArrayList
                Items = New ArrayList
                Items.Add(IEnumerators.English.RemoveFavoriteOtherWorkspace)
                Items.Add(IEnumerators.English.RemoveFavoriteShowFoldersOnlyInThisOrder)
                Items.Add(IEnumerators.English.RemoveFavoriteMail)
                Items.Add(IEnumerators.English.DisplayNavigationPaneAsIconsOnly)
                ComboBoxSetting.AddDataToComboBox(cmbOutLookNavigationSettings, Items)
                ' OutlookNavigationSettings is numeric (SaveProfileSetup stores it through CInt),
                ' so it is converted to text before being matched against the combo values.
                Dim SelectedValue As String = .OutlookNavigationSettings.ToString
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cmbOutLookNavigationSettings, True, False, SelectedValue, IEnumerators.English.DefaultNavigationSetting)
            Catch ex As Exception

            End Try

        End With
    End Sub

    ''' <summary>
    ''' Writes control state back into SetUpInfo. Groups whose gate is disabled or unchecked are
    ''' skipped, so their stored values keep what they held before this call.
    ''' </summary>
    Private Sub SaveProfileSetup()
        With SetUpInfo
            Dim CheckedRemoveRibbonTab As String = ""
            If chkRemoveRibbonTab.Enabled Then
                ' Builds a semicolon-separated string from the tags of the checked entries. For
                ' example, checking entries tagged A and C gives "A;C", and an unchecked entry
                ' adds nothing.
                For Each item As CheckBoxComboBoxItem In chkRemoveRibbonTab.CheckBoxItems
                    Try
                        If item.Checked Then
                            If CheckedRemoveRibbonTab = "" Then
                                CheckedRemoveRibbonTab = item.Tag.ToString
                            Else
                                CheckedRemoveRibbonTab = CheckedRemoveRibbonTab + ";" + item.Tag.ToString
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next
                ' With nothing checked this stores an empty string, which clears any earlier
                ' selection.
                .RemoveRibbonTab = CheckedRemoveRibbonTab
            End If
            Dim CheckedRemoveMenuItem As String = ""
            If chkRemoveMenuItem.Enabled Then
                For Each item As CheckBoxComboBoxItem In chkRemoveMenuItem.CheckBoxItems
                    Try
                        If item.Checked Then
                            If CheckedRemoveMenuItem = "" Then
                                CheckedRemoveMenuItem = item.Tag.ToString
                            Else
                                CheckedRemoveMenuItem = CheckedRemoveMenuItem + ";" + item.Tag.ToString
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next
                .RemoveMenuItem = CheckedRemoveMenuItem
            End If
            .RemoveIETabAndPopupMessage = chkRemoveIETab.Checked
            If pnlIETabs.Enabled Then
                If cmbAllowUserToChangeSetting.Enabled Then
                    For Each item As CheckBoxComboBoxItem In cmbAllowUserToChangeSetting.CheckBoxItems
                        Try
                            ' Entries are matched to SetUpInfo properties by tag text, so the tags
                            ' set during loading must equal these constants. An entry with any
                            ' other tag is ignored.
                            If Not item.Tag Is Nothing Then
                                Dim tagText As String = item.Tag.ToString
                                If tagText = IEnumerators.English.OutlookRegKeyPath Then
                                    .OutlookRegKeyPath = CType(item, CheckBox).Checked
                                ElseIf tagText = IEnumerators.English.OutlookFontsRegKeyPath Then
                                    .OutlookFontsRegKeyPath = CType(item, CheckBox).Checked
                                ElseIf tagText = IEnumerators.English.OutlookMailRegKeyPath Then
                                    .OutlookMailRegKeyPath = CType(item, CheckBox).Checked
                                ElseIf tagText = IEnumerators.English.IETabsRegKeyPath Then
                                    .IETabsRegKeyPath = CType(item, CheckBox).Checked
                                ElseIf tagText = IEnumerators.English.IETabsPopupRegKeyPath Then
                                    .IETabsPopupRegKeyPath = CType(item, CheckBox).Checked
                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                End If
                ' These two are saved only while pnlIETabs is enabled, and chkIETab_CheckedChanged
                ' enables it only while chkRemoveIETab is unchecked.
                .IETabExitPrompt = chkIETabExitPrompt.Checked
                .IETabOpenLinksInNewTab = chkIETabOpenLinksInNewTab.Checked
            End If
            ' The format is saved only when its gate checkbox is ticked. Reading
            ' SelectedValue.ToString needs the combo box to have a selected value.
            If chkOutlookMailSendForMat.Checked Then
                If cmbOutlookMailSendForMat.SelectedValue.ToString = IEnumerators.English.MailFormatPlainText Then
                    .MailSendPlainText = True
                Else
                    .MailSendPlainText = False
                End If
            End If
            .OutlookEmailSetup = chkOutlookMail.Checked
            ' The font is stored only while the combo box is enabled, which chkOutlookFonts
            ' controls.
            If cmbOutlookFonts.Enabled Then
                .OutlookFont = cmbOutlookFonts.SelectedValue.ToString
            End If
            .RemoveNavigationPane = chkRemoveNavigationPane.Checked
            ' While navigation pane removal is checked, pnlOutlook is disabled and these four
            ' settings keep their previous values.
            If Not chkRemoveNavigationPane.Checked Then
                .AutoArchive = chkAutoArchive.Checked
                ' CInt needs the selected value to convert to an integer.
                .OutlookNavigationSettings = CInt(cmbOutLookNavigationSettings.SelectedValue)
                .OutlookSpamFilter = chkSpamFilter.Checked
                .OutlookPop3UIDL = chkPop3UIDL.Checked
            End If
        End With
   
    End Sub

    ''' <summary>
    ''' Adds one entry named by GetNameInListByTag, tags it with Key, and checks it when Key occurs
    ''' in the saved RemoveRibbonTab string. The test is a case-insensitive substring match, so Key
    ''' counts as present wherever it appears inside that string.
    ''' </summary>
    Private Sub AddDataToRemoveRibbonTabComboBox(ByVal Key As String)
        Try
            Dim Name As String = SetUpInfo.GetNameInListByTag(Key)
            If Name <> "" Then
                chkRemoveRibbonTab.Items.Add(Name)
                ' The entry is looked up again by its display name so that the tag
                ' SaveProfileSetup reads can be set on it.
                chkRemoveRibbonTab.CheckBoxItems(Name).Tag = Key
                If SetUpInfo.RemoveRibbonTab.ToLower.Contains(Key.ToLower) Then
                    chkRemoveRibbonTab.CheckBoxItems(Name).Checked = True
                Else
                    chkRemoveRibbonTab.CheckBoxItems(Name).Checked = False
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Works like AddDataToRemoveRibbonTabComboBox, but fills chkRemoveMenuItem and tests Key
    ''' against the saved RemoveMenuItem string.
    ''' </summary>
    Private Sub AddDataToRemoveMenuComboBox(ByVal Key As String)
        Try
            Dim Name As String = SetUpInfo.GetNameInListByTag(Key)
            If Name <> "" Then
                chkRemoveMenuItem.Items.Add(Name)
                chkRemoveMenuItem.CheckBoxItems(Name).Tag = Key
                If SetUpInfo.RemoveMenuItem.ToLower.Contains(Key.ToLower) Then
                    chkRemoveMenuItem.CheckBoxItems(Name).Checked = True
                Else
                    chkRemoveMenuItem.CheckBoxItems(Name).Checked = False
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' After the user answers Yes, RemovePP12Transition runs and RestartPC is called straight away.
    ''' Any other answer does nothing.
    ''' </summary>
    Private Sub lnkRemovePP12Transition_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkRemovePP12Transition.LinkClicked
        If MessageBox.Show(IEnumerators.English.RemovePowerPointOpenXMLFeature, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            SetUpInfo.RemovePP12Transition()
            FileAndFolders.RestartPC()
        End If
    End Sub

    ''' <summary>
    ''' Puts the controls into a default state. UncheckAllCheckbox is called on grpGeneralSetting
    ''' first, then each group's gate is set and all of its list entries are cleared. Setting a gate
    ''' raises the matching CheckedChanged handler below, which enables its combo box. Nothing
    ''' reaches SetUpInfo until SaveProfileSetup runs.
    ''' </summary>
    Private Sub SetUpGeneralSetting()
        Call W7MPCL.SetCheckbox.UncheckAllCheckbox(grpGeneralSetting, False)
        chkAllowUserToChangeExcelSetting.Checked = True
        Dim item As CheckBoxComboBoxItem
        For Each item In cmbAllowUserToChangeSetting.CheckBoxItems
            CType(item, CheckBox).Checked = False
        Next
        chkRemoveRibbonTabs.Checked = True
        For Each item In chkRemoveRibbonTab.CheckBoxItems
            CType(item, CheckBox).Checked = False
        Next
        chkRemovePPTXMenuItem.Checked = True
        For Each item In chkRemoveMenuItem.CheckBoxItems
            CType(item, CheckBox).Checked = False
        Next
        chkAllowUserToChangeExcelSetting.Checked = True
        For Each item In cmbAllowUserToChangeSetting.CheckBoxItems
            CType(item, CheckBox).Checked = False
        Next
        chkOutlookFonts.Checked = True
        cmbOutlookFonts.SelectedValue = ""
        chkOutlookMailSendForMat.Checked = True
        ' This is the same Rich value that LoadProfileSetup uses as its fallback, so the default
        ' and an unmatched load agree.
        cmbOutlookMailSendForMat.SelectedValue = IEnumerators.English.MailFormatRich
        chkOutLookNavigationSettings.Checked = True
        ' This is the same default that LoadProfileSetup passes when matching the navigation
        ' setting.
        cmbOutLookNavigationSettings.SelectedValue = IEnumerators.English.DefaultNavigationSetting
        chkOutlookMail.Checked = False
    End Sub

    ''' <summary>
    ''' The handler watches chkRemoveRibbonTabs, the gate, and toggles chkRemoveRibbonTab, the list.
    ''' SaveProfileSetup checks the list's Enabled state before saving it.
    ''' </summary>
    Private Sub chkRemoveRibbonTab_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemoveRibbonTabs.CheckedChanged
        chkRemoveRibbonTab.Enabled = chkRemoveRibbonTabs.Checked
    End Sub

    ''' <summary>
    ''' chkRemovePPTXMenuItem gates the chkRemoveMenuItem list, and SaveProfileSetup reads that list
    ''' only while it is enabled.
    ''' </summary>
    Private Sub ChkRemoveMenuItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemovePPTXMenuItem.CheckedChanged
        chkRemoveMenuItem.Enabled = chkRemovePPTXMenuItem.Checked
    End Sub

    ''' <summary>
    ''' The logic is inverted here: checking chkRemoveIETab disables the whole IE tab panel, so
    ''' SaveProfileSetup skips the settings inside it.
    ''' </summary>
    Private Sub chkIETab_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemoveIETab.CheckedChanged
        pnlIETabs.Enabled = Not chkRemoveIETab.Checked
    End Sub

    ''' <summary>
    ''' The allow-user-to-change list is saved only while this gate leaves it enabled.
    ''' </summary>
    Private Sub ChkAllowUserToChangeExcel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllowUserToChangeExcelSetting.CheckedChanged
        cmbAllowUserToChangeSetting.Enabled = chkAllowUserToChangeExcelSetting.Checked
    End Sub

    ''' <summary>
    ''' cmbOutlookFonts is enabled only while chkOutlookFonts is checked, and SaveProfileSetup
    ''' stores the font only in that state.
    ''' </summary>
    Private Sub chkOutlookFonts_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOutlookFonts.CheckedChanged
        cmbOutlookFonts.Enabled = chkOutlookFonts.Checked
    End Sub

    ''' <summary>
    ''' This controls whether the combo box can be changed. SaveProfileSetup itself tests
    ''' chkOutlookMailSendForMat.Checked, not the combo box's Enabled state.
    ''' </summary>
    Private Sub chkOutlookMailSendForMat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOutlookMailSendForMat.CheckedChanged
        cmbOutlookMailSendForMat.Enabled = chkOutlookMailSendForMat.Checked
    End Sub

    ''' <summary>
    ''' The logic is inverted here: removing the navigation pane disables pnlOutlook.
    ''' SaveProfileSetup separately tests the same checkbox to skip the settings in that panel.
    ''' </summary>
    Private Sub chkRemoveNavigationPane_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemoveNavigationPane.CheckedChanged
        pnlOutlook.Enabled = Not chkRemoveNavigationPane.Checked
    End Sub

    ''' <summary>
    ''' This only toggles the combo box. SaveProfileSetup saves the navigation setting whenever the
    ''' navigation pane is kept, whatever this gate shows.
    ''' </summary>
    Private Sub chkOutLookNavigationSettings_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOutLookNavigationSettings.CheckedChanged
        cmbOutLookNavigationSettings.Enabled = chkOutLookNavigationSettings.Checked
    End Sub

End Class
End Namespace
