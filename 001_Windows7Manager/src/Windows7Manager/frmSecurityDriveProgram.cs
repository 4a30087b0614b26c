/*
 * Windows Forms page for drive and removable-storage security settings. On load it fills several
 * tabs in a fixed order: scaled icons first, then per-drive hide and restrict flags, then disk
 * write protection, then removable-storage permissions, and finally the program-restriction and
 * immunisation lists. Drive flags live as "Yes" or empty text in list view subitems until the
 * apply button hands the whole list to ObjMyClsSysSecurity. Write protection runs a generated
 * diskpart script against the WMI disk index kept in each row's Tag. Removable-storage permissions
 * round-trip through ObjMyClsSysSecurity's indexer, keyed by a class ID kept in each combo box's
 * Tag and a value name kept in each item's Tag.
 */
using System;
using System.Collections;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Management;
using System.Windows.Forms;
using PresentationControls;
using DevComponents.DotNetBar;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using W7MPCL;
using Windows7Manager.My;

namespace Windows7Manager
{
	public partial class frmSecurityDriveProgram : Form
	{
		private void frmSecDrvProgram_Load(object sender, EventArgs e)
		{
			// Scaling comes first so that ilDrv and ilImmunityDrive already have their scaled size
			// when later steps add drive icons to them.
			this.SetDPIScale();
			this.InitDisk();
			// DoEvents between the init steps lets the form repaint while the slower WMI and
			// registry reads run.
			Application.DoEvents();
			this.initRemovableStorage();
			Application.DoEvents();
			this.initRestrictExe();
			Application.DoEvents();
			this.initCanRun();
			Application.DoEvents();
			this.initImmunition();
			string BaloonTipText = "Скрытый диск не видим, и к ограниченному диску нельзя получить доступ только в Windows Explorer." + "\r\n" + "(CU) = для текущего пользователя; (AU) = для всех пользователей";
			this.BalloonTip1.SetBalloonCaption(this.picHideRestrictDriveHelp, "Скрыть и ограничить диски");
			this.BalloonTip1.SetBalloonText(this.picHideRestrictDriveHelp, BaloonTipText);
			BaloonTipText = "Защита от записи (только для чтения) на диске, предотвращает содержимое диска от изменений. " + "Эта установка включит или отключит защиту от записи для жесткого диска, карты памяти, или карты памяти для всех пользователей. Вы должны повторно включить съемное устройство, чтобы вступило в силу. Диск системного раздела не может быть защищен от записи.";
			this.BalloonTip1.SetBalloonCaption(this.picDiskWriteProtection, "Защита диска от записи");
			this.BalloonTip1.SetBalloonText(this.picDiskWriteProtection, BaloonTipText);
			BaloonTipText = "Если Вы хотите запретить работу приложения, только нажмите кнопку 'Добавить', чтобы добавить приложение в список ниже. " + "Нажмите кнопку 'Сохранить', чтобы вступило в силу.";
			this.BalloonTip1.SetBalloonCaption(this.picRestrictAppHelp, "Ограничение приложения");
			this.BalloonTip1.SetBalloonText(this.picRestrictAppHelp, BaloonTipText);
			BaloonTipText = "Будут ограничены все программы кроме перечисленных (это включает программы по умолчанию). " + "Удалите все элементы в списке и нажмите кнопку 'Сохранить', чтобы восстановить все ограниченные программы.";
			this.BalloonTip1.SetBalloonCaption(this.picAppCanRunHelp, "Определите работающие приложения");
			this.BalloonTip1.SetBalloonText(this.picAppCanRunHelp, BaloonTipText);
			BaloonTipText = "Дисковая иммунизация создаст защищенную папку autorun.inf в корневом каталоге раздела диска " + "и не позволит системе создавать autorun.inf файл и заразиться вирусами. Отметьте: следует разиммунизировать раздел, если Вы хотите переименовать метку тома!";
			this.BalloonTip1.SetBalloonCaption(this.picImmunityHelp, "Что такое дисковая иммунизация?");
			this.BalloonTip1.SetBalloonText(this.picImmunityHelp, BaloonTipText);
			//在气球提示被显示之前触发，以允许更改气球窗体的显示特征。
			this.BalloonTip1.BalloonDisplaying += ShowHelpTip.BalloonTip_BalloonDisplaying;
		}

