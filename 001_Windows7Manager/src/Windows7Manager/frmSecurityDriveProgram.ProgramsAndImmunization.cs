/*
 * Windows Forms handlers on a security settings form cover four features: removable storage
 * restrictions, a list of blocked programs, a list of allowed programs, and drive "immunization".
 * Immunizing a drive means putting a hidden folder named Autorun.inf in its root, which occupies
 * that name so no file of the same name can exist there. GetDrives fills livImmunityDrive with one
 * row per ready fixed or removable drive, and initImmunition then marks each row by checking for
 * that folder. The immunize and unimmunize buttons work on the checked rows, then clear and
 * rebuild the list so the status column shows the new state.
 */
namespace Windows7Manager
{
	public partial class frmSecurityDriveProgram : global::System.Windows.Forms.Form
	{
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
		private void btnXRestoreRemovableStorage_Click(object sender, global::System.EventArgs e)
		{
			// Asks for confirmation first; answering No leaves every control and saved setting
			// unchanged.
			global::System.Windows.Forms.DialogResult dialogResult = global::System.Windows.Forms.MessageBox.Show("Вы уверены восстановить к системному значению по умолчанию?", global::Windows7Manager.My.MyProject.Application.Info.Title, global::System.Windows.Forms.MessageBoxButtons.YesNo, global::System.Windows.Forms.MessageBoxIcon.Question);
			if (dialogResult == global::System.Windows.Forms.DialogResult.No)
			{
				return;
			}
			// Clears the removable panel, resets the access group, and then saves through the same
			// handler as the Save button with null arguments, so the defaults are written at once
			// rather than only shown.
			global::W7MPCL.SetCheckbox.UncheckAllCheckbox(panRemovable, false);
			DeselectAllCheckBoxComboBoxs();
			btnXSaveRemovableStorage_Click(null, null);
		}

		private void chbDeny_All_CheckedChanged(object sender, global::System.EventArgs e)
		{
			// With the deny-all box ticked, the finer options in grbDeny_All are disabled.
			grbDeny_All.Enabled = !chbDeny_All.Checked;
		}

		/// <summary>
		/// Walks the direct children of grpRestrictAccessRemovable: each CheckBoxComboBox is
		/// enabled and has its selection cleared, and each plain CheckBox is ticked. Other control
		/// types are left alone.
		/// </summary>
		private void DeselectAllCheckBoxComboBoxs()
		{
			global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
			try
			{
				enumerator = grpRestrictAccessRemovable.Controls.GetEnumerator();
				while (enumerator.MoveNext())
				{
					global::System.Windows.Forms.Control control = (global::System.Windows.Forms.Control)enumerator.Current;
					if (control is global::PresentationControls.CheckBoxComboBox)
					{
						control.Enabled = true;
						((global::PresentationControls.CheckBoxComboBox)(object)control).ClearSelection();
					}
					else if (control is global::System.Windows.Forms.CheckBox)
					{
						((global::System.Windows.Forms.CheckBox)(object)control).Checked = true;
					}
				}
			}
			finally
			{
				// Disposes the enumerator only if it implements IDisposable.
				if (enumerator is global::System.IDisposable)
				{
					(enumerator as global::System.IDisposable).Dispose();
				}
			}
		}

