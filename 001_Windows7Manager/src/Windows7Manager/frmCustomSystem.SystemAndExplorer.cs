/*
 * Loads and saves the System page and the first Explorer page of the customization form, moving
 * values between WinForms controls and the shared ObjMyClsPersonalSet settings object. The Load
 * handler scales the tab icons, runs each Init method to fill checkboxes, numeric boxes and combo
 * boxes from current settings, and only then sets blnInitFinished, which lets the wheel-scroll
 * combo start driving its numeric box. Combo entries are built as "display text#-#value" strings
 * and matched back to stored settings by value. The Save methods write a setting back only when
 * its enabling checkbox or control is on, so a disabled option keeps its stored value.
 * RestoreSystem only resets controls, and the link handlers start system tools, open another form
 * or reset folder views after confirmation.
 */
using System;
using System.Collections;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Windows7Manager.My;
using W7MPCL;
using PresentationControls;

namespace Windows7Manager
{
    public partial class frmCustomSystem : Form
    {
        /// <summary>
        /// Runs when the form loads, and the order matters. Icons are scaled first, then each Init
        /// method fills its page from ObjMyClsPersonalSet, and blnInitFinished is set last. Until
        /// that flag is true, cboWheelScrollLines_SelectedValueChanged does nothing, so filling the
        /// combo boxes during loading cannot overwrite values already read into the numeric boxes.
        /// </summary>
        private void frmSystemPersonality_Load(object sender, EventArgs e)
        {
            SetDPIScale();
            // Routes the balloon tip's display event to the shared ShowHelpTip handler before any
            // page is filled.
            BalloonTip1.BalloonDisplaying += ShowHelpTip.BalloonTip_BalloonDisplaying;
            InitSysPerSet();
            InitExplorer1();
            InitExplorer2();
            InitDM();
            InitDesktop();
            InitTaskbar();
            InitNotify();
            blnInitFinished = true;
        }

        /// <summary>
        /// Sizes each tab icon for the current DPI. The 32-pixel resources are resized to 24 pixels
        /// times the scale factor, rounded to an integer. At scale 1.0 the icons are 24×24, at 1.25
        /// they are 30×30, and at 1.5 they are 36×36. Both Explorer tabs reuse the same Explorer
        /// resource.
        /// </summary>
        private void SetDPIScale()
        {
            var DPIScale = DPI.GetDPIScale();
            var DPIScaleIcon = (int)Math.Round((24f * DPIScale));
            tiSystem.Image = MyClsIcon.ResizeImage(Resources.Resources.SysPersonality32, DPIScaleIcon, DPIScaleIcon);
            tiExplorer1.Image = MyClsIcon.ResizeImage(Resources.Resources.Explorer32, DPIScaleIcon, DPIScaleIcon);
            tiExplorer2.Image = MyClsIcon.ResizeImage(Resources.Resources.Explorer32, DPIScaleIcon, DPIScaleIcon);
            tiDesktop.Image = MyClsIcon.ResizeImage(Resources.Resources.Desktop32, DPIScaleIcon, DPIScaleIcon);
            tiStartMenu.Image = MyClsIcon.ResizeImage(Resources.Resources.StartMenu32, DPIScaleIcon, DPIScaleIcon);
            tiTaskBar.Image = MyClsIcon.ResizeImage(Resources.Resources.Taskbar32, DPIScaleIcon, DPIScaleIcon);
            tiNotification.Image = MyClsIcon.ResizeImage(Resources.Resources.Notification32, DPIScaleIcon, DPIScaleIcon);
        }

