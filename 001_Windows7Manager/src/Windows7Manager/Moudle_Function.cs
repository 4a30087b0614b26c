/*
 * Reads and writes Windows shell, taskbar, notification-area, regional-format and security
 * settings as properties of two nested classes, MyClsPersonalSet and MyClsSysSecurity. Most
 * accessors pass one hive, key path and value name to the registry helpers MyClsBlnREG_DWORD,
 * MyClsBlnREG_SZ, MyClsREG_DWORD or MyClsREG_SZ, so a getter and its setter address the same
 * value. A few members open keys themselves through Microsoft.Win32. They keep the key in the
 * shared ObjRK field and swallow any exception, returning a fixed fallback instead. GetsTimeFormat
 * splits the stored time format into two controls that SetsTimeFormat joins back, and
 * DisableTaskbarThumbnailPreview and ExtendedUIHoverTime share one registry value.
 */
using System;
using System.Linq;
using System.Management;
using System.ServiceProcess;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Aero;
using HID;
using W7MPCL;
using DeviceManagement;
using File;
using ServiceControllerEx;
using AccumulatorFile;
using System.Linq.Expressions;
using System.Runtime.CompilerServices;
using System.Resources;
using NetworkServiceInformation;

namespace Windows7Manager
{
    internal sealed partial class Moudle_Function
    {
        public partial class MyClsPersonalSet
        {
            // 显示和关闭桌面背景

            public bool NoDesktop
            {
                set
                {
                    // Writes the flag under the per-user Policies\Explorer key, and the getter
                    // reads the same hive, path and name, so the two stay paired.
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDesktop", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDesktop");
                }
            }

            // 窗口排列效果

