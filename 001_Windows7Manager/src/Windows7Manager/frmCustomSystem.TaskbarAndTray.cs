/*
 * Taskbar and notification-area pages of the system settings form. The Init methods copy values
 * from the shared settings object ObjMyClsPersonalSet into checkboxes, combo boxes and numeric
 * up-downs. The Save methods copy them back, but many values are written only when their enabling
 * checkbox is checked or their control is enabled, so the CheckedChanged handlers below decide
 * what gets saved. The Restore methods put fixed defaults into the controls. The Save and Restore
 * buttons run every page's methods in a fixed order, and Restore then saves. The date-format
 * button builds a menu that appends format tokens to the date text box.
 */
namespace Windows7Manager {
public partial class frmCustomSystem : System.Windows.Forms.Form
{
	/// <summary>
	/// Column 2 of the selected row holding "0" greys out chkShowSubItem. Otherwise column 1
	/// holding "2" checks it and any other value unchecks it. With no selection, the checkbox keeps
	/// its last state.
	/// </summary>
	private void livStartMenu_SelectedIndexChanged(object sender, System.EventArgs e)
	{
		if (livStartMenu.SelectedItems.Count != 0) {
			if ((livStartMenu.SelectedItems[0].SubItems[2].Text == "0") ) {
				
				chkShowSubItem.Enabled = false;
			} else {
				
				chkShowSubItem.Enabled = true;
				if ((livStartMenu.SelectedItems[0].SubItems[1].Text == "2") ) {
					chkShowSubItem.Checked = true;
				} else {
					chkShowSubItem.Checked = false;
				}
			}
		}
		
	}
	
	/// <summary>
	/// Writes the same encoding back to column 1: "2" for checked, "1" for unchecked. Setting
	/// Checked from livStartMenu_SelectedIndexChanged also fires this handler, which rewrites the
	/// value just read. The early return keeps SelectedItems[0] from throwing when no row is
	/// selected.
	/// </summary>
	private void chkShowSubItem_CheckedChanged(object sender, System.EventArgs e)
	{
		if (livStartMenu.SelectedItems.Count == 0) {
			return;
		}
		if (chkShowSubItem.Checked == true) {
			livStartMenu.SelectedItems[0].SubItems[1].Text = "2";
		} else {
			livStartMenu.SelectedItems[0].SubItems[1].Text = "1";
		}
	}
	
	private void cbOpenRealLocation_CheckedChanged(object sender, System.EventArgs e)
	{
		cbcbOpenRealLocation.Enabled = cbOpenRealLocation.Checked;
	}
	
	private void chkStart_MinMFU_CheckedChanged(object sender, System.EventArgs e)
	{
		nudStart_MinMFU.Enabled = chkStart_MinMFU.Checked;
	}
	
	private void chkStart_PowerButtonAction_CheckedChanged(object sender, System.EventArgs e)
	{
		CBStart_PowerButtonAction.Enabled = chkStart_PowerButtonAction.Checked;
	}
	
	private void chkSearchExtensions_CheckedChanged(object sender, System.EventArgs e)
	{
		CBSearchExtensions.Enabled = chkSearchExtensions.Checked;
	}
	
