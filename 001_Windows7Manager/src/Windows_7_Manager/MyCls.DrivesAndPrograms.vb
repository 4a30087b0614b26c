' Reads and writes Explorer and device policy values in the registry and mirrors them into
' WinForms ListViews that the caller supplies. Drive hiding works as a round trip.
' GetNoDrivesOrNoViewOnDrive turns the NoDrives and NoViewOnDrive bitmasks for the current user
' and the machine into "Yes" cells. SaveHideOrNoViewDrives rebuilds the masks from those cells
' through GetLetterNumber, and deletes a value through UnHideOrNoViewDrives when its mask is zero.
' The DisallowRun and RestrictRun program lists follow the same load-and-save pattern: each save
' deletes and recreates the subkey from the list rows. Members share the ObjRK key variable, and
' each method reopens the key it needs, while most methods swallow exceptions, so the registry or
' a list can be left partly updated with no error reported.
Option Explicit On

Imports System.Management
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports W7MPCL

Namespace Windows_7_Manager
Partial Module MyCls

    Partial Public Class MyClsSysSecurity

        ''' <summary>
        ''' Getting USB,CD/DVD And Floppy Drives
        ''' </summary>
        Sub GetNoDrivesOrNoViewOnDrive(ByVal listViewName As ListView)
            ' The four masks hold the raw policy DWORDs for the current user (CU) and the local
            ' machine (LM), with -1 marking that no value exists.
            Dim NoDrivesValueCU As Long
            Dim NoViewOnDriveValueCU As Long
            Dim NoDrivesValueLM As Long
            Dim NoViewOnDriveValueLM As Long

            Dim NoDrivesCUList As String
            Dim NoViewOnDriveCUList As String
            Dim NoDrivesLMList As String
            Dim NoViewOnDriveLMList As String

            Try
                ' A missing Explorer policy key counts as no restriction (-1), and the other key is
                ' still read.
                ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer")
                NoDrivesValueCU = If(ObjRK Is Nothing, -1, CLng(ObjRK.GetValue("NoDrives", -1)))
                NoViewOnDriveValueCU = If(ObjRK Is Nothing, -1, CLng(ObjRK.GetValue("NoViewOnDrive", -1)))

                ObjRK = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer")
                NoDrivesValueLM = If(ObjRK Is Nothing, -1, CLng(ObjRK.GetValue("NoDrives", -1)))
                NoViewOnDriveValueLM = If(ObjRK Is Nothing, -1, CLng(ObjRK.GetValue("NoViewOnDrive", -1)))

                ' Each mask becomes a comma-separated list of enum member names for its set bits,
                ' or "" when the value is -1 or no bit matches.
                NoDrivesCUList = GetNoDrivesOrNoViewOnDriveLetter(NoDrivesValueCU)
                NoViewOnDriveCUList = GetNoDrivesOrNoViewOnDriveLetter(NoViewOnDriveValueCU)
                NoDrivesLMList = GetNoDrivesOrNoViewOnDriveLetter(NoDrivesValueLM)
                NoViewOnDriveLMList = GetNoDrivesOrNoViewOnDriveLetter(NoViewOnDriveValueLM)

                ' The first character of each item's text is taken as the drive letter and tested
                ' case-insensitively as a substring of the list, so item "C:\" is marked when the
                ' list is "C,D". Columns 2 to 5 are, in order, user NoDrives, user NoViewOnDrive,
                ' machine NoDrives and machine NoViewOnDrive, and any hit turns the row red. Cells
                ' that do not match keep whatever text they already had.
                For Each ItemName As ListViewItem In listViewName.Items
                    If NoDrivesCUList <> "" Then
                        If NoDrivesCUList.ToLower.Contains(ItemName.Text(0).ToString.ToLower) Then
                            ItemName.SubItems(2).Text = "Yes"
                            ItemName.ForeColor = Color.Red
                        End If
                    End If

                    If NoViewOnDriveCUList <> "" Then
                        If NoViewOnDriveCUList.ToLower.Contains(ItemName.Text(0).ToString.ToLower) Then
                            ItemName.SubItems(3).Text = "Yes"
                            ItemName.ForeColor = Color.Red
                        End If
                    End If

                    If NoDrivesLMList <> "" Then
                        If NoDrivesLMList.ToLower.Contains(ItemName.Text(0).ToString.ToLower) Then
                            ItemName.SubItems(4).Text = "Yes"
                            ItemName.ForeColor = Color.Red
                        End If
                    End If

                    If NoViewOnDriveLMList <> "" Then
                        If NoViewOnDriveLMList.ToLower.Contains(ItemName.Text(0).ToString.ToLower) Then
                            ItemName.SubItems(5).Text = "Yes"
                            ItemName.ForeColor = Color.Red
                        End If
                    End If
                Next
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Walks every value of EnumNoDrivesOrNoViewOnDrive and keeps the names whose bits are set
        ''' in the mask, so the output depends entirely on that enum's member names and values.
        ''' </summary>
        Private Function GetNoDrivesOrNoViewOnDriveLetter(ByVal NoDrivesOrNoViewOnDriveValue As Long) As String
            If NoDrivesOrNoViewOnDriveValue <> -1 Then
                Try
                    Dim LetterValues() As Integer
                    LetterValues = CType([Enum].GetValues(GetType(EnumNoDrivesOrNoViewOnDrive)), Integer())

                    Dim Sb As New Text.StringBuilder
                    For Each Value As Integer In LetterValues
                        ' This is a bitwise AND test. For example, with a mask of 12, members
                        ' valued 4 and 8 pass, while members valued 1 or 2 do not.
                        If (NoDrivesOrNoViewOnDriveValue And Value) <> 0 Then
                            Sb.AppendFormat("{0},", [Enum].GetName((GetType(EnumNoDrivesOrNoViewOnDrive)), Value))
                        End If
                    Next

                    ' Trims the trailing comma. When no bit matched, the builder is empty and
                    ' setting Length to -1 throws, so the catch falls through to return "".
                    Sb.Length -= 1
                    Return Sb.ToString
                Catch ex As Exception
                End Try
            End If
            Return ""
        End Function

        ''' <summary>
        ''' Rebuilds the four masks by summing GetLetterNumber for each row whose column holds
        ''' "Yes", which is the inverse of GetNoDrivesOrNoViewOnDrive. Two rows with the same first
        ''' letter add that bit twice.
        ''' </summary>
        Sub SaveHideOrNoViewDrives(ByVal ListViewName As ListView)
            Dim NoDrivesValueCU As Long = 0
            Dim NoViewOnDriveValueCU As Long = 0
            Dim NoDrivesValueLM As Long = 0
            Dim NoViewOnDriveValueLM As Long = 0


            Try
                For Each ItemName As ListViewItem In ListViewName.Items
                    Try
                        If ItemName.SubItems(2).Text = "Yes" Then
                            NoDrivesValueCU += GetLetterNumber(ItemName.Text(0))
                        End If
                        If ItemName.SubItems(3).Text = "Yes" Then
                            NoViewOnDriveValueCU += GetLetterNumber(ItemName.Text(0))
                        End If

                        If ItemName.SubItems(4).Text = "Yes" Then
                            NoDrivesValueLM += GetLetterNumber(ItemName.Text(0))
                        End If
                        If ItemName.SubItems(5).Text = "Yes" Then
                            NoViewOnDriveValueLM += GetLetterNumber(ItemName.Text(0))
                        End If

                        ' The registry writes sit inside the row loop, so each row writes the
                        ' totals accumulated so far and the last row leaves the full masks. A zero
                        ' total deletes the value instead of writing 0, and an empty list writes
                        ' nothing at all.
                        If NoDrivesValueCU = 0 Then
                            UnHideOrNoViewDrives(True)
                        Else
                            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDrives", NoDrivesValueCU, RegistryValueKind.DWord)
                        End If

                        If NoViewOnDriveValueCU = 0 Then
                            UnHideOrNoViewDrives(False)
                        Else
                            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoViewOnDrive", NoViewOnDriveValueCU, RegistryValueKind.DWord)
                        End If


                        If NoDrivesValueLM = 0 Then
                            UnHideOrNoViewDrives(True, True)
                        Else
                            Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDrives", NoDrivesValueLM, RegistryValueKind.DWord)
                        End If

                        If NoViewOnDriveValueLM = 0 Then
                            UnHideOrNoViewDrives(False, True)
                        Else
                            Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoViewOnDrive", NoViewOnDriveValueLM, RegistryValueKind.DWord)
                        End If

                    Catch ex As Exception
                    End Try
                    ' Lets the UI process messages between rows during a long save.
                    Application.DoEvents()
                Next
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Maps the first character's code to a single bit, 2^(code - 65). "A" gives 1, "C" (67)
        ''' gives 4 and "D" gives 8, so C and D together sum to 12. Codes of 96 and above, including
        ''' all lowercase letters, overflow Integer in CInt, and an empty string makes Asc throw; in
        ''' both cases the catch returns 0.
        ''' </summary>
        Private Function GetLetterNumber(ByVal DriveLetterFirstChar As String) As Long
            Dim NumVal As Long = 0
            Try
                '- Note: "A" = 65 -
                Dim AscNum As Integer = Asc(DriveLetterFirstChar)
                Dim Value As Integer = CInt((Math.Pow(2, (AscNum - 65))))
                NumVal += Value
            Catch ex As Exception

            End Try
            Return NumVal
        End Function

        ''' <summary>
        ''' Opens the policy key writable under the user or machine hive and removes one value.
        ''' DeleteValue with False ignores a missing value, while a missing key leaves ObjRK Nothing
        ''' and the resulting exception is swallowed.
        ''' </summary>
        Sub UnHideOrNoViewDrives(ByVal NoDrives As Boolean, Optional ByVal ForAllUsers As Boolean = False)
            Try
                If ForAllUsers = False Then
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True)
                Else
                    ObjRK = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True)
                End If
                If NoDrives Then
                    ObjRK.DeleteValue("NoDrives", False)
                Else
                    ObjRK.DeleteValue("NoViewOnDrive", False)
                End If
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Enable Or Disable Plug and play Causes Unrecognized Drives
        ''' </summary>
        Public Property DisableUSBSTOR() As Boolean
            Get
                ' The getter is True only when the USBSTOR Start value equals 4; a missing key or
                ' any comparison error yields False.
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\USBSTOR")
                    If ObjRK.GetValue("Start", "") = 4 Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' CreateSubKey makes sure the key exists before writing. True writes 4 and
                    ' False writes 3, both as Integers and therefore stored as DWORDs.
                    ObjRK = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\USBSTOR")
                    If value Then
                        ObjRK.SetValue("Start", 4)
                    Else
                        ObjRK.SetValue("Start", 3)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        ''' <summary>
        ''' Turn Off Or On Hard Disk Idle Timer
        ''' </summary>
        Public Property IdleEnable() As Boolean
            Get
                ' Reads the IdleEnable flag under instance 0000 of the fixed device-class key
                ' through the boolean DWORD helper; the setter writes the same location.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.LocalMachine, "System\CurrentControlSet\Control\Class\{36FC9E60-C465-11CF-8056-444553540000}\0000", "IdleEnable")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, "System\CurrentControlSet\Control\Class\{36FC9E60-C465-11CF-8056-444553540000}\0000", "IdleEnable", value)
            End Set
        End Property

        ''' <summary>
        ''' Getting And Applying Policy Preventing Windows From Accessing Removable Devices
        ''' </summary>
        Default Public Property DenyAccessRemovableStorage(ByVal MainKey As RegistryKey, ByVal ClassID As String, ByVal ValueName As String) As Boolean
            Get
                ' This is a default property with parameters, so an instance can be indexed as
                ' obj(hive, classId, valueName). The class ID is appended to the
                ' RemovableStorageDevices policy path.
                Return MyClsBlnREG_DWORD.RegIsSeted(MainKey, "SOFTWARE\Policies\Microsoft\Windows\RemovableStorageDevices\" & ClassID, ValueName)
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(MainKey, "SOFTWARE\Policies\Microsoft\Windows\RemovableStorageDevices\" & ClassID, ValueName, value)
            End Set
        End Property

        ''' <summary>
        ''' Disable And Enable Run
        ''' </summary>
        Public Property DisallowRun() As Boolean
            Get
                ' Maps the DisallowRun switch to a boolean DWORD; the list of blocked programs
                ' lives in the DisallowRun subkey that the methods below handle.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "DisallowRun")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "DisallowRun", value)
            End Set
        End Property

        ''' <summary>
        ''' Getting Restrict Run List
        ''' </summary>
        Sub GetRestrictExe(ByVal ListViewName As ListView)
            ' The image list is bound to the ListView before loading so that each row can point at
            ' the icon appended for it.
            ILRestrictExe.ColorDepth = ColorDepth.Depth32Bit
            ListViewName.SmallImageList = ILRestrictExe
            Try
                ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun")
                Dim ItemsLivt(2) As String
                Dim ValueName As String
                ' Each value of the DisallowRun subkey becomes a row, with the value data in
                ' column 0 and the value name in column 1, and the icon is looked up from the
                ' value name. If the subkey is missing, ObjRK is Nothing and the exception ends
                ' the load with no rows added.
                For Each ValueName In ObjRK.GetValueNames
                    ItemsLivt(0) = CStr(ObjRK.GetValue(ValueName, ""))
                    ItemsLivt(1) = ValueName
                    Dim Lvi As New ListViewItem(ItemsLivt)
                    ILRestrictExe.Images.Add(W7MPCL.MyClsIcon.GetDefaultIcon(ValueName, W7MPCL.MyClsIcon.IconSize.Small, ""))
                    ' Count - 1 is the index of the image just added, which keeps each row paired
                    ' with its icon as long as images are only ever appended.
                    Lvi.ImageIndex = ILRestrictExe.Images.Count - 1
                    ListViewName.Items.Add(Lvi)
                    Application.DoEvents()
                Next
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Adds one picked file as a row, with the bare file name in column 0 and the full path in
        ''' column 1; a cancelled dialog adds nothing.
        ''' </summary>
        Sub AddRestrictExeLivItems(ByVal ListViewName As ListView, ByVal OFDName As OpenFileDialog)
            Try
                OFDName.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
                OFDName.Filter = "Executable File(*.EXE)|*.exe|" & "All Files(*.*)|*.*"
                If OFDName.ShowDialog = DialogResult.Cancel Then Exit Sub
                Dim ItemsLivt(2) As String
                ItemsLivt(0) = IO.Path.GetFileName(OFDName.FileName)
                ItemsLivt(1) = OFDName.FileName
                Dim Lvi As New ListViewItem(ItemsLivt)
                ILRestrictExe.Images.Add(W7MPCL.MyClsIcon.GetDefaultIcon(ItemsLivt(1), W7MPCL.MyClsIcon.IconSize.Small, ""))
                Lvi.ImageIndex = ILRestrictExe.Images.Count - 1
                ListViewName.Items.Add(Lvi)
            Catch ex As Exception

            End Try


        End Sub

        ''' <summary>
        ''' Save Restrict Run
        ''' </summary>
        Sub SaveRestrictExe(ByVal ListViewName As ListView)
            Try
                ' Deleting and recreating the DisallowRun subkey drops registry entries for rows
                ' removed from the list. The False argument suppresses the error when the subkey
                ' is absent.
                Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun", False)
                Application.DoEvents()
                ObjRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun")
                Dim i As Int16

                For i = 0 To CShort(ListViewName.Items.Count - 1)
                    ' Column 1 becomes the value name and column 0 the data, mirroring
                    ' GetRestrictExe, so rows added by AddRestrictExeLivItems store the full path
                    ' as the name and the file name as the data. CShort limits the loop to 32,768
                    ' rows; beyond that the conversion throws and the catch stops the save.
                    ObjRK.SetValue(ListViewName.Items(i).SubItems(1).Text, ListViewName.Items(i).Text)
                    Application.DoEvents()
                Next
            Catch ex As Exception

            End Try
        End Sub

        Sub RestoreRestrictExe()
            Try
                ' Clears both the list subkey and the DisallowRun switch, so no blocking remains.
                Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun", False)
                DisallowRun = False
            Catch ex As Exception

            End Try
        End Sub

        Sub RestoreAll()
            Try
                ' Removes the RestrictRun switch and its list subkey. A missing Explorer policy
                ' key leaves ObjRK Nothing, and the exception skips both deletions.
                ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True)
                ObjRK.DeleteValue("RestrictRun", False)
                Application.DoEvents()
                ObjRK.DeleteSubKey("RestrictRun", False)
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Getting Restricted Run List
        ''' </summary>
        Sub GetRunExe(ByVal ListViewName As ListView)
            Try
                ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\RestrictRun")

                Dim ItemsLivt(2) As String
                Dim ValueName As String
                ' Rows are loaded with the value name in column 0 and the program name in column
                ' 1, which is the layout SaveRunExe reads back.
                For Each ValueName In ObjRK.GetValueNames
                    ItemsLivt(0) = ValueName
                    ItemsLivt(1) = CStr(ObjRK.GetValue(ValueName, ""))
                    Dim Lvi As New ListViewItem(ItemsLivt)
                    ListViewName.Items.Add(Lvi)
                    Application.DoEvents()
                Next
            Catch ex As Exception
            End Try
        End Sub

        Public Sub AddCanRunLivItem(ByVal ListViewName As ListView, ByVal FileName As String)
            Try
                Dim ItemsLivt(2) As String
                ' Column 0 gets the next 1-based position and column 1 only the file name, since
                ' only file names are written to RestrictRun.
                ItemsLivt(0) = CStr(ListViewName.Items.Count + 1)
                ItemsLivt(1) = IO.Path.GetFileName(FileName)
                Dim Lvi As New ListViewItem(ItemsLivt)
                ListViewName.Items.Add(Lvi)
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Save Run
        ''' </summary>
        Sub SaveRunExe(ByVal ListViewName As ListView)
            Try
                Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\RestrictRun", False)
                Application.DoEvents()
                ObjRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\RestrictRun")

                Dim i As Int16
                Dim KeyValue As Boolean = False
                ' Scans column 1 case-insensitively for the program's own executable so that it is
                ' never left out of the allowed list.
                For i = 0 To CShort(ListViewName.Items.Count - 1)
                    If ListViewName.Items(i).SubItems(1).Text.ToLower = "windows7manager.exe" Then
                        KeyValue = True
                    End If
                Next
                ' When the executable is absent it is written as value "1" and the rows shift to
                ' "2" onward; for example, rows a.exe and b.exe give 1=Windows7Manager.exe,
                ' 2=a.exe, 3=b.exe. Otherwise the rows are numbered from "1" in list order.
                If Not KeyValue Then
                    ObjRK.SetValue("1", "Windows7Manager.exe")
                    For i = 0 To CShort(ListViewName.Items.Count - 1)
                        ObjRK.SetValue(CStr(i + 2), ListViewName.Items(i).SubItems(1).Text)
                        Application.DoEvents()
                    Next
                Else
                    For i = 0 To CShort(ListViewName.Items.Count - 1)
                        ObjRK.SetValue(CStr(i + 1), ListViewName.Items(i).SubItems(1).Text)
                        Application.DoEvents()
                    Next
                End If

                ' The list subkey is closed before the parent Explorer policy key is reopened
                ' writable to set the RestrictRun switch to 1, an Integer stored as a DWORD.
                ObjRK.Close()
                ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True)

                ObjRK.SetValue("RestrictRun", 1)
                ObjRK.Close()
            Catch ex As Exception

            End Try
        End Sub


        ''' <summary>
        ''' Making List of User's Known Folders
        ''' </summary>
        Sub GetKnownFolders(ByVal ListViewName As ListView, ByVal ImageListName As ImageList)
            ' The four columns are the display name, the resolved path, the folder identifier and
            ' the hashtable value.
            Dim ItemsLivt(3) As String

            Dim hsh As Hashtable = AddKnownFolderPaths()
            Dim Lvi As ListViewItem
            Dim Data As DictionaryEntry
            Dim DirectoryName As String
            Try

                For Each Data In hsh
                    ' Each hashtable key is a ';'-separated triple. Part 0 is the fallback display
                    ' name, part 1 is passed to KnownFolder.GetKnownFolderPath, and part 2 is
                    ' passed through to AddItem. Folders that resolve to "" are skipped, and
                    ' because Hashtable enumeration order is unspecified, row order is not fixed.
                    ItemsLivt(2) = Data.Key.ToString.Split(";"c)(1)
                    ItemsLivt(1) = KnownFolder.GetKnownFolderPath(ItemsLivt(2))
                    If ItemsLivt(1) <> "" Then
                        ' The localized name from the folder's shell resource is used when found;
                        ' otherwise the key's own name stands in.
                        DirectoryName = GetShellFolderLocalizedResourceName(ItemsLivt(1))
                        If DirectoryName <> "" Then
                            ItemsLivt(0) = DirectoryName
                        Else
                            ItemsLivt(0) = Data.Key.ToString.Split(";"c)(0)
                        End If
                        ItemsLivt(3) = Data.Value.ToString

                        Lvi = New ListViewItem(ItemsLivt)
                        AddItem(ListViewName, Lvi, ItemsLivt(1), ItemsLivt(3), Data.Key.ToString.Split(";"c)(2), ImageListName, "")
                    End If
                Next
            Catch ex As Exception
            End Try

            ' A separate Try means the Temp row is still attempted when the known-folder loop
            ' fails. It reads the machine-wide TEMP variable from the Session Manager environment
            ' key and passes "True" and "TEMP" to AddItem, where known-folder rows pass part 2 of
            ' their key and "".
            Try
                Dim rk = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager\Environment")
                ItemsLivt(0) = "Temp"
                ItemsLivt(1) = CStr(rk.GetValue("TEMP"))
                ItemsLivt(2) = ""
                ItemsLivt(3) = "%SystemRoot%\TEMP"
                Lvi = New ListViewItem(ItemsLivt)
                AddItem(ListViewName, Lvi, ItemsLivt(1), ItemsLivt(3), "True", ImageListName, "TEMP")
            Catch ex As Exception
            End Try
        End Sub

    End Class

End Module
End Namespace