        /// <summary>
        /// Copies the system, mouse and keyboard settings into the System page. Plain checkboxes
        /// are set directly. Each combo box is filled and matched inside its own try block, so a
        /// failure in one list leaves the others populated.
        /// </summary>
        private void InitSysPerSet()
        {
            // Local alias of the shared settings object; reads through it and through
            // ObjMyClsPersonalSet reach the same instance.
            Moudle_Function.MyClsPersonalSet ObjPersonalSet = ObjMyClsPersonalSet;
            chkVerboseStatus.Checked = ObjPersonalSet.VerboseStatus;
            chkShowInfoTip.Checked = ObjPersonalSet.ShowInfoTip;
            chkUserDuckingPreference.Checked = ObjPersonalSet.UserDuckingPreference;
            chbMetadataRetrieval.Checked = ObjPersonalSet.DisableWMPAlbum;
            chbNtfsEnableLastAccessUpdate.Checked = ObjPersonalSet.NtfsEnableLastAccessUpdate;
            chbSearchOnly.Checked = ObjPersonalSet.SearchOnly;
            chbSystemFolders.Checked = ObjPersonalSet.SystemFolders;
            chbAwayModeEnabled.Checked = ObjPersonalSet.GetAwayModeEnabled();
            chbDisableHibernate.Checked = ObjPersonalSet.DisableHibernate;
            nudMouseHoverTime.Value = ObjPersonalSet.MouseHoverTime;
            // A stored wheel value outside nudWheelScrollLines' Minimum and Maximum makes the
            // Value setter throw; the catch keeps the control's current value and lets loading
            // continue.
            try
            {
                nudWheelScrollLines.Value = ObjPersonalSet.WheelScrollLines;
            }
            catch (Exception ex)
            {
            }

            // The part after "#-#" is what SelectedValue returns. The comparisons with "Disable",
            // "OnePage" and "ScrollLines" in cboWheelScrollLines_SelectedValueChanged rely on
            // these exact strings.
            try
            {
                ArrayList Fields = new ArrayList();
                Fields.Add("Отключить#-#Disable");
                Fields.Add("Одна страница#-#OnePage");
                Fields.Add("Прокрутить строки#-#ScrollLines");
                ComboBoxSetting.AddDataToComboBox(cboWheelScrollLines, Fields);
                // The numeric box was set before this combo had any items, so the mode could not
                // be selected then. Calling the handler now picks the matching mode: 3 selects
                // ScrollLines and -1 selects OnePage.
                nudWheelScrollLines_ValueChanged(null, null);
            }
            catch (Exception ex)
            {
            }

            try
            {
                ArrayList Fields = new ArrayList();
                Fields.Add("Самая медленная#-#1");
                Fields.Add("Медленнее#-#5");
                Fields.Add("Средняя(по умолчанию)#-#10");
                Fields.Add("Быстрее#-#15");
                Fields.Add("Самая быстрая#-#20");
                ComboBoxSetting.AddDataToComboBox(cboMouseSensitivity, Fields);
                // The stored sensitivity number is matched as text against the value column. "10"
                // is passed as the last argument; it is the same value RestoreSystem selects and
                // belongs to the entry labelled as the default.
                int MouseSensitivity = ObjMyClsPersonalSet.MouseSensitivity;
                string CurrentSetting = MouseSensitivity.ToString();
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboMouseSensitivity, true, false, CurrentSetting, "10");
            }
            catch (Exception ex)
            {
            }

            chkNoWinKeys.Checked = ObjPersonalSet.NoWinKeys;
            try
            {
                ArrayList Fields = new ArrayList();
                Fields.Add("Все клавиши выкл.#-#0");
                Fields.Add("Caps Lock вкл.#-#1");
                Fields.Add("Num Lock вкл.#-#2");
                Fields.Add("Scroll Lock вкл.#-#4");
                Fields.Add("Caps Lock и Num Lock вкл.#-#3");
                Fields.Add("Caps Lock и Scroll Lock вкл.#-#5");
                Fields.Add("Num Lock и Scroll Lock вкл.#-#6");
                Fields.Add("Caps Lock, Num Lock и Scroll Lock вкл.#-#7");
                Fields.Add("Как в настройке BIOS системной платы#-#2147483648");
                ComboBoxSetting.AddDataToComboBox(cboInitialKeyboardIndicators, Fields);
                // The indicator setting is already a string and is matched against the value
                // column. "2" is passed last, which is also the value RestoreSystem selects.
                string CurrentSetting = ObjMyClsPersonalSet.InitialKeyboardIndicators;
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboInitialKeyboardIndicators, true, false, CurrentSetting, "2");
            }
            catch (Exception ex)
            {
            }