	/// <summary>
	/// Loads the taskbar page from the settings object. Each numeric assignment sits in its own try
	/// block, so one bad value does not stop the rest from loading.
	/// </summary>
	private void InitTaskbar()
	{
		Moudle_Function.MyClsPersonalSet clsPersonalSett = ObjMyClsPersonalSet;
		
		chkNoTaskGrouping.Checked = clsPersonalSett.NoTaskGrouping;
		
		try {
			// Each entry carries a label and, after "#-#", the value 0, 1 or 2. The entries are in
			// that order, so list position equals value, which SaveTaskbar relies on.
			System.Collections.ArrayList TaskbarGlomLevel_List = new System.Collections.ArrayList();
			TaskbarGlomLevel_List.Add("Всегда комбинировать скрывая метки#-#0");
			TaskbarGlomLevel_List.Add("Объединить при заполнении панель задач#-#1");
			TaskbarGlomLevel_List.Add("Никогда не объединять#-#2");
			W7MPCL.ComboBoxSetting.AddDataToComboBox(CBTaskbarGlomLevel, TaskbarGlomLevel_List);
			
			int Value = clsPersonalSett.TaskbarGlomLevel;
			// The stored level is matched as text because the combo values are strings, for
			// example 1 becomes "1".
			string ValueToString = Value.ToString();
			W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(CBTaskbarGlomLevel, true, false, ValueToString, "0");
		} catch (System.Exception ex) {
		}
		
		chkTaskbarSmallIcons.Checked = clsPersonalSett.TaskbarSmallIcons;
		chkTaskbarNoPinnedList.Checked = clsPersonalSett.TaskbarNoPinnedList;
		
		chkLastActiveClick.Checked = clsPersonalSett.LastActiveClick;
		chkTaskbarLockAll.Checked = clsPersonalSett.TaskbarLockAll;
		chkDisableLockTaskbarCM.Checked = clsPersonalSett.DisableLockTaskbarCM;
		chkNoTrayContextMenu.Checked = clsPersonalSett.NoTrayContextMenu;
		chbLockTaskbar.Checked = clsPersonalSett.LockTaskbar;
		chkTaskbarNoRedock.Checked = clsPersonalSett.TaskbarNoRedock;
		chkTaskbarNoResize.Checked = clsPersonalSett.TaskbarNoResize;
		chkNoToolbarsOnTaskbar.Checked = clsPersonalSett.NoToolbarsOnTaskbar;
		
		try {
			// NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside
			// Minimum..Maximum. The empty catch then leaves the control at its designer value.
			nudStart_JumpListItems.Value = clsPersonalSett.Start_JumpListItems;
		} catch (System.Exception ex) {
		}
		
		chkDisableTaskbarThumbnailPreview.Checked = clsPersonalSett.DisableTaskbarThumbnailPreview;
		
		try {
			nudExtendedUIHoverTime.Value = clsPersonalSett.ExtendedUIHoverTime;
		} catch (System.Exception ex) {
		}
		try {
			
			nudTaskbarThumbnailSize.Value = clsPersonalSett.TaskbarThumbnailSize;
		} catch (System.Exception ex) {
		}
		try {
			
			nudThumbSpacingXPx.Value = clsPersonalSett.ThumbSpacingXPx;
		} catch (System.Exception ex) {
		}
		try {
			
			nudThumbSpacingYPx.Value = clsPersonalSett.ThumbSpacingYPx;
		} catch (System.Exception ex) {
		}
		try {
			
			nudNumThumbnails.Value = clsPersonalSett.NumThumbnails;
		} catch (System.Exception ex) {
		}
		try {
			
			nudForegroundFlashCount.Value = clsPersonalSett.ForegroundFlashCount;
		} catch (System.Exception ex) {
			
		}
		try {
			
			nudForegroundLockTimeout.Value = clsPersonalSett.ForegroundLockTimeout;
		} catch (System.Exception ex) {
		}
		// Only the local reference is cleared; ObjMyClsPersonalSet still holds the same object.
		clsPersonalSett = null;
	}
	