		private void SetDPIScale()
		{
			// Tab icons start from 24 pixels, so at a scale factor of 1.5 they are resized to
			// Math.Round(36.0) = 36 pixels square.
			float scaleFactor = DPI.GetDPIScale();
			int iconSize = (int)Math.Round(24.0f * scaleFactor);
			this.tiHideDrives.Image = MyClsIcon.ResizeImage(Windows7Manager.My.Resources.Resources.HideDrive32, iconSize, iconSize);
			this.tiRSD.Image = MyClsIcon.ResizeImage(Windows7Manager.My.Resources.Resources.RemovableDrive32, iconSize, iconSize);
			this.tiRestrictPRogram.Image = MyClsIcon.ResizeImage(Windows7Manager.My.Resources.Resources.Disable32, iconSize, iconSize);
			this.tiImmunity.Image = MyClsIcon.ResizeImage(Windows7Manager.My.Resources.Resources.DiskImmunity32, iconSize, iconSize);

			DPI.SetListViewColumnWidth(this.livNoDrivesOrNoViewOnDrive);
			DPI.SetListViewColumnWidth(this.livRestrictExe);
			DPI.SetListViewColumnWidth(this.livRunExe);
			DPI.SetListViewColumnWidth(this.livImmunityDrive);

			// Both image list sizes are multiplied by the same factor; for example 16x16 at 1.25
			// becomes 20x20.
			this.ilDrv.ImageSize = new Size((int)Math.Round(this.ilDrv.ImageSize.Width * scaleFactor), (int)Math.Round(this.ilDrv.ImageSize.Height * scaleFactor));
			this.ilImmunityDrive.ImageSize = new Size((int)Math.Round(this.ilImmunityDrive.ImageSize.Width * scaleFactor), (int)Math.Round(this.ilImmunityDrive.ImageSize.Height * scaleFactor));
		}

		private void InitDisk()
		{
			this.InitNoDrivesAndNoViewOnDrive();
			this.InitDiskWriteProtection();
		}

		private void InitNoDrivesAndNoViewOnDrive()
		{
			// The rows already exist; this loop only fills in the volume label column and an icon
			// for each drive letter held in the item text.
			foreach (ListViewItem lvi in this.livNoDrivesOrNoViewOnDrive.Items)
			{
				lvi.SubItems[1].Text = this.GetVolumeLabel(lvi.Text);
				//获取驱动器对应的图标
				Icon DriveIcon = MyClsIcon.GetDefaultIconByDPI(lvi.Text, "");
				if (!(DriveIcon == null))
				{
					this.ilDrv.Images.Add(DriveIcon);
					// Points the row at the icon just appended; a drive with no icon keeps its
					// existing ImageIndex.
					lvi.ImageIndex = this.ilDrv.Images.Count - 1;
				}
			}
			// Runs after labels and icons are in place and receives the whole list, including the
			// flag columns 2 to 5.
			this.ObjMyClsSysSecurity.GetNoDrivesOrNoViewOnDrive(this.livNoDrivesOrNoViewOnDrive);
		}

		private string GetVolumeLabel(string DriveLetter)
		{
			try
			{
				DriveInfo[] Drivers = DriveInfo.GetDrives();
				foreach (DriveInfo Drive in Drivers)
				{
					try
					{
						// Binary (case-sensitive) comparison of the drive root name, such as
						// "D:\", with the item text, so the two must match exactly.
						if (Operators.CompareString(Drive.Name, DriveLetter, false) == 0)
						{
							// Returns on the first match; a drive that throws, such as one that is
							// not ready, is skipped and the search goes on.
							return Drive.VolumeLabel;
						}
					}
					catch (Exception ex)
					{
						ProjectData.SetProjectError(ex);
						ProjectData.ClearProjectError();
					}
				}
			}
			catch (Exception ex2)
			{
				ProjectData.SetProjectError(ex2);
				ProjectData.ClearProjectError();
			}
			// Returned when no drive matches or the drive list cannot be read, so the label column
			// is left empty.
			return "";
		}

		private void biRestrictAllUsers_Click(object sender, EventArgs e)
		{
			// Column 5 is the all-users restrict flag. Like every handler below, this one needs a
			// selected row, and SelectedItems[0] throws if there is none.
			this.livNoDrivesOrNoViewOnDrive.SelectedItems[0].SubItems[5].Text = "Yes";
			this.SetSelectedListViewItemColor();
			// Recomputes which menu items are enabled, so the action just taken is greyed out and
			// its reverse becomes available.
			this.livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(null, null);
		}

