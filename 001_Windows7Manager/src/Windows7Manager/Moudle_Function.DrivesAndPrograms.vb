Imports Microsoft.Win32
Imports System.IO
Imports W7MPCL.MyClsBlnREG_DWORD
Namespace Windows7Manager
Partial Module Moudle_Function
    Partial Class MyClsSysSecurity

        Public Property NoAUShutdownOption() As Boolean
            Get
                Return RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "Shutdownwithoutlogon")
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "Shutdownwithoutlogon", value)
            End Set
        End Property

        Public Property IEWatsonDisabled() As Boolean
            Get
                Return RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Internet Explorer\Main", "IEWatsonDisabled")
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(Registry.LocalMachine, "Software\Microsoft\Internet Explorer\Main", "IEWatsonDisabled", value)
                ' Besides IEWatsonDisabled, the setter also writes IEWatsonEnabled through the
                ' SetRegValue overload that takes an extra True argument; the getter reads only
                ' IEWatsonDisabled.
                SetRegValue(Registry.LocalMachine, True, "Software\Microsoft\Internet Explorer\Main", "IEWatsonEnabled", value)
            End Set
        End Property

        Public Property DisableErrorReport() As Boolean
            Get
                Return RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\PCHealth\ErrorReporting", "DoReport")
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\PCHealth\ErrorReporting", "DoReport", value)
            End Set
        End Property

        Public Property WerSvc() As Boolean
            Get
                ' Reports True only when the WerSvc Start value reads "4"; a missing key or value
                ' leads to an exception that is swallowed, and the getter falls through to False.
                Try
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\WerSvc")
                    If ObjRK.GetValue("Start").ToString = "4" Then
                        Return True
                    End If
                Catch ex As Exception

                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    ' The key is opened writable; if it does not exist, ObjRK is Nothing and the
                    ' write is silently skipped. True stores 4 and False stores 2, so the getter
                    ' reads back True only after a True write.
                    ObjRK = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\WerSvc", True)
                    If value Then
                        ObjRK.SetValue("Start", 4)
                    Else
                        ObjRK.SetValue("Start", 2)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        Public Property OfficeXPReport() As Boolean
            Get
                Return RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Office\Common\ClientTelemetry", "TaskEnable")
            End Get
            Set(ByVal value As Boolean)
                ' The getter checks only TaskEnable, while the setter writes all four
                ' ClientTelemetry values with the same flag.
                SetRegValue(Registry.CurrentUser, "Software\Microsoft\Office\Common\ClientTelemetry", "TaskEnable", value)
                SetRegValue(Registry.CurrentUser, "Software\Microsoft\Office\Common\ClientTelemetry", "TemplateTelemetryTaskEnable", value)
                SetRegValue(Registry.CurrentUser, "Software\Microsoft\Office\Common\ClientTelemetry", "CapTagTaskEnable", value)
                SetRegValue(Registry.CurrentUser, "Software\Microsoft\Office\Common\ClientTelemetry", "OptIn", value)
            End Set
        End Property

        Public Property Office2003Report() As Boolean
            Get
                Return RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Office\11.0", "TaskEnable")
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(Registry.CurrentUser, "Software\Microsoft\Office\11.0", "TaskEnable", value)
            End Set
        End Property

        ''' <summary>
        ''' Column 2 holds the current user's NoDrives, column 3 its NoViewOnDrive, and columns 4
        ''' and 5 the same two values for the local machine; a matching row also turns red. Rows
        ''' that do not match keep whatever text and color they already had.
        ''' </summary>
        Public Sub GetNoDrivesOrNoViewOnDrive(ByVal listViewName As ListView)
            Dim LMNoDrivesOrNoViewOnDriveValue As Long
            Dim LMNoViewOnDriveValue As Long
            Dim CUNoDrivesOrNoViewOnDriveValue As Long
            Dim CUNoViewOnDriveValue As Long
            Dim CUNDODriverLetter, CUNVODriverLetter As String
            Dim LMNDODriverLetter, LMNVODriverLetter As String
            Try
                ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer")
                ' -1 stands for "not set" whether the key or only the value is missing; a
                ' REG_DWORD is read back as an Integer, so a stored 0xFFFFFFFF also arrives as -1
                ' and is treated as unset.
                CUNoDrivesOrNoViewOnDriveValue = If(ObjRK Is Nothing, -1, CLng(ObjRK.GetValue("NoDrives", -1))) 'DWORD 0
                CUNoViewOnDriveValue = If(ObjRK Is Nothing, -1, CLng(ObjRK.GetValue("NoViewOnDrive", -1))) 'DWORD 0

                ' If the current user's Explorer policy key is missing, its masks stay -1 and this
                ' key is still read.
                ObjRK = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer")
                LMNoDrivesOrNoViewOnDriveValue = If(ObjRK Is Nothing, -1, CLng(ObjRK.GetValue("NoDrives", -1))) 'DWORD 0
                LMNoViewOnDriveValue = If(ObjRK Is Nothing, -1, CLng(ObjRK.GetValue("NoViewOnDrive", -1))) 'DWORD 0

                '转盘符
                CUNDODriverLetter = GetNoDrivesOrNoViewOnDriveLetter(CUNoDrivesOrNoViewOnDriveValue)
                CUNVODriverLetter = GetNoDrivesOrNoViewOnDriveLetter(CUNoViewOnDriveValue)
                LMNDODriverLetter = GetNoDrivesOrNoViewOnDriveLetter(LMNoDrivesOrNoViewOnDriveValue)
                LMNVODriverLetter = GetNoDrivesOrNoViewOnDriveLetter(LMNoViewOnDriveValue)

                ' x.Text(0) takes the row's first character as its drive letter, and both sides
                ' are lowercased before the substring test against the space-separated names.
                For Each x As ListViewItem In listViewName.Items

                    If CUNDODriverLetter <> "" Then '隐藏
                        If CUNDODriverLetter.ToLower.Contains(x.Text(0).ToString.ToLower) Then
                            x.SubItems(2).Text = "√"
                            x.ForeColor = Color.Red
                        End If
                    End If
                    If CUNVODriverLetter <> "" Then '禁止
                        If CUNVODriverLetter.ToLower.Contains(x.Text(0).ToString.ToLower) Then
                            x.SubItems(3).Text = "√"
                            x.ForeColor = Color.Red
                        End If
                    End If
                    If LMNDODriverLetter <> "" Then '隐藏
                        If LMNDODriverLetter.ToLower.Contains(x.Text(0).ToString.ToLower) Then
                            x.SubItems(4).Text = "√"
                            x.ForeColor = Color.Red
                        End If
                    End If
                    If LMNVODriverLetter <> "" Then '禁止
                        If LMNVODriverLetter.ToLower.Contains(x.Text(0).ToString.ToLower) Then
                            x.SubItems(5).Text = "√"
                            x.ForeColor = Color.Red
                        End If
                    End If

                Next
            Catch ex As Exception

            End Try

        End Sub

        ''' <summary>
        ''' Turns a drive mask into the EnumNoDrivesOrNoViewOnDrive member names whose bits it
        ''' shares, separated by spaces. Returns "" for -1 or when the conversion throws.
        ''' </summary>
        Private Function GetNoDrivesOrNoViewOnDriveLetter(ByVal NoDrivesOrNoViewOnDriveValue As Long) As String
            If NoDrivesOrNoViewOnDriveValue <> -1 Then
                Dim AllEnumValues As Integer()
                Dim CurrentValue As Integer
                Try
                    AllEnumValues = CType([Enum].GetValues(GetType(EnumNoDrivesOrNoViewOnDrive)), Integer())
                    Dim SB As New System.Text.StringBuilder
                    For Each CurrentValue In AllEnumValues
                        ' Long And Integer gives a nonzero number whenever any bit is shared,
                        ' which VB converts to True, so a member spanning several bits matches on
                        ' any one of them.
                        If NoDrivesOrNoViewOnDriveValue And CurrentValue Then
                            SB.AppendFormat(" {0}", [Enum].GetName(GetType(EnumNoDrivesOrNoViewOnDrive), CurrentValue))

                        End If

                    Next CurrentValue
                    ' Each name was appended with a leading space, so dropping the first character
                    ' leaves single spaces only between names.
                    If SB.Length > 0 Then SB.Remove(0, 1)
                    Return SB.ToString

                Catch ex As Exception

                End Try
            End If
            Return ""
        End Function

        ''' <summary>
        ''' Rebuilds four masks from the check marks in columns 2 to 5, the same layout
        ''' GetNoDrivesOrNoViewOnDrive fills, and stores them as DWORDs under the current-user and
        ''' local-machine Explorer policy keys.
        ''' </summary>
        Public Sub SaveHideOrNoViewDrives(ByVal ListViewName As ListView)
            Dim CUHideValue As Long = 0
            Dim CUNoviewValue As Long = 0
            Dim LMHideValue As Long = 0
            Dim LMNoviewValue As Long = 0

            Try
                For Each t As ListViewItem In ListViewName.Items
                    Try
                        ' Each checked row adds its letter's bit. For example, rows C and E
                        ' checked in column 2 give 4 + 16 = 20 for the current user's NoDrives.
                        If t.SubItems(2).Text = "√" Then CUHideValue += GetLetterNumber(t.Text(0))
                        If t.SubItems(3).Text = "√" Then CUNoviewValue += GetLetterNumber(t.Text(0))
                        If t.SubItems(4).Text = "√" Then LMHideValue += GetLetterNumber(t.Text(0))
                        If t.SubItems(5).Text = "√" Then LMNoviewValue += GetLetterNumber(t.Text(0))

                        ' The writes run inside the loop with the running totals, so the registry
                        ' ends up holding the masks as they stand after the last row. A mask that
                        ' is still 0 deletes its value instead of storing 0.
                        If CUHideValue = 0 Then
                            UnHideOrNoViewDrives(True, False)
                        Else
                            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDrives", CUHideValue, RegistryValueKind.DWord)
                        End If
                        If CUNoviewValue = 0 Then
                            UnHideOrNoViewDrives(False, False)
                        Else
                            Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoViewOnDrive", CUNoviewValue, RegistryValueKind.DWord)
                        End If
                        If LMHideValue = 0 Then
                            UnHideOrNoViewDrives(True, True)
                        Else
                            Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoDrives", LMHideValue, RegistryValueKind.DWord)
                        End If
                        If LMNoviewValue = 0 Then
                            UnHideOrNoViewDrives(False, True)
                        Else
                            Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "NoViewOnDrive", LMNoviewValue, RegistryValueKind.DWord)
                        End If
                    Catch ex As Exception

                    End Try
                    ' Lets the UI process pending messages between rows.
                    Application.DoEvents()
                Next
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Maps a letter to the bit 2^(character code - 65): "A" gives 1, "C" gives 4 and "Z" gives
        ''' 2^25. Lowercase letters need exponents of 32 or more, which overflow CInt, so the
        ''' swallowed exception returns 0 and the row adds nothing; an empty string ends the same
        ''' way.
        ''' </summary>
        Private Function GetLetterNumber(ByVal DriveLetterFirstChar As String) As Long
            Dim LetterNumber As Long = 0
            Try
                Dim Num As Integer = Asc(DriveLetterFirstChar)
                Dim Num1 As Integer = CInt(Math.Pow(2, (Num - 65)))
                LetterNumber += Num1
            Catch ex As Exception

            End Try

            Return LetterNumber
        End Function

        ''' <summary>
        ''' NoDrives picks the value to delete (True for NoDrives, False for NoViewOnDrive), and
        ''' ForAllUsers picks the local machine over the current user. A missing value is ignored
        ''' because of the False flag, and a missing key leaves ObjRK Nothing, whose exception is
        ''' swallowed.
        ''' </summary>
        Public Sub UnHideOrNoViewDrives(ByVal NoDrives As Boolean, ByVal ForAllUsers As Boolean)
            Try
                If Not ForAllUsers Then
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True)
                Else
                    ObjRK = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True)
                End If
                If NoDrives Then
                    ObjRK.DeleteValue("NoDrives", False) 'REGDword=0
                Else
                    ObjRK.DeleteValue("NoViewOnDrive", False) 'REGDword=0
                End If
            Catch ex As Exception

            End Try
        End Sub

        Public Property Deny_All() As Boolean
            Get
                Return RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies", "Deny_All")
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(Registry.LocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies", "Deny_All", value)
            End Set
        End Property

        ''' <summary>
        ''' Default indexed property: the caller supplies the hive, the class subkey under
        ''' RemovableStorageDevices and the value name, so one property covers every device class
        ''' and access value.
        ''' </summary>
        Default Public Property DenyAccessRemovableStorage(ByVal MainKey As RegistryKey, ByVal ClassID As String, ByVal ValueName As String) As Boolean
            Get
                Return RegIsSeted(MainKey, "Software\Policies\Microsoft\Windows\RemovableStorageDevices\" & ClassID, ValueName)
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(MainKey, "Software\Policies\Microsoft\Windows\RemovableStorageDevices\" & ClassID, ValueName, value)
            End Set
        End Property

        Public Property DisableUSBSTOR() As Boolean
            Get
                Try
                    ' A missing USBSTOR key leads to an exception, and the Catch returns False; a
                    ' missing Start value compares "" and also gives False.
                    ObjRK = Registry.LocalMachine.OpenSubKey("System\CurrentControlSet\Services\USBSTOR")
                    If ObjRK.GetValue("Start", "").ToString = "4" Then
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
                    ' CreateSubKey opens the key for writing and creates it if absent. True stores
                    ' 4, which the getter reports as True, and False stores 3.
                    ObjRK = Registry.LocalMachine.CreateSubKey("System\CurrentControlSet\Services\USBSTOR")
                    If value = True Then
                        ObjRK.SetValue("Start", 4)
                    Else
                        ObjRK.SetValue("Start", 3)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        Public Property IdleEnable() As Boolean
            Get
                ' This property is backed by DelayedAutostart on the AudioSrv service key.
                Return RegIsSeted(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\AudioSrv", "DelayedAutostart")
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services\AudioSrv", "DelayedAutostart", value)
            End Set
        End Property

        Public Property DisableOnSoftRemove() As Boolean
            Get
                ' This property is backed by EnableLUA under the machine's System policy key.
                Return RegIsSeted(Registry.LocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA")
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(Registry.LocalMachine, "Software\Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA", value)
            End Set
        End Property

        Public Property DisallowRun() As Boolean
            Get
                Return RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "DisallowRun")
            End Get
            Set(ByVal value As Boolean)
                SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", "DisallowRun", value)
            End Set
        End Property

        ''' <summary>
        ''' Appends one row per DisallowRun value, with the value's data in the row text and its
        ''' name in column 1, the same layout SaveRestrictExe writes back. Existing rows are kept,
        ''' not replaced.
        ''' </summary>
        Public Sub GetRestrictExe(ByVal ListViewName As ListView)
            ILRestrictExe.ColorDepth = ColorDepth.Depth32Bit
            ListViewName.SmallImageList = ILRestrictExe
            Try
                ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun")
                Dim lsubitem(2) As String
                ' If the subkey is missing, ObjRK is Nothing and GetValueNames throws; the Catch
                ' leaves the list as it was.
                For Each y As String In ObjRK.GetValueNames
                    lsubitem(0) = ObjRK.GetValue(y, "").ToString
                    lsubitem(1) = y
                    Dim lvit As New ListViewItem(lsubitem)
                    ILRestrictExe.Images.Add(W7MPCL.MyClsIcon.GetFolderIconByDPI(y))
                    ' Icons are added in the same order as rows, so the last image index is the
                    ' icon just added for this row.
                    lvit.ImageIndex = ILRestrictExe.Images.Count - 1
                    ListViewName.Items.Add(lvit)
                    Application.DoEvents()
                Next
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Adds a row whose text is the chosen file's name and whose column 1 is its full path.
        ''' Nothing reaches the registry until SaveRestrictExe runs, and cancelling the dialog adds
        ''' nothing.
        ''' </summary>
        Public Sub AddRestrictExeLivItems(ByVal ListViewName As ListView, ByVal OFDName As OpenFileDialog)
            Try
                OFDName.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
                OFDName.Filter = My.Resources.Strings226
                If OFDName.ShowDialog = DialogResult.OK Then
                    Dim lsubitem(2) As String
                    lsubitem(0) = Path.GetFileName(OFDName.FileName)
                    lsubitem(1) = OFDName.FileName
                    ' Refuses any file whose name matches this program's own executable, compared
                    ' case-insensitively and by name only, so a same-named file in another folder
                    ' is refused too.
                    If lsubitem(0).ToLower = Path.GetFileName(Application.ExecutablePath).ToLower Then
                        MessageBox.Show(My.Resources.Strings255, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                    Dim LVit As New ListViewItem(lsubitem)
                    ILRestrictExe.Images.Add(W7MPCL.MyClsIcon.GetDefaultIconByDPI(lsubitem(1), ""))
                    LVit.ImageIndex = ILRestrictExe.Images.Count - 1
                    ListViewName.Items.Add(LVit)
                End If

            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Deleting the whole DisallowRun subkey first means rows removed from the list do not
        ''' survive the save. The False flag stops an error when the key is already gone.
        ''' </summary>
        Public Sub SaveRestrictExe(ByVal ListViewName As ListView)
            Try
                Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun", False)
                Application.DoEvents()
                ObjRK = Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun")
                For I As Integer = 0 To ListViewName.Items.Count - 1 Step 1
                    ' The value name is the full path from column 1 and the data is the row text.
                    ' Two rows with the same path leave one value, from the later row, and the
                    ' DisallowRun switch itself is left untouched.
                    ObjRK.SetValue(ListViewName.Items(I).SubItems(1).Text, ListViewName.Items(I).Text)
                    Application.DoEvents()
                Next
            Catch ex As Exception
            End Try
        End Sub

        ''' <summary>
        ''' Deletes the list subkey first and then clears the DisallowRun switch through its setter;
        ''' if the deletion throws, the switch keeps its value.
        ''' </summary>
        Public Sub RestoreRestrictExe()
            Try
                Registry.CurrentUser.DeleteSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun", False)
                DisallowRun = False
            Catch ex As Exception

            End Try
        End Sub
    End Class
End Module
End Namespace
