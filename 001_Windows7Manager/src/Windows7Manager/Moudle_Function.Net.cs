/*
 * Exposes Windows networking, remote desktop, file sharing, Windows Live Messenger and Windows
 * Mail settings as read/write properties, each tied to one registry value or key, or, for
 * auto-tuning, to netsh. Integer settings go through MyClsREG_DWORD and on/off settings through
 * MyClsBlnREG_DWORD; the remaining properties open keys themselves, several of them through the
 * ObjRK field, which each one reassigns before use. Exceptions are swallowed almost everywhere, so
 * a failed read gives false and a failed write changes nothing without telling the caller.
 * Properties are independent, with no required call order, though several choose between the
 * native and Wow6432Node paths by the result of Detect_x86orx64.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.Win32;
using W7MPCL;
using DevComponents.DotNetBar;
using Windows7Manager.My;

namespace Windows7Manager
{
    internal static partial class Moudle_Function
    {
        public partial class MyClsNet
        {
            /// <summary>
            /// Getter and setter go through the same helper with the same hive, path and value
            /// name, so a value written here is read back from the same place; 32 is what the
            /// getter passes as its last argument.
            /// </summary>
            public int DefaultTTL
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DefaultTTL", 32);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DefaultTTL", value, -2);
                }
            }

            /// <summary>
            /// This one key sits under VxD\MSTCP instead of Tcpip\Parameters; both accessors use
            /// that same path.
            /// </summary>
            public int NameSrvQueryTimeout
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, @"System\CurrentControlSet\Services\VxD\MSTCP", "NameSrvQueryTimeout", 0);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, @"System\CurrentControlSet\Services\VxD\MSTCP", "NameSrvQueryTimeout", value, -2);
                }
            }

            /// <summary>
            /// Each on/off TCP/IP property below reads with RegIsSeted and writes with SetRegValue
            /// on one value name, so both sides always agree on where the setting lives.
            /// </summary>
            public bool EnablePMTUDiscovery
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUDiscovery");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUDiscovery", value);
                }
            }

            public bool EnablePMTUBHDetect
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUBHDetect");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnablePMTUBHDetect", value);
                }
            }

            public bool SackOpts
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "SackOpts");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "SackOpts", value);
                }
            }

            /// <summary>
            /// Opens the key itself instead of using the boolean helper, because the setting counts
            /// as on only when the stored value is exactly 3.
            /// </summary>
            public bool Tcp1323Opts
            {
                get
                {
                    try
                    {
                        ObjRK = Registry.LocalMachine.OpenSubKey(@"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters");
                        // Converting through ToString means a DWORD 3 and a string "3" both match,
                        // while 1 or 2 read as off; a missing key or value raises inside the try
                        // and falls through to false.
                        if (ObjRK.GetValue("Tcp1323Opts").ToString() == "3")
                        {
                            return true;
                        }

                    }
                    catch (Exception ex)
                    {
                    }

                    // Reached on any value other than 3 and on any exception, so off is also the
                    // answer for "could not read".
                    return false;
                }
                set
                {
                    try
                    {
                        // CreateSubKey opens the key for writing and creates it if missing;
                        // passing an int makes SetValue store a DWORD, 3 for on and 0 for off.
                        ObjRK = Registry.LocalMachine.CreateSubKey(@"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters");
                        if (value == true)
                        {
                            ObjRK.SetValue("Tcp1323Opts", 3);
                        }
                        else
                        {
                            ObjRK.SetValue("Tcp1323Opts", 0);
                        }
                    }
                    catch (Exception ex)
                    {

                    }
                }
            }

            /// <summary>
            /// The state is read by parsing netsh output, not the registry, because the live TCP
            /// global setting is what decides on or off.
            /// </summary>
            public bool DisableAutoTuning
            {
                get
                {
                    try
                    {
                        // The process runs hidden with no shell so its standard output can be read
                        // line by line from the redirected stream.
                        Process p = new Process();
                        p.StartInfo.UseShellExecute = false;
                        p.StartInfo.RedirectStandardOutput = true;
                        p.StartInfo.CreateNoWindow = true;
                        p.StartInfo.FileName = System.Environment.SystemDirectory.ToString() + @"\netsh.exe";
                        p.StartInfo.Arguments = "interface tcp show global";
                        p.Start();
                        StreamReader sr = p.StandardOutput;
                        string ss;
                        // Scans until the dashed separator line; if none appears before the stream
                        // ends, the loop exits and the getter returns false.
                        while (!sr.EndOfStream)
                        {
                            ss = sr.ReadLine();
                            if (ss.Contains("----"))
                            {
                                // Skips forward so that ss holds the fifth line after the
                                // separator; the check below relies on the auto-tuning setting
                                // sitting on that exact line.
                                ss = sr.ReadLine();
                                ss = sr.ReadLine();
                                ss = sr.ReadLine();
                                ss = sr.ReadLine();
                                ss = sr.ReadLine();
                                // The part after the first colon is trimmed and lowercased, so a
                                // line such as "Level : Disabled" gives "disabled" and returns
                                // true; a line with no colon throws IndexOutOfRange, which the
                                // catch turns into false.
                                if (Strings.Trim(ss.Split(':')[1]).ToLower() == "disabled")
                                {
                                    return true;
                                }

                                // Only the first separator is used, whatever the result of the
                                // check.
                                break;
                            }
                        }

                        sr.Close();
                        p.Close();
                    }
                    catch (Exception ex)
                    {
                    }

                    // Also reached when netsh cannot be started or its output has any other shape.
                    return false;
                }
                // NoOptimization keeps the JIT from optimizing this setter.
                [MethodImpl(MethodImplOptions.NoOptimization)]
                set
                {
                    try
                    {
                        if (value == true)
                        {
                            // Shell waits up to 5000 ms for netsh with its window hidden; a
                            // timeout does not throw, so the registry write below still happens.
                            Interaction.Shell("netsh int tcp set global autotuninglevel=disable", AppWinStyle.Hide, true, 5000);
                        }
                        else
                        {
                            Interaction.Shell("netsh int tcp set global autotuninglevel=normal", AppWinStyle.Hide, true, 5000);
                        }

                        // Records the chosen value under the application's own HKCU key built from
                        // its company name and title; the getter above never reads this value, it
                        // asks netsh again.
                        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\" + MyProject.Application.Info.CompanyName + @"\" + MyProject.Application.Info.Title, "DisableAutoTuning", value);
                    }
                    catch (Exception ex)
                    {
                    }
                }
            }

            /// <summary>
            /// The same number, 10, is passed to both the reader and the writer here, unlike the -2
            /// the TCP/IP setters pass.
            /// </summary>
            public int NetworkThrottlingIndex
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, @"SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile", "NetworkThrottlingIndex", 10);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Microsoft\Windows NT\CurrentVersion\Multimedia\SystemProfile", "NetworkThrottlingIndex", value, 10);
                }
            }

            /// <summary>
            /// Same pattern as NetworkThrottlingIndex, with 20 passed to both accessors of this
            /// policy value.
            /// </summary>
            public int NonBestEffortLimit
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows\Psched", "NonBestEffortLimit", 20);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows\Psched", "NonBestEffortLimit", value, 20);
                }
            }

            /// <summary>
            /// Uses the helper overload with an extra true argument; DisableTaskOffload,
            /// fDenyTSConnections and two mail settings use the same overload for reading and
            /// writing.
            /// </summary>
            public bool DisableTaskOffload
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, true, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DisableTaskOffload");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, true, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "DisableTaskOffload", value);
                }
            }

            public bool EnableConnectionRateLimiting
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnableConnectionRateLimiting");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\Tcpip\Parameters", "EnableConnectionRateLimiting", value);
                }
            }

            /// <summary>
            /// Reads and writes the value named Hidden under the LanmanServer parameters key.
            /// </summary>
            public bool HiddenServerName
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\LanmanServer\Parameters", "Hidden");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\LanmanServer\Parameters", "Hidden", value);
                }
            }

            public bool NoEntireNetwork
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Network", "NoEntireNetwork");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Network", "NoEntireNetwork", value);
                }
            }

            public bool NoNetCrawling
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "NoNetCrawling");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "NoNetCrawling", value);
                }
            }

            /// <summary>
            /// Reads and writes under ControlSet001, not CurrentControlSet like the TCP/IP
            /// settings.
            /// </summary>
            public bool fDenyTSConnections
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, true, @"SYSTEM\ControlSet001\Control\Terminal Server", "fDenyTSConnections");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, true, @"SYSTEM\ControlSet001\Control\Terminal Server", "fDenyTSConnections", value);
                }
            }

            public bool DisableHomeGroup
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows\HomeGroup", "DisableHomeGroup");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows\HomeGroup", "DisableHomeGroup", value);
                }
            }

            public bool NoActiveProbe
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows\NetworkConnectivityStatusIndicator", "NoActiveProbe");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows\NetworkConnectivityStatusIndicator", "NoActiveProbe", value);
                }
            }

            /// <summary>
            /// The registry stores this interval in seconds, but the property shows and accepts
            /// whole days.
            /// </summary>
            public int SpecialPollInterval
            {
                get
                {
                    // When the value is missing the getter passes 604800 seconds, which the lines
                    // below turn into 7 days.
                    int ret = MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\W32Time\TimeProviders\NtpClient", "SpecialPollInterval", 604800);

                    try
                    {
                        // Divides by 86400 and rounds; Math.Round rounds halves to even, so 129600
                        // seconds (1.5 days) gives 2 and 216000 seconds (2.5 days) also gives 2.
                        ret = (int)Math.Round(ret / 24d / 60d / 60d);
                    }
                    catch (Exception ex)
                    {
                    }

                    // Clamps the result to 1 to 100 days, so 3600 seconds rounds to 0 and is shown
                    // as 1, and 10,000,000 seconds (about 116 days) is shown as 100.
                    if (ret > 100)
                    {
                        return 100;
                    }
                    else if (ret < 1)
                    {
                        return 1;
                    }
                    else
                    {
                        return ret;
                    }
                }
                set
                {
                    // Converts days back to seconds in checked arithmetic, outside any try: 7
                    // becomes 604800, while any value above 24855 days exceeds int.MaxValue (24856
                    // × 86400 = 2,147,558,400) and throws OverflowException to the caller.
                    MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Services\W32Time\TimeProviders\NtpClient", "SpecialPollInterval", checked((value * 24) * 60 * 60), -2);
                }
            }

            /// <summary>
            /// Read and write the same Terminal Services policy value; the getter passes 0 and the
            /// setter passes -2.
            /// </summary>
            public int MaxConnectionTime
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services", "MaxConnectionTime", 0);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services", "MaxConnectionTime", value, -2);
                }
            }

            public int MaxIdleTime
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services", "MaxIdleTime", 0);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows NT\Terminal Services", "MaxIdleTime", value, -2);
                }
            }

            /// <summary>
            /// On anything Detect_x86orx64 does not report as "x86", the Messenger key is read and
            /// written under Wow6432Node.
            /// </summary>
            public bool WLMMultipleInstances
            {
                get
                {
                    if (Detect_x86orx64.Detect_x86x64() == "x86")
                    {
                        return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SOFTWARE\Microsoft\Windows Live\Messenger", "MultipleInstances");
                    }
                    else
                    {
                        return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SOFTWARE\Wow6432Node\Microsoft\Windows Live\Messenger", "MultipleInstances");
                    }
                }
                set
                {
                    if (Detect_x86orx64.Detect_x86x64() == "x86")
                    {
                        MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Microsoft\Windows Live\Messenger", "MultipleInstances", value);
                    }
                    else
                    {
                        MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Wow6432Node\Microsoft\Windows Live\Messenger", "MultipleInstances", value);
                    }
                }
            }

            /// <summary>
            /// Marks the Messenger executable in AppCompatFlags\Layers; the registry value name is
            /// the full path of msnmsgr.exe and its data is the layer string.
            /// </summary>
            public bool WLMNotifyIcon
            {
                get
                {
                    string path;
                    // The path has to be rebuilt exactly as the setter builds it, since the value
                    // name written there must match the one looked up here.
                    if (Detect_x86orx64.Detect_x86x64() == "x86")
                    {
                        path = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles).ToString() + @"\Windows Live\Messenger\msnmsgr.exe";
                    }
                    else
                    {
                        // On a 64-bit system the executable is expected under the
                        // ProgramFiles(x86) folder; if that environment variable is missing,
                        // ToString throws outside any try.
                        path = System.Environment.GetEnvironmentVariable("ProgramFiles(x86)").ToString() + @"\Windows Live\Messenger\msnmsgr.exe";
                    }

                    try
                    {
                        RegistryKey newkey = Registry.CurrentUser.OpenSubKey(@"Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers");
                        // A missing Layers key gives a null newkey and a NullReferenceException,
                        // caught below; a missing value gives "" and reads as off.
                        if (newkey.GetValue(path, "").ToString() == "VISTARTM")
                        {
                            return true;
                        }
                    }
                    catch (Exception ex)
                    {
                    }

                    // Returns false for any other layer string as well, not only when the value is
                    // absent.
                    return false;
                }
                set
                {
                    string path;
                    if (Detect_x86orx64.Detect_x86x64() == "x86")
                    {
                        path = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles).ToString() + @"\Windows Live\Messenger\msnmsgr.exe";
                    }
                    else
                    {
                        path = System.Environment.GetEnvironmentVariable("ProgramFiles(x86)").ToString() + @"\Windows Live\Messenger\msnmsgr.exe";
                    }

                    try
                    {
                        // Messenger processes are stopped before the flag is changed, waiting up
                        // to 5 seconds for each; an exception on one process ends the loop, so the
                        // rest are not reached.
                        Process[] ps = Process.GetProcessesByName("msnmsgr");
                        foreach (Process p in ps)
                        {
                            p.Kill();
                            p.WaitForExit(5000);
                        }
                    }
                    catch (Exception ex)
                    {
                    }

                    try
                    {
                        if (value == true)
                        {
                            // Turning on creates the Layers key if needed and writes the path
                            // value with the layer string as its data.
                            RegistryKey newkey = Registry.CurrentUser.CreateSubKey(@"Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers");
                            newkey.SetValue(path, "VISTARTM");
                        }
                        else
                        {
                            // Turning off opens the key for writing and deletes the path value; if
                            // the key or value is missing, the exception is caught and nothing
                            // changes.
                            RegistryKey newkey = Registry.CurrentUser.OpenSubKey(@"Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers", true);
                            newkey.DeleteValue(path);
                        }
                    }
                    catch (Exception ex)
                    {
                    }
                }
            }

            /// <summary>
            /// Stored as the permissions on one AppID key rather than as a value: the setting
            /// counts as on when CanDeleteRegistryKey reports the key cannot be deleted.
            /// </summary>
            public bool DisableViewWirelessPWD
            {
                get
                {
                    return !RegistryPermission.CanDeleteRegistryKey(@"HKEY_CLASSES_ROOT\AppID\{86F80216-5DD6-4F43-953B-35EF40A35AEE}");
                }
                set
                {
                    if (value)
                    {
                        // Ownership is taken first and permissions are removed only if that call
                        // returns true.
                        if (RegistryPermission.SetToAdminOwener(@"HKEY_CLASSES_ROOT\AppID\{86F80216-5DD6-4F43-953B-35EF40A35AEE}"))
                        {
                            RegistryPermission.RemoveAllPermissions(@"HKEY_CLASSES_ROOT\AppID\{86F80216-5DD6-4F43-953B-35EF40A35AEE}");
                        }
                    }
                    else
                    {
                        // Undoing runs in the reverse order: permissions are restored first, and
                        // ownership is handed back only if that succeeded.
                        if (RegistryPermission.RestoreKeyPermission(@"HKEY_CLASSES_ROOT\AppID\{86F80216-5DD6-4F43-953B-35EF40A35AEE}"))
                        {
                            RegistryPermission.SetToTrustInstallerOwener(@"HKEY_CLASSES_ROOT\AppID\{86F80216-5DD6-4F43-953B-35EF40A35AEE}");
                        }
                    }
                }
            }

            /// <summary>
            /// Reads and writes the LocalAccountTokenFilterPolicy value under Policies\System with
            /// the boolean helper.
            /// </summary>
            public bool LocalAccountTokenFilterPolicy
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "LocalAccountTokenFilterPolicy");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "LocalAccountTokenFilterPolicy", value);
                }
            }

            /// <summary>
            /// Covers two values at once; the setting counts as on only when both AutoShareWks and
            /// AutoShareServer are 0.
            /// </summary>
            public bool NoAutoShare
            {
                get
                {
                    try
                    {
                        ObjRK = Registry.LocalMachine.OpenSubKey(@"SYSTEM\CurrentControlSet\Services\lanmanserver\parameters");
                        // Missing values default to -1, so if either one is absent the check fails
                        // and the getter returns false.
                        if (ObjRK.GetValue("AutoShareWks", -1).ToString() == "0" && ObjRK.GetValue("AutoShareServer", -1).ToString() == "0")
                        {
                            return true;
                        }

                    }
                    catch (Exception ex)
                    {
                    }

                    return false;
                }
                set
                {
                    try
                    {
                        // Opens the existing key for writing without creating it; if the key is
                        // absent, ObjRK is null and the write fails inside the try.
                        ObjRK = Registry.LocalMachine.OpenSubKey(@"SYSTEM\CurrentControlSet\Services\lanmanserver\parameters", true);
                        if (value == true)
                        {
                            ObjRK.SetValue("AutoShareWks", 0);
                            ObjRK.SetValue("AutoShareServer", 0);
                        }
                        else
                        {
                            // Passing false makes DeleteValue skip values that are already gone
                            // instead of throwing, so turning off twice does nothing the second
                            // time.
                            ObjRK.DeleteValue("AutoShareWks", false);
                            ObjRK.DeleteValue("AutoShareServer", false);
                        }
                    }
                    catch (Exception ex)
                    {
                    }
                }
            }

            /// <summary>
            /// On means RestrictAnonymous is exactly 1; any other number reads as off.
            /// </summary>
            public bool RestrictAnonymous
            {
                get
                {
                    // This OpenSubKey sits outside the try, so an exception while opening the key
                    // goes to the caller; a missing key gives null, which the try below catches
                    // when the value is read.
                    ObjRK = Registry.LocalMachine.OpenSubKey(@"System\CurrentControlSet\Control\Lsa");
                    try
                    {
                        if (ObjRK.GetValue("RestrictAnonymous").ToString() == "1")
                        {
                            return true;
                        }
                    }
                    catch (Exception ex)
                    {
                    }

                    return false;
                }
                set
                {
                    try
                    {
                        ObjRK = Registry.LocalMachine.OpenSubKey(@"System\CurrentControlSet\Control\Lsa", true);
                        if (value == true)
                        {
                            ObjRK.SetValue("RestrictAnonymous", 1);
                        }
                        else
                        {
                            // Turning off removes the value instead of writing 0; false makes a
                            // missing value harmless.
                            ObjRK.DeleteValue("RestrictAnonymous", false);
                        }
                    }
                    catch (Exception ex)
                    {
                    }
                }
            }

            /// <summary>
            /// Uses the same read pattern as RestrictAnonymous, with the key opened outside the try
            /// and only a stored 1 counting as on.
            /// </summary>
            public bool NoRecentDocsNetHood
            {
                get
                {
                    ObjRK = Registry.CurrentUser.OpenSubKey(@"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer");
                    try
                    {
                        if (ObjRK.GetValue("NoRecentDocsNetHood").ToString() == "1")
                        {
                            return true;
                        }
                    }
                    catch (Exception ex)
                    {
                    }

                    return false;
                }
                set
                {
                    try
                    {
                        // If the Policies\Explorer key does not exist, it is created only when the
                        // setting is turned on.
                        ObjRK = Registry.CurrentUser.OpenSubKey(@"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", true);
                        if (value == true)
                        {
                            if (ObjRK == null) ObjRK = Registry.CurrentUser.CreateSubKey(@"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer");
                            ObjRK.SetValue("NoRecentDocsNetHood", 1);
                        }
                        else
                        {
                            // When the Policies\Explorer key does not exist, ObjRK is null here
                            // and the caught exception leaves nothing to change.
                            ObjRK.DeleteValue("NoRecentDocsNetHood", false);
                        }
                    }
                    catch (Exception ex)
                    {
                    }
                }
            }

            /// <summary>
            /// The state is the presence of a key, not a value: the property reads true when the
            /// SharingPrivate overlay key does not exist.
            /// </summary>
            public bool NoLockIcon
            {
                get
                {
                    try
                    {
                        // A null from OpenSubKey means the key is absent; an existing key, or any
                        // exception, returns false.
                        if (Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\SharingPrivate") is null)
                        {
                            return true;
                        }
                    }
                    catch (Exception ex)
                    {
                    }

                    return false;
                }
                set
                {
                    try
                    {
                        if (value == true)
                        {
                            // DeleteSubKey with one argument throws when the key does not exist,
                            // so if the native key is already gone the Wow6432Node deletion below
                            // is never reached.
                            Registry.LocalMachine.DeleteSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\SharingPrivate");
                            if (Detect_x86orx64.Detect_x86x64() == "x64")
                            {
                                // On x64 the same overlay key is also removed from the 32-bit
                                // registry view.
                                Registry.LocalMachine.DeleteSubKey(@"SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\SharingPrivate");
                            }
                        }
                        else
                        {
                            // Turning off recreates the key and writes the GUID as its default
                            // value, the one named by the empty string.
                            Registry.LocalMachine.CreateSubKey(@"SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\SharingPrivate").SetValue("", "{08244EE6-92F0-47f2-9FC9-929BAA2E7235}");
                            if (Detect_x86orx64.Detect_x86x64() == "x64")
                            {
                                // The 32-bit view on x64 gets the same key and default value, so
                                // both views match again.
                                Registry.LocalMachine.CreateSubKey(@"SOFTWARE\Wow6432Node\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\SharingPrivate").SetValue("", "{08244EE6-92F0-47f2-9FC9-929BAA2E7235}");
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                    }
                }
            }

        }

        /// <summary>
        /// Groups Windows Mail and Outlook Express options under HKCU, each a boolean DWORD read
        /// with RegIsSeted and written with SetRegValue on the same path and value name.
        /// </summary>
        public class MailProperty
        {
            public bool NoSplash
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows Mail", "NoSplash");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows Mail", "NoSplash", value);
                }
            }

            public bool DisableCommunities
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Policies\Microsoft\Windows Mail", "DisableCommunities");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Policies\Microsoft\Windows Mail", "DisableCommunities", value);
                }
            }

            public bool DisableCheckMailonStartup
            {
                get
                {
                    // This value name contains spaces, "Check Mail on Startup", and is passed as
                    // written; read and write both use the overload with the extra true argument.
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, true, @"Software\Microsoft\Windows Mail\Mail", "Check Mail on Startup");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, true, @"Software\Microsoft\Windows Mail\Mail", "Check Mail on Startup", value);
                }
            }

            public bool BlockExeAttachments
            {
                get
                {
                    // This value is kept under the Outlook Express key, while the other mail
                    // settings live under Windows Mail or its policy key.
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Outlook Express", "BlockExeAttachments");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Outlook Express", "BlockExeAttachments", value);
                }
            }

            /// <summary>
            /// Like DisableCheckMailonStartup, this reads and writes the spaced name "Block
            /// External Content" through the overload with the extra true argument.
            /// </summary>
            public bool DisableBlockExternalContent
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, true, @"Software\Microsoft\Windows Mail\Mail", "Block External Content");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, true, @"Software\Microsoft\Windows Mail\Mail", "Block External Content", value);
                }
            }

            public bool SpellCheckOnSend
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows Mail", "SpellCheckOnSend");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows Mail", "SpellCheckOnSend", value);
                }
            }

        }

        /// <summary>
        /// With no explicit values, the members number from 0: Sleep is 0, Hibernate 1 and Shutdown
        /// 2.
        /// </summary>
        public enum PowerButtonActions
        {
            Sleep,
            Hibernate,
            Shutdown
        }
    }
}