            public bool WindowArrangementActive
            {

                set
                {
                    // The string helper is given the text "0" along with the flag, and the getter
                    // passes the same "0", so reading and writing agree on the stored text for
                    // this value.
                    MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, @"Control Panel\Desktop", "WindowArrangementActive", "0", value);
                }
                get
                {
                    return MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, @"Control Panel\Desktop", "WindowArrangementActive", "0");
                }
            }

            // 副屏窗口最大化
            public bool DisableDragFromMaximize
            {
                set
                {
                    // The registry value name is DragFromMaximize, so the property's Disable
                    // prefix is not part of the stored name; setter and getter pass the same "0"
                    // to the helper.
                    MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, @"Control Panel\Desktop", "DragFromMaximize", "0", value);
                }

                get
                {
                    return MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, @"Control Panel\Desktop", "DragFromMaximize", "0");
                }
            }

            // 禁止窗口动态最小化
            public bool NoWindowMinimizingShortcuts
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Policies\Microsoft\Windows\Explorer", "NoWindowMinimizingShortcuts", value); // 不能用HKCU\Software\Microsoft\Windows\CurrentVersion\Explorer健
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Policies\Microsoft\Windows\Explorer", "NoWindowMinimizingShortcuts");
                }
            }

            // 玻璃效果设置


            public bool MaterialGlass
            {
                get
                {
                    // This overload takes an extra true argument that the plain flag properties
                    // omit, and the setter passes the same true, so both accessors go through one
                    // overload.
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, true, @"Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles", "MaterialGlass");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, true, @"Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles", "MaterialGlass", value);
                }
            }

            // Aero3D特效

            public bool DisallowFlip3D
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"SOFTWARE\Policies\Microsoft\Windows\DWM", "DisallowFlip3D");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"SOFTWARE\Policies\Microsoft\Windows\DWM", "DisallowFlip3D", value);
                }
            }


            // 隐藏桌面快捷方式
            public bool HideDesktopIcons
            {
                get
                {
                    // The property name differs from the registry value it controls, HideIcons in
                    // Explorer\Advanced; search by value name when tracing this setting.
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "HideIcons");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "HideIcons", value);
                }
            }

            // 关闭任务栏分组
            public bool NoTaskGrouping
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTaskGrouping");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTaskGrouping", value);
                    // The same flag is also written under HKEY_LOCAL_MACHINE, but the getter reads
                    // only the HKEY_CURRENT_USER value, so a change made to the machine-wide value
                    // alone is not reflected when the property is read back.
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTaskGrouping", value); // WIN8 HKLM
                }
            }

            // WIN7任务栏显示模式
            public int TaskbarGlomLevel
            {
                get
                {
                    // The number from the helper is returned straight to the caller with no range
                    // check, and the setter passes the same trailing -2.
                    return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarGlomLevel", -2);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarGlomLevel", value, -2);
                }
            }

            // 启用小图标
            public bool TaskbarSmallIcons
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", value);
                }
            }

            // 锁定任务栏
            public bool TaskbarLockAll
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarLockAll");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarLockAll", value);
                }
            }

            public bool LockTaskbar
            {
                get
                {
                    // Despite its name, this property reads TaskbarSizeMove in Explorer\Advanced.
                    // The policy value actually named LockTaskbar is handled by
                    // DisableLockTaskbarCM, and TaskbarLockAll is a third, separate value.
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, true, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSizeMove");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, true, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSizeMove", value);
                }
            }
            public bool DisableLockTaskbarCM
            {
                get
                {
                    // Reads the policy value named LockTaskbar, not TaskbarSizeMove; keep this
                    // property and LockTaskbar apart when renaming either.
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "LockTaskbar");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "LockTaskbar", value);
                }
            }

            // 不能挂任务栏
            public bool NoToolbarsOnTaskbar
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoToolbarsOnTaskbar", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoToolbarsOnTaskbar");
                }
            }

            // 启用任务栏停靠
            public bool TaskbarNoRedock
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoRedock", value); // 不能用HKCU\Software\Microsoft\Windows\CurrentVersion\Explorer健
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoRedock");
                }
            }

            // 启用调整任务栏大小
            public bool TaskbarNoResize
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoResize", value); // 不能用HKCU\Software\Microsoft\Windows\CurrentVersion\Explorer健
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoResize");
                }
            }

            // 启用和禁用右击系统托盘显示菜单
            public bool NoTrayContextMenu
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayContextMenu");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayContextMenu", value);
                }
            }

            // 设置跳转列表项目的数量
            public int Start_JumpListItems
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_JumpListItems", 10); // 10表示缺省
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_JumpListItems", value, -2);
                }
            }

            // 关闭任务栏快速启动
            public bool TaskbarNoPinnedList
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Policies\Microsoft\Windows\Explorer", "TaskbarNoPinnedList");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Policies\Microsoft\Windows\Explorer", "TaskbarNoPinnedList", value); // 不能用HKCU\Software\Microsoft\Windows\CurrentVersion\Explorer健
                }
            }


            // 快速预览
            public bool LastActiveClick
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "LastActiveClick");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "LastActiveClick", value);
                }
            }

            // 任务栏缩略图预览
            public bool DisableTaskbarThumbnailPreview
            {
                get
                {
                    // Preview counts as disabled only when ExtendedUIHoverTime equals the marker
                    // 1000000 exactly. Any other stored number, including a custom hover time such
                    // as 800, reads as enabled.
                    if (MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", -2) == 1000000)
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
                set
                {
                    if (value == true)
                    {
                        // Disabling writes the marker into the same value that ExtendedUIHoverTime
                        // edits, so any custom hover delay is overwritten. ExtendedUIHoverTime
                        // then reports 10000, because its getter caps the reading.
                        MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", 1000000, -2);
                    }
                    else
                    {
                        // Re-enabling writes 400 and does not restore the delay stored before the
                        // marker, so a previous custom delay such as 800 is lost.
                        MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", 400, -2); // 400是缺省值
                    }
                }
            }

            public int ExtendedUIHoverTime
            {
                get
                {
                    // The helper is given 400 as the getter's fallback, which matches the number
                    // DisableTaskbarThumbnailPreview writes when previews are re-enabled.
                    int i = MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", 400);

                    // The cap keeps the 1000000 marker written by DisableTaskbarThumbnailPreview
                    // from reaching the caller, so it reads back as 10000. There is no lower
                    // bound, so a zero or negative stored number is returned unchanged.
                    if (i > 10000) // 超过最大值，仍然显示最大值
                    {
                        return 10000;
                    }
                    else
                    {
                        return i;
                    }
                }
                set
                {
                    // Values are stored without clamping. Writing exactly 1000000 therefore also
                    // makes DisableTaskbarThumbnailPreview read true.
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", value, 400);
                }
            }

            public int TaskbarThumbnailSize
            {
                get
                {
                    try
                    {
                        // ObjRK is a shared field that the other direct-registry members reuse, so
                        // it is reassigned on each call. If the Taskband key is absent, OpenSubKey
                        // returns null, the next line throws, and the catch leads to the 200
                        // fallback.
                        ObjRK = Registry.CurrentUser.OpenSubKey(@"Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband");

                        // The 0 passed to GetValue stands for an absent value.
                        // Conversions.ToInteger throws on a non-numeric string, and that also ends
                        // in the fallback.
                        int val_1 = Conversions.ToInteger(ObjRK.GetValue("MaxThumbSizePx", 0));
                        int val_2 = Conversions.ToInteger(ObjRK.GetValue("MinThumbSizePx", 0));

                        // The larger of the two limits is reported. For example, Max 250 and Min
                        // 120 give 250, and Min 300 with Max absent gives 300.
                        int val_max = Math.Max(val_1, val_2);

                        // Zero means neither value is set, or both are zero, so control falls
                        // through to the 200 fallback.
                        if (val_max != 0)
                        {
                            return val_max;
                        }
                    }
                    catch (Exception localException)
                    {
                        // The Visual Basic runtime error state is set and cleared at once, so the
                        // exception is fully absorbed.
                        ProjectData.SetProjectError(localException);
                        ProjectData.ClearProjectError();
                    }

                    // 200 is reported whenever no usable size is stored, and the setter relies on
                    // this when it is given 200.
                    return 200;
                }
                set
                {
                    try
                    {
                        // The key is opened for writing but never created. When it is missing,
                        // OpenSubKey returns null, the delete throws, and the catch drops the
                        // write silently.
                        ObjRK = Registry.CurrentUser.OpenSubKey(@"Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", true);
                        // MinThumbSizePx is removed on every write, so only MaxThumbSizePx feeds
                        // the getter's Math.Max. The false argument stops a missing value from
                        // throwing.
                        ObjRK.DeleteValue("MinThumbSizePx", false);

                        // Choosing 200 deletes MaxThumbSizePx instead of storing it. With both
                        // values gone, the getter's fallback already yields 200.
                        if (value == 200)
                        {
                            ObjRK.DeleteValue("MaxThumbSizePx", false);
                        }
                        else
                        {
                            // SetValue with an int and no value kind stores a DWORD, which the
                            // getter's Conversions.ToInteger reads back.
                            ObjRK.SetValue("MaxThumbSizePx", value);
                        }
                    }
                    catch (Exception localException1)
                    {
                        ProjectData.SetProjectError(localException1);
                        ProjectData.ClearProjectError();
                    }
                }
            }

            public int ThumbSpacingXPx
            {
                get
                {
                    // Both accessors give the helper the same 16, unlike the flash-count and
                    // lock-timeout pairs below, whose setters pass -2 in place of the getter's
                    // number.
                    return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "ThumbSpacingXPx", 16);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "ThumbSpacingXPx", value, 16);
                }
            }

            public int ThumbSpacingYPx
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "ThumbSpacingYPx", 16);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "ThumbSpacingYPx", value, 16);
                }
            }

            public int NumThumbnails
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "NumThumbnails", 10);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "NumThumbnails", value, 10);
                }
            }

            // 任务栏错误闪烁次数
            public int ForegroundFlashCount
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Control Panel\Desktop", "ForegroundFlashCount", 7);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Control Panel\Desktop", "ForegroundFlashCount", value, -2);
                }
            }

            // 程序闪烁

            public int ForegroundLockTimeout
            {
                get
                {
                    return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Control Panel\Desktop", "ForegroundLockTimeout", 200);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Control Panel\Desktop", "ForegroundLockTimeout", value, -2);
                }
            }

            // 关闭通知区域
            public bool get_DisableNotificationIcon(string RegistryValueName)
            {
                // Together with set_DisableNotificationIcon, this acts as an indexed property. The
                // caller chooses the value name under the per-user Policies\Explorer key, so any
                // flag there can be read, not only notification-icon ones.
                return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", RegistryValueName);
            }

            public void set_DisableNotificationIcon(string RegistryValueName, bool value)
            {
                // Uses the same key and helper as the getter, so passing the same name to both
                // keeps a read and a write paired.
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", RegistryValueName, value);
            }

            public bool NoAutoTrayNotify
            {
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoAutoTrayNotify");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoAutoTrayNotify", value);
                }
            }

            // 自动通知管理
            public bool EnableAutoTray
            {
                get
                {
                    // EnableAutoTray sits in the Explorer key itself rather than under Policies,
                    // and it uses the overload with the extra true argument, which the setter
                    // passes as well.
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, true, @"Software\Microsoft\Windows\CurrentVersion\Explorer", "EnableAutoTray");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, true, @"Software\Microsoft\Windows\CurrentVersion\Explorer", "EnableAutoTray", value);
                }
            }

            public bool NoTrayItemsDisplay
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayItemsDisplay", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayItemsDisplay");
                }
            }

            // 关闭日期和时间
            public bool HideClock
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "HideClock", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "HideClock");
                }
            }

            // 阻止新的气球信息
            public bool TaskbarNoNotification
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoNotification", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoNotification");
                }
            }

            public int MessageDuration
            {
                get
                {
                    // MessageDuration comes from the Accessibility key, not an Explorer key. The
                    // getter gives the helper 5, and the setter gives it -2.
                    return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Control Panel\Accessibility", "MessageDuration", 5);
                }
                set
                {
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Control Panel\Accessibility", "MessageDuration", value, -2);
                }
            }

            // 24小时时间设置
            public void GetsTimeFormat(TextBox TextBoxName, ComboBox ComboBoxName)
            {
                // The empty fallback means a missing value skips all matching below and leaves
                // both controls unchanged.
                string strsTimeFormat = MyClsREG_SZ.GetRegValue(Registry.CurrentUser, @"Control Panel\International", "sTimeFormat", "");
                // With false, Operators.CompareString compares case-sensitively; only a non-empty
                // string goes on to pattern matching.
                if (Operators.CompareString(strsTimeFormat, "", false) != 0)
                {
                    // Matching runs on the lowercased text, and the longer "tt" patterns come
                    // first. A format like "tt hh:mm:ss" also contains "hh:mm:ss" and "h:mm:ss",
                    // so reordering would match a shorter pattern and leave "tt" in the text box.
                    if ((strsTimeFormat.ToLower().Contains(@"tt hh:mm:ss")))
                    {
                        // Text around the pattern goes to the text box and the pattern itself to
                        // the combo box. For example, "tt hh:mm:ss" gives an empty text box with
                        // "tt hh:mm:ss" in the combo box.
                        TextBoxName.Text = (strsTimeFormat.Replace(@"tt hh:mm:ss", ""));
                        ComboBoxName.Text = (@"tt hh:mm:ss");
                    }
                    else if ((strsTimeFormat.ToLower().Contains(@"tt h:mm:ss")))
                    {
                        TextBoxName.Text = (strsTimeFormat.Replace(@"tt h:mm:ss", ""));
                        ComboBoxName.Text = (@"tt h:mm:ss");
                    }
                    else if ((strsTimeFormat.ToLower().Contains(@"hh:mm:ss tt")))
                    {
                        // "hh:mm:ss tt" is tested before "h:mm:ss tt" because the shorter pattern
                        // is a substring of the longer one.
                        TextBoxName.Text = (strsTimeFormat.Replace(@"hh:mm:ss tt", ""));
                        ComboBoxName.Text = (@"hh:mm:ss tt");
                    }
                    else if ((strsTimeFormat.ToLower().Contains(@"h:mm:ss tt")))
                    {
                        TextBoxName.Text = (strsTimeFormat.Replace(@"h:mm:ss tt", ""));
                        ComboBoxName.Text = (@"h:mm:ss tt");
                    }
                    else if ((strsTimeFormat.ToLower().Contains(@"hh:mm:ss")))
                    {
                        // The lowercase test also catches the 24-hour "HH:mm:ss", and the
                        // case-sensitive Replace removes that exact text. For example, "HH:mm:ss"
                        // leaves an empty text box and "HH:mm:ss" in the combo box.
                        TextBoxName.Text = (strsTimeFormat.Replace(@"HH:mm:ss", ""));
                        ComboBoxName.Text = (@"HH:mm:ss");
                    }
                    else if ((strsTimeFormat.ToLower().Contains(@"h:mm:ss")))
                    {
                        TextBoxName.Text = (strsTimeFormat.Replace(@"H:mm:ss", ""));
                        // "H:mm:ss" comes last because "h:mm:ss" is contained in every earlier
                        // pattern. A format that matches none of them leaves both controls as they
                        // were.
                        ComboBoxName.Text = (@"H:mm:ss");
                    }
                }
            }

            public void SetsTimeFormat(string TimeText, string TimeFormat)
            {
                // Joins the two parts with the text-box part first, so a split by GetsTimeFormat
                // round-trips when the pattern was at the end of the stored format or the
                // remainder is empty, e.g. "" + "HH:mm:ss".
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, @"Control Panel\International", "sTimeFormat", TimeText + TimeFormat);
            }

            // 短日期风格
            public string sShortDate
            {
                set
                {
                    MyClsREG_SZ.SetRegValue(Registry.CurrentUser, @"Control Panel\International", "sShortDate", value);
                }
                get
                {
                    // Returns the stored short-date pattern as it is, or the empty fallback when
                    // the value is absent; the setter writes whatever string it is given.
                    return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, @"Control Panel\International", "sShortDate", "");
                }
            }
            // 关闭Aero预览
            public bool DisablePreviewDesktop
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisablePreviewDesktop", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DisablePreviewDesktop");
                }
            }


            // 查看桌面停留毫秒数
            public int DesktopLivePreviewHoverTime
            {
                set
                {
                    // The setter stores the value unclamped, so a number above 3000 stays in the
                    // registry even though the getter reports 3000.
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DesktopLivePreviewHoverTime", value, -2);
                }
                get
                {
                    // The reading is clamped before it is returned: above 3000 becomes 3000, a
                    // negative number becomes 1000, and 0 to 3000 pass through. For example, 5000
                    // reads as 3000 and -1 as 1000.
                    int result = MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "DesktopLivePreviewHoverTime", 1000);

                    if (result > 3000)
                    {
                        return 3000; // 最大值
                    }
                    else if (result < 0)
                    {
                        return 1000;
                    }
                    else
                    {
                        return result;
                    }
                }
            }
        }

        public partial class MyClsSysSecurity
        {
            /// <summary>
            /// Both image lists start empty and are created once per instance in the constructor.
            /// </summary>
            private ImageList ILCP;
            private ImageList ILRestrictExe;

            public MyClsSysSecurity()
            {
                ILCP = new ImageList();
                ILRestrictExe = new ImageList();
            }

            /// <summary>
            /// The environment variable is not expanded here, so %USERPROFILE% stays as literal
            /// text in this string.
            /// </summary>
            private const string DefaultTempLocation = @"%USERPROFILE%\AppData\Local\Temp";

            public bool DenyUnspecified
            {
                get
                {
                    // A machine-wide policy under HKEY_LOCAL_MACHINE, unlike the per-user settings
                    // in MyClsPersonalSet.
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows\DeviceInstall\Restrictions", "DenyUnspecified");
                }
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SOFTWARE\Policies\Microsoft\Windows\DeviceInstall\Restrictions", "DenyUnspecified", value);
                }
            }

            public bool DisableMSI
            {
                get
                {
                    try
                    {
                        // Reuses the shared ObjRK field. A missing Installer key makes OpenSubKey
                        // return null and the next line throw, and the catch turns that into
                        // false.
                        ObjRK = Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Policies\Microsoft\Windows\Installer");

                        // Only a stored 2 counts as disabled; 0, 1 or an absent value (the 0
                        // fallback) read as false. The comparison uses ToString text, so a DWORD 2
                        // and the string "2" both match.
                        if ((Operators.CompareString(ObjRK.GetValue("DisableMSI", 0).ToString(), "2", false) == 0))
                        {
                            return true;
                        }
                    }
                    catch (Exception localException)
                    {
                        ProjectData.SetProjectError(localException);
                        ProjectData.ClearProjectError();
                    }

                    return false;
                }
                set
                {
                    try
                    {
                        if ((value == true))
                        {
                            // CreateSubKey opens the key or creates it, so enabling works even
                            // when the Installer policy key does not exist yet. The 2 is written
                            // explicitly as a DWORD, the form the getter tests for.
                            Registry.LocalMachine.CreateSubKey(@"SOFTWARE\Policies\Microsoft\Windows\Installer").SetValue("DisableMSI", 2, Microsoft.Win32.RegistryValueKind.DWord);
                        }
                        else
                        {
                            // Clearing removes only the DisableMSI value, so other values kept
                            // in the Installer policy key stay. A missing key makes OpenSubKey
                            // return null and the call throw, and the catch below absorbs it.
                            Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Policies\Microsoft\Windows\Installer", true).DeleteValue("DisableMSI", false);
                        }
                    }
                    catch (Exception localException)
                    {
                        ProjectData.SetProjectError(localException);

                        ProjectData.ClearProjectError();
                    }
                }
            }

            public bool TurnOffUserInstalledGadgets
            {
                set
                {
                    // Per-user Sidebar policy flag; the getter reads the same path and value name.
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Windows\Sidebar", "TurnOffUserInstalledGadgets", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Microsoft\Windows\CurrentVersion\Policies\Windows\Sidebar", "TurnOffUserInstalledGadgets");
                }
            }

            public bool RestrictToPermittedSnapins
            {
                set
                {
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, @"Software\Policies\Microsoft\MMC", "RestrictToPermittedSnapins", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, @"Software\Policies\Microsoft\MMC", "RestrictToPermittedSnapins");
                }
            }

            public bool ClearPageFileAtShutdown
            {
                set
                {
                    // Machine-wide memory-management flag under HKEY_LOCAL_MACHINE; reading and
                    // writing use the same path.
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "ClearPageFileAtShutdown", value);
                }
                get
                {
                    return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, @"SYSTEM\CurrentControlSet\Control\Session Manager\Memory Management", "ClearPageFileAtShutdown");
                }
            }
            public bool ShowSuperHidden
            {
                set
                {
                    // This property has only a setter, so callers cannot read the flag back
                    // through this class. It uses the overload with the extra true argument.
                    MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, true, @"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowSuperHidden", value);
                }
            }
            public bool DisableRegFile
            {
                get
                {
                    bool result;

                    try
                    {
                        // Reuses the shared ObjRK field and reads the default (unnamed) value of
                        // HKEY_CLASSES_ROOT\.reg.
                        ObjRK = Registry.ClassesRoot.OpenSubKey(".reg");

                        // Anything other than exactly "regfile" counts as disabled, so "txtfile"
                        // reads true. A missing key or a missing default value makes this line
                        // throw, and the catch then reports false.
                        if ((Operators.CompareString(ObjRK.GetValue("").ToString(), "regfile", false) == 0))
                        {
                            result = false;
                        }
                        else
                        {
                            result = true;
                        }
                    }
                    catch (Exception localException)
                    {
                        ProjectData.SetProjectError(localException);

                        // Any failure resolves to false, so .reg files are treated as not
                        // disabled.
                        result = false;
                        ProjectData.ClearProjectError();
                    }

                    return result;
                }
                set
                {
                    try
                    {
                        // CreateSubKey opens or creates .reg with write access, so the association
                        // can be set even when the key is absent.
                        ObjRK = Registry.ClassesRoot.CreateSubKey(".reg");

                        if ((value == true))
                        {
                            // Disabling points .reg at the txtfile class, so such files follow the
                            // text-file association instead of the regfile one.
                            ObjRK.SetValue("", "txtfile");
                        }
                        else
                        {
                            // Enabling restores "regfile", the only value the getter treats as not
                            // disabled.
                            ObjRK.SetValue("", "regfile");
                        }
                    }
                    catch (Exception localException1)
                    {
                        ProjectData.SetProjectError(localException1);

                        ProjectData.ClearProjectError();
                    }
                }
            }
        }
    }
}