		private void biRestrictCurrentUser_Click(object sender, EventArgs e)
		{
			// Column 3 holds the current-user restrict flag.
			this.livNoDrivesOrNoViewOnDrive.SelectedItems[0].SubItems[3].Text = "Yes";
			this.SetSelectedListViewItemColor();
			this.livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(null, null);
		}

		private void biUnRestrictAllUsers_Click(object sender, EventArgs e)
		{
			this.livNoDrivesOrNoViewOnDrive.SelectedItems[0].SubItems[5].Text = "";
			this.SetSelectedListViewItemColor();
			this.livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(null, null);
		}

		private void biUnRestrictCurrentUser_Click(object sender, EventArgs e)
		{
			this.livNoDrivesOrNoViewOnDrive.SelectedItems[0].SubItems[3].Text = "";
			this.SetSelectedListViewItemColor();
			this.livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(null, null);
		}

		private void biHideAllUsers_Click(object sender, EventArgs e)
		{
			// Column 4 holds the all-users hide flag.
			this.livNoDrivesOrNoViewOnDrive.SelectedItems[0].SubItems[4].Text = "Yes";
			this.SetSelectedListViewItemColor();
			this.livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(null, null);
		}

		private void biHideCurrentUser_Click(object sender, EventArgs e)
		{
			// Column 2 holds the current-user hide flag.
			this.livNoDrivesOrNoViewOnDrive.SelectedItems[0].SubItems[2].Text = "Yes";
			this.SetSelectedListViewItemColor();
			this.livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(null, null);
		}

		private void biUnHideAllUsers_Click(object sender, EventArgs e)
		{
			this.livNoDrivesOrNoViewOnDrive.SelectedItems[0].SubItems[4].Text = "";
			this.SetSelectedListViewItemColor();
			this.livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(null, null);
		}

		private void biUnHideCurrentUser_Click(object sender, EventArgs e)
		{
			this.livNoDrivesOrNoViewOnDrive.SelectedItems[0].SubItems[2].Text = "";
			this.SetSelectedListViewItemColor();
			this.livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(null, null);
		}

		private void btnXApplyHideDrive_Click(object sender, EventArgs e)
		{
			// Changes made through the menu items only edit the list text; nothing reaches the
			// system until this save.
			this.ObjMyClsSysSecurity.SaveHideOrNoViewDrives(this.livNoDrivesOrNoViewOnDrive);
			Moudle_Other.SaveAsk();
		}

		private void livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (this.livNoDrivesOrNoViewOnDrive.SelectedItems.Count > 0)
			{
				// With a row selected, all four drop-down buttons turn on, and each Yes/empty flag
				// below enables exactly one item of its set/unset pair.
				this.btnXHide.Enabled = true;
				this.btnXUnHide.Enabled = true;
				this.btnXRestrict.Enabled = true;
				this.btnXUnRestrict.Enabled = true;
				ListViewItem Lvi = this.livNoDrivesOrNoViewOnDrive.SelectedItems[0];
				if (Operators.CompareString(Lvi.SubItems[2].Text, "Yes", false) == 0)
				{
					this.biHideCurrentUser.Enabled = false;
					this.biUnHideCurrentUser.Enabled = true;
				}
				else
				{
					this.biHideCurrentUser.Enabled = true;
					this.biUnHideCurrentUser.Enabled = false;
				}
				if (Operators.CompareString(Lvi.SubItems[4].Text, "Yes", false) == 0)
				{
					this.biHideAllUsers.Enabled = false;
					this.biUnHideAllUsers.Enabled = true;
				}
				else
				{
					this.biHideAllUsers.Enabled = true;
					this.biUnHideAllUsers.Enabled = false;
				}
				if (Operators.CompareString(Lvi.SubItems[3].Text, "Yes", false) == 0)
				{
					this.biRestrictCurrentUser.Enabled = false;
					this.biUnRestrictCurrentUser.Enabled = true;
				}
				else
				{
					this.biRestrictCurrentUser.Enabled = true;
					this.biUnRestrictCurrentUser.Enabled = false;
				}
				if (Operators.CompareString(Lvi.SubItems[5].Text, "Yes", false) == 0)
				{
					this.biRestrictAllUsers.Enabled = false;
					this.biUnRestrictAllUsers.Enabled = true;
				}
				else
				{
					this.biRestrictAllUsers.Enabled = true;
					this.biUnRestrictAllUsers.Enabled = false;
				}
				Lvi = null;
			}
			else
			{
				// With no selection the four buttons are disabled, which keeps the
				// SelectedItems[0] handlers from being reached through them.
				this.btnXHide.Enabled = false;
				this.btnXUnHide.Enabled = false;
				this.btnXRestrict.Enabled = false;
				this.btnXUnRestrict.Enabled = false;
			}
		}

