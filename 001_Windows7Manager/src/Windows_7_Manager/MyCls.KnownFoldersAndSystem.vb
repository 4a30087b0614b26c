' Reads and writes Windows shell, desktop, input and system-information settings, almost all
' through registry values. The security class builds a table of known folders, where each key
' packs a display name, a folder GUID and a True/False flag separated by semicolons, and each
' value is a default path still holding environment variables. It adds list-view rows whose icon
' comes from the folder and whose color shows whether the current path differs from that default.
' It can also point a known folder, or the system TEMP and TMP variables, at a new path and then
' copy or move the old contents. The personal-settings class is a set of properties whose getters
' read one registry value, applying defaults or ranges, and whose setters write it back through
' the MyClsREG_* helpers. Most members catch every exception and fall back to a default instead of
' raising.
Imports Microsoft.Win32
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.AccessControl
Imports DevComponents.DotNetBar
Imports System.Security.Principal
Imports W7MPCL

Namespace Windows_7_Manager
Partial Module MyCls

    Partial Public Class MyClsSysSecurity

        ''' <summary>
        ''' Builds the known-folder table afresh on each call. A caller must split each key on ";"
        ''' to get the name, the GUID (written without braces) and the flag, and must expand the
        ''' environment variables in the value before comparing it with a real path. The flag is
        ''' written as "True", "False" or "false"; AddItem compares it case-sensitively against
        ''' "True", so only the "True" spellings count. Hashtable.Add throws on a duplicate key, and
        ''' the Catch then returns the table with only the entries added before that one.
        ''' </summary>
        Private Function AddKnownFolderPaths() As Hashtable
            Dim KnownFolder As New Hashtable
            Try
                With KnownFolder
                    '(Hash是个特殊的Table，删除项时无需判断项是否存在)
                    '【文件夹名称；GUID；是否做出改动】文件夹路径

                    .Add("Libraries;1B3EA5DC-B587-4786-B4EF-BD1DC332AEAE;false", "%APPDATA%\Microsoft\Windows\Libraries")
                    .Add("Administrative Tools;724EF170-A42D-4FEF-9F26-B60E846FBA4F;False", "%APPDATA%\Microsoft\Windows\Start Menu\Programs\Administrative Tools")
                    .Add("Network Shortcuts;C5ABBF53-E17F-4121-8900-86626FC2C973;false", "%APPDATA%\Microsoft\Windows\Network Shortcuts")
                    .Add("Recent Items;AE50C081-EBD2-438A-8655-8A092E34987A;false", "%APPDATA%\Microsoft\Windows\Recent")
                    .Add("SendTo;8983036C-27C0-404B-8F08-102D10DCFD74;false", "%APPDATA%\Microsoft\Windows\SendTo")
                    .Add("Start Menu;625B53C3-AB48-4EC1-BA1F-A1EF4146FC19;false", "%APPDATA%\Microsoft\Windows\Start Menu")
                    .Add("Startup;B97D20BB-F46A-4C97-BA10-5E3608430854;false", "%APPDATA%\Microsoft\Windows\Start Menu\Programs\StartUp")
                    .Add("Templates;A63293E8-664E-48DB-A079-DF759E0509F7;false", "%APPDATA%\Microsoft\Windows\Templates")
                    .Add("User Pinned;9E3995AB-1F9C-4F13-B827-48B24B6C7174;false", "%APPDATA%\Microsoft\Internet Explorer\Quick Launch\User Pinned")
                    .Add("Printer Shortcuts;9274BD8D-CFD1-41C3-B35E-B13F55A758F4;false", "%APPDATA%\Microsoft\Windows\Printer Shortcuts")

                    ' This entry is the %LOCALAPPDATA% root itself, not a folder beneath it.
                    .Add("Local;F1B32785-6FBA-4FCF-9D55-7B8E7F157091;false", "%LOCALAPPDATA%")
                    .Add("Ringtones;C870044B-F49E-4126-A9C3-B52A1FF411E8;false", "%LOCALAPPDATA%\Microsoft\Windows\Ringtones")
                    .Add("History;D9DC8A3B-B784-432E-A781-5A1130A75963;false", "%LOCALAPPDATA%\Microsoft\Windows\History")
                    ' The path stops at the Burn1 subfolder, not at the Burn folder.
                    .Add("Temporary Burn Folder;9E52AB10-F80D-49DF-ACB8-4330F5687855;False", "%LOCALAPPDATA%\Microsoft\Windows\Burn\Burn1")

                    ' Entries flagged True are the ones AddItem shows in red while they still sit
                    ' at their default location.
                    .Add("Documents;FDD39AD0-238F-46AF-ADB4-6C85480369C7;True", "%USERPROFILE%\Documents")
                    .Add("Videos;18989B1D-99B5-455B-841C-AB7C74E4DDFC;True", "%USERPROFILE%\Videos")
                    .Add("Music;4BD8D571-6D19-48D3-BE97-422220080E43;True", "%USERPROFILE%\Music")
                    .Add("Pictures;33E28130-4E1E-4676-835A-98395C3BC3BB;True", "%USERPROFILE%\Pictures")
                    .Add("Searches;7d1d3a04-debb-4115-95cf-2f29da2920da;false", "%USERPROFILE%\Searches")
                    .Add("Downloads;374DE290-123F-4565-9164-39C4925E467B;True", "%USERPROFILE%\Downloads")
                    .Add("Favorites;1777F761-68AD-4D8A-87BD-30B759FA33DD;True", "%USERPROFILE%\Favorites")
                    .Add("Links;bfb9d5e0-c6a9-404c-b2b2-ae6db6af4968;false", "%USERPROFILE%\Links")
                    .Add("Contacts;56784854-C6CB-462b-8169-88E350ACB882;True", "%USERPROFILE%\Contacts")
                    .Add("Saved Games;4C5C32FF-BB9D-43b0-B5B4-2D72E54EAAA4;false", "%USERPROFILE%\Saved Games")
                    .Add("Desktop;B4BFCC3A-DB2C-424C-B029-7FE99A87C641;False", "%USERPROFILE%\Desktop")

                    ' Temporary Internet Files lives under %LOCALAPPDATA%, but Cookies lives under
                    ' %APPDATA%, so the two entries expand to different roots.
                    .Add("Temporary Internet Files;352481E8-33BE-4251-BA85-6007CAEDCF9D;True", "%LOCALAPPDATA%\Microsoft\Windows\Temporary Internet Files")
                    .Add("Cookies;2B0F765D-C0E9-4171-908E-08A611B84FF6;False", "%APPDATA%\Microsoft\Windows\Cookies")

                    ' These two expand to machine-wide locations and not to per-user profile
                    ' paths.
                    .Add("Fonts;FD228CB7-AE11-4AE3-864C-16F3910AB8FE;false", "%windir%\Fonts")
                    .Add("Program Files;905e63b6-c1bf-494e-b29c-65b732d3d21a;false", "%ProgramFiles%")

                End With
            Catch ex As Exception
            End Try
            ' Always returns a table, and it is empty if the first Add failed.
            Return KnownFolder
        End Function

        ''' <summary>
        ''' Appends one row to the list view. The row gets its own icon, and its text color compares
        ''' the folder's current path with its default. The image list is expected to hold a
        ''' fallback image at index 0, because a row whose icon cannot be loaded points there. Each
        ''' successful icon lookup adds one image, so Count - 1 is the index of the image just
        ''' added. For example, a current path of "D:\Docs" against the default
        ''' "%USERPROFILE%\Documents", which expands to "C:\Users\name\Documents", differs and turns
        ''' the row green.
        ''' </summary>
        Private Sub AddItem(ByVal ListViewName As ListView, _
                            ByVal ObjLVI As ListViewItem, _
                            ByVal FolderPath As String, _
                            ByVal DefaultFolderPath As String, _
                            ByVal RecommendChanged As String, _
                            ByVal ImageListName As ImageList, _
                            Optional ByVal TagValue As String = "")
            ' An empty TagValue leaves Tag untouched. The tag "TEMP" is what sends
            ' ChangeKnownFolderToNewPath down the environment-variable branch.
            If TagValue <> "" Then ObjLVI.Tag = TagValue
            Dim ObjIcon As Icon = W7MPCL.MyClsIcon.GetFolderIcon(FolderPath, W7MPCL.MyClsIcon.IconSize.Small)
            If ObjIcon IsNot Nothing Then
                ImageListName.Images.Add(ObjIcon)
                ObjLVI.ImageIndex = ImageListName.Images.Count - 1
            Else
                ObjLVI.ImageIndex = 0
            End If
            ' The comparison ignores case but is otherwise exact, so a trailing backslash or a
            ' short path name counts as a changed location.
            If FolderPath.ToLower <> Environment.ExpandEnvironmentVariables(DefaultFolderPath).ToLower Then
                ObjLVI.ForeColor = Color.Green
            ElseIf RecommendChanged = "True" Then
                ObjLVI.ForeColor = Color.Red
            End If
            ListViewName.Items.Add(ObjLVI)
        End Sub

        ''' <summary>
        ''' Reads LocalizedResourceName from the [.ShellClassInfo] section of the folder's
        ''' desktop.ini. It then turns that resource reference into display text with
        ''' GetFriendlyTypeName. Any exception on the way makes the function return an empty string.
        ''' </summary>
        Private Function GetShellFolderLocalizedResourceName(ByVal ShellFolderPath As String) As String
            Try
                Dim CurvShellFolderLocalizedResourceName As String = W7MPCL.MyClsAccessINI.INIRead(ShellFolderPath + "\desktop.ini", ".ShellClassInfo", "LocalizedResourceName")
                Dim CurvLocalizedResourceName As String = W7MPCL.GetResourceStringFromFile.GetFriendlyTypeName(CurvShellFolderLocalizedResourceName)
                Return CurvLocalizedResourceName
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Works in two phases: it first changes the registry setting, then optionally transfers
        ''' the contents. The return value reflects only the first phase. With TagValue "TEMP" it
        ''' rewrites the machine-wide TEMP and TMP values. With an empty TagValue it calls
        ''' SetKnownFolderPath for the GUID and returns False at once on failure, so nothing is
        ''' copied. Any other non-empty tag changes nothing and returns False, but the transfer step
        ''' below still runs.
        ''' </summary>
        Public Function ChangeKnownFolderToNewPath(ByVal CopyMoveDoNothing As EnumCopyMoveDoNothing, _
                                                  ByVal GUID As String, ByVal OriginalPath As String, _
                                                  ByVal TargetPath As String, _
                                                  ByVal TagValue As String) As Boolean
            Dim Success As Boolean = False
            Try
                '首先更改注册表中的设置
                If TagValue <> "" Then
                    '更改临时文件夹设置
                    If TagValue = "TEMP" Then
                        ' CreateSubKey opens the key if it exists and creates it otherwise.
                        ' Writing under HKEY_LOCAL_MACHINE needs administrative rights, and a
                        ' denial lands in the outer Catch with Success still False.
                        Using EnvKey As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Environment")
                            ' ExpandString keeps any %variables% in TargetPath unexpanded, so they
                            ' are resolved when the value is read.
                            EnvKey.SetValue("TEMP", TargetPath, RegistryValueKind.ExpandString)
                            EnvKey.SetValue("TMP", TargetPath, RegistryValueKind.ExpandString)
                        End Using
                        Success = True
                    End If
                Else
                    '更改已知文件夹设置
                    If Not W7MPCL.KnownFolder.SetKnownFolderPath(GUID, TargetPath) Then Return False
                    Success = True
                End If

                ' This inner Try keeps file errors from reaching the outer Catch, so a failed copy
                ' or move still returns True after a successful registry change.
                Try
                    ' Both directories must already exist, because this method never creates
                    ' TargetPath. If either one is missing, the transfer is skipped silently.
                    If CopyMoveDoNothing <> EnumCopyMoveDoNothing.DoNothing AndAlso Directory.Exists(OriginalPath) AndAlso Directory.Exists(TargetPath) Then
                        If CopyMoveDoNothing = EnumCopyMoveDoNothing.Copy Then
                            W7MPCL.FileOperate.ShellCopy(OriginalPath, TargetPath, True, False)
                        ElseIf CopyMoveDoNothing = EnumCopyMoveDoNothing.Move Then
                            W7MPCL.FileOperate.ShellMove(OriginalPath, TargetPath, True, False)
                        End If
                    End If
                Catch ex As Exception
                End Try

            Catch ex As Exception
            End Try
            Return Success
        End Function

        ''' <summary>
        ''' Selects what happens to the old folder's contents after a relocation; DoNothing skips
        ''' the transfer entirely.
        ''' </summary>
        Public Enum EnumCopyMoveDoNothing
            Copy
            Move
            DoNothing
        End Enum

        ''' <summary>
        ''' Each drive letter is one bit, from A at bit 0 up to Z at bit 25, so drives are combined
        ''' with Or. For example, C Or D gives 4 + 8 = 12, and all 26 letters give 67108863.
        ''' </summary>
        <FlagsAttribute()> _
        Public Enum EnumNoDrivesOrNoViewOnDrive
            ''' <summary>
            ''' 隐藏驱动器A盘
            ''' </summary>
            ''' <remarks></remarks>
            A = 1
            B = 2
            C = 4
            D = 8
            E = 16
            F = 32
            G = 64
            H = 128
            I = 256
            J = 512
            K = 1024
            L = 2048
            M = 4096
            N = 8192
            O = 16384
            P = 32768
            Q = 65536
            R = 131072
            S = 262144
            T = 524288
            U = 1048576
            V = 2097152
            W = 4194304
            X = 8388608
            Y = 16777216
            Z = 33554432
        End Enum

    End Class

    Partial Public Class MyClsPersonalSet

        Public Sub New()

        End Sub

        ''' <summary>
        ''' The getter converts the stored DWORD to Byte, so a stored value above 255 would raise an
        ''' OverflowException rather than return a wrapped value.
        ''' </summary>
        Public Property CaretWidth() As Byte
            Get
                Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "CaretWidth", MyClsREG_DWORD.GetRegValueKind.Default)
            End Get
            Set(ByVal value As Byte)
                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "CaretWidth", value, MyClsREG_DWORD.GetRegValueKind.Default)
            End Set
        End Property

        '显示状态消息
        Public Property VerboseStatus() As Boolean
            Get
                ' A DisableStatusMessages value of 1 takes precedence and makes the getter report
                ' False whatever VerboseStatus holds. If the policies key is missing, OpenSubKey
                ' returns Nothing, and the resulting exception is caught, so the getter falls
                ' through to its default False.
                Try
                    Using SysKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\policies\System")
                        If SysKey.GetValue("DisableStatusMessages", 0) = 1 Then
                            Return False
                        End If
                    End Using
                    Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\System", "VerboseStatus")
                Catch ex As Exception
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' Enabling removes DisableStatusMessages first, because otherwise it would
                    ' keep masking the new VerboseStatus value. The False argument stops
                    ' DeleteValue from throwing when the value is absent. Disabling leaves that
                    ' value as it is.
                    If value Then
                        Using SysKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\policies\System", True)
                            SysKey.DeleteValue("DisableStatusMessages", False)
                        End Using
                    End If
                    MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\policies\System", "VerboseStatus", value)
                Catch ex As Exception
                End Try
            End Set
        End Property

        Public Property PaddedBorderWidth() As Integer
            Get
                Try
                    ' The registry stores this width as a negative string, 15 units per step. For
                    ' example, "-60" gives Abs(-60) / 15 = 4. The division produces a Double,
                    ' which is rounded when it is assigned to Integer.
                    Dim Result As Integer = Math.Abs(CType(MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\Desktop\WindowMetrics", "PaddedBorderWidth", ""), Integer)) / 15
                    Return Result
                Catch ex As Exception
                End Try
            End Get
            Set(ByVal value As Integer)
                ' Reverses the getter's scaling, so 4 is written as "-60".
                value = CStr(-(value * 15))
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop\WindowMetrics", "PaddedBorderWidth", value)
            End Set
        End Property

        Public Property WheelScrollLines() As Long
            Get
                ' A missing or empty value reads as 3. Any other non-numeric text makes CLng
                ' throw, because this getter has no Try.
                Dim CurvSZ As String = MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "WheelScrollLines", "")
                If CurvSZ <> "" Then
                    Return CLng(CurvSZ)
                Else
                    Return 3
                End If
            End Get
            Set(ByVal value As Long)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "WheelScrollLines", value)
            End Set
        End Property

        Public Property ShowNonPresentDevices() As Boolean
            Get
                ' The devmgr_show_nonpresent_devices entry sits among the machine-wide environment
                ' variables, and it counts as on only when its string equals "1".
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Environment", "devmgr_show_nonpresent_devices", "1")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control\Session Manager\Environment", "devmgr_show_nonpresent_devices", "1", value)
            End Set
        End Property

        Public Property ShowInfoTip() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowInfoTip")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowInfoTip", value)
            End Set
        End Property

        Public Property UserDuckingPreference() As Boolean
            Get
                ' Only the DWORD 3 means True, and any other stored value, including whatever the
                ' helper returns for a missing one, reads as False. The setter writes 3 for True
                ' and 1 for False.
                Dim CurvDWORD As Integer = MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Multimedia\Audio", "UserDuckingPreference", MyClsREG_DWORD.GetRegValueKind.Default)
                If CurvDWORD = &H3 Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Multimedia\Audio", "UserDuckingPreference", &H3, MyClsREG_DWORD.GetRegValueKind.Default)
                Else
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Multimedia\Audio", "UserDuckingPreference", &H1, MyClsREG_DWORD.GetRegValueKind.Default)
                End If
            End Set
        End Property

        Public Property MouseHoverTime() As Integer
            Get
                Try
                    ' The stored string is converted implicitly, so an empty or non-numeric value
                    ' throws and ends in the fallback of 400. Readable values are clamped: "5000"
                    ' reads as 4000 and "-5" as 400.
                    Dim Value As Integer = MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\Mouse", "MouseHoverTime", "")
                    If Value > 4000 Then Return 4000
                    If Value < 0 Then Return 400
                    Return Value
                Catch ex As Exception
                End Try
                Return 400
            End Get
            Set(ByVal value As Integer)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Mouse", "MouseHoverTime", value.ToString)
            End Set
        End Property

        Public Property MouseSensitivity() As Integer
            Get
                ' Starts at 10 so that a failed read still lands in a valid bucket.
                Dim Value% = 10
                Try
                    Value = MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\Mouse", "MouseSensitivity", "")
                Catch ex As Exception
                End Try
                ' Snaps the stored value to the nearest of 1, 5, 10, 15 or 20. For example, 6
                ' returns 5, 7 returns 10 and 16 returns 15, while 0, values above 20 and
                ' unreadable values return 10. The setter writes whatever it is given, without
                ' snapping.
                If Value >= 1 AndAlso Value < 3 Then
                    Return 1
                ElseIf Value >= 3 AndAlso Value < 7 Then
                    Return 5
                ElseIf Value >= 7 AndAlso Value < 13 Then
                    Return 10
                ElseIf Value >= 13 AndAlso Value < 17 Then
                    Return 15
                ElseIf Value >= 17 AndAlso Value <= 20 Then
                    Return 20
                Else
                    Return 10
                End If
            End Get
            Set(ByVal value As Integer)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Mouse", "MouseSensitivity", value.ToString)
            End Set
        End Property

        Public Property InitialKeyboardIndicators() As String
            Get
                ' Falls back to "2" when the value is missing.
                Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\Keyboard", "InitialKeyboardIndicators", "2")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Keyboard", "InitialKeyboardIndicators", value)
                ' Writes the same value to the .DEFAULT user hive as well as to the current user,
                ' so both carry the same keyboard indicator setting.
                MyClsREG_SZ.SetRegValue(Registry.Users, ".DEFAULT\Control Panel\Keyboard", "InitialKeyboardIndicators", value)
            End Set
        End Property

        Public Property SearchOnly() As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, _
                                                         "Software\Microsoft\Windows\CurrentVersion\Explorer\Search\PrimaryProperties\UnindexedLocations", _
                                                         "SearchOnly")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, _
                                                     "Software\Microsoft\Windows\CurrentVersion\Explorer\Search\PrimaryProperties\UnindexedLocations", _
                                                     "SearchOnly", value)
            End Set
        End Property

        ''' <summary>
        ''' This property and the five after it each map to a single string under Windows
        ''' NT\CurrentVersion, with an empty string as the fallback. Their setters write to
        ''' HKEY_LOCAL_MACHINE and therefore need administrative rights.
        ''' </summary>
        Public Property OSVersion() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, _
                                                     "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "CurrentVersion", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, _
                                             "SOFTWARE\Microsoft\Windows NT\CurrentVersion", _
                                             "CurrentVersion", value)
            End Set
        End Property

        Public Property OSBuildNumber() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, _
                                                     "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "CurrentBuildNumber", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, _
                                             "SOFTWARE\Microsoft\Windows NT\CurrentVersion", _
                                             "CurrentBuildNumber", value)
            End Set
        End Property

        Public Property OSProductId() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, _
                                                     "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductId", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, _
                                             "SOFTWARE\Microsoft\Windows NT\CurrentVersion", _
                                             "ProductId", value)
            End Set
        End Property

        Public Property RegisteredOrganization() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, _
                                                     "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "RegisteredOrganization", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, _
                                             "SOFTWARE\Microsoft\Windows NT\CurrentVersion", _
                                             "RegisteredOrganization", value)
            End Set
        End Property

        Public Property RegisteredOwner() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, _
                                                     "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "RegisteredOwner", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, _
                                             "SOFTWARE\Microsoft\Windows NT\CurrentVersion", _
                                             "RegisteredOwner", value)
            End Set
        End Property

        Public Property SourcePath() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, _
                                                     "SOFTWARE\Microsoft\Windows NT\CurrentVersion", "SourcePath", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.LocalMachine, _
                                             "SOFTWARE\Microsoft\Windows NT\CurrentVersion", _
                                             "SourcePath", value)
            End Set
        End Property

        ''' <summary>
        ''' DefName and DefCompany are per-user strings under the MS Setup (ACME) User Info key;
        ''' reads fall back to an empty string.
        ''' </summary>
        Public Property DefName() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, _
                                                    "Software\Microsoft\MS Setup (ACME)\User Info", _
                                                    "DefName", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, _
                                            "Software\Microsoft\MS Setup (ACME)\User Info", _
                                            "DefName", value)
            End Set
        End Property

        Public Property DefCompany() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, _
                                                    "Software\Microsoft\MS Setup (ACME)\User Info", _
                                                    "DefCompany", "")
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, _
                                            "Software\Microsoft\MS Setup (ACME)\User Info", _
                                            "DefCompany", value)
            End Set
        End Property

        ''' <summary>
        ''' Looks up the CommandStore entry named by CommandName and turns its MUIVerb resource
        ''' reference into display text. A missing key makes OpenSubKey return Nothing, so the
        ''' exception path returns an empty string, and an empty MUIVerb does the same.
        ''' </summary>
        Public Function GetMUIVerbName(ByVal CommandName As String) As String
            Try
                Using CmdKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\CommandStore\shell\" & CommandName)
                    Dim CurvSZ As String = CmdKey.GetValue("MUIVerb", "")
                    If CurvSZ <> "" Then
                        Return W7MPCL.GetResourceStringFromFile.GetFriendlyTypeName(CurvSZ)
                    End If
                End Using
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Reads the default (unnamed) value of TasksItemsSelected under that folder-type GUID. The
        ''' setter first calls ChangeRegistrKeyPermission on the parent folder-type key and writes
        ''' only when that call returns True; otherwise it drops the value silently.
        ''' </summary>
        Public Property CommandBarTasksItemsSelectedButton() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, _
                                                     "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderTypes\{5c4f28b5-f869-4e84-8e60-f11db97c5cc7}\TasksItemsSelected", "", "")
            End Get
            Set(ByVal value As String)
                If W7MPCL.RegistryPermission.ChangeRegistrKeyPermission _
              (Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderTypes\{5c4f28b5-f869-4e84-8e60-f11db97c5cc7}", False) Then
                    MyClsREG_SZ.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderTypes\{5c4f28b5-f869-4e84-8e60-f11db97c5cc7}\TasksItemsSelected", "", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Works the same way as CommandBarTasksItemsSelectedButton, but for the
        ''' TasksNoItemsSelected subkey under the same folder-type key.
        ''' </summary>
        Public Property CommandBarTasksNoItemsSelectedButton() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.LocalMachine, _
                                                     "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderTypes\{5c4f28b5-f869-4e84-8e60-f11db97c5cc7}\TasksNoItemsSelected", "", "")
            End Get
            Set(ByVal value As String)
                If W7MPCL.RegistryPermission.ChangeRegistrKeyPermission _
                           (Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderTypes\{5c4f28b5-f869-4e84-8e60-f11db97c5cc7}", False) Then
                    MyClsREG_SZ.SetRegValue(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderTypes\{5c4f28b5-f869-4e84-8e60-f11db97c5cc7}\TasksNoItemsSelected", "", value)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reports True only when the binary PageSpaceControlSizer value matches the fixed pattern
        ''' byte for byte. A missing key or value fails inside the Try and reads as False.
        ''' </summary>
        Public Property TurnOffNavPane() As Boolean
            Get
                Try
                    Dim NavPaneExpandedClosedWidth() As Byte
                    Using SizerKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Modules\GlobalSettings\Sizer")
                        NavPaneExpandedClosedWidth = DirectCast(SizerKey.GetValue("PageSpaceControlSizer", Nothing), Byte())
                    End Using
                    ' This array must stay identical to the one the setter writes for True.
                    ' Otherwise the getter would report False right after the setter enabled the
                    ' option.
                    Dim Txtwidth0() As Byte = {&HC8, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &HD7, &H3, &H0, &H0}
                    If DetectArrayEquals(NavPaneExpandedClosedWidth, Txtwidth0) Then Return True
                Catch ex As Exception
                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value Then
                        ' Registry.SetValue takes the full root-qualified path and creates the
                        ' Sizer key if it is missing. Each branch replaces the whole binary value
                        ' with one of two fixed byte patterns.
                        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Modules\GlobalSettings\Sizer", "PageSpaceControlSizer", (New Byte() {&HC8, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &HD7, &H3, &H0, &H0}), RegistryValueKind.Binary)
                    Else
                        Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Modules\GlobalSettings\Sizer", "PageSpaceControlSizer", (New Byte() {&H48, &H1, &H0, &H0, &H1, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H5, &H0, &H0}), RegistryValueKind.Binary)
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property

    End Class

End Module
End Namespace
