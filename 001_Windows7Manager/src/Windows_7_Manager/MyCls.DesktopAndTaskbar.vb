Imports System.IO, System.Drawing, System.Text, System.Reflection, Microsoft.Win32, Windows_7_Manager.W7MPCL, System.Drawing.Imaging, Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices, System.ComponentModel, System.Management
Imports System.Security.Cryptography

Namespace Windows_7_Manager
Partial Module MyCls
    Partial Public Class MyClsPersonalSet
        ''' <summary>
        ''' Adds one row per desktop NameSpace class ID with its name, the ID, and "Yes" for system
        ''' or "No" for third-party. The check box follows DesktopSystemIconShown.
        ''' </summary>
        Public Sub GetDesktopSystemIcons(ByVal ListViewName As ListView, ByVal ImageListName As ImageList)
            'Windows 7 系統圖標
            Dim Win7DesktopSystemiconsList As New ArrayList
            ' Both lists are stored lowercased because ArrayList.Contains compares strings by
            ' ordinal equality and the subkey names are lowercased before lookup. A mixed-case
            ' entry here would never match.
            Win7DesktopSystemiconsList.Add("{031E4825-7B94-4dc3-B131-E946B44C8DD5}".ToLower) '模式：量子 
            Win7DesktopSystemiconsList.Add("{04731B67-D933-450a-90E6-4ACD2E9408FE}".ToLower) '模式：搜索結果 
            Win7DesktopSystemiconsList.Add("{11016101-E366-4D22-BC06-4ADA335C892B}".ToLower) '模式：遊戲 
            Win7DesktopSystemiconsList.Add("{26EE0668-A00A-44D7-9371-BEB064C98683}".ToLower) '模式：控制面板\所有控制面板項目 
            Win7DesktopSystemiconsList.Add("{4336a54d-038b-4685-ab02-99bb52d3fb8b}".ToLower) '模式：公用文件
            Win7DesktopSystemiconsList.Add("{450d8fba-ad25-11d0-98a8-0800361b1103}".ToLower) '模式：文件 
            Win7DesktopSystemiconsList.Add("{5399E694-6CE5-4D6C-8FCE-1D8870FDCBA0}".ToLower) '模式：控制面板
            Win7DesktopSystemiconsList.Add("{59031a47-3f72-44a7-89c5-5595fe6b30ee}".ToLower) '模式：OneDrive
            Win7DesktopSystemiconsList.Add("{645FF040-5081-101B-9F08-00AA002F954E}".ToLower) '模式：回收站
            Win7DesktopSystemiconsList.Add("{89D83576-6BD1-4c86-9454-BEB04E94C819}".ToLower) '模式：最經常使用的程式  
            Win7DesktopSystemiconsList.Add("{8FD8B88D-30E1-4F25-AC2B-553D3D65F0EA}".ToLower) '模式：DXP
            Win7DesktopSystemiconsList.Add("{9343812e-1c37-4a49-a12e-4b2d810d956b}".ToLower) '模式：最近使用的項目 
            Win7DesktopSystemiconsList.Add("{98D99750-0B8A-4c59-9151-589053683D73}".ToLower)
            Win7DesktopSystemiconsList.Add("{B4FB3F98-C1EA-428d-A78A-D1F5659CBA93}".ToLower) '模式：其他用戶的檔案 
            Win7DesktopSystemiconsList.Add("{BD7A2E7B-21CB-41b2-A086-B309680C6B7E}".ToLower) '模式：用戶檔案
            Win7DesktopSystemiconsList.Add("{daf95313-e44d-46af-be1b-cbacea2c3065}".ToLower) '模式：標準位置
            Win7DesktopSystemiconsList.Add("{e345f35f-9397-435c-8f95-4e922c26259E}".ToLower) '模式：音樂
            Win7DesktopSystemiconsList.Add("{ED228FDF-9EA8-4870-83b1-96b02CFE0D52}".ToLower) '模式：設備和打印機 
            Win7DesktopSystemiconsList.Add("{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}".ToLower) '模式：網絡
            Win7DesktopSystemiconsList.Add("{F3F5824C-AD58-4728-AF59-A1EBE3392799}".ToLower) '模式：其他用戶的檔案 

            ' This list is tested first, so an ID in both lists, such as
            ' {645FF040-5081-101B-9F08-00AA002F954E}, is listed as a system icon rather than
            ' skipped.
            Dim Win7DesktopSystemiconsBoolList As New ArrayList '這個清單包含預設打開或關閉的圖標 
            Win7DesktopSystemiconsBoolList.Add("{20D04FE0-3AEA-1069-A2D8-08002B30309D}".ToLower) '我的電腦
            Win7DesktopSystemiconsBoolList.Add("{645FF040-5081-101B-9F08-00AA002F954E}".ToLower) '回收站
            Win7DesktopSystemiconsBoolList.Add("{59031a47-3f72-44a7-89c5-5595fe6b30ee}".ToLower) '模式：OneDrive
            Win7DesktopSystemiconsBoolList.Add("{5399E694-6CE5-4D6C-8FCE-1D8870FDCBA0}".ToLower) '模式：控制面板  
            Win7DesktopSystemiconsBoolList.Add("{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}".ToLower)  '網絡   
            Win7DesktopSystemiconsBoolList.Add("{B4FB3F98-C1EA-428d-A78A-D1F5659CBA93}".ToLower) '用戶文件
            Win7DesktopSystemiconsBoolList.Add("{031E4825-7B94-4dc3-B131-E946B44C8DD5}".ToLower)
            ' The array is refilled for every row before a ListViewItem is built from it.
            Dim ListViewItem() As String = New String(2) {}
            Try
                Dim exRK As RegistryKey
                ' If the NameSpace key is missing, exRK is Nothing and GetSubKeyNames throws. The
                ' outer Catch then ends the method and the list stays empty.
                exRK = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace")
                Dim DeskTopClassIDArray() As String = exRK.GetSubKeyNames
                For Each DesktopIconClassID As String In DeskTopClassIDArray
                    ' Each subkey has its own Try, so one failing entry, such as a subkey whose
                    ' name lookup throws, skips only that row.
                    Try
                        'Works
                        Dim WorksListViewItem As ListViewItem
                        ' IDs in the second list become "Yes" rows. IDs in neither list become
                        ' third-party "No" rows in red. IDs only in the first list are not listed
                        ' at all. Only IDs present as subkeys under the HKLM NameSpace key are
                        ' considered.
                        If Win7DesktopSystemiconsBoolList.Contains(DesktopIconClassID.ToLower) Then
                            ListViewItem(0) = W7MPCL.GetClassInfoFromClassID.GetClassName(DesktopIconClassID)
                            ' When no class name is found, the default value of the class's
                            ' NameSpace subkey is used. A subkey without a default value gives an
                            ' empty name.
                            If ListViewItem(0) = "" Then
                                Using NameKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\" & DesktopIconClassID)
                                    ListViewItem(0) = NameKey.GetValue("", "")
                                End Using
                            End If
                            ListViewItem(1) = DesktopIconClassID
                            ListViewItem(2) = "Yes"
                            WorksListViewItem = New ListViewItem(ListViewItem)
                            ListViewName.Items.Add(WorksListViewItem)
                            WorksListViewItem.Checked = DesktopSystemIconShown(DesktopIconClassID)
                            Dim ShellIcon As Icon = W7MPCL.GetClassInfoFromClassID.GetClassIcon(DesktopIconClassID, False)
                            If ShellIcon IsNot Nothing Then
                                ImageListName.Images.Add(ShellIcon)
                                ' The icon was appended last, so its index is Count - 1. A row
                                ' whose icon lookup returns Nothing gets no image.
                                WorksListViewItem.ImageIndex = ImageListName.Images.Count - 1
                            End If
                        Else '第三方圖標
                            If Win7DesktopSystemiconsList.Contains(DesktopIconClassID.ToLower) = False Then
                                ListViewItem(0) = W7MPCL.GetClassInfoFromClassID.GetClassName(DesktopIconClassID)
                                If ListViewItem(0) = "" Then
                                    Using NameKey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\" & DesktopIconClassID)
                                        ListViewItem(0) = NameKey.GetValue("", "")
                                    End Using
                                End If
                                ListViewItem(1) = DesktopIconClassID
                                ListViewItem(2) = "No"
                                WorksListViewItem = New ListViewItem(ListViewItem)
                                ListViewName.Items.Add(WorksListViewItem)
                                WorksListViewItem.Checked = DesktopSystemIconShown(DesktopIconClassID)
                                WorksListViewItem.ForeColor = Color.Red
                                Dim ShellIcon As Icon = W7MPCL.GetClassInfoFromClassID.GetClassIcon(DesktopIconClassID, False)
                                If ShellIcon IsNot Nothing Then
                                    ImageListName.Images.Add(ShellIcon)
                                    WorksListViewItem.ImageIndex = ImageListName.Images.Count - 1
                                End If
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                Next
                exRK.Close()
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Show state of one desktop icon, kept per class ID under HideDesktopIcons\NewStartPanel
        ''' in the current user hive.
        ''' </summary>
        Public Property DesktopSystemIconShown(ByVal ClassID As String) As Boolean
            Get
                ' A value that cannot convert to Integer throws, and the getter then reports
                ' False.
                Try
                    Dim DesktopIconValue As Integer
                    ' Without the NewStartPanel key, only the
                    ' {645FF040-5081-101B-9F08-00AA002F954E} class ID reports shown.
                    Using HideIconsKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\HideDesktopIcons\NewStartPanel")
                        If HideIconsKey IsNot Nothing Then
                            DesktopIconValue = HideIconsKey.GetValue(ClassID, -1)
                        Else
                            If ClassID.ToLower = "{645FF040-5081-101B-9F08-00AA002F954E}".ToLower Then
                                Return True
                            Else
                                Return False
                            End If
                        End If
                    End Using
                    If ClassID.ToLower = "{645FF040-5081-101B-9F08-00AA002F954E}".ToLower Then
                        ' A value of 0, or a missing value (read as -1), means shown for every
                        ' class ID. Any other number means hidden.
                        If DesktopIconValue = 0 OrElse DesktopIconValue = -1 Then
                            Return True
                        End If
                    Else
                        If DesktopIconValue = 0 OrElse DesktopIconValue = -1 Then
                            Return True
                        End If
                    End If
                Catch ex As Exception

                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value = True Then
                        ' Showing writes 0 and also clears any same-named entry under
                        ' Policies\NonEnum. CreateSubKey makes the NewStartPanel key when it is
                        ' absent.
                        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\HideDesktopIcons\NewStartPanel").SetValue(ClassID, 0, RegistryValueKind.DWord)
                        ' Its own Try keeps the 0 already written when the NonEnum key does not
                        ' exist.
                        Try
                            Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\NonEnum", True).DeleteValue(ClassID, False)
                        Catch ex As Exception

                        End Try
                    Else
                        ' Hiding writes 1 and leaves Policies\NonEnum untouched.
                        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\HideDesktopIcons\NewStartPanel").SetValue(ClassID, 1, RegistryValueKind.DWord)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property
        ''' <summary>
        ''' Removes a third-party desktop icon's HKLM NameSpace subkey and its per-user hide value.
        ''' </summary>
        Public Function DeleteUserDesktopIcon(ByVal ClassID As String) As Boolean '刪除第三方快捷圖標
            Try
                ' The HKLM subkey is deleted only when the permission change reports True.
                ' DeleteSubKey with False does not throw when the subkey is already gone.
                If W7MPCL.RegistryPermission.ChangeRegistrKeyPermission(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\" & ClassID, False) = True Then
                    Registry.LocalMachine.DeleteSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\" & ClassID, False)
                End If
                ' The per-user hide value is removed whether or not the HKLM subkey was deleted.
                ' If the NewStartPanel key is missing, there is no hide value to remove.
                Using HideIconsKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\HideDesktopIcons\NewStartPanel", True)
                    If HideIconsKey IsNot Nothing Then HideIconsKey.DeleteValue(ClassID, False)
                End Using
                ' True means nothing threw, not that the HKLM subkey was removed.
                Return True
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Property TaskbarGlomLevel() As Integer
            Get
                Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarGlomLevel", -2)
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarGlomLevel", value, -2)
            End Set
        End Property
        Public Property TaskbarSmallIcons() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", value)
            End Set
        End Property
        Public Property TaskbarLockAll() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarLockAll")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarLockAll", value)
            End Set
        End Property
        Public Property LockTaskbar() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "LockTaskbar")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "LockTaskbar", value)
            End Set
        End Property
        Public Property NoToolbarsOnTaskbar() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoToolbarsOnTaskbar")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoToolbarsOnTaskbar", value)
            End Set
        End Property
        Public Property TaskbarNoRedock() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoRedock")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoRedock", value)
            End Set
        End Property
        Public Property TaskbarNoResize() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoResize")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoResize", value)
            End Set
        End Property
        Public Property NoTrayContextMenu() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayContextMenu")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayContextMenu", value)
            End Set
        End Property
        Public Property Start_JumpListItems() As Integer
            Get
                Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_JumpListItems", 10)
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "Start_JumpListItems", value, -2)
            End Set
        End Property
        Public Property TaskbarNoPinnedList() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "TaskbarNoPinnedList")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "TaskbarNoPinnedList", value)
            End Set
        End Property
        Public Property LastActiveClick() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "LastActiveClick")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "LastActiveClick", value)
            End Set
        End Property
        Public Property RemoveWLMIconFromTaskbar() As Boolean
            Get
                Try
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers")
                    Dim ValueNames As String() = ObjRK.GetValueNames()
                    For Each valueName As String In ValueNames
                        ' Value names are compared without regard to case against the Messenger
                        ' path under the Program Files folder this process sees. For a 32-bit
                        ' process on 64-bit Windows, that is the x86 folder.
                        If valueName.ToLower = (System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToString & "\Windows Live\Messenger\msnmsgr.exe").ToLower Then
                            ' Only data equal to "WINXPSP3", ignoring case, counts. A missing
                            ' Layers key throws and reports False.
                            If ObjRK.GetValue(valueName, "").ToString.ToUpper = "WINXPSP3" Then
                                Return True
                            End If
                        End If
                    Next
                Catch ex As Exception
                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' If the Layers key does not exist, OpenSubKey returns Nothing and the setter
                    ' changes nothing. DeleteValue with False does not throw when the entry is
                    ' absent.
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers", True)
                    If value = True Then
                        ObjRK.SetValue(System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToString & "\Windows Live\Messenger\msnmsgr.exe", "WINXPSP3")
                    Else
                        ObjRK.DeleteValue(System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToString & "\Windows Live\Messenger\msnmsgr.exe", False)
                    End If
                Catch ex As Exception
                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
            End Set
        End Property
        Public Property DisableTaskbarThumbnailPreview() As Boolean '禁止0秒出預覽
            Get
                ' Only the exact value 1000000 counts as disabled. Any other value, or a missing
                ' one, reads as enabled.
                If W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", -2) = 1000000 Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value = True Then
                    W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", 1000000, -2)
                Else
                    ' Re-enabling writes 400, the same figure ExtendedUIHoverTime returns when the
                    ' value is missing.
                    W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", 400, -2)
                End If
            End Set
        End Property
        Public Property ExtendedUIHoverTime() As Integer
            Get
                Dim Time As Integer = W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", 400)
                ' Values above 10000 are reported as 10000, so the 1000000 written when thumbnail
                ' preview is disabled reads back here as 10000. The setter does not clamp.
                If Time > 10000 Then
                    Return 10000
                Else
                    Return Time
                End If
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtendedUIHoverTime", value, 400)
            End Set
        End Property
        Public Property TaskbarThumbnailSize() As Integer '預覽圖大小
            Get
                Dim ThumbnailSize As Integer
                Try
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband")
                    Dim MaxThumbSizePx As Integer = ObjRK.GetValue("MaxThumbSizePx", 0)
                    Dim MinThumbSizePx As Integer = ObjRK.GetValue("MinThumbSizePx", 0)
                    ' The larger of the two values wins, and a missing value reads as 0. For
                    ' example, Max 300 and Min 0 give 300. If both are missing the result is 0,
                    ' which falls through to 200.
                    ThumbnailSize = Math.Max(MaxThumbSizePx, MinThumbSizePx)
                    If ThumbnailSize <> 0 Then Return ThumbnailSize
                Catch ex As Exception
                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
                ' 200 is also returned when the Taskband key is missing or a read throws.
                Return 200
            End Get
            Set(ByVal value As Integer)
                Try
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", True)
                    ' MinThumbSizePx is always removed, so afterwards only MaxThumbSizePx decides
                    ' the size the getter reports.
                    ObjRK.DeleteValue("MinThumbSizePx", False)
                    ' Writing 200 removes MaxThumbSizePx as well, leaving both values absent. The
                    ' getter then reports 200 through its fallback.
                    If value = 200 Then
                        ObjRK.DeleteValue("MaxThumbSizePx", False)
                    Else
                        ObjRK.SetValue("MaxThumbSizePx", value)
                    End If
                Catch ex As Exception
                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
            End Set
        End Property
        Public Property ThumbSpacingXPx() As Integer '預覽窗口間距相關
            Get
                Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "ThumbSpacingXPx", 16)
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "ThumbSpacingXPx", value, 16)
            End Set
        End Property
        Public Property ThumbSpacingYPx() As Integer
            Get
                Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "ThumbSpacingYPx", 16)
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "ThumbSpacingYPx", value, 16)
            End Set
        End Property
        Public Property NumThumbnails() As Integer
            Get
                Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "NumThumbnails", 10)
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\Taskband", "NumThumbnails", value, 10)
            End Set
        End Property
        Public Property ForegroundFlashCount() As Integer
            Get
                Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "ForegroundFlashCount", 7)
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "ForegroundFlashCount", value, -2)
            End Set
        End Property
        Public Property ForegroundLockTimeout() As Integer
            Get
                Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "ForegroundLockTimeout", 200)
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Control Panel\Desktop", "ForegroundLockTimeout", value, -2)
            End Set
        End Property
        Public Property DisableNotificationIcon(ByVal RegistryValueName As String) As Boolean
            Get
                ' The value name comes from the caller and is read and written under
                ' Policies\Explorer in the current user hive.
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", RegistryValueName)
            End Get
            Set(ByVal Value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", RegistryValueName, Value)
            End Set
        End Property
        Public Property NoAutoTrayNotify() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoAutoTrayNotify")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoAutoTrayNotify", value)
            End Set
        End Property
        Public Property EnableAutoTray() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "EnableAutoTray")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "EnableAutoTray", value)
            End Set
        End Property
        Public Property NoTrayItemsDisplay() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayItemsDisplay")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoTrayItemsDisplay", value)
            End Set
        End Property
        Public Property HideClock() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "HideClock")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "HideClock", value)
            End Set
        End Property
        Public Property TaskbarNoNotification() As Boolean
            Get
                Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoNotification")
            End Get
            Set(ByVal value As Boolean)
                W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "TaskbarNoNotification", value)
            End Set
        End Property

        Public Property MessageDuration() As Integer
            Get
                Return W7MPCL.MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, "Control Panel\Accessibility", "MessageDuration", 5)
            End Get
            Set(ByVal value As Integer)
                W7MPCL.MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, "Control Panel\Accessibility", "MessageDuration", value, -2)
            End Set
        End Property
        Public Sub GetsTimeFormat(ByVal TextBoxName As TextBox, ByVal ComboBoxName As ComboBox)
            Dim sTimeFormat As String = W7MPCL.MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Control Panel\International", "sTimeFormat", "")
            ' If sTimeFormat is empty or missing, or matches none of the six patterns, both
            ' controls are left unchanged.
            If sTimeFormat <> "" Then
                ' The checks run from the longest pattern to the shortest because each shorter one
                ' is a substring of a longer one. "tt hh:mm:ss" also contains "hh:mm:ss" and
                ' "h:mm:ss", so testing those first would pick the wrong combo entry. Matching is
                ' on the lowercased text, but Replace is case-sensitive, so the textbox gets
                ' whatever the exact-case replacement leaves. For "tt hh:mm:ss" that is "".
                If sTimeFormat.ToLower.Contains("tt hh:mm:ss") Then
                    TextBoxName.Text = sTimeFormat.Replace("tt hh:mm:ss", "")
                    ComboBoxName.Text = "tt hh:mm:ss"
                ElseIf sTimeFormat.ToLower.Contains("tt h:mm:ss") Then
                    TextBoxName.Text = sTimeFormat.Replace("tt h:mm:ss", "")
                    ComboBoxName.Text = "tt h:mm:ss"
                ElseIf sTimeFormat.ToLower.Contains("hh:mm:ss tt") Then
                    TextBoxName.Text = sTimeFormat.Replace("hh:mm:ss tt", "")
                    ComboBoxName.Text = "hh:mm:ss tt"
                ElseIf sTimeFormat.ToLower.Contains("h:mm:ss tt") Then
                    TextBoxName.Text = sTimeFormat.Replace("h:mm:ss tt", "")
                    ComboBoxName.Text = "h:mm:ss tt"
                ElseIf sTimeFormat.ToLower.Contains("hh:mm:ss") Then
                    TextBoxName.Text = sTimeFormat.Replace("HH:mm:ss", "")
                    ComboBoxName.Text = "HH:mm:ss"
                ElseIf sTimeFormat.ToLower.Contains("h:mm:ss") Then
                    TextBoxName.Text = sTimeFormat.Replace("H:mm:ss", "")
                    ComboBoxName.Text = "H:mm:ss"
                End If
            End If
        End Sub
    End Class
End Module
End Namespace
