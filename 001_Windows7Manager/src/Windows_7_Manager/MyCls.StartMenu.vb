' Exposes Start menu, taskbar, desktop, Explorer and power settings as properties that read or
' write the registry on every access, with no cached state. Most properties forward a hive, key
' path and value name to W7MPCL helper classes, and each getter names the same location as its
' setter. The others open keys themselves, wrap the registry calls in a Try that discards
' exceptions, and fall back to False, an unfilled array or no write when a key is missing or
' access is denied. SearchExtensions and Link share the class-level ObjRK key variable, so
' concurrent calls to them would overwrite each other's key reference.
Imports Microsoft.Win32

Namespace Windows_7_Manager
    Partial Module MyCls
        Partial Public Class MyClsPersonalSet
            ''' <summary>
            ''' Per-user policy flag under Policies\Explorer; the getter and setter hand the same
            ''' hive, path and value name to the boolean DWORD helper, so a value written here is
            ''' read back from the same place.
            ''' </summary>
            Public Property NoStrCmpLogical() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoStrCmpLogical")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoStrCmpLogical", Value)
                End Set
            End Property
            ''' <summary>
            ''' Same helper pair as NoStrCmpLogical, but the value lives under the Internet Explorer
            ''' Main key rather than a policy key.
            ''' </summary>
            Public Property StatusBarOther() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Internet Explorer\Main", "StatusBarOther")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Internet Explorer\Main", "StatusBarOther", Value)
                End Set
            End Property
            ''' <summary>
            ''' Uses the helper overloads that take an extra True flag; the getter and setter must
            ''' pass the same flag, or a value written here would be read back under a different
            ''' rule.
            ''' </summary>
            Public Property DisableShowCompColor() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowCompColor")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ShowCompColor", Value)
                End Set
            End Property
            ''' <summary>
            ''' Plain per-user policy flag stored through the boolean DWORD helper under
            ''' Policies\Explorer.
            ''' </summary>
            Public Property NoInternetOpenWith() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoInternetOpenWith")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoInternetOpenWith", Value)
                End Set
            End Property
            ''' <summary>
            ''' Handled inline rather than through a helper: it is True only when the DWORD equals
            ''' exactly 16. Any other number, including a value the user set by hand, reads as
            ''' False.
            ''' </summary>
            Public Property MultipleInvokePromptMinimum() As Boolean
                Get
                    ' If the Explorer key is missing, OpenSubKey returns Nothing and the GetValue
                    ' call throws; the empty Catch turns that into the False at the end.
                    Try
                        Using ObjSubKey As Microsoft.Win32.RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer")
                            ' The default -1 makes an absent value compare unequal to 16, so it
                            ' reads as False without throwing.
                            If ObjSubKey.GetValue("MultipleInvokePromptMinimum", -1) = 16 Then
                                Return True
                            End If
                        End Using
                    Catch ERR As Exception
                    End Try

                    Return False
                End Get
                Set(ByVal Value As Boolean)
                    Try
                        ' Turning on creates the key if needed and writes 16 as a DWORD, the only
                        ' number the getter accepts.
                        If Value Then
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer")
                            ObjSubKey.SetValue("MultipleInvokePromptMinimum", 16, Microsoft.Win32.RegistryValueKind.DWord)
                            ObjSubKey.Close()
                        Else
                            ' Turning off removes the value rather than writing another number;
                            ' the False argument to DeleteValue means an already absent value
                            ' causes no exception.
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ' The key is opened writable here because DeleteValue on a read-only
                            ' key fails; if the key does not exist, OpenSubKey returns Nothing and
                            ' the resulting exception is swallowed.
                            ObjSubKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer", True)
                            ObjSubKey.DeleteValue("MultipleInvokePromptMinimum", False)
                            ObjSubKey.Close()
                        End If
                    Catch ERR As Exception
                    End Try
                End Set
            End Property

            ''' <summary>
            ''' Reads as True only when ParsingName under this LocalMachine folder-description key
            ''' holds exactly the first string below. The setter writes one of two strings of the
            ''' form ::{prefix}\{id}: True uses the 59031a47 prefix with a second GUID, False uses
            ''' the 031E4825 prefix with this key's own GUID.
            ''' </summary>
            Public Property DocumentsToUser() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{7b0db17d-9cd2-4a93-9733-46cc89022e7c}", "ParsingName", "::{59031a47-3f72-44a7-89c5-5595fe6b30ee}\{FDD39AD0-238F-46AF-ADB4-6C85480369C7}")
                End Get
                Set(ByVal Value As Boolean)
                    ' Both branches call CreateSubKey, so the key is made if absent; writing under
                    ' LocalMachine needs administrative rights, and a denial is swallowed, leaving
                    ' the old value.
                    Try
                        If Value Then
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{7b0db17d-9cd2-4a93-9733-46cc89022e7c}")
                            ObjSubKey.SetValue("ParsingName", "::{59031a47-3f72-44a7-89c5-5595fe6b30ee}\{FDD39AD0-238F-46AF-ADB4-6C85480369C7}")
                            ObjSubKey.Close()
                        Else
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{7b0db17d-9cd2-4a93-9733-46cc89022e7c}")
                            ' Any ParsingName other than the True string reads as False, so
                            ' writing this string makes the getter report False.
                            ObjSubKey.SetValue("ParsingName", "::{031E4825-7B94-4dc3-B131-E946B44C8DD5}\{7b0db17d-9cd2-4a93-9733-46cc89022e7c}")
                            ObjSubKey.Close()
                        End If
                    Catch ERR As Exception
                    End Try
                End Set
            End Property
            ''' <summary>
            ''' Same scheme as DocumentsToUser for another folder-description key: True writes the
            ''' 59031a47-prefixed path, False writes the 031E4825-prefixed path built from this
            ''' key's own GUID.
            ''' </summary>
            Public Property PictureToUser() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{A990AE9F-A03B-4e80-94BC-9912D7504104}", "ParsingName", "::{59031a47-3f72-44a7-89c5-5595fe6b30ee}\{33E28130-4E1E-4676-835A-98395C3BC3BB}")
                End Get
                Set(ByVal Value As Boolean)
                    ' As in DocumentsToUser, a missing LocalMachine write right leaves the value
                    ' unchanged without any error reaching the caller.
                    Try
                        If Value Then
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{A990AE9F-A03B-4e80-94BC-9912D7504104}")
                            ObjSubKey.SetValue("ParsingName", "::{59031a47-3f72-44a7-89c5-5595fe6b30ee}\{33E28130-4E1E-4676-835A-98395C3BC3BB}")
                            ObjSubKey.Close()
                        Else
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{A990AE9F-A03B-4e80-94BC-9912D7504104}")
                            ObjSubKey.SetValue("ParsingName", "::{031E4825-7B94-4dc3-B131-E946B44C8DD5}\{A990AE9F-A03B-4e80-94BC-9912D7504104}")
                            ObjSubKey.Close()
                        End If
                    Catch ERR As Exception
                    End Try
                End Set
            End Property
            ''' <summary>
            ''' Same two-string toggle as DocumentsToUser; the getter checks only for the True
            ''' string, so any other content reads as False.
            ''' </summary>
            Public Property MusicToUser() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{2112AB0A-C86A-4ffe-A368-0DE96E47012E}", "ParsingName", "::{59031a47-3f72-44a7-89c5-5595fe6b30ee}\{4BD8D571-6D19-48D3-BE97-422220080E43}")
                End Get
                Set(ByVal Value As Boolean)
                    ' CreateSubKey is used in both branches, so the folder-description key is
                    ' created when it is absent.
                    Try
                        If Value Then
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{2112AB0A-C86A-4ffe-A368-0DE96E47012E}")
                            ObjSubKey.SetValue("ParsingName", "::{59031a47-3f72-44a7-89c5-5595fe6b30ee}\{4BD8D571-6D19-48D3-BE97-422220080E43}")
                            ObjSubKey.Close()
                        Else
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{2112AB0A-C86A-4ffe-A368-0DE96E47012E}")
                            ObjSubKey.SetValue("ParsingName", "::{031E4825-7B94-4dc3-B131-E946B44C8DD5}\{2112AB0A-C86A-4ffe-A368-0DE96E47012E}")
                            ObjSubKey.Close()
                        End If
                    Catch ERR As Exception
                    End Try
                End Set
            End Property
            ''' <summary>
            ''' Same two-string toggle as DocumentsToUser, applied to the key named by the 491E922F
            ''' GUID.
            ''' </summary>
            Public Property VideoToUser() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_SZ.RegIsSeted(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{491E922F-5643-4af4-A7EB-4E7A138D8174}", "ParsingName", "::{59031a47-3f72-44a7-89c5-5595fe6b30ee}\{18989B1D-99B5-455B-841C-AB7C74E4DDFC}")
                End Get
                Set(ByVal Value As Boolean)
                    ' A failure anywhere in the branch is swallowed by the empty Catch, and the
                    ' caller is not told whether ParsingName changed.
                    Try
                        If Value Then
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{491E922F-5643-4af4-A7EB-4E7A138D8174}")
                            ObjSubKey.SetValue("ParsingName", "::{59031a47-3f72-44a7-89c5-5595fe6b30ee}\{18989B1D-99B5-455B-841C-AB7C74E4DDFC}")
                            ObjSubKey.Close()
                        Else
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey
                            ObjSubKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions\{491E922F-5643-4af4-A7EB-4E7A138D8174}")
                            ObjSubKey.SetValue("ParsingName", "::{031E4825-7B94-4dc3-B131-E946B44C8DD5}\{491E922F-5643-4af4-A7EB-4E7A138D8174}")
                            ObjSubKey.Close()
                        End If
                    Catch ERR As Exception
                    End Try
                End Set
            End Property
            ''' <summary>
            ''' String setting under Control Panel\Desktop; an empty string is passed to the helper
            ''' as the default used when nothing can be read.
            ''' </summary>
            Public Property MenuShowDelay() As String
                Get
                    Return W7MPCL.MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "MenuShowDelay", "")
                End Get
                Set(ByVal Value As String)
                    W7MPCL.MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "MenuShowDelay", Value)
                End Set
            End Property
            ''' <summary>
            ''' Parameterised by value name, so one property reads or writes any DWORD under
            ''' Explorer\Advanced. The number -2 is passed as the default to the read and the same
            ''' number is handed to the write call.
            ''' </summary>
            Public Property SMItemValue(ByVal ValueName As String) As Integer
                Get
                    Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", ValueName, -2)
                End Get
                Set(ByVal Value As Integer)
                    W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", ValueName, Value, -2)
                End Set
            End Property
            ''' <summary>
            ''' Parameterised boolean policy: the caller chooses which value under Policies\Explorer
            ''' is read or written.
            ''' </summary>
            Public Property ShowSMOtherItems(ByVal ValueName As String) As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", ValueName)
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", ValueName, Value)
                End Set
            End Property
            ''' <summary>
            ''' Unlike the other per-user policy flags here, this one is stored under
            ''' Policies\System.
            ''' </summary>
            Public Property SMHideFastUserSwitching() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "HideFastUserSwitching")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "HideFastUserSwitching", Value)
                End Set
            End Property
            ''' <summary>
            ''' Per-user policy flag under Policies\Explorer, read and written through the boolean
            ''' DWORD helper.
            ''' </summary>
            Public Property NoStartMenuPinnedList() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoStartMenuPinnedList")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoStartMenuPinnedList", Value)
                End Set
            End Property
            ''' <summary>
            ''' Per-user policy flag under Policies\Explorer, read and written through the boolean
            ''' DWORD helper.
            ''' </summary>
            Public Property NoStartMenuMFUprogramsList() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoStartMenuMFUprogramsList")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoStartMenuMFUprogramsList", Value)
                End Set
            End Property
            ''' <summary>
            ''' Same path as the per-user policies but in LocalMachine, so it affects every user and
            ''' writing it needs administrative rights.
            ''' </summary>
            Public Property NoChangeStartMenu() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoChangeStartMenu")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoChangeStartMenu", Value)
                End Set
            End Property
            ''' <summary>
            ''' Uses the overload with the extra True flag, like DisableShowCompColor, for the
            ''' Start_NotifyNewApps value under Explorer\Advanced.
            ''' </summary>
            Public Property DisableNotifyNewApps() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_NotifyNewApps")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_NotifyNewApps", Value)
                End Set
            End Property
            ''' <summary>
            ''' Per-user policy flag under Policies\Explorer, read and written through the boolean
            ''' DWORD helper.
            ''' </summary>
            Public Property NoSMBalloonTip() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoSMBalloonTip")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoSMBalloonTip", Value)
                End Set
            End Property
            ''' <summary>
            ''' Explorer\Advanced value read and written through the overload with the extra True
            ''' flag.
            ''' </summary>
            Public Property Start_LargeMFUIcons() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_LargeMFUIcons")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_LargeMFUIcons", Value)
                End Set
            End Property
            ''' <summary>
            ''' Stored under Software\Policies\Microsoft\Windows\Explorer, a different policy branch
            ''' from the Policies\Explorer flags above.
            ''' </summary>
            Public Property AddSearchInternetLinkInStartMenu() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "AddSearchInternetLinkInStartMenu")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "AddSearchInternetLinkInStartMenu", Value)
                End Set
            End Property
            ''' <summary>
            ''' Integer DWORD under Explorer\Advanced with -2 as the default passed to both helper
            ''' calls, the same pattern as SMItemValue with a fixed value name.
            ''' </summary>
            Public Property Start_MinMFU() As Integer
                Get
                    Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_MinMFU", -2)
                End Get
                Set(ByVal Value As Integer)
                    W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_MinMFU", Value, -2)
                End Set
            End Property
            ''' <summary>
            ''' Integer DWORD under Explorer\Advanced; as with Start_MinMFU, -2 is given to both the
            ''' read and the write helper.
            ''' </summary>
            Public Property Start_PowerButtonAction() As Integer
                Get
                    Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_PowerButtonAction", -2)
                End Get
                Set(ByVal Value As Integer)
                    W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_PowerButtonAction", Value, -2)
                End Set
            End Property
            ''' <summary>
            ''' Boolean policy under a LocalMachine power-settings key, using the overload with the
            ''' extra True flag; the setter can also start an external process.
            ''' </summary>
            Public Property AddHibernate() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, True, "SOFTWARE\Policies\Microsoft\Power\PowerSettings\94ac6d29-73ce-41a6-809f-6363ba21b47e", "ACSettingIndex")
                End Get
                Set(ByVal Value As Boolean)
                    ' The policy value is written first, whatever Value is; the steps below run
                    ' only when turning on.
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, True, "SOFTWARE\Policies\Microsoft\Power\PowerSettings\94ac6d29-73ce-41a6-809f-6363ba21b47e", "ACSettingIndex", Value)
                    ' Turning off changes only the policy value; the hibernation file and the
                    ' powercfg state are left as they are.
                    If Value Then
                        ' The file is looked for at the root of the drive that holds the system
                        ' directory, so powercfg runs only when no hibernation file exists there
                        ' yet.
                        If IO.File.Exists(IO.Path.GetPathRoot(System.Environment.SystemDirectory).ToString & "\hiberfil.sys") = False Then
                            Try
                                ' Runs hidden with Wait set to True and a 1000 ms timeout, so the
                                ' setter blocks for at most about one second; if powercfg cannot
                                ' be started, the exception is discarded.
                                Shell("powercfg.exe -h on", AppWinStyle.Hide, True, 1000)
                            Catch ERR As Exception
                            End Try
                        End If
                    End If
                End Set
            End Property
            ''' <summary>
            ''' Returns a two-element array: index 0 holds InternetExtensionName and index 1 holds
            ''' InternetExtensionAction. The setter expects the same layout.
            ''' </summary>
            Public Property SearchExtensions() As String()
                Get
                    ' Dim R(1) creates two slots that start as Nothing; if the key is missing, the
                    ' exception leaves both Nothing rather than empty strings.
                    Dim R(1) As String
                    Try
                        ' Assigns the class-level ObjRK, which the Link accessors also use.
                        ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\SearchExtensions")
                        ' An absent value falls back to an empty string, so an existing key with
                        ' no values yields two empty strings.
                        R(0) = ObjRK.GetValue("InternetExtensionName", "")
                        R(1) = ObjRK.GetValue("InternetExtensionAction", "")
                        ObjRK.Close()
                    Catch ERR As Exception

                    End Try
                    Return R
                End Get
                Set(ByVal Value() As String)
                    Try
                        ' CreateSubKey makes the SearchExtensions key if needed. An array with
                        ' fewer than two elements throws after the name may already have been
                        ' written, and that exception is swallowed.
                        ObjRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\SearchExtensions")
                        ObjRK.SetValue("InternetExtensionName", Value(0))
                        ObjRK.SetValue("InternetExtensionAction", Value(1))
                        ObjRK.Close()
                    Catch ERR As Exception
                    End Try
                End Set
            End Property
            ''' <summary>
            ''' Explorer\Advanced value Start_SortByName, read and written through the overload with
            ''' the extra True flag.
            ''' </summary>
            Public Property DisableStart_SortByName() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_SortByName")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_SortByName", Value)
                End Set
            End Property
            ''' <summary>
            ''' Explorer\Advanced value Start_AutoCascade, read and written through the overload
            ''' with the extra True flag.
            ''' </summary>
            Public Property Start_AutoCascade() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_AutoCascade")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_AutoCascade", Value)
                End Set
            End Property

            ''' <summary>
            ''' Per-user flag under Control Panel\desktop, stored as a DWORD through the boolean
            ''' helper.
            ''' </summary>
            Public Property PaintDesktopVersion() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Control Panel\desktop", "PaintDesktopVersion")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Control Panel\desktop", "PaintDesktopVersion", Value)
                End Set
            End Property
            ''' <summary>
            ''' True only when Shell Icons value "29" equals the path of Empty.ico in the
            ''' application's startup folder. Both sides are lowercased, so the match ignores case,
            ''' but moving the program makes the stored path stop matching.
            ''' </summary>
            Public Property NoIsShortcut() As Boolean
                Get
                    Try
                        ' A missing Shell Icons key makes OpenSubKey return Nothing, and the
                        ' following call throws; the bare Catch reports that as False.
                        Using ObjSubKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\Shell Icons")
                        ' The default of an empty string keeps a missing value from throwing; it
                        ' simply fails to match the icon path.
                        If ObjSubKey.GetValue("29", "").ToString.ToLower = (System.Windows.Forms.Application.StartupPath & "\Empty.ico").ToLower Then
                            Return True
                        Else
                            Return False
                        End If
                        End Using
                    Catch
                        Return False
                    End Try
                End Get
                Set(ByVal Value As Boolean)
                    ' Runs before the branch on Value, so both turning on and turning off write an
                    ' empty IsShortcut string under ClassesRoot\lnkfile.
                    Try
                        Dim ObjSubKey As Microsoft.Win32.RegistryKey = Registry.ClassesRoot.CreateSubKey("lnkfile")
                        ObjSubKey.SetValue("IsShortcut", "")
                        ObjSubKey.Close()
                    Catch
                    End Try
                    ' Each registry step has its own Try, so a failed lnkfile write does not stop
                    ' the Shell Icons change below.
                    If Value Then
                        Try
                            ' Points icon slot "29" at Empty.ico beside the executable; only the
                            ' path is stored here, and nothing in this setter checks that the file
                            ' exists.
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\Shell Icons")
                            ObjSubKey.SetValue("29", (System.Windows.Forms.Application.StartupPath & "\Empty.ico"))
                            ObjSubKey.Close()
                        Catch
                        End Try
                    Else
                        Try
                            ' Opened writable for DeleteValue; False suppresses the error for an
                            ' absent value, and a missing key fails inside the swallowed Try.
                            Dim ObjSubKey As Microsoft.Win32.RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\Shell Icons", True)
                            ObjSubKey.DeleteValue("29", False)
                            ObjSubKey.Close()
                        Catch
                        End Try
                    End If
                End Set
            End Property
            ''' <summary>
            ''' Reads the binary value "link" under Explorer and reports True only when every byte
            ''' is zero. An empty array also gives True, because the loop does not run.
            ''' </summary>
            Public Property Link() As Boolean
                Get
                    Try
                        ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer")
                        ' A missing value makes DirectCast yield Nothing, and the For Each over it
                        ' throws; a value of another type throws an InvalidCastException. The
                        ' Catch turns both into False.
                        Dim values As Byte() = DirectCast(ObjRK.GetValue("link"), Byte())
                        For Each b As Byte In values
                            If b <> 0 Then
                                Return False
                            End If
                        Next
                        Return True
                    Catch
                        Return False
                    Finally
                        ' Finally closes the shared ObjRK on every path, including the early
                        ' Return False from inside the loop.
                        If ObjRK IsNot Nothing Then ObjRK.Close()
                    End Try
                End Get
                Set(ByVal value As Boolean)
                    Try
                        ' Opens the Explorer key writable but does not create it, so if the key is
                        ' absent, the SetValue call fails and nothing is written.
                        ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer", True)
                        If value Then
                            ' Four zero bytes are the only content the getter accepts as True. A
                            ' Byte array passed to SetValue is stored as a binary value.
                            Dim newValue As Byte() = New Byte() {0, 0, 0, 0}
                            ObjRK.SetValue("link", newValue)
                        Else
                            ' A first byte of 30 makes the getter's loop hit a non-zero byte at
                            ' once and return False, so setting False reads back as False.
                            Dim newValue As Byte() = New Byte() {30, 0, 0, 0}
                            ObjRK.SetValue("link", newValue)
                        End If
                        ObjRK.Close()
                    Catch
                    End Try
                End Set
            End Property
            ''' <summary>
            ''' Per-user DWORD under the Explorer key, handled by the boolean helper rather than
            ''' inline like Link.
            ''' </summary>
            Public Property AltTabSettings() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "AltTabSettings")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "AltTabSettings", Value)
                End Set
            End Property
            ''' <summary>
            ''' Per-user policy stored under Policies\ActiveDesktop, read and written through the
            ''' boolean DWORD helper.
            ''' </summary>
            Public Property NoChangingWallPaper() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\ActiveDesktop", "NoChangingWallPaper")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\ActiveDesktop", "NoChangingWallPaper", Value)
                End Set
            End Property

            ''' <summary>
            ''' Per-user policy flag under Policies\Explorer, read and written through the boolean
            ''' DWORD helper.
            ''' </summary>
            Public Property NoDesktop() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDesktop")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDesktop", Value)
                End Set
            End Property
            ''' <summary>
            ''' String-valued flag: the string helper is given "0" in both the read and the write,
            ''' so the string stored as WindowArrangementActive is tied to that literal.
            ''' </summary>
            Public Property WindowArrangementActive() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "Control Panel\Desktop", "WindowArrangementActive", "0")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "WindowArrangementActive", "0", Value)
                End Set
            End Property
            ''' <summary>
            ''' Stored under Software\Policies\Microsoft\Windows\Explorer, the same policy branch as
            ''' AddSearchInternetLinkInStartMenu.
            ''' </summary>
            Public Property NoWindowMinimizingShortcuts() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoWindowMinimizingShortcuts")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoWindowMinimizingShortcuts", Value)
                End Set
            End Property

            ''' <summary>
            ''' Value under the Screensavers\Bubbles key, read and written through the overload with
            ''' the extra True flag.
            ''' </summary>
            Public Property MaterialGlass() As Boolean
                Get
                    Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles", "MaterialGlass")
                End Get
                Set(ByVal Value As Boolean)
                    W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Screensavers\Bubbles", "MaterialGlass", Value)
                End Set
            End Property
        End Class
    End Module
End Namespace