	/// <summary>
	/// Copies the taskbar page back into the settings object. A guarded value whose control is
	/// disabled or whose checkbox is unchecked keeps its old stored value. Decimal values from the
	/// up-downs go through Convert.ToInt32, which rounds half to even.
	/// </summary>
	private void SaveTaskbar()
	{
		Moudle_Function.MyClsPersonalSet clsPersonalSett = ObjMyClsPersonalSet;
		clsPersonalSett.NoTaskGrouping = chkNoTaskGrouping.Checked;
		
		if (CBTaskbarGlomLevel.Enabled == true) {
			// Saves the list position, not the combo value. This works because position equals
			// value: "Никогда не объединять" is position 2 and carries value 2.
			clsPersonalSett.TaskbarGlomLevel = CBTaskbarGlomLevel.SelectedIndex;
		}
		
		clsPersonalSett.TaskbarSmallIcons = chkTaskbarSmallIcons.Checked;
		clsPersonalSett.LastActiveClick = chkLastActiveClick.Checked;
		clsPersonalSett.TaskbarNoPinnedList = chkTaskbarNoPinnedList.Checked;
		clsPersonalSett.NoTrayContextMenu = chkNoTrayContextMenu.Checked;
		if (chkNoToolbarsOnTaskbar.Enabled == true) {
			clsPersonalSett.NoToolbarsOnTaskbar = chkNoToolbarsOnTaskbar.Checked;
		}
		// chkTaskbarLockAll_CheckedChanged disables this checkbox while lock-all is checked, so
		// its setting is then left unchanged.
		if (chkDisableLockTaskbarCM.Enabled == true) {
			clsPersonalSett.DisableLockTaskbarCM = chkDisableLockTaskbarCM.Checked;
		}
		
		clsPersonalSett.LockTaskbar = chbLockTaskbar.Checked;
		if (chkTaskbarNoResize.Enabled == true) {
			clsPersonalSett.TaskbarNoResize = chkTaskbarNoResize.Checked;
		}
		if (chkTaskbarNoRedock.Enabled == true) {
			clsPersonalSett.TaskbarNoRedock = chkTaskbarNoRedock.Checked;
		}
		
		clsPersonalSett.TaskbarLockAll = chkTaskbarLockAll.Checked;
		
		// The Enabled getter of a WinForms control is also false when any parent container is
		// disabled, so a disabled enclosing group skips these writes too.
		if (nudStart_JumpListItems.Enabled == true) {
			
			clsPersonalSett.Start_JumpListItems = System.Convert.ToInt32(nudStart_JumpListItems.Value);
		}
		clsPersonalSett.DisableTaskbarThumbnailPreview = chkDisableTaskbarThumbnailPreview.Checked;
		
		if (chkExtendedUIHoverTime.Checked == true) {
			
			clsPersonalSett.ExtendedUIHoverTime = System.Convert.ToInt32(nudExtendedUIHoverTime.Value);
		}
		
		if (chkTaskbarThumbnailSize.Checked == true) {
			
			clsPersonalSett.TaskbarThumbnailSize = System.Convert.ToInt32(nudTaskbarThumbnailSize.Value);
		}
		
		if (chkThumbSpacingXPx.Checked == true) {
			
			clsPersonalSett.ThumbSpacingXPx = System.Convert.ToInt32(nudThumbSpacingXPx.Value);
		}
		
		if (chkThumbSpacingYPx.Checked == true) {
			
			clsPersonalSett.ThumbSpacingYPx = System.Convert.ToInt32(nudThumbSpacingYPx.Value);
		}
		
		if (chkNumThumbnails.Checked == true) {
			
			clsPersonalSett.NumThumbnails = System.Convert.ToInt32(nudNumThumbnails.Value);
		}
		
		if (chkForegroundFlashCount.Checked == true) {
			
			clsPersonalSett.ForegroundFlashCount = System.Convert.ToInt32(nudForegroundFlashCount.Value);
		}
		
		if (chkForegroundLockTimeout.Checked == true) {
			
			clsPersonalSett.ForegroundLockTimeout = System.Convert.ToInt32(nudForegroundLockTimeout.Value);
		}
		clsPersonalSett = null;
	}
	