            try
            {
                ArrayList Fields = new ArrayList();
                // This entry has an empty value, so an empty DisableSysKeys matches it.
                // RestoreSystem selects it as index 0.
                Fields.Add("По умолчанию#-#");
                Fields.Add("Отключить Win#-#win");
                Fields.Add("Отключить Caps Lock#-#caps");
                ComboBoxSetting.AddDataToComboBox(cboDisableSystemKeys, Fields);
                string CurrentSetting = ObjPersonalSet.DisableSysKeys;
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboDisableSystemKeys, true, false, CurrentSetting, "");
            }
            catch (Exception ex)
            {
            }

            // Clears only the local reference; ObjMyClsPersonalSet itself is unchanged.
            ObjPersonalSet = null;
        }

        /// <summary>
        /// Writes the System page back to the settings object. Some checkbox settings are written
        /// unconditionally. The power, wheel, sensitivity, hover-time, system-key and
        /// keyboard-indicator values are written only when their enabling control is on, so
        /// clearing that control leaves the stored value as it was.
        /// </summary>
        private void SaveSystem()
        {
            Moudle_Function.MyClsPersonalSet ObjPersonalSet = ObjMyClsPersonalSet;
            ObjPersonalSet.VerboseStatus = chkVerboseStatus.Checked;
            ObjPersonalSet.UserDuckingPreference = chkUserDuckingPreference.Checked;
            ObjPersonalSet.DisableWMPAlbum = chbMetadataRetrieval.Checked;
            ObjPersonalSet.NtfsEnableLastAccessUpdate = chbNtfsEnableLastAccessUpdate.Checked;
            ObjPersonalSet.SearchOnly = chbSearchOnly.Checked;
            ObjPersonalSet.SystemFolders = chbSystemFolders.Checked;
            // Away mode is set through SetToAwayMode rather than a property. Both power values are
            // skipped while chbEnablePowerSettings is off, which also keeps grbPowerSettings
            // disabled.
            if (chbEnablePowerSettings.Checked)
            {
                ObjPersonalSet.SetToAwayMode(chbAwayModeEnabled.Checked);
                ObjPersonalSet.DisableHibernate = chbDisableHibernate.Checked;
            }

            if (chkWheelScrollLines.Checked)
            {
                // The decimal is converted to long, so the special values -1 (one page) and 0
                // (disabled) are written as they are.
                ObjPersonalSet.WheelScrollLines = Convert.ToInt64(nudWheelScrollLines.Value);
            }

            if (chkMouseSensitivity.Checked)
            {
                ObjPersonalSet.MouseSensitivity = Conversions.ToInteger(cboMouseSensitivity.SelectedValue);
            }

            if (chkMouseHoverTime.Checked)
            {
                ObjPersonalSet.MouseHoverTime = Convert.ToInt32(nudMouseHoverTime.Value);
            }

            ObjPersonalSet.NoWinKeys = chkNoWinKeys.Checked;
            // This tests the combo's Enabled state, not a checkbox;
            // chbDisableSystemKeys_CheckedChanged and RestoreSystem both set it. The value written
            // is "", "win" or "caps" from the list built in InitSysPerSet.
            if (cboDisableSystemKeys.Enabled)
            {
                ObjPersonalSet.DisableSysKeys = cboDisableSystemKeys.SelectedValue.ToString();
            }

            if (chkInitialKeyboardIndicators.Checked)
            {
                ObjPersonalSet.InitialKeyboardIndicators = cboInitialKeyboardIndicators.SelectedValue.ToString();
            }

            ObjPersonalSet = null;
        }

        /// <summary>
        /// Resets only the System page controls to preset values; nothing is written to the
        /// settings object until SaveSystem reads the controls. The presets are 3 wheel lines,
        /// sensitivity "10", hover time 400, keyboard indicators "2" and the first system-key
        /// entry, with each enabling checkbox turned on.
        /// </summary>
        private void RestoreSystem()
        {
            SetCheckbox.UncheckAllCheckbox(grbSystem, false);
            chbEnablePowerSettings.Checked = true;
            chbAwayModeEnabled.Checked = false;
            chbDisableHibernate.Checked = false;
            chkWheelScrollLines.Checked = true;
            nudWheelScrollLines.Value = 3m;
            chkMouseSensitivity.Checked = true;
            cboMouseSensitivity.SelectedValue = "10";
            chkMouseHoverTime.Checked = true;
            nudMouseHoverTime.Value = 400m;
            chkInitialKeyboardIndicators.Checked = true;
            cboInitialKeyboardIndicators.SelectedValue = "2";
            cboDisableSystemKeys.Enabled = true;
            cboDisableSystemKeys.SelectedIndex = 0;
        }

        /// <summary>
        /// After a Yes answer, runs powercfg.exe -restoredefaultschemes from the system directory
        /// without a window. It then waits for the process to exit before showing the completion
        /// message. UseShellExecute must be false for CreateNoWindow to take effect. If starting
        /// the process throws, the catch shows nothing and the completion message is skipped.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void lnlRestorePowerPlan_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            if (MessageBox.Show("Вы уверены восстановить все настройки плана питания к системному значению по умолчанию?", MyProject.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                try
                {
                    var Restart = new Process();
                    Restart.StartInfo.UseShellExecute = false;
                    Restart.StartInfo.CreateNoWindow = true;
                    Restart.StartInfo.FileName = Environment.SystemDirectory + @"\powercfg.exe";
                    Restart.StartInfo.Arguments = "-restoredefaultschemes";
                    Restart.Start();
                    Restart.WaitForExit();
                    MessageBox.Show("Все настройки плана питания были восстановлены системному значению по умолчанию!", MyProject.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information);
                }
                catch (Exception ex)
                {
                }
            }
        }

        /// <summary>
        /// grbPowerSettings is usable only while this checkbox is checked, and SaveSystem tests the
        /// same checkbox before writing the power values.
        /// </summary>
        private void chbEnablePowerSettings_CheckedChanged(object sender, EventArgs e)
        {
            grbPowerSettings.Enabled = chbEnablePowerSettings.Checked;
        }

        /// <summary>
        /// Opens frmDragFileAction as a modeless window, so this form stays usable; each click
        /// creates a new instance.
        /// </summary>
        private void llDragFileAction_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            try
            {
                var ObjfrmDragFileAction = new frmDragFileAction();
                ObjfrmDragFileAction.Show();
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// The combo and the numeric box share one enabling checkbox. SaveSystem tests that
        /// checkbox before writing WheelScrollLines.
        /// </summary>
        private void chkWheelScrollLines_CheckedChanged(object sender, EventArgs e)
        {
            cboWheelScrollLines.Enabled = chkWheelScrollLines.Checked;
            nudWheelScrollLines.Enabled = chkWheelScrollLines.Checked;
        }

        /// <summary>
        /// Maps a chosen wheel mode onto the numeric box. Disable sets 0 and OnePage sets -1.
        /// ScrollLines keeps the current count unless it is 0 or -1, in which case it becomes 3.
        /// With nudWheelScrollLines_ValueChanged the two controls settle: choosing OnePage sets -1,
        /// that handler selects OnePage again, and because it is already selected the exchange
        /// stops.
        /// </summary>
        private void cboWheelScrollLines_SelectedValueChanged(object sender, EventArgs e)
        {
            if (blnInitFinished)
            {
                string Value = cboWheelScrollLines.SelectedValue.ToString();
                if (Operators.CompareString(Value, "Disable", false) == 0)
                {
                    nudWheelScrollLines.Value = 0;
                }
                else if (Operators.CompareString(Value, "ScrollLines", false) == 0)
                {
                    if (nudWheelScrollLines.Value == 0 | nudWheelScrollLines.Value == -1)
                    {
                        nudWheelScrollLines.Value = 3m;
                    }
                }
                else if (Operators.CompareString(Value, "OnePage", false) == 0)
                {
                    nudWheelScrollLines.Value = -1m;
                }
            }
        }

        /// <summary>
        /// Chooses the combo mode from the numeric value: 0 gives Disable, -1 gives OnePage, and
        /// any other value, such as 3 or 10, gives ScrollLines. Unlike the opposite direction, this
        /// handler is not gated by blnInitFinished, and InitSysPerSet calls it directly once the
        /// combo is filled.
        /// </summary>
        private void nudWheelScrollLines_ValueChanged(object sender, EventArgs e)
        {
            var Value = nudWheelScrollLines.Value;
            if (Value == 0)
            {
                cboWheelScrollLines.SelectedValue = "Disable";
            }
            else if (Value == -1)
            {
                cboWheelScrollLines.SelectedValue = "OnePage";
            }
            else
            {
                cboWheelScrollLines.SelectedValue = "ScrollLines";
            }
        }

        private void chkMouseSensitivity_CheckedChanged(object sender, EventArgs e)
        {
            cboMouseSensitivity.Enabled = chkMouseSensitivity.Checked;
        }

        private void chkMouseHoverTime_CheckedChanged(object sender, EventArgs e)
        {
            nudMouseHoverTime.Enabled = chkMouseHoverTime.Checked;
        }

        /// <summary>
        /// The combo follows its checkbox, and SaveSystem tests chkInitialKeyboardIndicators itself
        /// before writing the indicator value.
        /// </summary>
        private void chkInitialKeyboardIndicators_CheckedChanged(object sender, EventArgs e)
        {
            cboInitialKeyboardIndicators.Enabled = chkInitialKeyboardIndicators.Checked;
        }

        /// <summary>
        /// This enabled state is what SaveSystem checks before writing DisableSysKeys.
        /// </summary>
        private void chbDisableSystemKeys_CheckedChanged(object sender, EventArgs e)
        {
            cboDisableSystemKeys.Enabled = chbDisableSystemKeys.Checked;
        }

        private void lilSystemMouse_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            try
            {
                var ObjProcess = new Process();
                ObjProcess.StartInfo.FileName = Environment.SystemDirectory + @"\Rundll32.exe";
                ObjProcess.StartInfo.Arguments = "shell32.dll,Control_RunDLL " + @"main.cpl @0";
                ObjProcess.Start();
            }
            catch (Exception ex)
            {
                MessageBox.Show(ex.Message);
            }
        }

        /// <summary>
        /// Fills the first Explorer page. The two command-bar lists get one entry per resolvable
        /// verb through the helper methods. The navigation-pane list gets one checkable item per
        /// removable node. The folder type, auto-arrange and thumbnail border combos are filled and
        /// matched to stored values. Each block has its own try, so one failed list does not stop
        /// the rest.
        /// </summary>
        private void InitExplorer1()
        {
            Moudle_Function.MyClsPersonalSet ObjPersonalSet = ObjMyClsPersonalSet;
            try
            {
                CBCBTasksItemsSelected.CheckBoxProperties.AutoEllipsis = true;
                // The helper leaves out verbs whose display name comes back empty, so the list can
                // end up shorter than the eight names passed here.
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.copy");
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.cut");
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.rename");
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.delete");
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.properties");
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.removeproperties");
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.email");
                AddCommandBarTasksItemsSelectedToCheckedComboBox("Windows.slideshow");
            }
            catch (Exception ex)
            {
            }

            try
            {
                CBCBTasksNoItemsSelected.CheckBoxProperties.AutoEllipsis = true;
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.menubar");
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.navpane");
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.previewpane");
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.readingpane");
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.paste");
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.redo");
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.undo");
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.selectall");
                AddCommandBarTasksNoItemsSelectedToCheckedComboBox("Windows.layout");
            }
            catch (Exception ex)
            {
            }

            chkTurnOffNavPane.Checked = ObjPersonalSet.TurnOffNavPane;
            try
            {
                CBCBRemoveNavPaneItems.CheckBoxProperties.AutoEllipsis = true;
                // The third argument must match the Tag strings that SaveExplorer1 compares
                // against to decide which NavPaneRemove property each item sets.
                AddCheckBoxComboBoxItem(CBCBRemoveNavPaneItems, "Удалить 'Избранное'", "NavPaneRemoveFavorites", ObjPersonalSet.NavPaneRemoveFavorites);
                AddCheckBoxComboBoxItem(CBCBRemoveNavPaneItems, "Удалить 'Библиотеки'", "NavPaneRemoveLibraries", ObjPersonalSet.NavPaneRemoveLibraries);
                AddCheckBoxComboBoxItem(CBCBRemoveNavPaneItems, "Удалить 'HomeGroup'", "NavPaneRemoveHomeGroup", ObjPersonalSet.NavPaneRemoveHomeGroup);
                AddCheckBoxComboBoxItem(CBCBRemoveNavPaneItems, "Удалить 'Компьютер'", "NavPaneRemoveComputer", ObjPersonalSet.NavPaneRemoveComputer);
                AddCheckBoxComboBoxItem(CBCBRemoveNavPaneItems, "Удалить 'Сеть'", "NavPaneRemoveNetwork", ObjPersonalSet.NavPaneRemoveNetwork);
            }
            catch (Exception ex)
            {
            }

            chkNavPaneExpandToCurrentFolder.Checked = ObjPersonalSet.NavPaneExpandToCurrentFolder;
            chkNavPaneShowAllFolders.Checked = ObjPersonalSet.NavPaneShowAllFolders;
            try
            {
                // The first entry has an empty value for the system default. Each other entry
                // shows the name GetFolderTypeName returns for its GUID and carries a folder-type
                // word as its value. That value is what GetSetFolderType is matched against and
                // what SaveExplorer1 writes back.
                ArrayList Fields = new ArrayList();
                Fields.Add("По умолчанию#-#");
                Fields.Add(ObjPersonalSet.GetFolderTypeName("{5C4F28B5-F869-4E84-8E60-F11DB97C5CC7}") + "#-#Не указано");
                Fields.Add(ObjPersonalSet.GetFolderTypeName("{7D49D726-3C21-4F05-99AA-FDC2C9474656}") + "#-#Документы");
                Fields.Add(ObjPersonalSet.GetFolderTypeName("{B3690E58-E961-423B-B687-386EBFD83239}") + "#-#Изображения");
                Fields.Add(ObjPersonalSet.GetFolderTypeName("{94D6DDCC-4A68-4175-A374-BD584A510B78}") + "#-#Музыка");
                Fields.Add(ObjPersonalSet.GetFolderTypeName("{5FA96407-7E77-483C-AC93-691D05850DE8}") + "#-#Видео");
                ComboBoxSetting.AddDataToComboBox(CBFolderType, Fields);
                string CurrentSetting = ObjPersonalSet.GetSetFolderType;
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBFolderType, true, false, CurrentSetting, "");
            }
            catch (Exception ex)
            {
            }

            try
            {
                ArrayList Fields = new ArrayList();
                Fields.Add("Да#-#Yes");
                Fields.Add("Нет#-#No");
                ComboBoxSetting.AddDataToComboBox(cmbAutoArrange, Fields);
                string CurrentSetting;
                // DisableAutoArrange true is shown as Yes and false as No; SaveExplorer1 maps Yes
                // back to true.
                if (ObjPersonalSet.DisableAutoArrange)
                {
                    CurrentSetting = "Yes";
                }
                else
                {
                    CurrentSetting = "No";
                }

                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cmbAutoArrange, true, false, CurrentSetting, "No");
            }
            catch (Exception ex)
            {
            }

            chkNoStrCmpLogical.Checked = ObjPersonalSet.NoStrCmpLogical;
            chkDisableThumbnails.Checked = ObjPersonalSet.DisableThumbnails;
            chkDisableImageThumbnails.Checked = ObjPersonalSet.DisableImageThumbnails;
            chkDisableThumbnailsOnNetworkFolders.Checked = ObjPersonalSet.DisableThumbnailsOnNetworkFolders;
            chkNoThumbnailCache.Checked = ObjPersonalSet.NoThumbnailCache;
            try
            {
                ArrayList Fields = new ArrayList();
                Fields = new ArrayList();
                Fields.Add("No Border#-#0");
                Fields.Add("Drop Shadow#-#1");
                Fields.Add("Photo(Default)#-#2");
                Fields.Add("Video Sprockets#-#3");
                ComboBoxSetting.AddDataToComboBox(CBThumbnailBorder, Fields);
                // The ThumbnailBorder value, held in HomeShareFlag, is matched as text against 0
                // to 3. "2" is passed last, the value of the Photo(Default) entry.
                int HomeShareFlag = ObjPersonalSet.ThumbnailBorder;
                string CurrentSetting = HomeShareFlag.ToString();
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBThumbnailBorder, true, false, CurrentSetting, "2");
            }
            catch (Exception ex)
            {
            }

            ObjPersonalSet = null;
        }

        /// <summary>
        /// Adds one command-bar verb to CBCBTasksItemsSelected. The item is shown and keyed under
        /// the name GetMUIVerbName returns, while its Tag keeps the command name used when saving.
        /// It starts checked when CommandBarTasksItemsSelectedButton contains the command name as a
        /// case-insensitive substring. For example, "windows.copy;windows.delete" checks
        /// Windows.copy and Windows.delete. An empty display name skips the verb entirely.
        /// </summary>
        private void AddCommandBarTasksItemsSelectedToCheckedComboBox(string CommandName)
        {
            try
            {
                string MUIVerbName = ObjMyClsPersonalSet.GetMUIVerbName(CommandName);
                if (Operators.CompareString(MUIVerbName, "", false) != 0)
                {
                    CBCBTasksItemsSelected.Items.Add(MUIVerbName);
                    CBCBTasksItemsSelected.CheckBoxItems[MUIVerbName].Tag = CommandName;
                    if (ObjMyClsPersonalSet.CommandBarTasksItemsSelectedButton.ToLower().Contains(CommandName.ToLower()))
                    {
                        ((CheckBox)CBCBTasksItemsSelected.CheckBoxItems[MUIVerbName]).Checked = true;
                    }
                    else
                    {
                        ((CheckBox)CBCBTasksItemsSelected.CheckBoxItems[MUIVerbName]).Checked = false;
                    }
                }
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Same steps as the selected-items helper, but for CBCBTasksNoItemsSelected and
        /// CommandBarTasksNoItemsSelectedButton.
        /// </summary>
        private void AddCommandBarTasksNoItemsSelectedToCheckedComboBox(string CommandName)
        {
            try
            {
                string MUIVerbName = ObjMyClsPersonalSet.GetMUIVerbName(CommandName);
                if (Operators.CompareString(MUIVerbName, "", false) != 0)
                {
                    CBCBTasksNoItemsSelected.Items.Add(MUIVerbName);
                    CBCBTasksNoItemsSelected.CheckBoxItems[MUIVerbName].Tag = CommandName;
                    if (ObjMyClsPersonalSet.CommandBarTasksNoItemsSelectedButton.ToLower().Contains(CommandName.ToLower()))
                    {
                        ((CheckBox)CBCBTasksNoItemsSelected.CheckBoxItems[MUIVerbName]).Checked = true;
                    }
                    else
                    {
                        ((CheckBox)CBCBTasksNoItemsSelected.CheckBoxItems[MUIVerbName]).Checked = false;
                    }
                }
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Writes the first Explorer page back. Each command-bar list is rebuilt from the Tags of
        /// its checked items, joined by semicolons in list order. Navigation-pane values are
        /// written only while grpNavigatePane is enabled. Auto-arrange, folder type and thumbnail
        /// details each have their own guard.
        /// </summary>
        private void SaveExplorer1()
        {
            Moudle_Function.MyClsPersonalSet ObjPersonalSet = ObjMyClsPersonalSet;
            if (CBCBTasksItemsSelected.Enabled)
            {
                // With Windows.copy and Windows.delete checked, the result is
                // "Windows.copy;Windows.delete". With nothing checked, the empty string is
                // assigned.
                string MenuText = "";
                foreach (CheckBoxComboBoxItem Item in CBCBTasksItemsSelected.CheckBoxItems)
                {
                    try
                    {
                        if (((CheckBox)Item).Checked)
                        {
                            if (Operators.CompareString(MenuText, "", false) == 0)
                            {
                                MenuText = Item.Tag.ToString();
                            }
                            else
                            {
                                MenuText = MenuText + ";" + Item.Tag.ToString();
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                    }
                }

                ObjPersonalSet.CommandBarTasksItemsSelectedButton = MenuText;
            }

            if (CBCBTasksNoItemsSelected.Enabled)
            {
                string MenuText = "";
                foreach (CheckBoxComboBoxItem Item in CBCBTasksNoItemsSelected.CheckBoxItems)
                {
                    try
                    {
                        if (((CheckBox)Item).Checked)
                        {
                            if (Operators.CompareString(MenuText, "", false) == 0)
                            {
                                MenuText = Item.Tag.ToString();
                            }
                            else
                            {
                                MenuText = MenuText + ";" + Item.Tag.ToString();
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                    }
                }

                ObjPersonalSet.CommandBarTasksNoItemsSelectedButton = MenuText;
            }

            // TurnOffNavPane is written whatever the state of grpNavigatePane, which only guards
            // the options below it.
            ObjPersonalSet.TurnOffNavPane = chkTurnOffNavPane.Checked;
            if (grpNavigatePane.Enabled)
            {
                if (CBCBRemoveNavPaneItems.Enabled)
                {
                    foreach (CheckBoxComboBoxItem Item in CBCBRemoveNavPaneItems.CheckBoxItems)
                    {
                        try
                        {
                            // Items with no Tag are skipped. Each Tag selects exactly one
                            // NavPaneRemove property, and a Tag matching none of the five names
                            // changes nothing.
                            if (Item.Tag is object)
                            {
                                string CurrentItemName = Item.Tag.ToString();
                                if (Operators.CompareString(CurrentItemName, "NavPaneRemoveFavorites", false) == 0)
                                {
                                    ObjPersonalSet.NavPaneRemoveFavorites = ((CheckBox)Item).Checked;
                                }
                                else if (Operators.CompareString(CurrentItemName, "NavPaneRemoveLibraries", false) == 0)
                                {
                                    ObjPersonalSet.NavPaneRemoveLibraries = ((CheckBox)Item).Checked;
                                }
                                else if (Operators.CompareString(CurrentItemName, "NavPaneRemoveHomeGroup", false) == 0)
                                {
                                    ObjPersonalSet.NavPaneRemoveHomeGroup = ((CheckBox)Item).Checked;
                                }
                                else if (Operators.CompareString(CurrentItemName, "NavPaneRemoveComputer", false) == 0)
                                {
                                    ObjPersonalSet.NavPaneRemoveComputer = ((CheckBox)Item).Checked;
                                }
                                else if (Operators.CompareString(CurrentItemName, "NavPaneRemoveNetwork", false) == 0)
                                {
                                    ObjPersonalSet.NavPaneRemoveNetwork = ((CheckBox)Item).Checked;
                                }
                            }
                        }
                        catch (Exception ex)
                        {
                        }
                    }
                }

                ObjPersonalSet.NavPaneExpandToCurrentFolder = chkNavPaneExpandToCurrentFolder.Checked;
                ObjPersonalSet.NavPaneShowAllFolders = chkNavPaneShowAllFolders.Checked;
            }

            // Auto-arrange is written only while chkDisableAutoArrange is checked; "Yes" becomes
            // true and any other value false.
            if (chkDisableAutoArrange.Checked)
            {
                if (Operators.CompareString(cmbAutoArrange.SelectedValue.ToString(), "Yes", false) == 0)
                {
                    ObjPersonalSet.DisableAutoArrange = true;
                }
                else
                {
                    ObjPersonalSet.DisableAutoArrange = false;
                }
            }

            ObjPersonalSet.NoStrCmpLogical = chkNoStrCmpLogical.Checked;
            // The folder type is written only while its combo is enabled. The value is "" for the
            // default or one of the value strings built in InitExplorer1.
            if (CBFolderType.Enabled)
            {
                ObjPersonalSet.GetSetFolderType = CBFolderType.SelectedValue.ToString();
            }

            ObjPersonalSet.DisableThumbnails = chkDisableThumbnails.Checked;
            // When thumbnails are turned off entirely, the image, border, network and cache
            // options are not written and keep their stored values.
            if (chkDisableThumbnails.Checked == false)
            {
                ObjPersonalSet.DisableImageThumbnails = chkDisableImageThumbnails.Checked;
                ObjPersonalSet.ThumbnailBorder = Conversions.ToInteger(CBThumbnailBorder.SelectedValue);
                ObjPersonalSet.DisableThumbnailsOnNetworkFolders = chkDisableThumbnailsOnNetworkFolders.Checked;
                ObjPersonalSet.NoThumbnailCache = chkNoThumbnailCache.Checked;
            }

            ObjPersonalSet = null;
        }

        /// <summary>
        /// After a Yes answer, resets folder views with ResetAllFolders and then calls
        /// Moudle_Other.SaveAsk; answering No does neither.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization)]
        private void llResetAllFolders_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            if (MessageBox.Show("Вы уверены сбросить вид файла и папки к системному значению по умолчанию?", MyProject.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                ObjMyClsPersonalSet.ResetAllFolders();
                Moudle_Other.SaveAsk();
            }
        }
    }
}
