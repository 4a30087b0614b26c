/*
 * Reads and writes Windows registry settings and shell known-folder locations for a settings UI,
 * filling WinForms ListViews and saving them back. The boolean properties each map to one registry
 * value, mostly through the MyClsBlnREG_DWORD helpers. Two program-list editors follow the same
 * cycle: a Get method fills a ListView from a policy subkey, Add methods append rows, and a Save
 * method deletes the subkey, recreates it and writes one value per row. Many methods store the key
 * they open in the shared Moudle_Function.ObjRK field, so each call overwrites whatever an earlier
 * call left there. Known folders are listed from a fixed table, coloured by comparing each current
 * path with its default, and moved either through KnownFolderManager or through the per-user
 * TEMP/TMP values. Most methods catch every exception through ProjectData, so a failure shows up
 * as false or as an unchanged list.
 */
using DevComponents.DotNetBar;
using Microsoft.Win32;
using System;
using System.Collections;
using System.IO;
using System.Management;
using System.Runtime.CompilerServices;
using System.ServiceProcess;
using W7MPCL;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Windows7Manager;
using System.Drawing;
using System.Windows.Forms;

namespace Windows7Manager
{
    internal sealed partial class Moudle_Function
    {
        public partial class MyClsSysSecurity
        {
            /// <summary>
            /// True only when the USBSTOR service's Start value reads as the text "4". In a Windows
            /// service Start value, 4 means disabled and 3 means manual start, so the setter writes
            /// 4 for true and 3 for false.
            /// </summary>
            public bool DisableUSBSTOR
            {
                get
                {
                    bool result;
                    try
                    {
                        // If the USBSTOR key is missing, OpenSubKey returns null and the next line
                        // throws. The catch then turns that into false.
                        Moudle_Function.ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\\CurrentControlSet\\Services\\USBSTOR");
                        // A missing Start value yields the "" default, which never equals "4". A
                        // DWORD of 4 becomes "4" through ToString, and the non-text-mode
                        // CompareString returns 0 only on an exact match.
                        bool flag = Operators.CompareString(Moudle_Function.ObjRK.GetValue("Start", "").ToString(), "4", false) == 0;
                        if (flag)
                        {
                            result = true;
                            return result;
                        }
                        result = false;
                        return result;
                    }
                    catch (Exception ex)
                    {
                        // SetProjectError followed immediately by ClearProjectError records the
                        // error for the Visual Basic Err object and then discards it. The same
                        // pair appears in every catch in this file.
                        ProjectData.SetProjectError(ex);
                        result = false;
                        ProjectData.ClearProjectError();
                    }
                    return result;
                }
                set
                {
                    try
                    {
                        // CreateSubKey opens the key for writing and creates it if it is absent.
                        // This needs write access to HKLM; without it the call throws and the
                        // setting stays unchanged.
                        Moudle_Function.ObjRK = Registry.LocalMachine.CreateSubKey("SYSTEM\\CurrentControlSet\\Services\\USBSTOR");
                        if (value)
                        {
                            Moudle_Function.ObjRK.SetValue("Start", 4);
                        }
                        else
                        {
                            Moudle_Function.ObjRK.SetValue("Start", 3);
                        }
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                }
            }

            /// <summary>
            /// Both accessors pass the same hive, path and value name (the 0000 instance subkey
            /// under the device class GUID key). That is what lets the getter reflect what the
            /// setter wrote.
            /// </summary>
            public bool IdleEnable
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "System\\CurrentControlSet\\Control\\Class\\{36FC9E60-C465-11CF-8056-444553540000}\\0000", "IdleEnable");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "System\\CurrentControlSet\\Control\\Class\\{36FC9E60-C465-11CF-8056-444553540000}\\0000", "IdleEnable", value);
                }
            }

            /// <summary>
            /// Uses the same get/set pairing as IdleEnable, but the value lives in the usbhub HubG
            /// key.
            /// </summary>
            public bool DisableOnSoftRemove
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SYSTEM\\CurrentControlSet\\Services\\usbhub\\HubG", "DisableOnSoftRemove");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\\CurrentControlSet\\Services\\usbhub\\HubG", "DisableOnSoftRemove", value);
                }
            }
            /// <summary>
            /// Policy flag that goes with the program list kept in the DisallowRun subkey. Changing
            /// the list through SaveRestrictExe does not set this flag; RestoreRestrictExe clears
            /// both.
            /// </summary>
            public bool DisallowRun
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer", "DisallowRun");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer", "DisallowRun", value);
                }
            }
            /// <summary>
            /// Turns each value under the DisallowRun subkey into a row: column 0 gets the value
            /// data and column 1 the value name. SaveRestrictExe writes the same layout back, so
            /// the list round-trips.
            /// </summary>
            public void GetRestrictExe(ListView ListViewName)
            {
                this.ILRestrictExe.ColorDepth = ColorDepth.Depth32Bit;
                // The image list is only appended to here, never cleared. Each row's ImageIndex
                // points at the icon added for it just before, so repeated calls keep growing the
                // list.
                ListViewName.SmallImageList = this.ILRestrictExe;
                try
                {
                    // When the subkey does not exist, ObjRK is null and GetValueNames throws. The
                    // catch leaves the ListView as it was.
                    Moudle_Function.ObjRK = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer\\DisallowRun");
                    // A single array is reused for every row. Each ListViewItem is built from
                    // whatever the array holds at that moment.
                    string[] array = new string[]
					{
						null,
						null,
						null
					};
                    string[] valueNames = Moudle_Function.ObjRK.GetValueNames();
                    for (int i = 0; i < valueNames.Length; i = checked(i + 1))
                    {
                        string ValueName = valueNames[i];
                        array[0] = Moudle_Function.ObjRK.GetValue(ValueName, "").ToString();
                        array[1] = ValueName;
                        ListViewItem objLVI = new ListViewItem(array);
                        // The icon is looked up from the value name. After a save from
                        // AddRestrictExeLivItems, that name is the program's full path.
                        this.ILRestrictExe.Images.Add(MyClsIcon.GetFolderIconByDPI(ValueName));
                        objLVI.ImageIndex = checked(this.ILRestrictExe.Images.Count - 1);
                        ListViewName.Items.Add(objLVI);
                        // DoEvents lets the UI repaint between rows while a long list is being
                        // loaded.
                        Application.DoEvents();
                    }
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }

            /// <summary>
            /// Turns off JIT optimisation for this method only.
            /// </summary>
            [MethodImpl(MethodImplOptions.NoOptimization)]
            public void AddRestrictExeLivItems(ListView ListViewName, OpenFileDialog OFDName)
            {
                try
                {
                    checked
                    {
                        // The dialog starts in Program Files and offers .exe files first, with an
                        // all-files filter as the second choice.
                        OFDName.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles);
                        OFDName.Filter = "Executable File(*.EXE)|*.exe|All Files(*.*)|*.*";
                        bool flag = OFDName.ShowDialog() == DialogResult.OK;
                        if (flag)
                        {
                            string[] array = new string[]
							{
								null,
								null,
								null
							};
                            // Column 0 holds the bare file name and column 1 the full path.
                            // SaveRestrictExe stores the path as the value name and the file name
                            // as its data.
                            array[0] = Path.GetFileName(OFDName.FileName);
                            array[1] = OFDName.FileName;
                            // Only file names are compared, lower-cased on both sides. For
                            // example, a file with this program's executable name in any folder is
                            // refused, even if it is an unrelated program.
                            bool flag2 = Operators.CompareString(array[0].ToLower(), Path.GetFileName(Application.ExecutablePath).ToLower(), false) == 0;
                            if (flag2)
                            {
                                MessageBox.Show("Sorry, you can not add this program itself!", Windows7Manager.My.MyProject.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                            }
                            else
                            {
                                // Rows are not checked for duplicates here. Two rows with the same
                                // full path become one registry value on save, because the path is
                                // the value name.
                                ListViewItem objLVI = new ListViewItem(array);
                                this.ILRestrictExe.Images.Add(MyClsIcon.GetDefaultIconByDPI(array[1], ""));
                                // The index is the count minus one, so it points at the icon
                                // appended on the previous line.
                                objLVI.ImageIndex = this.ILRestrictExe.Images.Count - 1;
                                ListViewName.Items.Add(objLVI);
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }

            /// <summary>
            /// Rewrites the DisallowRun subkey from the list: the old key is removed (false means
            /// no error if it is absent), recreated empty, then filled with one value per row. An
            /// empty list leaves an empty key. If the key has child subkeys, DeleteSubKey throws,
            /// the catch swallows it, and nothing is saved.
            /// </summary>
            public void SaveRestrictExe(ListView ListViewName)
            {
                try
                {
                    Registry.CurrentUser.DeleteSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer\\DisallowRun", false);
                    Application.DoEvents();
                    Moudle_Function.ObjRK = Registry.CurrentUser.CreateSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer\\DisallowRun");
                    checked
                    {
                        int num = 0;
                        int num2 = ListViewName.Items.Count - 1;
                        for (int num3 = num; num3 <= num2; num3++)
                        {
                            // The value name comes from column 1 (the full path) and the data from
                            // the row text (column 0, the file name). This matches the layout
                            // GetRestrictExe reads.
                            Moudle_Function.ObjRK.SetValue(ListViewName.Items[num3].SubItems[1].Text, ListViewName.Items[num3].Text);
                            Application.DoEvents();
                        }
                    }
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }

            /// <summary>
            /// The list key is deleted before the flag is cleared. If the delete throws, the setter
            /// is skipped and DisallowRun stays set.
            /// </summary>
            public void RestoreRestrictExe()
            {
                try
                {
                    Registry.CurrentUser.DeleteSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer\\DisallowRun", false);
                    this.DisallowRun = false;
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }

            /// <summary>
            /// Undoes SaveRunExe by removing both the RestrictRun flag value and the RestrictRun
            /// subkey from the Explorer policies key, which is opened writable. If that key is
            /// missing, ObjRK is null, the catch runs, and nothing changes.
            /// </summary>
            public void RestoreAll()
            {
                try
                {
                    Moudle_Function.ObjRK = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer", true);
                    Moudle_Function.ObjRK.DeleteValue("RestrictRun", false);
                    Application.DoEvents();
                    Moudle_Function.ObjRK.DeleteSubKey("RestrictRun", false);
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }

            /// <summary>
            /// Lists the RestrictRun subkey: column 0 gets each value name (a number written by
            /// SaveRunExe) and column 1 its data (a file name). Unlike the DisallowRun list, no
            /// icons are added.
            /// </summary>
            public void GetRunExe(ListView ListViewName)
            {
                try
                {
                    Moudle_Function.ObjRK = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer\\RestrictRun");
                    string[] array = new string[]
					{
						null,
						null,
						null
					};
                    string[] valueNames = Moudle_Function.ObjRK.GetValueNames();
                    for (int i = 0; i < valueNames.Length; i = checked(i + 1))
                    {
                        string ValueName = valueNames[i];
                        array[0] = ValueName;
                        array[1] = Moudle_Function.ObjRK.GetValue(ValueName, "").ToString();
                        ListViewItem objLVI = new ListViewItem(array);
                        ListViewName.Items.Add(objLVI);
                        Application.DoEvents();
                    }
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }

            public void AddCanRunLivItem(ListView ListViewName, string FileName)
            {
                try
                {
                    string[] array = new string[]
					{
						null,
						null,
						null
					};
                    // The row number is the current count plus one. For example, a list holding 3
                    // rows gives the new row "4". These numbers are only shown on screen;
                    // SaveRunExe renumbers when it writes.
                    array[0] = checked(ListViewName.Items.Count + 1).ToString();
                    // Only the file name is kept, and the folder part of FileName is dropped.
                    array[1] = Path.GetFileName(FileName);
                    ListViewItem objLVI = new ListViewItem(array);
                    ListViewName.Items.Add(objLVI);
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }

            /// <summary>
            /// Writes the allowed-program list to the RestrictRun subkey as values named "1", "2"
            /// and so on, then turns on the RestrictRun flag. The flag is set last, so the list is
            /// already in place when the restriction takes effect.
            /// </summary>
            public void SaveRunExe(ListView ListViewName)
            {
                try
                {
                    Registry.CurrentUser.DeleteSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer\\RestrictRun", false);
                    Application.DoEvents();
                    Moudle_Function.ObjRK = Registry.CurrentUser.CreateSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer\\RestrictRun");
                    // Becomes true when any row's column 1 matches this program's own file name,
                    // compared case-insensitively.
                    bool flag = false;
                    checked
                    {
                        int num = 0;
                        int num2 = ListViewName.Items.Count - 1;
                        for (int num3 = num; num3 <= num2; num3++)
                        {
                            bool flag2 = Operators.CompareString(ListViewName.Items[num3].SubItems[1].Text.ToLower(), Path.GetFileName(Application.ExecutablePath).ToLower(), false) == 0;
                            if (flag2)
                            {
                                flag = true;
                            }
                        }
                        // When this program is not in the list, it is written as "1" and the rows
                        // follow from "2". For example, rows a.exe and b.exe give 1 = own exe, 2 =
                        // a.exe, 3 = b.exe. This keeps the program itself allowed.
                        bool flag3 = !flag;
                        if (flag3)
                        {
                            Moudle_Function.ObjRK.SetValue("1", Path.GetFileName(Application.ExecutablePath));
                            int num5 = 0;
                            int num6 = ListViewName.Items.Count - 1;
                            for (int num7 = num5; num7 <= num6; num7++)
                            {
                                Moudle_Function.ObjRK.SetValue((num7 + 2).ToString(), ListViewName.Items[num7].SubItems[1].Text);
                                Application.DoEvents();
                            }
                        }
                        else
                        {
                            // When the program is already in the list, rows are numbered from "1"
                            // in list order with nothing added.
                            int num8 = 0;
                            int num9 = ListViewName.Items.Count - 1;
                            for (int num10 = num8; num10 <= num9; num10++)
                            {
                                Moudle_Function.ObjRK.SetValue((num10 + 1).ToString(), ListViewName.Items[num10].SubItems[1].Text);
                                Application.DoEvents();
                            }
                        }
                        // Reopens the parent Explorer key for writing, replacing the RestrictRun
                        // subkey in ObjRK. An int passed to SetValue is stored as a DWORD.
                        Moudle_Function.ObjRK = Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer", true);
                        Moudle_Function.ObjRK.SetValue("RestrictRun", 1);
                    }
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }

            /// <summary>
            /// Called with "TEMP" or "TMP" to read the per-user value from HKCU\Environment,
            /// passing "" as the helper's default.
            /// </summary>
            private string GetTempFolder(string ValueName)
            {
                return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Environment", ValueName, "");
            }

            /// <summary>
            /// The value is written as an expandable string, so %...% references in the target path
            /// stay unexpanded in the registry. CreateSubKey creates the Environment key if it is
            /// missing.
            /// </summary>
            private void SetTempFolder(string ValueName, string value)
            {
                try
                {
                    Registry.CurrentUser.CreateSubKey("Environment").SetValue(ValueName, value, RegistryValueKind.ExpandString);
                }
                catch (Exception ex)
                {
                    ProjectData.SetProjectError(ex);
                    ProjectData.ClearProjectError();
                }
            }


            /// <summary>
            /// Each table key has the form Name;GUID;Flag. Split on ';', part [0] is the fallback
            /// name, [1] is parsed as the folder GUID, and [2] is the recommend flag passed to
            /// AddItem. The row columns are display name, current path, GUID and default path.
            /// </summary>
            public void GetKnownFolders(ListView ListViewName, ImageList ImageListName)
            {
                checked
                {
                    string[] array = new string[]
				{
					null,
					null,
					null,
					null
				};
                    try
                    {
                        Hashtable hashtable = this.AddKnownFolderPaths();
                        IDictionaryEnumerator enumerator = hashtable.GetEnumerator();
                        // Hashtable enumeration order is not defined, so the known-folder rows do
                        // not follow the order of the table.
                        while (enumerator.MoveNext())
                        {
                            object current = enumerator.Current;
                            // A null Current falls back to an empty entry. Its null Key throws on
                            // ToString, and the inner catch skips that entry.
                            DictionaryEntry dictionaryEntry = (current != null) ? ((DictionaryEntry)current) : default(DictionaryEntry);
                            // Each entry has its own try, so one folder that fails to resolve does
                            // not stop the rest from being listed.
                            try
                            {
                                array[2] = dictionaryEntry.Key.ToString().Split(new char[]
							{
								';'
							})[1];
                                Guid guid = new Guid(array[2]);
                                KnownFolder knownFolder = KnownFolderManager.GetKnownFolder(guid);
                                array[1] = knownFolder.Path;
                                // Folders that report an empty path are left out of the list
                                // entirely.
                                bool flag = Operators.CompareString(array[1], "", false) != 0;
                                if (flag)
                                {
                                    KnownFolderDefinition definition = knownFolder.GetDefinition();
                                    string strResStr = definition.FriendlyLocalizedName;
                                    // The display name is chosen in order: the localized friendly
                                    // name, then the last segment of the path, then part [0] of
                                    // the table key. For example, an empty friendly name with path
                                    // C:\Users\<user>\Music gives "Music".
                                    bool flag2 = Operators.CompareString(strResStr, "", false) != 0;
                                    if (flag2)
                                    {
                                        array[0] = strResStr;
                                    }
                                    else
                                    {
                                        strResStr = Path.GetFileName(array[1]);
                                        bool flag3 = Operators.CompareString(strResStr, "", false) != 0;
                                        if (flag3)
                                        {
                                            array[0] = strResStr;
                                        }
                                        else
                                        {
                                            array[0] = dictionaryEntry.Key.ToString().Split(new char[]
										{
											';'
										})[0];
                                        }
                                    }
                                    array[3] = dictionaryEntry.Value.ToString();
                                    ListViewItem ObjLVI = new ListViewItem(array);
                                    this.AddItem(ListViewName, ObjLVI, array[1], array[3], dictionaryEntry.Key.ToString().Split(new char[]
								{
									';'
								})[2], ImageListName, "");
                                }
                            }
                            catch (Exception ex)
                            {
                                ProjectData.SetProjectError(ex);
                                ProjectData.ClearProjectError();
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                    // TEMP and TMP are added after the known folders, with an empty GUID column
                    // and "True" as the recommend flag. Their Tag is set to the variable name,
                    // which is how ChangeKnownFolderToNewPath tells them apart from GUID rows.
                    try
                    {
                        array[0] = "TEMP";
                        array[1] = this.GetTempFolder(array[0]);
                        array[2] = "";
                        array[3] = DefaultTempLocation;
                        ListViewItem obj = new ListViewItem(array);
                        this.AddItem(ListViewName, obj, array[1], array[3], "True", ImageListName, array[0]);
                        array[0] = "TMP";
                        array[1] = this.GetTempFolder(array[0]);
                        array[2] = "";
                        array[3] = DefaultTempLocation;
                        ListViewItem obj2 = new ListViewItem(array);
                        this.AddItem(ListViewName, obj2, array[1], array[3], "True", ImageListName, array[0]);
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                }
            }

            /// <summary>
            /// Builds the fixed table of folders to list. Each value is the default location
            /// written with environment-variable references, which AddItem expands before
            /// comparing. Keys must be unique: a duplicate Add throws, the catch keeps the entries
            /// added so far, and the rest are lost.
            /// </summary>
            private Hashtable AddKnownFolderPaths()
            {
                checked
                {
                    Hashtable result = new Hashtable();
                    try
                    {
                        Hashtable hashtable = result;
                        // The third key part is compared to "True" case-sensitively in AddItem.
                        // Only the capitalised "True" counts, and "false" and "False" behave the
                        // same.
                        hashtable.Add("Libraries;" + KnownFolderIdentifier.Libraries.ToString() + ";false", "%APPDATA%\\Microsoft\\Windows\\Libraries");
                        hashtable.Add("Administrative Tools;" + KnownFolderIdentifier.AdminTools.ToString() + ";False", "%APPDATA%\\Microsoft\\Windows\\Start Menu\\Programs\\Administrative Tools");
                        hashtable.Add("Network Shortcuts;" + KnownFolderIdentifier.NetHood.ToString() + ";false", "%APPDATA%\\Microsoft\\Windows\\Network Shortcuts");
                        hashtable.Add("Recent Items;" + KnownFolderIdentifier.Recent.ToString() + ";false", "%APPDATA%\\Microsoft\\Windows\\Recent");
                        hashtable.Add("SendTo;" + KnownFolderIdentifier.SendTo.ToString() + ";false", "%APPDATA%\\Microsoft\\Windows\\SendTo");
                        hashtable.Add("Start Menu;" + KnownFolderIdentifier.StartMenu.ToString() + ";false", "%APPDATA%\\Microsoft\\Windows\\Start Menu");
                        hashtable.Add("Startup;" + KnownFolderIdentifier.Startup.ToString() + ";false", "%APPDATA%\\Microsoft\\Windows\\Start Menu\\Programs\\StartUp");
                        hashtable.Add("Templates;" + KnownFolderIdentifier.Templates.ToString() + ";false", "%APPDATA%\\Microsoft\\Windows\\Templates");
                        hashtable.Add("User Pinned;" + KnownFolderIdentifier.UserPinned.ToString() + ";false", "%APPDATA%\\Microsoft\\Internet Explorer\\Quick Launch\\User Pinned");
                        hashtable.Add("Printer Shortcuts;" + KnownFolderIdentifier.PrintHood.ToString() + ";false", "%APPDATA%\\Microsoft\\Windows\\Printer Shortcuts");

                        hashtable.Add("LocalAppData;" + KnownFolderIdentifier.LocalAppData.ToString() + ";false", "%LOCALAPPDATA%");
                        hashtable.Add("Ringtones;" + KnownFolderIdentifier.Ringtones.ToString() + ";false", "%LOCALAPPDATA%\\Microsoft\\Windows\\Ringtones");
                        hashtable.Add("History;" + KnownFolderIdentifier.History.ToString() + ";false", "%LOCALAPPDATA%\\Microsoft\\Windows\\History");
                        hashtable.Add("Temporary Burn Folder;" + KnownFolderIdentifier.CDBurning.ToString() + ";False", "%LOCALAPPDATA%\\Microsoft\\Windows\\Burn\\Burn1");

                        hashtable.Add("Documents;" + KnownFolderIdentifier.Documents.ToString() + ";True", "%USERPROFILE%\\Documents");
                        hashtable.Add("Videos;" + KnownFolderIdentifier.Videos.ToString() + ";True", "%USERPROFILE%\\Videos");
                        hashtable.Add("Music;" + KnownFolderIdentifier.Music.ToString() + ";True", "%USERPROFILE%\\Music");
                        hashtable.Add("Pictures;" + KnownFolderIdentifier.Pictures.ToString() + ";True", "%USERPROFILE%\\Pictures");
                        hashtable.Add("Searches;" + KnownFolderIdentifier.SavedSearches.ToString() + ";false", "%USERPROFILE%\\Searches");

                        hashtable.Add("Downloads;" + KnownFolderIdentifier.Downloads.ToString() + ";True", "%USERPROFILE%\\Downloads");

                        hashtable.Add("Favorites;" + KnownFolderIdentifier.Favorites.ToString() + ";True", "%USERPROFILE%\\Favorites");
                        hashtable.Add("Links;" + KnownFolderIdentifier.Links.ToString() + ";false", "%USERPROFILE%\\Links");
                        hashtable.Add("Contacts;" + KnownFolderIdentifier.Contacts.ToString() + ";True", "%USERPROFILE%\\Contacts");
                        hashtable.Add("Saved Games;" + KnownFolderIdentifier.SavedGames.ToString() + ";false", "%USERPROFILE%\\Saved Games");
                        hashtable.Add("Desktop;" + KnownFolderIdentifier.Desktop.ToString() + ";False", "%USERPROFILE%\\Desktop");

                        hashtable.Add("Temporary Internet Files;" + KnownFolderIdentifier.InternetCache.ToString() + ";True", "%LOCALAPPDATA%\\Microsoft\\Windows\\Temporary Internet Files");
                        hashtable.Add("Cookies;" + KnownFolderIdentifier.Cookies.ToString() + ";False", "%APPDATA%\\Microsoft\\Windows\\Cookies");
                        hashtable.Add("Fonts;" + KnownFolderIdentifier.Fonts.ToString() + ";false", "%windir%\\Fonts");

                        hashtable.Add("Program Files;" + KnownFolderIdentifier.ProgramFiles.ToString() + ";false", "%ProgramFiles%");
                        // This only clears the local alias; result still refers to the filled
                        // table that is returned.
                        hashtable = null;
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                    return result;
                }
            }

            /// <summary>
            /// Adds one row with its icon and colour. There is no try here, so an exception such as
            /// a null FolderPath goes to the caller's catch and the row is not added.
            /// </summary>
            private void AddItem(ListView ListViewName, ListViewItem ObjLVI, string FolderPath, string DefaultFolderPath, string RecommendChanged, ImageList ImageListName, string TagValue = "")
            {
                checked
                {
                    // Known folders pass "", so their Tag stays null. That null is what routes
                    // them to the GUID branch of ChangeKnownFolderToNewPath.
                    bool flag = Operators.CompareString(TagValue, "", false) != 0;
                    if (flag)
                    {
                        ObjLVI.Tag = TagValue;
                    }
                    Icon folderIconByDPI = MyClsIcon.GetFolderIconByDPI(FolderPath);
                    // When no icon comes back, nothing is added to the image list and the row
                    // keeps its default ImageIndex.
                    bool flag2 = folderIconByDPI != null;
                    if (flag2)
                    {
                        ImageListName.Images.Add(folderIconByDPI);
                        ObjLVI.ImageIndex = ImageListName.Images.Count - 1;
                    }
                    // Only the default side is expanded, and both sides are lower-cased, so the
                    // comparison ignores case. A moved folder turns green. For example, Documents
                    // at C:\Users\<user>\Documents with %USERPROFILE% expanding to C:\Users\<user>
                    // counts as unchanged. A FolderPath that still contains %...% references never
                    // matches.
                    bool flag3 = Operators.CompareString(FolderPath.ToLower(), Environment.ExpandEnvironmentVariables(DefaultFolderPath).ToLower(), false) != 0;
                    if (flag3)
                    {
                        ObjLVI.ForeColor = Color.Green;
                    }
                    else
                    {
                        // An unchanged folder is marked red only when its flag is exactly "True".
                        // Otherwise it keeps the default colour.
                        bool flag4 = Operators.CompareString(RecommendChanged, "True", false) == 0;
                        if (flag4)
                        {
                            ObjLVI.ForeColor = Color.Red;
                        }
                    }
                    ListViewName.Items.Add(ObjLVI);
                }
            }

            /// <summary>
            /// Moves a folder's setting to TargetPath, then optionally copies or moves its
            /// contents. The result reports only whether the setting changed; the copy or move step
            /// never affects it.
            /// </summary>
            public bool ChangeKnownFolderToNewPath(MyClsSysSecurity.EnumCopyMoveDoNothing CopyMoveDoNothing, string GUID, string OriginalPath, string TargetPath, object TagValue)
            {
                checked
                {
                    bool result = false;
                    bool result2;
                    try
                    {
                        // A non-null Tag marks a TEMP/TMP row, and only those two exact names
                        // change a setting. Any other non-null tag changes nothing, leaves result
                        // false, and still reaches the copy/move step below.
                        if (TagValue != null)
                        {
                            if (Operators.CompareString(TagValue.ToString(), "TEMP", false) == 0 || Operators.CompareString(TagValue.ToString(), "TMP", false) == 0)
                            {
                                this.SetTempFolder(TagValue.ToString(), TargetPath);
                                result = true;
                            }
                        }
                        else
                        {
                            try
                            {
                                // A GUID string that cannot be parsed, or a SetPath call that
                                // fails, returns false at once. The file transfer below is skipped
                                // in that case.
                                Guid guid = new Guid(GUID);
                                KnownFolderManager.GetKnownFolder(guid).SetPath(TargetPath, KnownFolderRetrievalOptions.DontUnexpand);
                                result = true;
                            }
                            catch (Exception ex)
                            {
                                ProjectData.SetProjectError(ex);
                                result2 = false;
                                ProjectData.ClearProjectError();
                                return result2;
                            }
                        }
                        try
                        {
                            // Files are transferred only when both folders already exist, so
                            // TargetPath has to be created beforehand. Any error here is swallowed
                            // and result is left as it was.
                            if (CopyMoveDoNothing != MyClsSysSecurity.EnumCopyMoveDoNothing.DoNothing && Directory.Exists(OriginalPath) && Directory.Exists(TargetPath))
                            {
                                if (CopyMoveDoNothing == MyClsSysSecurity.EnumCopyMoveDoNothing.Copy)
                                {
                                    FileOperate.ShellCopy(OriginalPath, TargetPath, true, false);
                                }
                                else
                                {
                                    if (CopyMoveDoNothing == MyClsSysSecurity.EnumCopyMoveDoNothing.Move)
                                    {
                                        FileOperate.ShellMove(OriginalPath, TargetPath, true, false);
                                    }
                                }
                            }
                        }
                        catch (Exception ex)
                        {
                            ProjectData.SetProjectError(ex);
                            ProjectData.ClearProjectError();
                        }
                    }
                    catch (Exception ex)
                    {
                        ProjectData.SetProjectError(ex);
                        ProjectData.ClearProjectError();
                    }
                    return result;
                }
            }

            /// <summary>
            /// Policy flag in the HKCU Explorer policies key, read and written through the same
            /// MyClsBlnREG_DWORD pairing as the other flags.
            /// </summary>
            public bool DisablePersonalDirChange
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer", "DisablePersonalDirChange");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\\Microsoft\\Windows\\CurrentVersion\\Policies\\Explorer", "DisablePersonalDirChange", value);
                }
            }
            /// <summary>
            /// Chosen by the caller of ChangeKnownFolderToNewPath. Copy and Move transfer folder
            /// contents; DoNothing changes only the setting.
            /// </summary>
            public enum EnumCopyMoveDoNothing
            {
                Copy,
                Move,
                DoNothing
            }

            /// <summary>
            /// One bit per drive letter, from A as bit 0 (value 1) to Z as bit 25 (value 33554432).
            /// Drives combine with OR; for example, DriveC | DriveD = 4 + 8 = 12.
            /// </summary>
            [Flags]
            public enum EnumNoDrivesOrNoViewOnDrive
            {
                DriveA = 1,
                DriveB = 2,
                DriveC = 4,
                DriveD = 8,
                DriveE = 16,
                DriveF = 32,
                DriveG = 64,
                DriveH = 128,
                DriveI = 256,
                DriveJ = 512,
                DriveK = 1024,
                DriveL = 2048,
                DriveM = 4096,
                DriveN = 8192,
                DriveO = 16384,
                DriveP = 32768,
                DriveQ = 65536,
                DriveR = 131072,
                DriveS = 262144,
                DriveT = 524288,
                DriveU = 1048576,
                DriveV = 2097152,
                DriveW = 4194304,
                DriveX = 8388608,
                DriveY = 16777216,
                DriveZ = 33554432
            }
        }

        public partial class MyClsNet
        {
            /// <summary>
            /// Reads and writes the MTU value directly under the Tcpip Interfaces key itself, not
            /// under any per-adapter subkey beneath it.
            /// </summary>
            public int MTU
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\\CurrentControlSet\\Services\\Tcpip\\Parameters\\Interfaces", "MTU", 1500);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, "SYSTEM\\CurrentControlSet\\Services\\Tcpip\\Parameters\\Interfaces", "MTU", value, -2);
                }
            }
        }
    }
}