	/// <summary>
	/// Clears the panel's checkboxes, then re-checks each enabling checkbox and sets its default.
	/// Checking an enabler fires its handler and enables the up-down, so a following SaveTaskbar
	/// writes these defaults. For example, ExtendedUIHoverTime becomes 400.
	/// </summary>
	private void RestoreTaskbar()
	{
		W7MPCL.SetCheckbox.UncheckAllCheckbox(PanTaskbar, true);
		
		
		chkTaskbarGlomLevel.Checked = true;
		// Selects the entry whose value is "0", the first one, so SaveTaskbar then stores position
		// 0.
		CBTaskbarGlomLevel.SelectedValue = "0";
		
		chkStart_JumpListItems.Checked = true;
		nudStart_JumpListItems.Value = 10;
		
		chkExtendedUIHoverTime.Checked = true;
		nudExtendedUIHoverTime.Value = 400;
		
		chkTaskbarThumbnailSize.Checked = true;
		nudTaskbarThumbnailSize.Value = 200;
		
		chkThumbSpacingXPx.Checked = true;
		nudThumbSpacingXPx.Value = 16;
		
		chkThumbSpacingYPx.Checked = true;
		nudThumbSpacingYPx.Value = 16;
		
		chkNumThumbnails.Checked = true;
		nudNumThumbnails.Value = 10;
		
		chkForegroundFlashCount.Checked = true;
		nudForegroundFlashCount.Value = 7;
		
		chkForegroundLockTimeout.Checked = true;
		nudForegroundLockTimeout.Value = 200;
	}
	
	/// <summary>
	/// This handler and the other inverted ones use the checkbox as a "disable" switch: checking it
	/// greys out the dependent group.
	/// </summary>
	private void chkNoTaskGrouping_CheckedChanged(object sender, System.EventArgs e)
	{
		GBNoTaskGrouping.Enabled = !chkNoTaskGrouping.Checked;
	}
	
	private void chkStart_JumpListItems_CheckedChanged(object sender, System.EventArgs e)
	{
		nudStart_JumpListItems.Enabled = chkStart_JumpListItems.Checked;
	}
	
	private void chkTaskbarGlomLevel_CheckedChanged(object sender, System.EventArgs e)
	{
		CBTaskbarGlomLevel.Enabled = chkTaskbarGlomLevel.Checked;
	}
	
	private void chkDisableTaskbarThumbnailPreview_CheckedChanged(object sender, System.EventArgs e)
	{
		grbThumbnailPreview.Enabled = !chkDisableTaskbarThumbnailPreview.Checked;
	}
	
	private void chkExtendedUIHoverTime_CheckedChanged(object sender, System.EventArgs e)
	{
		nudExtendedUIHoverTime.Enabled = chkExtendedUIHoverTime.Checked;
	}
	
	private void chkTaskbarThumbnailSize_CheckedChanged(object sender, System.EventArgs e)
	{
		nudTaskbarThumbnailSize.Enabled = chkTaskbarThumbnailSize.Checked;
	}
	
	private void chkThumbSpacingXPx_CheckedChanged(object sender, System.EventArgs e)
	{
		nudThumbSpacingXPx.Enabled = chkThumbSpacingXPx.Checked;
	}
	
	private void chkThumbSpacingYPx_CheckedChanged(object sender, System.EventArgs e)
	{
		nudThumbSpacingYPx.Enabled = chkThumbSpacingYPx.Checked;
	}
	
	private void chkNumThumbnails_CheckedChanged(object sender, System.EventArgs e)
	{
		nudNumThumbnails.Enabled = chkNumThumbnails.Checked;
	}
	
	private void chkForegroundFlashCount_CheckedChanged(object sender, System.EventArgs e)
	{
		nudForegroundFlashCount.Enabled = chkForegroundFlashCount.Checked;
	}
	
	private void chkForegroundLockTimeout_CheckedChanged(object sender, System.EventArgs e)
	{
		nudForegroundLockTimeout.Enabled = chkForegroundLockTimeout.Checked;
	}
	
