using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;
using System.Diagnostics;
using System.Threading;
using System.Management;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using W7MPCL;

namespace Windows7Manager
{
    [Microsoft.VisualBasic.CompilerServices.StandardModule()]
    internal sealed class BootModule
    {
        public static BootModule.Boot objBoot = new BootModule.Boot();
        public class Boot
        {
            // bcdedit Hali
            private string BcdeditFile;
            /// <summary>
            /// Defaults to 30 until ReadContentFromBcdEdit finds a timeout line in the {bootmgr}
            /// block.
            /// </summary>
            public int Timeout;
            /// <summary>
            /// Upper bound in milliseconds for each bcdedit call. When it runs out, the call
            /// returns without knowing whether bcdedit finished.
            /// </summary>
            private const int ProcessWaitMS = 10000;
            public Boot()
            {
                // Uses the full path in the system directory so the tool is not looked up through
                // PATH.
                BcdeditFile = Environment.SystemDirectory + "\\bcdedit.exe";
                Timeout = 30;
            }
            //    bcdedit asosidagi barcha
            // operaciya tizilmasini ListViewning ichiga o'qib olish
            public void ReadContentFromBcdEdit(ListView ListViewName)
            {
                string[] ListViewItemInput = new string[4];
                string _Defaults = "";
                int tt = 0;
                string devicepath = "";
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.RedirectStandardOutput = true;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    oComp.Start();
                    StreamReader myStreamReader = oComp.StandardOutput;
                    while (!myStreamReader.EndOfStream)
                    {
                        string Inputs = myStreamReader.ReadLine();
                        if (Inputs.Contains("----"))
                        {
                            //Keyingi line Bcdedit chiqarilgan datalardir
                            Inputs = myStreamReader.ReadLine();
                            //Bootmgr bilan defaultni ajratib olish
                            if (Inputs.Contains("{bootmgr}"))
                            {
                                // The {bootmgr} block holds only the default identifier and the
                                // menu timeout. It adds no row, and its values must be read before
                                // any entry is compared against _Defaults.
                                while (!string.IsNullOrEmpty(Inputs))
                                {
                                    if (Inputs.StartsWith("default"))
                                        _Defaults = Strings.Trim(Inputs.Remove(0, 7));
                                    else
                                    if (Inputs.StartsWith("timeout"))
                                        Timeout = Conversions.ToInteger(Strings.Trim(Inputs.Remove(0, 7)));
                                    Inputs = myStreamReader.ReadLine();
                                }
                                // Skips the row-building code so the boot manager never appears as
                                // a list item.
                                continue;
                            }
                            while (!string.IsNullOrEmpty(Inputs))
                            {
                                // The first line of each block is the header line; everything from
                                // its first '{' onward becomes the entry identifier. A header with
                                // no '{' throws, and the outer catch then ends the whole read
                                // silently.
                                if (tt == 0)
                                    ListViewItemInput[3] = Strings.Trim("{" + Inputs.Split(new[] { '{' })[1]);
                                else
                                {
                                    if (Inputs.StartsWith("description"))
                                        ListViewItemInput[0] = Strings.Trim(Inputs.Remove(0, 11));
                                    else
                                    if (Inputs.StartsWith("device"))
                                        ListViewItemInput[1] = Strings.Trim(Inputs.Remove(0, 6)).Replace("partition=", "");
                                    else
                                    if (Inputs.StartsWith("path"))
                                        devicepath = Strings.Trim(Inputs.Remove(0, 4));
                                }
                                checked { tt++; }
                                Inputs = myStreamReader.ReadLine();
                            }
                            // The device and path are joined with no separator. For example, a
                            // device "C:" and a path "\Windows\system32\winload.exe" show as
                            // "C:\Windows\system32\winload.exe". Entries with no path line show
                            // only the device.
                            ListViewItemInput[1] = ListViewItemInput[1] + devicepath;
                            ListViewItemInput[2] = "";
                            // Veriable adding
                            ListViewItem ooo = new ListViewItem(ListViewItemInput);
                            ListViewName.Items.Add(ooo);
                            // An entry is marked Default Boot only if its identifier text matches
                            // the default from the {bootmgr} block exactly and case-sensitively.
                            // If bcdedit prints the default as an alias rather than the identifier
                            // the entry uses, no row is checked.
                            if (Operators.CompareString(ListViewItemInput[3], _Defaults, false) == 0)
                            {
                                ooo.Checked = true;
                                ooo.SubItems[2].Text = "Default Boot";
                                ooo.Tag = "DefaultBoot";
                            }
                            else
                            {
                                ooo.SubItems[2].Text = "Other Boot";
                                ooo.Tag = "OthertBoot";
                            }
                            // Resets the per-block state so the next block's first line is treated
                            // as a header again, and an entry without a path line shows only its
                            // device.
                            tt = 0;
                            ListViewItemInput[0] = "";
                            ListViewItemInput[1] = "";
                            ListViewItemInput[2] = "";
                            ListViewItemInput[3] = "";
                            devicepath = "";
                        }
                    }
                    // The reader is closed only after the output has been read to the end, so
                    // bcdedit is never blocked on a full pipe.
                    myStreamReader.Close();
                    oComp.Close();
                }
                catch (Exception ex)
                {
                }
            }
            private static string StripQuotes(string value)
            {
                // A null value becomes an empty string, so callers can pass null safely.
                return (value ?? "").Replace("\"", "");
            }
            //    Description saqlash
            public void SetDescription(string ID, string Description)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    // Quotes are removed so that a caption cannot close the quoted argument early
                    // and add extra bcdedit switches. The other identifier and partition arguments
                    // are passed unquoted as given.
                    oComp.StartInfo.Arguments = "/set " + ID + " description \"" + StripQuotes(Description) + "\"";
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                }
                catch (Exception ex)
                {
                    throw;
                }
            }
            //    Default bootni saqlash
            public void SetDefault(string ID)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    oComp.StartInfo.Arguments = "/default " + ID;
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                }
                catch (Exception ex)
                {
                    throw;
                }
            }
            //    Boot tizilma tartibini saqlash
            public void SetDisplayOrder(string IDOrder)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    oComp.StartInfo.Arguments = "/displayorder " + IDOrder;
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                }
                catch (Exception ex)
                {
                    throw;
                }
            }
            //      boot entry ochirish
            public void Delete(string ID)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    oComp.StartInfo.Arguments = "/delete " + ID;
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                }
                catch (Exception ex)
                {
                    throw;
                }
            }
            //      Boot menyu vaqti
            public void SetTimeout(int intTimeout)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    // Passes the value as given, with no range check. bcdedit itself rejects
                    // values it does not accept, and that rejection goes unreported.
                    oComp.StartInfo.Arguments = "/timeout " + Conversions.ToString(intTimeout);
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                }
                catch (Exception ex)
                {
                    throw;
                }
            }
            //      Oc ning joylashuvini o'rnatish
            public void SetPartition(string ID, string Partition)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    oComp.StartInfo.Arguments = "/set " + ID + " device partition=" + Partition;
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                }
                catch (Exception ex)
                {
                    throw;
                }
            }
            // Windows xp uchun entry qo'shish
            public void CreateXPEntry(string Caption, string PartitionWithColon)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    //ntldr yaratish
                    oComp.StartInfo.Arguments = "/create {ntldr} -d \"" + StripQuotes(Caption) + "\"";
                    // Each step waits at most ProcessWaitMS. If a step runs longer, the next Start
                    // can overlap it on the same Process object.
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                    //devicepath belgilash
                    oComp.StartInfo.Arguments = "/set {ntldr} device partition=" + PartitionWithColon;
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                    //bootpathni belgilash
                    oComp.StartInfo.Arguments = "/set {ntldr} path \\ntldr";
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                    //ntldr ni joylashuvini belgilash
                    oComp.StartInfo.Arguments = "/displayorder {ntldr} /addlast";
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }
            // Vista paytidan entry qo'shish
            public void CreateVistaEntry(string Caption, string PartitionWithColon)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.RedirectStandardOutput = true;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    oComp.StartInfo.Arguments = "/create /d \"" + StripQuotes(Caption) + "\" -application osloader";
                    oComp.Start();
                    // Waits with no limit, unlike the other calls, because the identifier has to
                    // be read from this output before any /set can run. The output is small, so
                    // reading it after exit does not fill the pipe.
                    oComp.WaitForExit();
                    StreamReader myStreamReader = oComp.StandardOutput;
                    string Identifikator = "";
                    while (!myStreamReader.EndOfStream)
                    {
                        string Inputs = myStreamReader.ReadLine();
                        if (Inputs.Contains("{") && Inputs.Contains("}"))
                        {
                            // Keeps the last braced token printed by /create as the new entry's
                            // identifier. For example, "The entry {abc} was successfully created."
                            // yields "{abc}". If no braces appear, nothing else is set and the new
                            // entry stays half-configured.
                            Identifikator = "{" + Inputs.Split(new[] { '{' })[1].Split(new[] { '}' })[0] + "}";
                        }
                    }
                    if (Identifikator != "")
                    {
                        //OSDEVICE belgilash 
                        oComp.StartInfo.Arguments = "/set " + Identifikator + " device partition=" + PartitionWithColon;
                        oComp.Start();
                        oComp.WaitForExit(ProcessWaitMS);
                        //BootPath 
                        if (!W7MPCL.DetectHardwares.BIOSIsUEFI())
                        {
                            oComp.StartInfo.Arguments = "/set " + Identifikator + " path \\windows\\system32\\winload.exe";
                        }
                        else
                        {
                            oComp.StartInfo.Arguments = "/set " + Identifikator + " path \\windows\\system32\\winload.efi";
                        }
                        oComp.Start();
                        oComp.WaitForExit(ProcessWaitMS);
                        //Windows joylashuvi
                        oComp.StartInfo.Arguments = "/set " + Identifikator + " osdevice partition=" + PartitionWithColon;
                        oComp.Start();
                        oComp.WaitForExit(ProcessWaitMS);
                        //Windows papkasini joylashuvi
                        oComp.StartInfo.Arguments = "/set " + Identifikator + " systemroot \\windows";
                        oComp.Start();
                        oComp.WaitForExit(ProcessWaitMS);
                        //Boot Menuga qo'shish
                        oComp.StartInfo.Arguments = "/displayorder " + Identifikator + " /addlast";
                        oComp.Start();
                        oComp.WaitForExit(ProcessWaitMS);
                    }
                }
                catch (Exception ex)
                {
                    MessageBox.Show(ex.Message);
                }
            }
            //	diskni VolumeLabelini olish
            public string GetVolumeLabel(string Partition)
            {
                try
                {
                    DriveInfo[] dinfo = DriveInfo.GetDrives();
                    // The Partition value is compared with drive root names without case, so "C:"
                    // matches "c:\". It returns an empty string when no drive matches.
                    for (int i = 0, loopTo = dinfo.Length - 1; i <= loopTo; i++)
                    {
                        if ((Partition.ToLower() + "\\") == dinfo[i].Name.ToLower())
                        {
                            return dinfo[i].VolumeLabel.ToString();
                        }
                        // Keeps the form responsive while drives are read, because some drives can
                        // be slow to report.
                        Application.DoEvents();
                    }
                }
                catch (Exception ex)
                {
                }
                return "";
            }
            //  Bcdeditni Backup qilish
            public bool BackupBoot(string BackupFileName)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    oComp.StartInfo.Arguments = "/export \"" + BackupFileName + "\"";
                    oComp.Start();
                    oComp.WaitForExit(ProcessWaitMS);
                    // Success means the file exists after the wait. A file that was already there
                    // before the export also counts as success.
                    return (System.IO.File.Exists(BackupFileName)) ? true : false;
                }
                catch (Exception ex)
                {
                }
                return false;
            }
            //  Bcdeditni Restore qilish
            public bool RestoreBoot(string BackupFileName)
            {
                try
                {
                    Process oComp = new Process();
                    oComp.StartInfo.UseShellExecute = false;
                    oComp.StartInfo.CreateNoWindow = true;
                    oComp.StartInfo.FileName = BcdeditFile;
                    oComp.StartInfo.Arguments = "/import \"" + BackupFileName + "\"";
                    oComp.Start();
                    bool exited = oComp.WaitForExit(ProcessWaitMS);
                    // Returns true only when the import finished within the wait and bcdedit
                    // reported success.
                    return exited && oComp.ExitCode == 0;
                }
                catch (Exception ex)
                {
                }
                return false;
            }
        }
    }
}