		private void SetSelectedListViewItemColor()
		{
			ListViewItem lvi = this.livNoDrivesOrNoViewOnDrive.SelectedItems[0];
			// A row shows in red when at least one of its four flag columns is non-empty, and in
			// the normal text colour only when all four are empty.
			if (Operators.CompareString(lvi.SubItems[2].Text, "", false) == 0 && Operators.CompareString(lvi.SubItems[3].Text, "", false) == 0 && Operators.CompareString(lvi.SubItems[4].Text, "", false) == 0 && Operators.CompareString(lvi.SubItems[5].Text, "", false) == 0)
			{
				lvi.ForeColor = SystemColors.ControlText;
			}
			else
			{
				lvi.ForeColor = Color.Red;
			}
			lvi = null;
		}

		private void InitDiskWriteProtection()
		{
			try
			{
				// objWMI is used through late binding, so each property below is looked up by name
				// at run time.
				object objHardDisks = NewLateBinding.LateGet(this.objWMI, null, "ExecQuery", new object[] { "SELECT * From Win32_DiskDrive" }, null, null, null);
				foreach (object objHardDisk in (IEnumerable)objHardDisks)
				{
					try
					{
						// Row columns are model, comma-joined drive letters, media type and size;
						// slots 1 and 3 are filled once the drive letters are known.
						string[] Sub_Value = new string[]
						{
							NewLateBinding.LateGet(objHardDisk, null, "Model", new object[] { }, null, null, null).ToString(),
							null,
							NewLateBinding.LateGet(objHardDisk, null, "MediaType", new object[] { }, null, null, null).ToString(),
							null
						};
						ArrayList DriversList = this.GetLogicalDiskFromWin32_DiskDrive_ToUpper(NewLateBinding.LateGet(objHardDisk, null, "DeviceID", new object[] { }, null, null, null).ToString());
						// Takes the first two characters of %WINDIR%, for example "C:" from
						// "C:\WINDOWS", to match the upper-case letters from the WMI lookup.
						string Win7SLetter = Environment.ExpandEnvironmentVariables("%WINDIR%").ToUpper().Substring(0, 2);
						if (DriversList.Contains(Win7SLetter))
						{
							// Any physical disk holding the Windows partition is left out of the
							// list.
							continue;
						}
						string DriverString = "";
						foreach (string Driverlists in DriversList)
						{
							if (Operators.CompareString(DriverString, "", false) == 0)
							{
								DriverString = Driverlists;
							}
							else
							{
								// Letters are joined in WMI return order, for example "D:,E:" for
								// a disk with two volumes.
								DriverString = DriverString + "," + Driverlists;
							}
						}
						Sub_Value[1] = DriverString;
						// Joins elements 0 and 1 of FormatBytes's result for the same Size value
						// to form the size column.
						Sub_Value[3] = W7MPCL.FormatUnit.FormatBytes(Conversions.ToLong(NewLateBinding.LateGet(objHardDisk, null, "Size", new object[] { }, null, null, null)))[0] + W7MPCL.FormatUnit.FormatBytes(Conversions.ToLong(NewLateBinding.LateGet(objHardDisk, null, "Size", new object[] { }, null, null, null)))[1];
						ListViewItem LVI = new ListViewItem(Sub_Value);
						// The WMI disk Index is kept in Tag and later becomes the number in
						// diskpart's "select disk" line.
						LVI.Tag = NewLateBinding.LateGet(objHardDisk, null, "Index", new object[] { }, null, null, null).ToString();
						this.livDiskWriteProtection.Items.Add(LVI);
					}
					catch (Exception ex)
					{
						ProjectData.SetProjectError(ex);
						ProjectData.ClearProjectError();
					}
				}
			}
			catch (Exception ex2)
			{
				ProjectData.SetProjectError(ex2);
				ProjectData.ClearProjectError();
			}
			// Called with null arguments to set the two buttons for the current selection, which
			// is empty right after loading.
			this.livDiskWriteProtection_SelectedIndexChanged(null, null);
		}