	private void chkNoTrayContextMenu_CheckedChanged(object sender, System.EventArgs e)
	{
		grbDisableTaskbarCM.Enabled = !chkNoTrayContextMenu.Checked;
	}
	
	private void chkTaskbarLockAll_CheckedChanged(object sender, System.EventArgs e)
	{
		chkDisableLockTaskbarCM.Enabled = !chkTaskbarLockAll.Checked;
	}
	
	private void chbUnlockTaskbar_CheckedChanged(object sender, System.EventArgs e)
	{
		grbLockTaskbar.Enabled = !chbLockTaskbar.Checked;
	}
	
	/// <summary>
	/// Loads the notification-area page. The four icon entries are each tagged with the name that
	/// get_ and set_DisableNotificationIcon take. Each entry's check state comes from the stored
	/// setting.
	/// </summary>
	private void InitNotify()
	{
		Moudle_Function.MyClsPersonalSet clsPersonalSett = ObjMyClsPersonalSet;
		
		chkNoTrayItemsDisplay.Checked = clsPersonalSett.NoTrayItemsDisplay;
		chkNoAutoTrayNotify.Checked = clsPersonalSett.NoAutoTrayNotify;
		chkEnableAutoTray.Checked = clsPersonalSett.EnableAutoTray;
		
		try {
			CBCBDisableNotificationIcon.CheckBoxProperties.AutoEllipsis = true;
			AddDisableNotificationIcons(CBCBDisableNotificationIcon, "Action Center Icon", "HideSCAHealth");
			AddDisableNotificationIcons(CBCBDisableNotificationIcon, "Network Icon", "HideSCANetwork");
			AddDisableNotificationIcons(CBCBDisableNotificationIcon, "Power (battery) Icon", "HideSCABattery");
			AddDisableNotificationIcons(CBCBDisableNotificationIcon, "Volume Icon", "HideSCAVolume");
		} catch (System.Exception ex) {
		}
		
		try {
			nudMessageDuration.Value = clsPersonalSett.MessageDuration;
		} catch (System.Exception ex) {
		}
		
		chkHideClock.Checked = clsPersonalSett.HideClock;
		// GetsTimeFormat fills both the text box and the format combo itself. SaveNotify passes
		// their texts back through SetsTimeFormat.
		clsPersonalSett.GetsTimeFormat(txtTimeText, CBTimeFormat);
		txtDateFormat.Text = clsPersonalSett.sShortDate;
		chkDisablePreviewDesktop.Checked = clsPersonalSett.DisablePreviewDesktop;
		nudDesktopLivePreviewHoverTime.Value = clsPersonalSett.DesktopLivePreviewHoverTime;
		
		chkTaskbarNoNotification.Checked = clsPersonalSett.TaskbarNoNotification;
		clsPersonalSett = null;
	}
	
	/// <summary>
	/// Adds the entry by title, then looks it up by that same title to set Tag and Checked. The
	/// title must therefore be unique within the combo. Any failure is swallowed, which leaves the
	/// entry missing or unset.
	/// </summary>
	private void AddDisableNotificationIcons(PresentationControls.CheckBoxComboBox CheckBoxComboBoxName, string DisabledIconName, string RegistryValueName)
	{
		try {
			CheckBoxComboBoxName.Items.Add(DisabledIconName);
			CheckBoxComboBoxName.CheckBoxItems[DisabledIconName].Tag = RegistryValueName;
			CheckBoxComboBoxName.CheckBoxItems[DisabledIconName].Checked = ObjMyClsPersonalSet.get_DisableNotificationIcon(RegistryValueName);
		} catch (System.Exception ex) {
			
		}
	}
	
	private void chkDisableNotificationIcon_CheckedChanged(object sender, System.EventArgs e)
	{
		CBCBDisableNotificationIcon.Enabled = chkDisableNotificationIcon.Checked;
	}
	