		/// <summary>
		/// One handler serves three check boxes and tells them apart by the sender's Name, using a
		/// case-sensitive binary compare. For example, chkWPD toggles cbcbWPD. A check box with any
		/// other name does nothing.
		/// </summary>
		private void chkCDDVD_CheckedChanged(object sender, global::System.EventArgs e)
		{
			global::System.String text = ((global::System.Windows.Forms.CheckBox)sender).Name.ToString();
			if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "chkCDDVD", false) == 0)
			{
				((global::System.Windows.Forms.Control)cbcbCDDVD).Enabled = ((global::System.Windows.Forms.CheckBox)sender).Checked;
			}
			else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "chkRemovable", false) == 0)
			{
				((global::System.Windows.Forms.Control)cbcbRemovable).Enabled = ((global::System.Windows.Forms.CheckBox)sender).Checked;
			}
			else if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(text, "chkWPD", false) == 0)
			{
				((global::System.Windows.Forms.Control)cbcbWPD).Enabled = ((global::System.Windows.Forms.CheckBox)sender).Checked;
			}
		}

		private void initRestrictExe()
		{
			// Fills livRestrictExe with the current blocked-program entries read by
			// ObjMyClsSysSecurity.
			ObjMyClsSysSecurity.GetRestrictExe(livRestrictExe);
		}

		private void btnXAddRestrictExe_Click(object sender, global::System.EventArgs e)
		{
			// OFDExe is the same dialog used by btnXAddRunExe_Click, so settings applied to it
			// there are still in place when it is passed here.
			ObjMyClsSysSecurity.AddRestrictExeLivItems(livRestrictExe, OFDExe);
		}

		private void btnXRemoveRestrictExe_Click(object sender, global::System.EventArgs e)
		{
			global::W7MPCL.ListViewMoveToNext.DeleteMoveToNext(livRestrictExe);
			// Re-runs the selection handler after the delete so the remove button's enabled state
			// matches the new selection.
			livRestrictExe_SelectedIndexChanged(null, null);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
		private void btnXSaveRestrictExe_Click(object sender, global::System.EventArgs e)
		{
			// A non-empty list sets DisallowRun before saving the entries. An empty list restores
			// the blocked-program setting instead of saving nothing.
			if (livRestrictExe.Items.Count != 0)
			{
				ObjMyClsSysSecurity.DisallowRun = true;
				ObjMyClsSysSecurity.SaveRestrictExe(livRestrictExe);
			}
			else
			{
				ObjMyClsSysSecurity.RestoreRestrictExe();
			}
			global::System.Windows.Forms.MessageBox.Show("The setting has taken effect!", global::Windows7Manager.My.MyProject.Application.Info.Title, global::System.Windows.Forms.MessageBoxButtons.OK, global::System.Windows.Forms.MessageBoxIcon.Asterisk);
		}

		private void livRestrictExe_SelectedIndexChanged(object sender, global::System.EventArgs e)
		{
			// The remove button is enabled only while at least one row is selected.
			if (livRestrictExe.SelectedItems.Count != 0)
			{
				((global::System.Windows.Forms.Control)btnXRemoveRestrictExe).Enabled = true;
			}
			else
			{
				((global::System.Windows.Forms.Control)btnXRemoveRestrictExe).Enabled = false;
			}
		}

		private void initCanRun()
		{
			// Fills livRunExe with the allowed-program entries read by ObjMyClsSysSecurity.
			ObjMyClsSysSecurity.GetRunExe(livRunExe);
		}

		private void btnXAddRunExe_Click(object sender, global::System.EventArgs e)
		{
			// Starts the file dialog in Program Files and shows only .exe files. The chosen path
			// is added only when the user confirms with OK.
			OFDExe.InitialDirectory = global::System.Environment.GetFolderPath(global::System.Environment.SpecialFolder.ProgramFiles);
			OFDExe.Filter = "Executable File(*.EXE)|*.exe";
			if (OFDExe.ShowDialog() == global::System.Windows.Forms.DialogResult.OK)
			{
				ObjMyClsSysSecurity.AddCanRunLivItem(livRunExe, OFDExe.FileName);
			}
		}

		private void btnXSaveRunExe_Click(object sender, global::System.EventArgs e)
		{
			// An empty allowed list calls RestoreAll instead of SaveRunExe. SaveAsk runs on both
			// paths.
			if (livRunExe.Items.Count != 0)
			{
				ObjMyClsSysSecurity.SaveRunExe(livRunExe);
			}
			else
			{
				ObjMyClsSysSecurity.RestoreAll();
			}
			Moudle_Other.SaveAsk();
		}

		private void btnXRemoveRunExe_Click(object sender, global::System.EventArgs e)
		{
			global::W7MPCL.ListViewMoveToNext.DeleteMoveToNext(livRunExe);
			livRunExe_SelectedIndexChanged(null, null);
		}

		private void livRunExe_SelectedIndexChanged(object sender, global::System.EventArgs e)
		{
			// Same rule as the blocked list: the remove button is enabled only while a row is
			// selected.
			if (livRunExe.SelectedItems.Count != 0)
			{
				((global::System.Windows.Forms.Control)btnXRemoveRunExe).Enabled = true;
			}
			else
			{
				((global::System.Windows.Forms.Control)btnXRemoveRunExe).Enabled = false;
			}
		}

		/// <summary>
		/// GetDrives appends rows and never clears them, so callers that refresh must clear
		/// livImmunityDrive.Items first, as both immunize handlers do.
		/// </summary>
		private void initImmunition()
		{
			GetDrives();
			global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
			try
			{
				enumerator = livImmunityDrive.Items.GetEnumerator();
				while (enumerator.MoveNext())
				{
					global::System.Windows.Forms.ListViewItem listViewItem = (global::System.Windows.Forms.ListViewItem)enumerator.Current;
					// Text[0] is the first character of the drive name, for example "C" from
					// "C:\", which is the drive letter.
					if (AutorunExist(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(listViewItem.Text[0])))
					{
						// Sub-item 4 is the status column that GetDrives leaves empty. Immunized
						// rows are also coloured dark green.
						listViewItem.SubItems[4].Text = "Immuned";
						listViewItem.ForeColor = global::System.Drawing.Color.DarkGreen;
					}
					else
					{
						listViewItem.SubItems[4].Text = "Не иммунизирован";
					}
				}
			}
			finally
			{
				if (enumerator is global::System.IDisposable)
				{
					(enumerator as global::System.IDisposable).Dispose();
				}
			}
		}

		/// <summary>
		/// Checks for a directory, not a file, because the immunization marker is a folder named
		/// Autorun.inf. Any exception, such as a drive that is no longer ready, counts as not
		/// immunized.
		/// </summary>
		private global::System.Boolean AutorunExist(global::System.String DriveLetter)
		{
			try
			{
				return global::System.IO.Directory.Exists(DriveLetter + ":\\Autorun.inf");
			}
			catch (global::System.Exception)
			{
			}
			return false;
		}

		/// <summary>
		/// Only drives that are ready and are of type Fixed or Removable are listed, giving five
		/// columns: name, volume label, type text, file system and an empty status.
		/// </summary>
		private void GetDrives()
		{
			livImmunityDrive.BeginUpdate();
			global::System.String[] array = new global::System.String[5];
			global::System.IO.DriveInfo[] drives = global::System.IO.DriveInfo.GetDrives();
			for (global::System.Int32 i = 0; i < drives.Length; i++)
			{
				global::System.IO.DriveInfo driveInfo = drives[i];
				if (driveInfo.IsReady && (driveInfo.DriveType == global::System.IO.DriveType.Fixed || driveInfo.DriveType == global::System.IO.DriveType.Removable))
				{
					// Each property is read in its own try block, so a failure reading one value,
					// such as the label, does not stop the row from being added.
					try
					{
						array[0] = driveInfo.Name;
					}
					catch (global::System.Exception)
					{
					}
					try
					{
						array[1] = driveInfo.VolumeLabel;
					}
					catch (global::System.Exception)
					{
					}
					try
					{
						array[2] = TransferTypeName(((global::System.Enum)driveInfo.DriveType).ToString());
					}
					catch (global::System.Exception)
					{
					}
					try
					{
						array[3] = driveInfo.DriveFormat;
					}
					catch (global::System.Exception)
					{
					}
					array[4] = "";
					global::System.Windows.Forms.ListViewItem listViewItem = new global::System.Windows.Forms.ListViewItem(array);
					// When an icon is found it is appended to ilImmunityDrive, and the row uses
					// the last index. For example, with 2 images already present the new icon is
					// index 2.
					global::System.Drawing.Icon defaultIconByDPI = global::W7MPCL.MyClsIcon.GetDefaultIconByDPI(array[0], "");
					if (defaultIconByDPI != null)
					{
						ilImmunityDrive.Images.Add(defaultIconByDPI);
						listViewItem.ImageIndex = ilImmunityDrive.Images.Count - 1;
					}
					livImmunityDrive.Items.Add(listViewItem);
					// DoEvents keeps the form responsive while drives are queried. BeginUpdate and
					// EndUpdate batch the repaint of the list.
					global::System.Windows.Forms.Application.DoEvents();
				}
				global::System.Windows.Forms.Application.DoEvents();
			}
			livImmunityDrive.EndUpdate();
		}

		/// <summary>
		/// Compares the lowercased enum name. For example, DriveType.Removable gives "Removable",
		/// then "removable", then "Removable Disk". Any other type returns "Unknown", though
		/// GetDrives only passes Fixed or Removable.
		/// </summary>
		private global::System.String TransferTypeName(global::System.String OriginalType)
		{
			if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(OriginalType.ToLower(), "fixed", false) == 0)
			{
				return "Fixed Disk";
			}
			if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(OriginalType.ToLower(), "removable", false) == 0)
			{
				return "Removable Disk";
			}
			return "Unknown";
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
		private void btnXImmunize_Click(object sender, global::System.EventArgs e)
		{
			// The wait cursor covers the whole loop, the list rebuild and the reset at the end.
			Cursor = global::System.Windows.Forms.Cursors.WaitCursor;
			global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
			try
			{
				enumerator = livImmunityDrive.CheckedItems.GetEnumerator();
				while (enumerator.MoveNext())
				{
					global::System.Windows.Forms.ListViewItem listViewItem = (global::System.Windows.Forms.ListViewItem)enumerator.Current;
					bool flag;
					// The file system column (sub-item 3) is trimmed and lowercased, so "NTFS" or
					// " ntfs " counts as NTFS and "FAT32" does not.
					if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(global::Microsoft.VisualBasic.Strings.Trim(listViewItem.SubItems[3].Text.ToLower()), "ntfs", false) == 0)
					{
						flag = true;
					}
					else
					{
						flag = false;
					}
					SetDriveAutorun(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(listViewItem.Text[0]), flag);
				}
			}
			finally
			{
				if (enumerator is global::System.IDisposable)
				{
					(enumerator as global::System.IDisposable).Dispose();
				}
			}
			// Clearing before initImmunition is required, because GetDrives only appends rows.
			livImmunityDrive.Items.Clear();
			initImmunition();
			Cursor = global::System.Windows.Forms.Cursors.Default;
			global::System.Windows.Forms.MessageBox.Show("Иммунизация завершена. Отметьте: следует неиммунизировать раздел, если Вы хотите переименовать метку тома!", global::Windows7Manager.My.MyProject.Application.Info.Title, global::System.Windows.Forms.MessageBoxButtons.OK, global::System.Windows.Forms.MessageBoxIcon.Asterisk);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
		private void SetDriveAutorun(global::System.String DriveLetter, global::System.Boolean IsNTFS)
		{
			// An existing Autorun.inf file would stop a folder of the same name from being
			// created. The user must agree to delete it; declining or a failed delete shows a
			// message and skips this drive.
			if (AutorunfileExist(DriveLetter))
			{
				if (global::System.Windows.Forms.MessageBox.Show("Есть autorun.inf файл на Вашем " + DriveLetter + " разделе, удалить это?", global::Windows7Manager.My.MyProject.Application.Info.Title, global::System.Windows.Forms.MessageBoxButtons.YesNo, global::System.Windows.Forms.MessageBoxIcon.Question) == global::System.Windows.Forms.DialogResult.Yes)
				{
					try
					{
						global::System.IO.File.Delete(DriveLetter + ":\\Autorun.inf");
					}
					catch (global::System.Exception)
					{
						global::System.Windows.Forms.MessageBox.Show("Невозможно иммунизировать раздел диска!", global::Windows7Manager.My.MyProject.Application.Info.Title, global::System.Windows.Forms.MessageBoxButtons.OK, global::System.Windows.Forms.MessageBoxIcon.Asterisk);
						return;
					}
				}
				else
				{
					global::System.Windows.Forms.MessageBox.Show("Невозможно иммунизировать раздел диска!", global::Windows7Manager.My.MyProject.Application.Info.Title, global::System.Windows.Forms.MessageBoxButtons.OK, global::System.Windows.Forms.MessageBoxIcon.Asterisk);
					return;
				}
			}
			try
			{
				// Conversion is only offered for non-NTFS drives. Any exception here is ignored
				// and the folder is still created.
				if (!IsNTFS && global::System.Windows.Forms.MessageBox.Show("Безопасность иммунизации улучшится, если преобразовать " + DriveLetter + " раздел в NTFS (данные не будут потеряны), преобразовать его сейчас?", global::Windows7Manager.My.MyProject.Application.Info.Title, global::System.Windows.Forms.MessageBoxButtons.YesNo, global::System.Windows.Forms.MessageBoxIcon.Question) == global::System.Windows.Forms.DialogResult.Yes)
				{
					ConvertToNTFS(DriveLetter);
				}
			}
			catch (global::System.Exception)
			{
			}
			// IsNTFS still holds the format from before any conversion;
			// CreateAutorunFolderAndDenyPermission re-checks the drive itself.
			CreateAutorunFolderAndDenyPermission(DriveLetter, IsNTFS);
		}

		/// <summary>
		/// Unlike AutorunExist, this tests for a file, which is what blocks creating the folder.
		/// </summary>
		private global::System.Boolean AutorunfileExist(global::System.String DriveLetter)
		{
			try
			{
				return global::System.IO.File.Exists(DriveLetter + ":\\Autorun.inf");
			}
			catch (global::System.Exception)
			{
			}
			return false;
		}

		/// <summary>
		/// Runs convert.exe with arguments such as "E:/FS:NTFS /x". It polls HasExited while
		/// pumping events, so the form stays responsive until the conversion ends. Start failures
		/// are ignored.
		/// </summary>
		private void ConvertToNTFS(global::System.String DriveLetter)
		{
			try
			{
				global::System.Diagnostics.Process process = new global::System.Diagnostics.Process();
				process.StartInfo.FileName = "convert.exe";
				process.StartInfo.Arguments = DriveLetter + ":/FS:NTFS /x";
				process.Start();
				while (!process.HasExited)
				{
					global::System.Windows.Forms.Application.DoEvents();
				}
			}
			catch (global::System.Exception)
			{
			}
		}

		/// <summary>
		/// Creates the Autorun.inf folder and sets its attributes to Hidden only. The permission
		/// change is applied only when the drive was NTFS or is now detected as NTFS, for example
		/// after a conversion. All errors are ignored.
		/// </summary>
		private void CreateAutorunFolderAndDenyPermission(global::System.String DriveLetter, global::System.Boolean IsNTFS)
		{
			try
			{
				global::System.IO.DirectoryInfo directoryInfo = new global::System.IO.DirectoryInfo(DriveLetter + ":\\Autorun.inf");
				directoryInfo.Create();
				global::System.Windows.Forms.Application.DoEvents();
				directoryInfo.Attributes = global::System.IO.FileAttributes.Hidden;
				global::System.Windows.Forms.Application.DoEvents();
				if (IsNTFS || DetectNTFS(DriveLetter))
				{
					// The true argument here is matched by a call with false in
					// btnXUnimmunition_Click before that handler deletes the folder.
					global::W7MPCL.FilePermission.ChangeFilePermission(DriveLetter + ":\\Autorun.inf", true);
				}
			}
			catch (global::System.Exception)
			{
			}
		}

		/// <summary>
		/// Re-enumerates the drives so the current file system is read. It returns true only when a
		/// ready fixed or removable drive has a matching first letter, compared without case, and
		/// reports "ntfs".
		/// </summary>
		private global::System.Boolean DetectNTFS(global::System.String DriveLetter)
		{
			global::System.IO.DriveInfo[] drives = global::System.IO.DriveInfo.GetDrives();
			for (int i = 0; i < drives.Length; i++)
			{
				global::System.IO.DriveInfo driveInfo = drives[i];
				if (driveInfo.IsReady && (driveInfo.DriveType == global::System.IO.DriveType.Fixed || driveInfo.DriveType == global::System.IO.DriveType.Removable))
				{
					try
					{
						if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(DriveLetter.ToLower(), driveInfo.Name[0].ToString().ToLower(), false) == 0 && global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(driveInfo.DriveFormat.ToLower(), "ntfs", false) == 0)
						{
							return true;
						}
					}
					catch (global::System.Exception)
					{
					}
					global::System.Windows.Forms.Application.DoEvents();
				}
			}
			return false;
		}

		/// <summary>
		/// For each checked drive that has the Autorun.inf folder, reverses the permission change
		/// on NTFS drives and then tries to delete the folder. Delete errors are ignored, and the
		/// rebuilt list shows whatever state remains.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoOptimization)]
		private void btnXUnimmunition_Click(object sender, global::System.EventArgs e)
		{
			Cursor = global::System.Windows.Forms.Cursors.WaitCursor;
			global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
			try
			{
				enumerator = livImmunityDrive.CheckedItems.GetEnumerator();
				while (enumerator.MoveNext())
				{
					global::System.Windows.Forms.ListViewItem listViewItem = (global::System.Windows.Forms.ListViewItem)enumerator.Current;
					if (global::System.IO.Directory.Exists(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(listViewItem.Text[0]) + ":\\Autorun.inf"))
					{
						// The permission call is made before Directory.Delete so the delete runs
						// after the immunize-time change has been reversed.
						if (global::Microsoft.VisualBasic.CompilerServices.Operators.CompareString(global::Microsoft.VisualBasic.Strings.Trim(listViewItem.SubItems[3].Text.ToLower()), "ntfs", false) == 0)
						{
							global::W7MPCL.FilePermission.ChangeFilePermission(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(listViewItem.Text[0]) + ":\\Autorun.inf", false);
						}
						try
						{
							global::System.IO.Directory.Delete(global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(listViewItem.Text[0]) + ":\\Autorun.inf");
						}
						catch (global::System.Exception)
						{
						}
					}
				}
			}
			finally
			{
				if (enumerator is global::System.IDisposable)
				{
					(enumerator as global::System.IDisposable).Dispose();
				}
			}
			livImmunityDrive.Items.Clear();
			initImmunition();
			Cursor = global::System.Windows.Forms.Cursors.Default;
			global::System.Windows.Forms.MessageBox.Show("Разиммунизирование завершено!", global::Windows7Manager.My.MyProject.Application.Info.Title, global::System.Windows.Forms.MessageBoxButtons.OK, global::System.Windows.Forms.MessageBoxIcon.Asterisk);
		}

		private void livImmunityDrive_ItemChecked(object sender, global::System.Windows.Forms.ItemCheckedEventArgs e)
		{
			// Immunize and unimmunize are both enabled exactly when at least one row is checked.
			if (livImmunityDrive.CheckedItems.Count == 0)
			{
				((global::System.Windows.Forms.Control)btnXImmunize).Enabled = false;
				((global::System.Windows.Forms.Control)btnXUnimmunition).Enabled = false;
			}
			else
			{
				((global::System.Windows.Forms.Control)btnXImmunize).Enabled = true;
				((global::System.Windows.Forms.Control)btnXUnimmunition).Enabled = true;
			}
		}

		private void chbImmunitySelectAll_CheckedChanged(object sender, global::System.EventArgs e)
		{
			global::System.Collections.IEnumerator enumerator = default(global::System.Collections.IEnumerator);
			try
			{
				enumerator = livImmunityDrive.Items.GetEnumerator();
				while (enumerator.MoveNext())
				{
					global::System.Windows.Forms.ListViewItem listViewItem = (global::System.Windows.Forms.ListViewItem)enumerator.Current;
					// Setting Checked on each row raises ItemChecked, which updates the two action
					// buttons.
					listViewItem.Checked = chbImmunitySelectAll.Checked;
				}
			}
			finally
			{
				if (enumerator is global::System.IDisposable)
				{
					(enumerator as global::System.IDisposable).Dispose();
				}
			}
		}

		private void llSystemAutoPlay_LinkClicked(object sender, global::System.Windows.Forms.LinkLabelLinkClickedEventArgs e)
		{
			// Opens the Windows Control Panel AutoPlay page through Control.exe with the canonical
			// name Microsoft.AutoPlay.
			global::System.Diagnostics.Process process = new global::System.Diagnostics.Process();
			process.StartInfo.FileName = "Control.exe";
			process.StartInfo.Arguments = "/name Microsoft.AutoPlay";
			process.Start();
		}

		private void cbcbComputerAdd_Click(object sender, global::System.EventArgs e)
		{
			// Gives the clicked CheckBoxComboBox focus. A sender of another type fails the cast,
			// and that exception is ignored.
			try
			{
				((global::System.Windows.Forms.Control)(global::PresentationControls.CheckBoxComboBox)sender).Focus();
			}
			catch (global::System.Exception)
			{
			}
		}

		private void btnXCancel_Click(object sender, global::System.EventArgs e)
		{
			// Closes the form without saving anything.
			Close();
		}
	}
}