		private ArrayList GetLogicalDiskFromWin32_DiskDrive_ToUpper(string Win32_DiskDrive_DeviceID)
		{
			ArrayList arr = new ArrayList();
			// WQL string literals need backslashes doubled, so a DeviceID of \\.\PHYSICALDRIVE1
			// goes into the query as \\\\.\\PHYSICALDRIVE1.
			var QueryString = "ASSOCIATORS OF {Win32_DiskDrive.DeviceID=\"" + Win32_DiskDrive_DeviceID.Replace("\\", "\\\\") + "\"} WHERE AssocClass = Win32_DiskDriveToDiskPartition";
			object Sub_objWMI = NewLateBinding.LateGet(this.objWMI, null, "ExecQuery", new object[] { QueryString }, null, null, null);
			foreach (var Sub_objHardDisks in (IEnumerable)Sub_objWMI)
			{
				// Second hop: every partition found on the disk is mapped to the logical disks on
				// it.
				QueryString = "ASSOCIATORS OF {Win32_DiskPartition.DeviceID=\"" + NewLateBinding.LateGet(Sub_objHardDisks, null, "DeviceID", new object[] { }, null, null, null) + "\"} WHERE AssocClass = Win32_LogicalDiskToPartition";
				object Sub_objWMI_2 = NewLateBinding.LateGet(this.objWMI, null, "ExecQuery", new object[] { QueryString }, null, null, null);
				foreach (var Sub_objHardDisks_2 in (IEnumerable)Sub_objWMI_2)
				{
					// Each logical disk DeviceID is a letter such as "d:" stored as "D:". A disk
					// with no partitions gives an empty list. Query errors are not caught here and
					// reach the caller.
					arr.Add(NewLateBinding.LateGet(Sub_objHardDisks_2, null, "DeviceID", new object[] { }, null, null, null).ToString().ToUpper());
				}
			}
			return arr;
		}

		private void SetDiskReadOnly(bool DiskReadOnly, string DiskID)
		{
			try
			{
				this.Cursor = Cursors.WaitCursor;
				Process proc = new Process();
				proc.StartInfo.UseShellExecute = false;
				proc.StartInfo.CreateNoWindow = true;
				proc.StartInfo.RedirectStandardOutput = true;
				proc.StartInfo.FileName = Environment.SystemDirectory + "\\diskpart.exe";
				// The script is written first, and diskpart runs only if writing it succeeded.
				if (DiskReadOnly && this.CreateReadonlyScript(DiskID))
				{
					proc.StartInfo.Arguments = "/s \"" + this.DiskReadOnlyFileName + "\"";
				}
				else if (!DiskReadOnly && this.CreateRestoreScript(Conversions.ToInteger(DiskID)))
				{
					proc.StartInfo.Arguments = "/s \"" + this.DiskRestoreFileName + "\"";
				}
				else
				{
					// Script creation failed, so the cursor is reset and diskpart is not started.
					this.Cursor = Cursors.Default;
					return;
				}
				proc.Start();
				// The process is waited on first, and its output is read only after it has exited.
				proc.WaitForExit();
				var SR = proc.StandardOutput;
				var Result = "";
				while (!SR.EndOfStream)
				{
					// Only the last line of diskpart's output is kept and shown to the user.
					Result = SR.ReadLine();
				}
				System.Windows.Forms.MessageBox.Show(Result);
				SR.Close();
				proc.Close();
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				ProjectData.ClearProjectError();
			}
			// Reached after success and after a caught exception alike, so the wait cursor is
			// always cleared.
			this.Cursor = Cursors.Default;
		}

		private bool CreateReadonlyScript(string DiskID)
		{
			//使用diskpart 设置readonly
			try
			{
				// The script file path comes from DiskReadOnlyFileName, and the same path is later
				// passed to diskpart with /s.
				StreamWriter sw = new StreamWriter(this.DiskReadOnlyFileName);
				sw.WriteLine("select disk " + DiskID);
				sw.WriteLine(@"attributes disk set readonly");
				sw.Close();
				// Returns true only once both lines are written and the file is closed; any I/O
				// error returns false instead.
				return true;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				ProjectData.ClearProjectError();
			}
			return false;
		}