	/// <summary>
	/// Writes the notification page back. Icon flags are saved only while the icon combo is
	/// enabled, and entries without a Tag are skipped. Each entry has its own try block, so one
	/// failure does not stop the others.
	/// </summary>
	private void SaveNotify()
	{
		Moudle_Function.MyClsPersonalSet clsPersonalSett = ObjMyClsPersonalSet;
		clsPersonalSett.NoTrayItemsDisplay = chkNoTrayItemsDisplay.Checked;
		clsPersonalSett.NoAutoTrayNotify = chkNoAutoTrayNotify.Checked;
		clsPersonalSett.EnableAutoTray = chkEnableAutoTray.Checked;
		
		
		if (CBCBDisableNotificationIcon.Enabled == true) {
			foreach (PresentationControls.CheckBoxComboBoxItem chkItem in CBCBDisableNotificationIcon.CheckBoxItems) {
				try {
					if (!(chkItem.Tag == null)) {
						clsPersonalSett.set_DisableNotificationIcon(chkItem.Tag.ToString(), chkItem.Checked);
					}
				} catch (System.Exception ex) {
				}
			}
		}
		
		if (chkMessageDuration.Checked == true) {
			clsPersonalSett.MessageDuration = System.Convert.ToInt32(nudMessageDuration.Value);
		}
		clsPersonalSett.HideClock = chkHideClock.Checked;
		// Passes the raw texts, so empty strings from RestoreNotify are handed straight to
		// SetsTimeFormat.
		clsPersonalSett.SetsTimeFormat(txtTimeText.Text, CBTimeFormat.Text);
		clsPersonalSett.sShortDate = txtDateFormat.Text;
		clsPersonalSett.DisablePreviewDesktop = chkDisablePreviewDesktop.Checked;
		
		if (nudDesktopLivePreviewHoverTime.Enabled == true) {
			
			clsPersonalSett.DesktopLivePreviewHoverTime = System.Convert.ToInt32(nudDesktopLivePreviewHoverTime.Value);
		}
		clsPersonalSett.TaskbarNoNotification = chkTaskbarNoNotification.Checked;
		clsPersonalSett = null;
	}
	
	/// <summary>
	/// Resets the notification page: all icon entries unchecked, message duration 5, preview hover
	/// time 1000, and empty time and date texts. The enabling checkboxes are re-checked so that
	/// SaveNotify writes these defaults.
	/// </summary>
	private void RestoreNotify()
	{
		W7MPCL.SetCheckbox.UncheckAllCheckbox(PanNotification, false);
		
		
		chkDisableNotificationIcon.Checked = true;
		foreach (PresentationControls.CheckBoxComboBoxItem chkItem in CBCBDisableNotificationIcon.CheckBoxItems) {
			chkItem.Checked = false;
		}
		
		chkMessageDuration.Checked = true;
		nudMessageDuration.Value = 5;
		
		txtTimeText.Text = "";
		CBTimeFormat.Text = "";
		txtDateFormat.Text = "";
		
		chkDesktopLivePreviewHoverTime.Checked = true;
		nudDesktopLivePreviewHoverTime.Value = 1000;
	}
	
