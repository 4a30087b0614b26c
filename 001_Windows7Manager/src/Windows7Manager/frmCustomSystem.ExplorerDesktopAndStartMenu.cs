/*
 * Loads, saves and resets the Explorer, desktop and Start menu pages of frmCustomSystem by moving
 * values between form controls and the shared ObjMyClsPersonalSet object. Each Init method copies
 * properties onto checkboxes, combo boxes, a list view, a track bar and a numeric box. Each Save
 * method copies control state back, and each Restore method sets the controls to a fixed preset
 * without touching ObjMyClsPersonalSet. The CheckedChanged handlers tie an option checkbox to the
 * Enabled state of its companion control, and Save writes a companion-backed setting only while
 * that control is enabled, so an unchecked option leaves the stored value as it was. Save methods
 * find combo-box items by the tag strings Init gave them, so Init must fill those items first.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Management;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using PresentationControls;
using W7MPCL;
using static Microsoft.VisualBasic.CompilerServices.Operators;

namespace Windows7Manager
{
    public partial class frmCustomSystem : Form
    {
        /// <summary>
        /// Sets the first Explorer panel to a preset. Every checkbox in panExplorer1 is cleared,
        /// each option that owns a companion control is checked again with its items cleared or a
        /// value chosen, and chkNoStrCmpLogical stays unchecked. Only controls change here; nothing
        /// is written to ObjMyClsPersonalSet.
        /// </summary>
        private void RestoreExplorer1()
        {
            SetCheckbox.UncheckAllCheckbox(this.panExplorer1, false);
            // The option box is checked before its items are cleared, so the combo box it governs
            // is enabled by chkRemoveNavPaneItems_CheckedChanged and holds an empty selection.
            chkRemoveNavPaneItems.Checked = true;
            foreach (CheckBoxComboBoxItem item in CBCBRemoveNavPaneItems.CheckBoxItems)
                item.Checked = false;
            chkTasksItemsSelected.Checked = true;
            foreach (CheckBoxComboBoxItem item in CBCBTasksItemsSelected.CheckBoxItems)
                item.Checked = false;
            chkTasksNoItemsSelected.Checked = true;
            foreach (CheckBoxComboBoxItem item in CBCBTasksNoItemsSelected.CheckBoxItems)
                item.Checked = false;
            chkRemoveNavPaneItems.Checked = true;
            foreach (CheckBoxComboBoxItem item in CBCBRemoveNavPaneItems.CheckBoxItems)
                item.Checked = false;
            chkFolderType.Checked = true;
            CBFolderType.SelectedValue = "";
            chkDisableAutoArrange.Checked = true;
            cmbAutoArrange.SelectedValue = "No";
            // This sets Checked, so the border combo box is enabled through
            // chkThumbnailBorder's handler.
            chkThumbnailBorder.Checked = true;
            CBThumbnailBorder.SelectedValue = "2";
            chkNoStrCmpLogical.Checked = false;
        }

        /// <summary>
        /// Each handler below mirrors one option checkbox onto the Enabled state of the control it
        /// governs. Handlers that use ! work the other way: checking chkTurnOffNavPane, for
        /// example, greys out grpNavigatePane.
        /// </summary>
        private void chkTasksItemsSelected_CheckedChanged(object sender, EventArgs e)
        {
            CBCBTasksItemsSelected.Enabled = chkTasksItemsSelected.Checked;
        }

        private void chkTasksNoItemsSelected_CheckedChanged(object sender, EventArgs e)
        {
            CBCBTasksNoItemsSelected.Enabled = chkTasksNoItemsSelected.Checked;
        }

        private void chkTurnOffNavPane_CheckedChanged(object sender, EventArgs e)
        {
            grpNavigatePane.Enabled = !chkTurnOffNavPane.Checked;
        }

        private void chkRemoveNavPaneItems_CheckedChanged(object sender, EventArgs e)
        {
            CBCBRemoveNavPaneItems.Enabled = chkRemoveNavPaneItems.Checked;
        }

        private void chkFolderType_CheckedChanged(object sender, EventArgs e)
        {
            CBFolderType.Enabled = chkFolderType.Checked;
        }

        private void chkDisableAutoArrange_CheckedChanged(object sender, EventArgs e)
        {
            cmbAutoArrange.Enabled = chkDisableAutoArrange.Checked;
        }

        private void chkDisableThumbnails_CheckedChanged(object sender, EventArgs e)
        {
            grbDisableThumbnails.Enabled = !chkDisableThumbnails.Checked;
        }

        private void chkThumbnailBorder_CheckedChanged(object sender, EventArgs e)
        {
            CBThumbnailBorder.Enabled = chkThumbnailBorder.Checked;
        }

        /// <summary>
        /// Copies the second Explorer page's flags from ObjMyClsPersonalSet onto its checkboxes,
        /// then builds the drive-letter combo and the file-properties tab list. Each of those two
        /// steps sits in its own try, so a failure in one still leaves the other filled.
        /// </summary>
        private void InitExplorer2()
        {
            Moudle_Function.MyClsPersonalSet objMyClsPersonalSet = ObjMyClsPersonalSet;
            chkShowDrivesWithNoMedia.Checked = objMyClsPersonalSet.ShowDrivesWithNoMedia;
            chkAlwaysShowClassicMenu.Checked = objMyClsPersonalSet.AlwaysShowClassicMenu;
            chkAutoCheckSelect.Checked = objMyClsPersonalSet.AutoCheckSelect;
            chkAppendCompletion.Checked = objMyClsPersonalSet.AppendCompletion;
            chkPersistBrowsers.Checked = objMyClsPersonalSet.PersistBrowsers;
            chkSeparateProcess.Checked = objMyClsPersonalSet.SeparateProcess;
            chkDisableExplorerNavigationSound.Checked = objMyClsPersonalSet.DisableExplorerNavigationSound;
            chkShowHidden.Checked = objMyClsPersonalSet.ShowHidden;
            chbShowSuperHidden.Checked = objMyClsPersonalSet.ShowSuperHidden;
            chkShowFileExt.Checked = objMyClsPersonalSet.ShowFileExt;
            chkStatusBarOther.Checked = objMyClsPersonalSet.StatusBarOther;
            chkShowCompColor.Checked = objMyClsPersonalSet.DisableShowCompColor;
            chkNoInternetOpenWith.Checked = objMyClsPersonalSet.NoInternetOpenWith;
            chkNoFolderOptions.Checked = objMyClsPersonalSet.NoFolderOptions;
            chkRemoveShowHiddenFileOption.Checked = objMyClsPersonalSet.RemoveShowHiddenFileOption;
            chkNoViewContextMenu.Checked = objMyClsPersonalSet.NoViewContextMenu;
            chkMultipleInvokePromptMinimum.Checked = objMyClsPersonalSet.MultipleInvokePromptMinimum;
            chbExtractedZIPNotShowFiles.Checked = objMyClsPersonalSet.ExtractedZIPNotShowFiles;

            try
            {
                // Each entry is display text and a value joined by "#-#". The part after the
                // separator is what CBShowDriveLettersFirst.SelectedValue holds, which is why
                // SaveExplorer2 converts SelectedValue to an integer and RestoreExplorer2 selects
                // "0".
                ArrayList arrayList = new ArrayList();
                arrayList.Add("буквы дисков после имени дисковода (по умолчанию)#-#0");
                arrayList.Add("буквы дисков перед именем дисковода#-#4");
                arrayList.Add("буквы сетевого диска перед именем дисковода#-#1");
                arrayList.Add("без букв дисков#-#2");
                ComboBoxSetting.AddDataToComboBox(CBShowDriveLettersFirst, arrayList);

                // The stored integer is turned into text so it can be matched against those value
                // strings; a stored 4, for example, becomes "4" and selects the second entry.
                int num = objMyClsPersonalSet.ShowDriveLettersFirst;
                string comboBoxValue = num.ToString();
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBShowDriveLettersFirst, true, false, comboBoxValue, "");
            }
            catch (Exception ex)
            {
                // SetProjectError followed at once by ClearProjectError records and then discards
                // the exception. A failure here only leaves this combo box unfilled or unselected,
                // and loading carries on.
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }

            try
            {
                CBCBRemoveNavPaneItems.CheckBoxProperties.AutoEllipsis = true;
                // The tag strings given here are the keys SaveExplorer2 compares against with a
                // case-sensitive CompareString, so each must match its counterpart there exactly.
                AddCheckBoxComboBoxItem(cbcbFilePropertiesTab, "Security", "Security", objMyClsPersonalSet.FileFolderNoSecurityTab);
                AddCheckBoxComboBoxItem(cbcbFilePropertiesTab, "Детали", "Детали", objMyClsPersonalSet.FileNoDetailsTab);
                AddCheckBoxComboBoxItem(cbcbFilePropertiesTab, "Настроить", "Настроить", objMyClsPersonalSet.FolderNoCustomizeTab);
                AddCheckBoxComboBoxItem(cbcbFilePropertiesTab, "Аппаратные средства", "Аппаратные средства", objMyClsPersonalSet.DriveNoHardwareTab);
                AddCheckBoxComboBoxItem(cbcbFilePropertiesTab, "Compatibility", "Compatibility", objMyClsPersonalSet.EXENoCompatibilityTab);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }

            // Clearing the local reference leaves ObjMyClsPersonalSet itself untouched.
            objMyClsPersonalSet = null;
        }

        /// <summary>
        /// Writes the second Explorer page back to ObjMyClsPersonalSet. Plain checkboxes are copied
        /// unconditionally. Settings behind a group box or combo box are written only while that
        /// control is enabled, so an option turned off keeps its previous stored value.
        /// </summary>
        private void SaveExplorer2()
        {
            Moudle_Function.MyClsPersonalSet objMyClsPersonalSet = ObjMyClsPersonalSet;
            objMyClsPersonalSet.ShowDrivesWithNoMedia = chkShowDrivesWithNoMedia.Checked;
            objMyClsPersonalSet.SeparateProcess = chkSeparateProcess.Checked;
            objMyClsPersonalSet.AlwaysShowClassicMenu = chkAlwaysShowClassicMenu.Checked;
            objMyClsPersonalSet.AutoCheckSelect = chkAutoCheckSelect.Checked;
            objMyClsPersonalSet.AppendCompletion = chkAppendCompletion.Checked;
            objMyClsPersonalSet.PersistBrowsers = chkPersistBrowsers.Checked;
            objMyClsPersonalSet.DisableExplorerNavigationSound = chkDisableExplorerNavigationSound.Checked;
            objMyClsPersonalSet.ShowHidden = chkShowHidden.Checked;
            objMyClsPersonalSet.ShowSuperHidden = chbShowSuperHidden.Checked;
            objMyClsPersonalSet.ShowFileExt = chkShowFileExt.Checked;
            objMyClsPersonalSet.StatusBarOther = chkStatusBarOther.Checked;
            objMyClsPersonalSet.ShowInfoTip = chkShowInfoTip.Checked;
            objMyClsPersonalSet.DisableShowCompColor = chkShowCompColor.Checked;
            objMyClsPersonalSet.NoInternetOpenWith = chkNoInternetOpenWith.Checked;
            objMyClsPersonalSet.ExtractedZIPNotShowFiles = chbExtractedZIPNotShowFiles.Checked;
            objMyClsPersonalSet.NoFolderOptions = chkNoFolderOptions.Checked;

            // grbDisableFolderOption is disabled while chkNoFolderOptions is checked, so in that
            // case RemoveShowHiddenFileOption keeps its earlier value instead of taking the box's
            // state.
            if (grbDisableFolderOption.Enabled)
                objMyClsPersonalSet.RemoveShowHiddenFileOption = chkRemoveShowHiddenFileOption.Checked;

            objMyClsPersonalSet.NoViewContextMenu = chkNoViewContextMenu.Checked;

            // Same rule as above: grbContextMenu is disabled while chkNoViewContextMenu is
            // checked, and then MultipleInvokePromptMinimum is left as stored.
            if (grbContextMenu.Enabled)
                objMyClsPersonalSet.MultipleInvokePromptMinimum = chkMultipleInvokePromptMinimum.Checked;

            if (CBShowDriveLettersFirst.Enabled)
                objMyClsPersonalSet.ShowDriveLettersFirst = Conversions.ToInteger(CBShowDriveLettersFirst.SelectedValue);

            if (cbcbFilePropertiesTab.Enabled)
            {
                // Each item is routed by its tag to one property. An item with a null tag, or a
                // tag not in the list, is passed over, and the per-item try stops one bad item
                // from blocking the rest.
                foreach (CheckBoxComboBoxItem item in cbcbFilePropertiesTab.CheckBoxItems)
                {
                    try
                    {
                        if (item.Tag != null)
                        {
                            string text = item.Tag.ToString();
                            if (CompareString(text, "Security", false) == 0)
                                objMyClsPersonalSet.FileFolderNoSecurityTab = item.Checked;
                            else if (CompareString(text, "Детали", false) == 0)
                                objMyClsPersonalSet.FileNoDetailsTab = item.Checked;
                            else if (CompareString(text, "Настроить", false) == 0)
                                objMyClsPersonalSet.FolderNoCustomizeTab = item.Checked;
                            else if (CompareString(text, "Аппаратные средства", false) == 0)
                                objMyClsPersonalSet.DriveNoHardwareTab = item.Checked;
                            else if (CompareString(text, "Compatibility", false) == 0)
                                objMyClsPersonalSet.EXENoCompatibilityTab = item.Checked;
                        }
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                }
            }
            objMyClsPersonalSet = null;
        }

        /// <summary>
        /// Unchecks panExplorer2, then re-checks the drive-letter and properties-tab options so
        /// their combo boxes are enabled, selects value "0" and clears every properties-tab item.
        /// </summary>
        private void RestoreExplorer2()
        {
            SetCheckbox.UncheckAllCheckbox(this.panExplorer2, false);
            chkShowDriveLettersFirst.Checked = true;
            CBShowDriveLettersFirst.SelectedValue = "0";
            // These group boxes are enabled directly because CheckedChanged fires only on a
            // change. If the governing checkbox was already unchecked, its handler would not run
            // to re-enable them.
            grbDisableFolderOption.Enabled = true;
            grbContextMenu.Enabled = true;
            chbFilePropertiesTab.Checked = true;
            foreach (CheckBoxComboBoxItem item in cbcbFilePropertiesTab.CheckBoxItems)
                item.Checked = false;
        }

        /// <summary>
        /// Enables the properties-tab list only while its option is checked; SaveExplorer2 tests
        /// that Enabled state before saving any tab flag.
        /// </summary>
        private void chbFilePropertiesTab_CheckedChanged(object sender, EventArgs e)
        {
            cbcbFilePropertiesTab.Enabled = chbFilePropertiesTab.Checked;
        }

        private void chkShowDriveLettersFirst_CheckedChanged(object sender, EventArgs e)
        {
            CBShowDriveLettersFirst.Enabled = chkShowDriveLettersFirst.Checked;
        }

        /// <summary>
        /// Checking chkNoFolderOptions disables grbDisableFolderOption, which tells SaveExplorer2
        /// to skip RemoveShowHiddenFileOption.
        /// </summary>
        private void chkNoFolderOptions_CheckedChanged(object sender, EventArgs e)
        {
            grbDisableFolderOption.Enabled = !chkNoFolderOptions.Checked;
        }

        private void chkNoViewContextMenu_CheckedChanged(object sender, EventArgs e)
        {
            grbContextMenu.Enabled = !chkNoViewContextMenu.Checked;
        }

        /// <summary>
        /// Copies the desktop flags from ObjMyClsPersonalSet onto their checkboxes one to one;
        /// nothing here depends on the order.
        /// </summary>
        private void InitDesktop()
        {
            Moudle_Function.MyClsPersonalSet objMyClsPersonalSet = ObjMyClsPersonalSet;
            chkPaintDesktopVersion.Checked = objMyClsPersonalSet.PaintDesktopVersion;
            chkNoIsShortcut.Checked = objMyClsPersonalSet.NoIsShortcut;
            chkLink.Checked = objMyClsPersonalSet.Link;
            chkAltTabSettings.Checked = objMyClsPersonalSet.AltTabSettings;
            chkNoDesktop.Checked = objMyClsPersonalSet.NoDesktop;
            chbDisallowFlip3D.Checked = objMyClsPersonalSet.DisallowFlip3D;
            chkWindowArrangementActive.Checked = objMyClsPersonalSet.WindowArrangementActive;
            cbDisableDragFromMaximize.Checked = objMyClsPersonalSet.DisableDragFromMaximize;
            chkNoWindowMinimizingShortcuts.Checked = objMyClsPersonalSet.NoWindowMinimizingShortcuts;
            chkMaterialGlass.Checked = objMyClsPersonalSet.MaterialGlass;
            chbHideIcons.Checked = objMyClsPersonalSet.HideDesktopIcons;
            objMyClsPersonalSet = null;
        }

        private void SaveDesktop()
        {
            Moudle_Function.MyClsPersonalSet objMyClsPersonalSet = ObjMyClsPersonalSet;
            objMyClsPersonalSet.PaintDesktopVersion = chkPaintDesktopVersion.Checked;
            objMyClsPersonalSet.NoIsShortcut = chkNoIsShortcut.Checked;
            objMyClsPersonalSet.Link = chkLink.Checked;
            objMyClsPersonalSet.AltTabSettings = chkAltTabSettings.Checked;
            objMyClsPersonalSet.NoDesktop = chkNoDesktop.Checked;
            objMyClsPersonalSet.DisallowFlip3D = chbDisallowFlip3D.Checked;
            objMyClsPersonalSet.WindowArrangementActive = chkWindowArrangementActive.Checked;
            objMyClsPersonalSet.DisableDragFromMaximize = cbDisableDragFromMaximize.Checked;
            objMyClsPersonalSet.MaterialGlass = chkMaterialGlass.Checked;
            objMyClsPersonalSet.HideDesktopIcons = chbHideIcons.Checked;

            // chkNoWindowMinimizingShortcuts is disabled while chkWindowArrangementActive is
            // checked, so its setting is written only when that option is off.
            if (chkNoWindowMinimizingShortcuts.Enabled)
                objMyClsPersonalSet.NoWindowMinimizingShortcuts = chkNoWindowMinimizingShortcuts.Checked;

            objMyClsPersonalSet = null;
        }

        private void RestoreDesktop()
        {
            // Unlike the other Restore methods, this one passes true to UncheckAllCheckbox and
            // re-checks nothing afterwards.
            SetCheckbox.UncheckAllCheckbox(this.panDesktop, true);
        }

        /// <summary>
        /// Checking chkWindowArrangementActive disables chkNoWindowMinimizingShortcuts, which
        /// SaveDesktop reads as the signal to leave NoWindowMinimizingShortcuts unchanged.
        /// </summary>
        private void chkWindowArrangementActive_CheckedChanged(object sender, EventArgs e)
        {
            chkNoWindowMinimizingShortcuts.Enabled = !chkWindowArrangementActive.Checked;
        }

        /// <summary>
        /// Loads the Start menu page. Each livStartMenu row is keyed by its Tag:
        /// HideFastUserSwitching has its own property, three tags use ShowSMOtherItems, and every
        /// other row goes through SMItemValue, whose number is kept in column 1 and turned into a
        /// check state. The track bar, numeric box, real-location list and two combo boxes follow,
        /// each guarded by its own try.
        /// </summary>
        private void InitDM()
        {
            IEnumerator enumerator = null;
            Moudle_Function.MyClsPersonalSet objMyClsPersonalSet = ObjMyClsPersonalSet;
            try
            {
                enumerator = livStartMenu.Items.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    ListViewItem listViewItem = (ListViewItem)enumerator.Current;
                    try
                    {
                        // A row whose Tag is null throws here. The inner catch swallows the
                        // exception, and the row keeps the check state it already had.
                        string text = listViewItem.Tag.ToString();
                        if (CompareString(text, "HideFastUserSwitching", false) == 0)
                            listViewItem.Checked = objMyClsPersonalSet.SMHideFastUserSwitching;
                        else if (CompareString(text, "NoStartMenuMorePrograms", false) == 0 || CompareString(text, "StartMenuLogoff", false) == 0 || CompareString(text, "NoClose", false) == 0)
                            listViewItem.Checked = objMyClsPersonalSet.get_ShowSMOtherItems(listViewItem.Tag.ToString());
                        else
                        {
                            int num = objMyClsPersonalSet.get_SMItemValue(listViewItem.Tag.ToString());
                            // The raw value is shown in column 1 before Checked is set. For these
                            // rows SaveStartMenu reads this column, not the check box.
                            listViewItem.SubItems[1].Text = num.ToString();
                            // Column 3 set to "1" marks rows for which -1 also means off. Worked
                            // cases: 0 checks the row either way, 2 unchecks it either way, and -1
                            // unchecks it only when column 3 is "1".
                            if (CompareString(listViewItem.SubItems[3].Text, "1", false) == 0)
                            {
                                if (num == 1 || num == 2 || num == -1)
                                    listViewItem.Checked = false;
                                else
                                    listViewItem.Checked = true;
                            }
                            else
                            {
                                if (num == 1 || num == 2)
                                    listViewItem.Checked = false;
                                else
                                    listViewItem.Checked = true;
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                    // This runs outside the inner try, so a checked row is greyed even when its
                    // value failed to load.
                    if (listViewItem.Checked)
                        listViewItem.ForeColor = Color.Gray;
                }
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            try
            {
                // MenuShowDelay is a numeric string shown on the track bar in hundreds, so "400"
                // gives 4. Math.Round rounds halves to even, so "450" and "350" both give 4. Text
                // that is not a number, or a result outside the bar's range, throws and is
                // swallowed, and the bar stays unchanged.
                trkbarMenuShowTime.Value = (int)Math.Round(Conversions.ToDouble(objMyClsPersonalSet.MenuShowDelay) / 100.0);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            chkNoStartMenuPinnedList.Checked = objMyClsPersonalSet.NoStartMenuPinnedList;
            chkNoStartMenuMFUprogramsList.Checked = objMyClsPersonalSet.NoStartMenuMFUprogramsList;
            chkNoChangeStartMenu.Checked = objMyClsPersonalSet.NoChangeStartMenu;
            chkDisableNotifyNewApps.Checked = objMyClsPersonalSet.DisableNotifyNewApps;
            chkNoSMBalloonTip.Checked = objMyClsPersonalSet.NoSMBalloonTip;
            chkStart_LargeMFUIcons.Checked = objMyClsPersonalSet.Start_LargeMFUIcons;
            chkAddSearchInternetLinkInStartMenu.Checked = objMyClsPersonalSet.AddSearchInternetLinkInStartMenu;
            chkAddHibernate.Checked = objMyClsPersonalSet.AddHibernate;
            chkDisableStart_SortByName.Checked = objMyClsPersonalSet.DisableStart_SortByName;
            chkStart_AutoCascade.Checked = objMyClsPersonalSet.Start_AutoCascade;
            cbNoSearchEverywhereLinkInStartMenu.Checked = objMyClsPersonalSet.NoSearchEverywhereLinkInStartMenu;
            try
            {
                // A value outside nudStart_MinMFU's Minimum and Maximum makes the Value setter
                // throw; the catch swallows it and the box keeps its prior value.
                nudStart_MinMFU.Value = new decimal(objMyClsPersonalSet.Start_MinMFU);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            try
            {
                cbcbOpenRealLocation.CheckBoxProperties.AutoEllipsis = true;
                // The tags set here are the keys SaveStartMenu matches case-sensitively, so the
                // two lists must stay identical.
                AddOpenTrueLocationItems("Документы", "Документы", objMyClsPersonalSet.DocumentsToUser);
                AddOpenTrueLocationItems("Изображения", "Изображения", objMyClsPersonalSet.PictureToUser);
                AddOpenTrueLocationItems("Музыка", "Музыка", objMyClsPersonalSet.MusicToUser);
                AddOpenTrueLocationItems("Видео", "Видео", objMyClsPersonalSet.VideoToUser);
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            try
            {
                // Entries again pair text and value with "#-#". The values are what
                // Start_PowerButtonAction stores as an integer and what SaveStartMenu converts
                // back.
                ArrayList arrayList = new ArrayList();
                arrayList.Add("Выйти из системы#-#1");
                arrayList.Add("Завершение работы(по умолчанию)#-#2");
                arrayList.Add("Перезапуск#-#4");
                arrayList.Add("Сон#-#16");
                arrayList.Add("Бездействие#-#64");
                arrayList.Add("Переключить пользователя#-#256");
                arrayList.Add("Блокировка#-#512");
                ComboBoxSetting.AddDataToComboBox(CBStart_PowerButtonAction, arrayList);

                int num = objMyClsPersonalSet.Start_PowerButtonAction;
                string comboBoxValueA = num.ToString();
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBStart_PowerButtonAction, true, false, comboBoxValueA, "2");
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            try
            {
                ArrayList arrayList = new ArrayList();
                arrayList.Add("Google Search#-#http://www.google.com/search?q=%w");
                arrayList.Add("Bing Search#-#http://search.bing.com/results.aspx?q=%w");
                arrayList.Add("Yahoo Search#-#http://search.yahoo.com/search?&p=%w");
                arrayList.Add("Wikipedia Search#-#http://en.wikipedia.org/wiki/%w");
                arrayList.Add("Unknown Search#-#");
                ComboBoxSetting.AddDataToComboBox(CBSearchExtensions, arrayList);

                // Only index 1 of SearchExtensions is matched here; SaveStartMenu fills both
                // indexes. An array with fewer than two elements throws, the exception is
                // swallowed, and the selection step is skipped.
                string comboBoxValue = objMyClsPersonalSet.SearchExtensions[1].ToString();
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBSearchExtensions, true, false, comboBoxValue, "");
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
            objMyClsPersonalSet = null;
        }

        /// <summary>
        /// Adds one entry to cbcbOpenRealLocation, then looks it up again by the same ButtonName
        /// text to set its tag and check state; the Enabled argument becomes the item's Checked
        /// value. Any exception from adding or looking up the item is swallowed, so later entries
        /// are still added.
        /// </summary>
        private void AddOpenTrueLocationItems(string ButtonName, string Tag, bool Enabled)
        {
            try
            {
                cbcbOpenRealLocation.Items.Add(ButtonName);
                cbcbOpenRealLocation.CheckBoxItems[ButtonName].Tag = Tag;
                cbcbOpenRealLocation.CheckBoxItems[ButtonName].Checked = Enabled;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Writes the Start menu page back to ObjMyClsPersonalSet in this order: list-view rows,
        /// real-location items, delay, checkboxes, then the enabled-only numeric and combo
        /// settings. The row loop has try/finally but no catch, so a row with a null Tag or a
        /// non-numeric column 1 ends the method there and nothing after it is saved.
        /// </summary>
        private void SaveStartMenu()
        {
            IEnumerator enumerator = default;
            try
            {
                enumerator = livStartMenu.Items.GetEnumerator();
                while (((IEnumerator)enumerator).MoveNext())
                {
                    ListViewItem listViewItem = (ListViewItem)enumerator.Current;
                    string text = listViewItem.Tag.ToString();
                    // For these first two branches the row's check state is saved; rows in the
                    // else branch save the number in column 1 instead.
                    if (CompareString(text, "HideFastUserSwitching", false) == 0)
                    {
                        ObjMyClsPersonalSet.SMHideFastUserSwitching = listViewItem.Checked;
                    }
                    else if (CompareString(text, "NoStartMenuMorePrograms", false) == 0 || CompareString(text, "StartMenuLogoff", false) == 0 || CompareString(text, "NoClose", false) == 0)
                    {
                        ObjMyClsPersonalSet.set_ShowSMOtherItems(listViewItem.Tag.ToString(), listViewItem.Checked);
                    }
                    else
                    {
                        int num = Conversions.ToInteger(listViewItem.SubItems[1].Text);
                        // -1 is written only when column 3 is "1", and then as 1. When column 3
                        // holds anything else the row is skipped and its value is left as it was.
                        if (num == -1)
                        {
                            if (CompareString(listViewItem.SubItems[3].Text, "1", false) != 0)
                                continue;
                            ObjMyClsPersonalSet.set_SMItemValue(listViewItem.Tag.ToString(), 1);
                        }
                        else
                            ObjMyClsPersonalSet.set_SMItemValue(listViewItem.Tag.ToString(), num);
                    }
                }
            }
            finally
            {
                // The enumerator is disposed only when it implements IDisposable, and the finally
                // runs even when a row throws.
                if (enumerator is IDisposable)
                {
                    ((IDisposable)enumerator).Dispose();
                }
            }

            // Real-location flags are saved only while their list is enabled, routed by tag as in
            // SaveExplorer2; unknown or null tags are skipped.
            if (cbcbOpenRealLocation.Enabled)
            {
                foreach (CheckBoxComboBoxItem item in cbcbOpenRealLocation.CheckBoxItems)
                {
                    try
                    {
                        if (item.Tag != null)
                        {
                            string text = item.Tag.ToString();
                            if (CompareString(text, "Документы", false) == 0)
                                ObjMyClsPersonalSet.DocumentsToUser = item.Checked;
                            else if (CompareString(text, "Изображения", false) == 0)
                                ObjMyClsPersonalSet.PictureToUser = item.Checked;
                            else if (CompareString(text, "Музыка", false) == 0)
                                ObjMyClsPersonalSet.MusicToUser = item.Checked;
                            else if (CompareString(text, "Видео", false) == 0)
                                ObjMyClsPersonalSet.VideoToUser = item.Checked;
                        }
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                }
            }

            // This reverses InitDM's scaling, so a bar value of 4 becomes "400". Zero is written
            // as "1" instead of "0"; InitDM turns "1" into Math.Round(0.01) = 0, so the bar
            // reopens at 0.
            int num2 = trkbarMenuShowTime.Value * 100;
            if (num2 == 0)
                ObjMyClsPersonalSet.MenuShowDelay = "1";
            else
                ObjMyClsPersonalSet.MenuShowDelay = num2.ToString();

            ObjMyClsPersonalSet.NoStartMenuPinnedList = chkNoStartMenuPinnedList.Checked;
            ObjMyClsPersonalSet.NoStartMenuMFUprogramsList = chkNoStartMenuMFUprogramsList.Checked;
            ObjMyClsPersonalSet.NoChangeStartMenu = chkNoChangeStartMenu.Checked;
            ObjMyClsPersonalSet.DisableNotifyNewApps = chkDisableNotifyNewApps.Checked;
            ObjMyClsPersonalSet.NoSMBalloonTip = chkNoSMBalloonTip.Checked;
            ObjMyClsPersonalSet.Start_LargeMFUIcons = chkStart_LargeMFUIcons.Checked;
            ObjMyClsPersonalSet.AddSearchInternetLinkInStartMenu = chkAddSearchInternetLinkInStartMenu.Checked;
            ObjMyClsPersonalSet.AddHibernate = chkAddHibernate.Checked;
            ObjMyClsPersonalSet.DisableStart_SortByName = chkDisableStart_SortByName.Checked;
            ObjMyClsPersonalSet.Start_AutoCascade = chkStart_AutoCascade.Checked;
            ObjMyClsPersonalSet.NoSearchEverywhereLinkInStartMenu = cbNoSearchEverywhereLinkInStartMenu.Checked;

            // As with the other companion-backed settings, these two are written only while their
            // control is enabled.
            if (nudStart_MinMFU.Enabled)
                ObjMyClsPersonalSet.Start_MinMFU = Convert.ToInt32(nudStart_MinMFU.Value);

            if (CBStart_PowerButtonAction.Enabled)
                ObjMyClsPersonalSet.Start_PowerButtonAction = Conversions.ToInteger(CBStart_PowerButtonAction.SelectedValue);

            // The search provider is saved only while chkSearchExtensions is checked, which
            // enables CBSearchExtensions.
            if (CBSearchExtensions.Enabled)
            {
                string[] array = new string[2];
                // LateIndexGet reads element 0 of the selected item at run time, and SelectedValue
                // supplies element 1, the value part that InitDM matches when loading.
                array[0] = NewLateBinding.LateIndexGet(CBSearchExtensions.SelectedItem, new object[] { 0 }, null).ToString();
                array[1] = CBSearchExtensions.SelectedValue.ToString();
                ObjMyClsPersonalSet.SearchExtensions = array;
            }
        }

        /// <summary>
        /// Sets the Start menu page to a preset: five tagged rows checked and all others unchecked,
        /// real-location items cleared, delay bar at 4 (saved as "400"), minimum count 10,
        /// power-button value 2 and the Bing entry as search provider. Nothing is written to
        /// ObjMyClsPersonalSet here.
        /// </summary>
        private void RestoreStartMenu()
        {
            foreach (ListViewItem listViewItem in livStartMenu.Items)
            {
                // ConditionalCompareObjectEqual compares the object Tag with each string; a row
                // that matches any of the five is checked.
                if (!(ConditionalCompareObjectEqual(listViewItem.Tag, "StartMenuFavorites", false) || ConditionalCompareObjectEqual(listViewItem.Tag, "Start_AdminToolsRoot", false) || ConditionalCompareObjectEqual(listViewItem.Tag, "Start_ShowPrinters", false) || ConditionalCompareObjectEqual(listViewItem.Tag, "Start_ShowRun", false) || ConditionalCompareObjectEqual(listViewItem.Tag, "Start_ShowVideos", false)))
                    listViewItem.Checked = false;
                else
                    listViewItem.Checked = true;
            }
            cbOpenRealLocation.Checked = true;
            foreach (CheckBoxComboBoxItem item in cbcbOpenRealLocation.CheckBoxItems)
                item.Checked = false;

            SetCheckbox.UncheckAllCheckbox(this.panStartMenu, false);
            // Set again after UncheckAllCheckbox so the option ends checked whatever that call did
            // to it.
            cbOpenRealLocation.Checked = true;
            trkbarMenuShowTime.Value = 4;
            chkStart_MinMFU.Checked = true;
            nudStart_MinMFU.Value = 10m;
            chkStart_PowerButtonAction.Checked = true;
            CBStart_PowerButtonAction.SelectedValue = 2;
            chkSearchExtensions.Checked = true;
            CBSearchExtensions.SelectedValue = "http://search.bing.com/results.aspx?q=%w";
        }

        /// <summary>
        /// Stores a row's check state as its column 1 value: checked gives "0", unchecked gives
        /// "1". Each time it runs it replaces what InitDM put there, so a loaded 2 or -1 reaches
        /// SaveStartMenu only if the row's check state is not changed after loading.
        /// </summary>
        private void livStartMenu_ItemChecked(object sender, ItemCheckedEventArgs e)
        {
            if (e.Item.Checked)
            {
                e.Item.SubItems[1].Text = "0";
            }
            else
            {
                e.Item.SubItems[1].Text = "1";
            }
        }
    }
}