		private bool CreateRestoreScript(int DiskID)
		{
			//使用diskpart 解除readonly
			try
			{
				// Writes to DiskRestoreFileName, with the same two-line layout as the read-only
				// script but using "clear" instead of "set".
				StreamWriter sw = new StreamWriter(this.DiskRestoreFileName);
				sw.WriteLine("select disk " + Conversions.ToString(DiskID));
				sw.WriteLine(@"attributes disk clear readonly");
				sw.Close();
				return true;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				ProjectData.ClearProjectError();
			}
			return false;
		}

		private void btnXEnableDiskWriteProtecion_Click(object sender, EventArgs e)
		{
			this.SetDiskReadOnly(true, ((ListViewItem)this.livDiskWriteProtection.SelectedItems[0]).Tag.ToString());
			// Column 2 holds the WMI MediaType text, and a value containing "Removable" triggers
			// the re-plug notice.
			if (this.livDiskWriteProtection.SelectedItems[0].SubItems[2].Text.Contains("Removable"))
			{
				System.Windows.Forms.MessageBox.Show("This is a removable device, you need to re-plug it to take effect!", MyProject.Application.Info.Title, MessageBoxButtons.OK);
			}
		}

		private void btnXRestore_Click(object sender, EventArgs e)
		{
			// Same flow as enabling, but diskpart clears the read-only attribute on the disk with
			// this index.
			this.SetDiskReadOnly(false, ((ListViewItem)this.livDiskWriteProtection.SelectedItems[0]).Tag.ToString());
			if (this.livDiskWriteProtection.SelectedItems[0].SubItems[2].Text.Contains("Removable"))
			{
				System.Windows.Forms.MessageBox.Show("This is a removable device, you need to re-plug it to take effect!", MyProject.Application.Info.Title, MessageBoxButtons.OK);
			}
		}

		private void livDiskWriteProtection_SelectedIndexChanged(object sender, EventArgs e)
		{
			// Enabling and restoring both need a selected row, because the click handlers read
			// SelectedItems[0].
			if (this.livDiskWriteProtection.SelectedItems.Count > 0)
			{
				this.btnXEnableDiskWriteProtecion.Enabled = true;
				this.btnXRestoreDiskWriteProtection.Enabled = true;
			}
			else
			{
				this.btnXEnableDiskWriteProtecion.Enabled = false;
				this.btnXRestoreDiskWriteProtection.Enabled = false;
			}
		}
		private void initRemovableStorage()
		{
			var ObjMyClsSysSecurity = this.ObjMyClsSysSecurity;
			// The same ObjMyClsSysSecurity properties are written back in
			// btnXSaveRemovableStorage_Click, so each checkbox here has a matching save.
			this.chbDeny_All.Checked = ObjMyClsSysSecurity.Deny_All;
			// Each combo box is given the class ID that its permissions are read under now and
			// saved under later.
			this.AddCheckedComboBoxItem(this.cbcbCDDVD, "{53f56308-b6bf-11d0-94f2-00a0c91efb8b}");
			this.AddCheckedComboBoxItem(this.cbcbRemovable, "");
			this.AddCheckedComboBoxItem(this.cbcbWPD, "{6AC27878-A6FA-4155-BA85-F98F491D4F33}");
			this.chkDisableUSBSTOR.Checked = ObjMyClsSysSecurity.DisableUSBSTOR;
			this.chkIdleEnable.Checked = ObjMyClsSysSecurity.IdleEnable;
			this.chbDisableOnSoftRemove.Checked = ObjMyClsSysSecurity.DisableOnSoftRemove;
			ObjMyClsSysSecurity = null;
		}