	/// <summary>
	/// The menu is built on the first click only (the count is 0 then) and reused afterwards. Each
	/// item's Tag is a .NET custom date format token or a separator character. Separator strips
	/// carry no click handler.
	/// </summary>
	private void btnAddDateFormat_Click(object sender, System.EventArgs e)
	{
		if (cmsDateFormat.Items.Count == 0) {
			System.Windows.Forms.ToolStripItem String_yy = cmsDateFormat.Items.Add("Abreviated Year (11)");
			String_yy.Tag = "yy";
			String_yy.Click += CustomStripMenuItemEvent_Click;
			
			var String_yyyy = cmsDateFormat.Items.Add("Full Year (2011)");
			String_yyyy.Tag = "yyyy";
			String_yyyy.Click += CustomStripMenuItemEvent_Click;
			
			var St1 = new System.Windows.Forms.ToolStripSeparator();
			cmsDateFormat.Items.Add(St1);
			
			var String_M = cmsDateFormat.Items.Add("Month (8)");
			String_M.Tag = "M";
			String_M.Click += CustomStripMenuItemEvent_Click;
			
			var String_MM = cmsDateFormat.Items.Add("Month (08)");
			String_MM.Tag = "MM";
			String_MM.Click += CustomStripMenuItemEvent_Click;
			
			var String_MMM = cmsDateFormat.Items.Add("Abreviated Month Name (Aug)");
			String_MMM.Tag = "MMM";
			String_MMM.Click += CustomStripMenuItemEvent_Click;
			
			var String_MMMM = cmsDateFormat.Items.Add("Full Month Name (August)");
			String_MMMM.Tag = "MMMM";
			String_MMMM.Click += CustomStripMenuItemEvent_Click;
			
			var St2 = new System.Windows.Forms.ToolStripSeparator();
			cmsDateFormat.Items.Add(St2);
			
			var String_dd = cmsDateFormat.Items.Add("Day (9)");
			String_dd.Tag = "d";
			String_dd.Click += CustomStripMenuItemEvent_Click;
			
			var String_ddd = cmsDateFormat.Items.Add("Day (09)");
			String_ddd.Tag = "dd";
			String_ddd.Click += CustomStripMenuItemEvent_Click;
			
			var St3 = new System.Windows.Forms.ToolStripSeparator();
			cmsDateFormat.Items.Add(St3);
			
			var String_ddd1 = cmsDateFormat.Items.Add("Abreviated Week Name (Tue)");
			String_ddd1.Tag = "ddd";
			String_ddd1.Click += CustomStripMenuItemEvent_Click;
			
			var String_dddd = cmsDateFormat.Items.Add("Full Week Name (Tuesday)");
			String_dddd.Tag = "dddd";
			String_dddd.Click += CustomStripMenuItemEvent_Click;
			
			var St4 = new System.Windows.Forms.ToolStripSeparator();
			cmsDateFormat.Items.Add(St4);
			
			var String_Slash = cmsDateFormat.Items.Add("Separator (/)");
			String_Slash.Tag = "/";
			String_Slash.Click += CustomStripMenuItemEvent_Click;
			
			var String_Line = cmsDateFormat.Items.Add("Separator (-)");
			String_Line.Tag = "-";
			String_Line.Click += CustomStripMenuItemEvent_Click;
			
			var String_Point = cmsDateFormat.Items.Add("Separator (.)");
			String_Point.Tag = ".";
			String_Point.Click += CustomStripMenuItemEvent_Click;
			
			var String_Blank = cmsDateFormat.Items.Add("Separator (Blank)");
			String_Blank.Tag = " ";
			String_Blank.Click += CustomStripMenuItemEvent_Click;
		}
		
		// The point is in button coordinates, so (0, Height) opens the menu at the button's
		// bottom-left corner.
		System.Drawing.Point pt = new System.Drawing.Point(0, ((System.Windows.Forms.Button)sender).Height);
		cmsDateFormat.Show(((System.Windows.Forms.Button)sender), pt);
	}
	
	/// <summary>
	/// Appends the clicked item's token to the end of the text, with nothing inserted between
	/// tokens. For example, clicking yyyy, "-", MM, "-", dd gives "yyyy-MM-dd". The cast holds
	/// because text items added to a ContextMenuStrip are ToolStripMenuItem instances.
	/// </summary>
	private void CustomStripMenuItemEvent_Click(object sender, System.EventArgs e)
	{
		txtDateFormat.Text = txtDateFormat.Text + ((System.Windows.Forms.ToolStripMenuItem)sender).Tag.ToString();
	}
	
	private void chkNoTrayItemsDisplay_CheckedChanged(object sender, System.EventArgs e)
	{
		grbNotifyIcon.Enabled = !chkNoTrayItemsDisplay.Checked;
	}
	
