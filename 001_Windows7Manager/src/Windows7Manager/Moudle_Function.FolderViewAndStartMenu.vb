' Exposes Explorer, folder-view and Start menu settings as properties of a partial class, each
' backed by one registry value or key under the current user, local machine or classes root hive.
' Most properties pass a hive, an encoded key path and an encoded value name to helper classes
' (MyClsBlnREG_DWORD, MyClsREG_DWORD, MyClsREG_SZ, MyClsBlnREG_SZ). A property's getter and setter
' decode the same key and value name, so a read after a write sees that write. A few properties
' open keys directly and swallow every exception, so a denied or failed registry access never
' reaches the caller and leaves the setting unchanged. RemoveShowHiddenFileOption keeps its key in
' the class field ObjRK.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32
Imports System.IO
Imports W7MPCL

Namespace Windows7Manager
Partial Module Moudle_Function

    Partial Public Class MyClsPersonalSet
        ''说        明：隐藏的文件是否显示
        ''Created:2013/12/06
        Public Property RemoveShowHiddenFileOption() As Boolean
            Get

                ' The getter returns False only when the named value is present. If the key is
                ' missing, OpenSubKey returns Nothing and GetValueNames throws, which is caught. A
                ' denied read is also caught. In each of these cases the getter falls through to
                ' True.
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey(EncodedStrings.Decode(156985))
                    Dim strSubName As String
                    ' Scans every value name of the key and stops at the first exact match.
                    For Each strSubName In ObjRK.GetValueNames()
                        If strSubName = EncodedStrings.Decode(157149) Then
                            Return False
                        End If
                    Next
                Catch ex As Exception
                End Try
                Return True
            End Get
            Set(ByVal value As Boolean)

                Try
                    ' CreateSubKey opens the key for writing and creates it when absent, so the
                    ' setter also works where the key has never existed. Any failure, such as
                    ' lacking write access to the local machine hive, is swallowed.
                    ObjRK = Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(156985))
                    If value Then
                        ' Passing False as the second argument makes deleting an already missing
                        ' value a no-op, so setting True repeatedly is harmless. Afterwards the
                        ' getter reports True because the name is gone.
                        ObjRK.DeleteValue(EncodedStrings.Decode(157149), False)
                    Else
                        ' An Integer passed to SetValue is stored as a DWORD. The getter then
                        ' finds the name and reports False, whatever number is stored.
                        ObjRK.SetValue(EncodedStrings.Decode(157149), 1)
                    End If
                Catch ex As Exception
                End Try

            End Set
        End Property
        ''说        明：隐藏的文件是否显示
        ''Created:2012/08/29
        Public Property ShowHidden() As Boolean
            Get
                ' The read goes through the boolean helper, but the write below goes through the
                ' integer helper with explicit numbers. Any change to the numbers written must
                ' stay consistent with what RegIsSeted treats as set.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(157174))
            End Get
            Set(ByVal value As Boolean)
                ' True writes 1 and False writes 2. Turning the option off writes a value rather
                ' than deleting it.
                If value Then
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(157174), 1, -2)
                Else
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(157174), 2, -2)
                End If
            End Set
        End Property
        ''说        明：隐藏的保护操作系统文件是否显示
        ''Created:2012/08/29
        Public Property ShowSuperHidden() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(157187))
            End Get
            Set(ByVal value As Boolean)
                ' Unlike ShowHidden, the Boolean is handed straight to the boolean helper, so how
                ' True and False are stored is left to that helper.
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(157187), value)
            End Set
        End Property
        ''说        明：不显示快捷菜单
        ''Created:2012/09/09
        Public Property NoViewContextMenu() As Boolean
            Get
                ' Several properties share this same encoded key path under the current user and
                ' differ only in their value name, so they act as separate switches under one key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(157218))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(157218), value)
            End Set
        End Property
        ''说        明：文件夹和文件“属性”中删除“安全”选项卡
        ''Created:2012/09/18
        Public Property FileFolderNoSecurityTab() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(157253))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(157253), value)
            End Set
        End Property
        ''说        明：文件夹“属性”中删除“自定义”选项卡
        ''Created:2012/09/18
        Public Property FolderNoCustomizeTab() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(157280))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(157280), value)
            End Set
        End Property
        ''说        明：磁盘“属性”中删除“硬件”选项卡
        ''Created:2012/09/18
        Public Property DriveNoHardwareTab() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(157323))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(157323), value)
            End Set
        End Property
        ''说        明：EXE“属性”中删除“兼容性”选项卡
        ''Created:2012/09/18
        Public Property EXENoCompatibilityTab() As Boolean
            Get
                ' This property reads and writes under the local machine hive rather than the
                ' current user, so it applies machine-wide and needs write access there.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, EncodedStrings.Decode(157350), EncodedStrings.Decode(157441))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, EncodedStrings.Decode(157350), EncodedStrings.Decode(157441), value)
            End Set
        End Property
        ''说        明：文件“属性”中删除“详细信息”选项卡
        ''Created:2012/09/18
        Public Property FileNoDetailsTab() As Boolean
            Get
                Try
                    ' Presence of the key means the tab is shown, so the getter returns True when
                    ' the key is absent. If OpenSubKey throws, the exception is caught and the
                    ' getter falls to False.
                    If Registry.ClassesRoot.OpenSubKey(EncodedStrings.Decode(157472)) Is Nothing Then
                        Return True
                    End If
                Catch ex As Exception
                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' DeleteSubKey with False ignores a missing key. If the key still has subkeys,
                    ' DeleteSubKey throws, the exception is swallowed and nothing is removed.
                    If value Then
                        '粗暴地删除:-(
                        Registry.ClassesRoot.DeleteSubKey(EncodedStrings.Decode(157472), False)
                    Else
                        ' Recreating the key makes the getter report False again. Only an empty
                        ' key is created.
                        Registry.ClassesRoot.CreateSubKey(EncodedStrings.Decode(157472))
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property
        ''说        明：文件夹提示信息
        ''Created:2015/05/04
        Public Property ShowInfoTip() As Boolean
            Get
                ' This overload takes an extra True as its second argument. Both the getter and
                ' the setter pass it, so they address the same value. Keep the flag identical in
                ' both calls if either one changes.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, EncodedStrings.Decode(153045), EncodedStrings.Decode(157614))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, EncodedStrings.Decode(153045), EncodedStrings.Decode(157614), value)
            End Set
        End Property
        ''说        明：隐藏“文档库”并转到“用户”库
        ''Created:2015/05/06
        Public Property DocumentsToUser() As Boolean
            Get
                ' Reports True only when the string value equals the string the setter writes for
                ' True. The four library properties all share the value name decoded from 157855,
                ' and each uses its own key and its own pair of strings.
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, EncodedStrings.Decode(157637), EncodedStrings.Decode(157855), EncodedStrings.Decode(157878))
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value Then
                        'SetValue 最后一个参数设为 RegistryValueKind.ExpandString 度说也能解决不能自动转到用户库的问题
                        '但是不知道怎样在安装程序中用
                        Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(157637)).SetValue(EncodedStrings.Decode(157855), EncodedStrings.Decode(157878))
                    Else
                        ' False stores a second, different string instead of deleting the value.
                        ' The getter's comparison then fails and it reports False.
                        Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(157637)).SetValue(EncodedStrings.Decode(157855), EncodedStrings.Decode(158038))
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property
        ''说        明：隐藏“图片库”并转到“用户”库
        ''Created:2015/05/06
        Public Property PictureToUser() As Boolean
            Get
                ' Same pattern as DocumentsToUser, with this property's own key and strings.
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, EncodedStrings.Decode(158198), EncodedStrings.Decode(157855), EncodedStrings.Decode(158416))
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value Then
                        Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(158198)).SetValue(EncodedStrings.Decode(157855), EncodedStrings.Decode(158416))
                    Else
                        Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(158198)).SetValue(EncodedStrings.Decode(157855), EncodedStrings.Decode(158576))
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property
        ''说        明：隐藏“音乐库”并转到“用户”库
        ''Created:2015/05/06
        Public Property MusicToUser() As Boolean
            Get
                ' Same pattern as DocumentsToUser, with this property's own key and strings.
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, EncodedStrings.Decode(158736), EncodedStrings.Decode(157855), EncodedStrings.Decode(158954))
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value Then
                        Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(158736)).SetValue(EncodedStrings.Decode(157855), EncodedStrings.Decode(158954))
                    Else
                        Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(158736)).SetValue(EncodedStrings.Decode(157855), EncodedStrings.Decode(159114))
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property
        ''说        明：隐藏“视频库”并转到“用户”库
        ''Created:2015/05/06
        Public Property VideoToUser() As Boolean
            Get
                ' Same pattern as DocumentsToUser, with this property's own key and strings.
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, EncodedStrings.Decode(159274), EncodedStrings.Decode(157855), EncodedStrings.Decode(159492))
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value Then
                        Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(159274)).SetValue(EncodedStrings.Decode(157855), EncodedStrings.Decode(159492))
                    Else
                        Registry.LocalMachine.CreateSubKey(EncodedStrings.Decode(159274)).SetValue(EncodedStrings.Decode(157855), EncodedStrings.Decode(159652))
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property
        ''说        明：菜单显示速度
        ''Created:2012/09/09
        ''说        明：菜单显示速度
        ''Created:2014/3/4
        Public Property MenuShowDelay() As String
            Get
                ' Passes an empty string as the last argument.
                Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, EncodedStrings.Decode(147771), EncodedStrings.Decode(159812), "")
            End Get
            Set(ByVal value As String)
                ' The caller's string is passed through unchanged.
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(147771), EncodedStrings.Decode(159812), value)
            End Set
        End Property
        ''说        明：其他桌面图标
        ''Created:2013/08/25
        Public Property SMItemValue(ByVal ValueName As String) As Integer
            Get
                ' An indexed property: the caller supplies the value name, and values are read as
                ' integers under the same key as ShowHidden. Any name can be addressed, so callers
                ' decide which settings this touches.
                Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), ValueName, -2)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), ValueName, value, -2)
            End Set
        End Property
        ''说        明：其他桌面图标
        ''Created:2013/08/25
        Public Property ShowSMOtherItems(ByVal ValueName As String) As Boolean
            Get
                ' Boolean counterpart to SMItemValue. It uses the shared key that the tab
                ' properties also use, with the caller choosing the value name.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(108269), ValueName)
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(108269), ValueName, value)
            End Set
        End Property
        ''说        明：在注销状态显示快速用户切换
        ''Created:2015/11/09
        Public Property SMHideFastUserSwitching() As Boolean
            Get
                ' Uses a key of its own, distinct from both shared keys used elsewhere in this
                ' class.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(159839), EncodedStrings.Decode(39720))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(159839), EncodedStrings.Decode(39720), value)
            End Set
        End Property
        ''说        明：不使用最近使用的项目
        Public Property NoStartMenuPinnedList() As Boolean
            Get
                ' One more switch under the shared key, differing from its neighbours only by
                ' value name.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(159954))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(159954), value)
                '(注：好象要注销一次才行。)
            End Set
        End Property
        ''说        明：不在开始菜单中显示“常用程序”列表
        Public Property NoStartMenuMFUprogramsList() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(159997))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(159997), value)
                '(注：好象要注销一次才行。)
            End Set
        End Property
        ''说        明：不解决锁定开始菜单
        Public Property NoChangeStartMenu() As Boolean
            Get
                ' Uses the same encoded key path as the current-user properties, but under the
                ' local machine hive, so it sets the machine-wide copy of that key.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, EncodedStrings.Decode(108269), EncodedStrings.Decode(160050))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, EncodedStrings.Decode(108269), EncodedStrings.Decode(160050), value)
            End Set
        End Property
        ''说        明：禁用查找新应用的通知
        Public Property DisableNotifyNewApps() As Boolean
            Get
                ' Like ShowInfoTip, this passes the extra True flag to both helper calls.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, EncodedStrings.Decode(153045), EncodedStrings.Decode(160085))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, EncodedStrings.Decode(153045), EncodedStrings.Decode(160085), value)
            End Set
        End Property
        ''说        明：隐藏"新安装的程序"气球提示
        Public Property NoSMBalloonTip() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(160124))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(108269), EncodedStrings.Decode(160124), value)
            End Set
        End Property
        ''说        明：为"常用程序"列表显示大图标
        ''Created:2013/03/25
        Public Property Start_LargeMFUIcons() As Boolean
            Get
                ' Also passes the extra True flag to both calls.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, EncodedStrings.Decode(153045), EncodedStrings.Decode(160153))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, EncodedStrings.Decode(153045), EncodedStrings.Decode(160153), value)
            End Set
        End Property

        ''' <summary>
        ''' This property has its own key path and value name, different from the shared keys.
        ''' </summary>
        Public Property AddSearchInternetLinkInStartMenu() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, EncodedStrings.Decode(160192), EncodedStrings.Decode(160281))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(160192), EncodedStrings.Decode(160281), value)
            End Set
        End Property

        ''说        明：经常使用的程序的数量
        ''Created:2015/07/26
        Public Property Start_MinMFU() As Integer
            Get
                ' Reads and writes an integer value under the same key and with the same last
                ' argument as SMItemValue. No range is checked here.
                Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(160346), -2)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(160346), value, -2)
            End Set
        End Property
        ''说        明：指定“开始菜单”中默认显示项目
        ''Created:2012/09/18
        ''Created:2013/10/24
        Public Property Start_PowerButtonAction() As Integer
            Get
                ' Integer setting stored next to Start_MinMFU. The setter writes the caller's
                ' number unchecked.
                Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(160371), -2)
            End Get
            Set(ByVal value As Integer)

                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, EncodedStrings.Decode(153045), EncodedStrings.Decode(160371), value, -2)

            End Set
        End Property
        ''说        明：在“开始菜单”添加“休眠”按钮
        ''Created:2013/03/25
        Public Property AddHibernate() As Boolean
            Get
                ' Uses the extra True flag under the local machine hive, so the getter and setter
                ' must keep passing it together.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, EncodedStrings.Decode(160418), EncodedStrings.Decode(160588))
            End Get
            Set(ByVal value As Boolean)
                ' The registry value is written first and regardless of the outcome of the steps
                ' below. Setting False only updates the registry and runs nothing.
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, EncodedStrings.Decode(160418), EncodedStrings.Decode(160588), value)
                If value Then
                    ' Builds a path from the root of the system directory plus a decoded name. For
                    ' example, "C:\Windows\system32" gives "C:\", and the decoded name is appended
                    ' to that. The command below runs only when that file does not exist yet.
                    If Not File.Exists(Path.GetPathRoot(Environment.SystemDirectory).ToString() & EncodedStrings.Decode(160617)) Then
                        Try
                            ' Runs hidden and waits at most 1000 milliseconds, after which Shell
                            ' returns even if the process is still running. Exceptions, such as a
                            ' program that cannot be started, are swallowed, and the registry
                            ' change above stays in place.
                            Shell(EncodedStrings.Decode(160644), AppWinStyle.Hide, True, 1000)
                        Catch ex As Exception
                        End Try
                    End If
                End If
            End Set
        End Property
    End Class

End Module
End Namespace