		private void AddCheckedComboBoxItem(CheckBoxComboBox CheckBoxComboBoxName, string ClassID)
		{
			try
			{
				//自动加省略号
				CheckBoxComboBoxName.CheckBoxProperties.AutoEllipsis = true;
				// The class ID stored in Tag is read back by SavePermission, so both methods must
				// use the same key.
				CheckBoxComboBoxName.Tag = ClassID;
				string Text = "Запретить чтение";
				CheckBoxComboBoxName.Items.Add(Text);
				// The item Tag names the value passed to the indexer; SavePermission writes only
				// items whose Tag is not null.
				CheckBoxComboBoxName.CheckBoxItems[Text].Tag = "Deny_Read";
				// Checked state comes from the indexer under HKEY_LOCAL_MACHINE for this class ID
				// and value name.
				CheckBoxComboBoxName.CheckBoxItems[Text].Checked = ObjMyClsSysSecurity[Registry.LocalMachine, ClassID, "Deny_Read"];
				Text = "Запретить запись";
				CheckBoxComboBoxName.Items.Add(Text);
				CheckBoxComboBoxName.CheckBoxItems[Text].Tag = "Deny_Write";
				CheckBoxComboBoxName.CheckBoxItems[Text].Checked = ObjMyClsSysSecurity[Registry.LocalMachine, ClassID, "Deny_Write"];
				Text = "Запретить выполнение";
				CheckBoxComboBoxName.Items.Add(Text);
				CheckBoxComboBoxName.CheckBoxItems[Text].Tag = "Deny_Execute";
				CheckBoxComboBoxName.CheckBoxItems[Text].Checked = ObjMyClsSysSecurity[Registry.LocalMachine, ClassID, "Deny_Execute"];
			}
			catch (Exception ex)
			{
				// If one read throws, the items not yet added are skipped, so that combo box may
				// end up with fewer than three entries.
				ProjectData.SetProjectError(ex);
				ProjectData.ClearProjectError();
			}
		}

		private void btnXSaveRemovableStorage_Click(object sender, EventArgs e)
		{
			Control C;
			Moudle_Function.MyClsSysSecurity ObjMyClsSysSecurity = this.ObjMyClsSysSecurity;
			// Deny_All is saved every time, but the other settings below are saved only while
			// grbDeny_All is enabled.
			ObjMyClsSysSecurity.Deny_All = this.chbDeny_All.Checked;
			if (this.grbDeny_All.Enabled)
			{
				foreach (Control C_loopVariable in this.grpRestrictAccessRemovable.Controls)
				{
					C = C_loopVariable;
					// Only enabled CheckBoxComboBox controls directly inside
					// grpRestrictAccessRemovable are saved; other controls and disabled combos are
					// skipped.
					if (C is CheckBoxComboBox && C.Enabled)
					{
						this.SavePermission((CheckBoxComboBox)C);
						if (Operators.CompareString(C.Name, "cbcbWPD", false) == 0)
						{
							// The WPD combo is saved a second time under another class ID, so both
							// keys get the same three permissions.
							this.SavePermission((CheckBoxComboBox)C, "{F33FDC04-D1AC-4E8E-9A30-19BBD4B108AE}");
						}
					}
				}
				ObjMyClsSysSecurity.DisableUSBSTOR = this.chkDisableUSBSTOR.Checked;
				ObjMyClsSysSecurity.IdleEnable = this.chkIdleEnable.Checked;
				ObjMyClsSysSecurity.DisableOnSoftRemove = this.chbDisableOnSoftRemove.Checked;
			}
			ObjMyClsSysSecurity = null;
			System.Windows.Forms.MessageBox.Show("Настройки завершены, необходим перезапуск для вступления в силу изменений!", MyProject.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information);
		}

		private void SavePermission(CheckBoxComboBox CheckBoxComboBoxName, string AdditionalClassID = "")
		{
			try
			{
				// Each item is written inside its own try, so one failed write doesn't stop the
				// items after it.
				foreach (var item in CheckBoxComboBoxName.CheckBoxItems)
				{
					try
					{
						if (item.Tag != null)
						{
							var ObjMyClsSysSecurity = this.ObjMyClsSysSecurity;
							ObjMyClsSysSecurity[Registry.LocalMachine, CheckBoxComboBoxName.Tag.ToString(), item.Tag.ToString()] = item.Checked;
							if (Operators.CompareString(AdditionalClassID, "", false) != 0)
							{
								// When AdditionalClassID is not empty, the same checked value is
								// also written under that class ID.
								ObjMyClsSysSecurity[Registry.LocalMachine, AdditionalClassID, item.Tag.ToString()] = item.Checked;
							}
							ObjMyClsSysSecurity = null;
						}
					}
					catch (Exception ex)
					{
						ProjectData.SetProjectError(ex);
						ProjectData.ClearProjectError();
					}
				}
			}
			catch (Exception ex2)
			{
				ProjectData.SetProjectError(ex2);
				ProjectData.ClearProjectError();
			}
		}
	}
}