	private void chkMessageDuration_CheckedChanged(object sender, System.EventArgs e)
	{
		nudMessageDuration.Enabled = chkMessageDuration.Checked;
	}
	
	private void chkHideClock_CheckedChanged(object sender, System.EventArgs e)
	{
		grbTimeFormat.Enabled = !chkHideClock.Checked;
	}
	
	private void chkDisablePreviewDesktop_CheckedChanged(object sender, System.EventArgs e)
	{
		grbAeroPeek.Enabled = !chkDisablePreviewDesktop.Checked;
	}
	
	private void chkDesktopLivePreviewHoverTime_CheckedChanged(object sender, System.EventArgs e)
	{
		nudDesktopLivePreviewHoverTime.Enabled = chkDesktopLivePreviewHoverTime.Checked;
	}
	
	/// <summary>
	/// Runs all seven Save methods in a fixed order under a wait cursor, then restores the cursor
	/// and calls Moudle_Other.SaveAsk. Only the controls' current state matters here; sender and e
	/// are not used, which lets Restore call this with nulls.
	/// </summary>
	private void btnXSave_Click(object sender, System.EventArgs e)
	{
		
		this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
		SaveSystem();
		SaveExplorer1();
		SaveExplorer2();
		SaveStartMenu();
		SaveDesktop();
		SaveTaskbar();
		SaveNotify();
		this.Cursor = System.Windows.Forms.Cursors.Default;
		Moudle_Other.SaveAsk();
	}
	
	/// <summary>
	/// Answering No leaves everything unchanged. Yes resets the controls on all seven pages and
	/// then saves at once. Because each Restore re-checks its enabling checkboxes, the restored
	/// numbers are written rather than skipped.
	/// </summary>
	[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
	private void btnXRestore_Click(object sender, System.EventArgs e)
	{
		if ((System.Windows.Forms.MessageBox.Show("Вы уверены восстановить к системному значению по умолчанию?", My.MyProject.Application.Info.Title, System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.No) ) {
			return;
		}
		
		RestoreSystem();
		RestoreExplorer1();
		RestoreExplorer2();
		RestoreStartMenu();
		RestoreDesktop();
		RestoreTaskbar();
		RestoreNotify();
		btnXSave_Click(null, null);
	}
	
	
	/// <summary>
	/// Closes without calling any Save method, so edits still held only in the controls do not
	/// reach the settings object.
	/// </summary>
	private void btnXCancel_Click(object sender, System.EventArgs e)
	{
		Close();
	}
	
	/// <summary>
	/// A general form of AddDisableNotificationIcons that takes the tag and check state directly.
	/// It has the same rules: lookup by title, so titles must be unique, and failures are
	/// swallowed.
	/// </summary>
	private void AddCheckBoxComboBoxItem(PresentationControls.CheckBoxComboBox CheckBoxComboBoxName, string ItemTitle, string Tag, bool Checked)
	{
		try {
			PresentationControls.CheckBoxComboBox CheckBoxComboBoxName_ = CheckBoxComboBoxName;
			CheckBoxComboBoxName_.Items.Add(ItemTitle);
			CheckBoxComboBoxName_.CheckBoxItems[ItemTitle].Tag = Tag;
			CheckBoxComboBoxName_.CheckBoxItems[ItemTitle].Checked = Checked;
			CheckBoxComboBoxName_ = null;
		} catch (System.Exception ex) {
		}
	}
	
	/// <summary>
	/// Gives focus to the clicked combo. If the sender is not a CheckBoxComboBox, the cast throws
	/// and the empty catch ignores it.
	/// </summary>
	private void cbcbComputerAdd_Click(object sender, System.EventArgs e)
	{
		try {
			((PresentationControls.CheckBoxComboBox)sender).Focus();
		} catch (System.Exception ex) {
		}
	}
}
}
