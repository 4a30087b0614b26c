' Lets the user view and change per-drive hiding and access restrictions, read and write
' restrictions on removable device classes, blocked and allowed program lists, and Debugger
' entries under Image File Execution Options. Most settings are read from and written to the
' registry through a single MyClsSysSecurity instance created with the form. The form's controls
' hold pending changes until a Save or Apply button passes them to that instance. Two fields carry
' state between handlers: CurrentActionType links a drive button to the scope menu that follows
' it, and PermissionSaveFailed collects errors from a removable-device save.
Imports W7MPCL.MyClsIcon
Imports W7MPCL.ShowHelpTip
Imports W7MPCL.ListViewMoveToNext
Imports System.IO
Imports W7MPCL
Imports Microsoft.Win32

Namespace Windows_7_Manager
Public Class frmSecDrvProgram
    ''' <summary>
    ''' The pending drive action, set when one of the four drive buttons is left-clicked and read
    ''' later by the Current User or All Users menu handler.
    ''' </summary>
    Private Enum ActionType
        Hide = 0
        Unhide = 1
        Restrict = 2
        UnRestrict = 3
    End Enum

    ''' <summary>
    ''' Created as the form is built, because initFrm in the constructor reads every setting through
    ''' it.
    ''' </summary>
    Private ObjMyClsSysSecurity As New MyCls.MyClsSysSecurity
    ''' <summary>
    ''' Reset at the start of each removable-device save, set by SavePermission on any exception,
    ''' and read once all combos have been written.
    ''' </summary>
    Private PermissionSaveFailed As Boolean
    Private CurrentActionType As ActionType

    Public Sub New()
        InitializeComponent()
        ' Loads every tab's data before the form is shown; only the Image Hijack list waits until
        ' its tab is selected.
        initFrm()
    End Sub

#Region "Form Common Process"
    Private Sub initFrm()
        'All
        picMyXP2.Image = publicVarFun.W7TradeLogo
        picLine2.Image = publicVarFun.Line
        InitDrv()
        ' DoEvents runs between the loading steps so pending window messages, such as repaints,
        ' are handled during a slow start-up.
        System.Windows.Forms.Application.DoEvents()
        initRemovableStorage()
        System.Windows.Forms.Application.DoEvents()
        initRestrictExe()
        System.Windows.Forms.Application.DoEvents()
        initCanRun()
        Dim strTipDesc As String = _
            "Image Hijack is when the system redirects " _
            & "to another procedure when running a file. " _
            & "Many viruses exploit this feature to pre" _
            & "vent anti-virus software being installed or running. " _
            & "Here you can view and delete all the image hijack " _
            & "entries, also can add some files that unable to be deleted " _
            & "or will disable to run, they will not run after restarting so that you can deleted them easily."

        SetControlToolTip(ToolTip1, picHelp, "What is the Image Hijack?", strTipDesc, 120)
    End Sub

#End Region

#Region "Hide Drives"
    '************************************************************************************************************
    'Hide And Restrict Drives
    '************************************************************************************************************
    Private Sub InitDrv()
        ' Labels and icons are filled in first, and then the current hide and restrict flags are
        ' loaded into the same list.
        InitNoDrivesAndNoViewOnDrive()
        With ObjMyClsSysSecurity
            chkAllocateCDRoms.Checked = .AllocateCDRoms
            chkEnableNonTPM.Checked = .EnableNonTPM
            chkAllocateDASD.Checked = .AllocateDASD
        End With

    End Sub

    ''' <summary>
    ''' Writes the three checkboxes back to the security object and tells the user that a restart is
    ''' needed for the change to apply.
    ''' </summary>
    Private Sub BtnSaveHideDrives_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveHideDrives.Click
        With ObjMyClsSysSecurity
            .AllocateCDRoms = chkAllocateCDRoms.Checked
            .EnableNonTPM = chkEnableNonTPM.Checked
            .AllocateDASD = chkAllocateDASD.Checked

        End With
        MessageBox.Show("Settings completed, restart to take effect!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Works on the rows that already exist in the list. Each row adds one icon and takes the last
    ''' index, so after three rows the icons sit at 0, 1 and 2, matching row order.
    ''' </summary>
    Private Sub InitNoDrivesAndNoViewOnDrive()
        livNoDrivesOrNoViewOnDrive.SmallImageList = ILDrv
        For Each ObjItem As ListViewItem In livNoDrivesOrNoViewOnDrive.Items
            ObjItem.SubItems(1).Text = GetVolumeLabel(ObjItem.Text)
            ILDrv.Images.Add(GetDefaultIcon(ObjItem.Text, IconSize.Small, ""))
            ObjItem.ImageIndex = ILDrv.Images.Count - 1
        Next
        ' The same list is later given to SaveHideOrNoViewDrives, so its columns are the pending
        ' state that the Apply button saves.
        ObjMyClsSysSecurity.GetNoDrivesOrNoViewOnDrive(livNoDrivesOrNoViewOnDrive)
    End Sub

    ''' <summary>
    ''' Returns the volume label of the drive whose Name exactly equals the row text. DriveInfo.Name
    ''' has the form "C:\", so a row reading "C:" finds no match. No match or any error gives "".
    ''' </summary>
    Private Function GetVolumeLabel(ByVal DriveLetter As String) As String
        Try
            Dim Drv As DriveInfo
            For Each Drv In DriveInfo.GetDrives()
                ' The inner Try lets one drive that fails to report a label, such as an empty
                ' optical drive, be skipped while the search goes on to the rest.
                Try
                    If Drv.Name = DriveLetter Then
                        Return Drv.VolumeLabel
                    End If
                Catch ex As Exception

                End Try
            Next

        Catch ex As Exception

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Columns 2 and 4 hold the hide flags and columns 3 and 5 the restrict flags, for current user
    ''' and all users. Each holds "Yes" or "". A scope is greyed out when the chosen action would
    ''' leave it as it is. For example, on Hide with column 2 "Yes" and column 4 "", only All Users
    ''' stays enabled. The case assumes a row is selected; SelectedIndexChanged disables the buttons
    ''' otherwise.
    ''' </summary>
    Private Sub btnHide_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnHide.MouseClick, btnUnHide.MouseClick, btnRestrict.MouseClick, btnUnRestrict.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            TSMICurrentUser.Enabled = True
            TSMIAllUser.Enabled = True
            Dim TempPoint As Point
            ' The menu is placed at X 0 and Y equal to the button height, which puts it just below
            ' the button's bottom-left corner.
            TempPoint.X = 0
            TempPoint.Y = CType(sender, Button).Height
            With CType(sender, Button)
                Select Case .Name
                    Case "btnHide"
                        CurrentActionType = ActionType.Hide
                        If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(2).Text = "Yes" Then
                            TSMICurrentUser.Enabled = False
                        End If
                        If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(4).Text = "Yes" Then
                            TSMIAllUser.Enabled = False
                        End If

                    Case "btnUnHide"
                        CurrentActionType = ActionType.Unhide
                        If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(2).Text = "" Then
                            TSMICurrentUser.Enabled = False
                        End If
                        If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(4).Text = "" Then
                            TSMIAllUser.Enabled = False
                        End If

                    Case "btnRestrict"
                        CurrentActionType = ActionType.Restrict
                        If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(3).Text = "Yes" Then
                            TSMICurrentUser.Enabled = False
                        End If
                        If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(5).Text = "Yes" Then
                            TSMIAllUser.Enabled = False
                        End If
                    Case "btnUnRestrict"
                        CurrentActionType = ActionType.UnRestrict
                        If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(3).Text = "" Then
                            TSMICurrentUser.Enabled = False
                        End If
                        If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(5).Text = "" Then
                            TSMIAllUser.Enabled = False
                        End If
                End Select
            End With
            CMSUser.Show(CType(sender, Button), TempPoint)
        End If
    End Sub
    ''' <summary>
    ''' Applies CurrentActionType to the current-user column (2 or 3) of the selected row only. The
    ''' change stays in the list until Apply is pressed.
    ''' </summary>
    Private Sub TSMICurrentUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMICurrentUser.Click
        If CurrentActionType = ActionType.Hide Then
            livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(2).Text = "Yes"
        ElseIf CurrentActionType = ActionType.Unhide Then
            livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(2).Text = ""
        ElseIf CurrentActionType = ActionType.Restrict Then
            livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(3).Text = "Yes"
        ElseIf CurrentActionType = ActionType.UnRestrict Then
            livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(3).Text = ""
        End If
        SetSelectedListViewItemColor()
        ' Called directly so the four buttons match the new column values without a change in
        ' selection.
        livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same as the current-user handler, but for the all-users columns 4 and 5.
    ''' </summary>
    Private Sub TSMIAllUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIAllUser.Click
        If CurrentActionType = ActionType.Hide Then
            livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(4).Text = "Yes"
        ElseIf CurrentActionType = ActionType.Unhide Then
            livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(4).Text = ""
        ElseIf CurrentActionType = ActionType.Restrict Then
            livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(5).Text = "Yes"
        ElseIf CurrentActionType = ActionType.UnRestrict Then
            livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(5).Text = ""
        End If
        SetSelectedListViewItemColor()
        livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Saves every row's pending flags through the security object, then calls SaveAsk.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyHideDrive.Click
        ObjMyClsSysSecurity.SaveHideOrNoViewDrives(livNoDrivesOrNoViewOnDrive)
        SaveAsk()
    End Sub

    ''' <summary>
    ''' Each button is disabled when both scopes are already in its target state. For example,
    ''' columns 2 and 4 both "Yes" disable Hide but leave Unhide enabled. With nothing selected all
    ''' four are off, which keeps the click handler from indexing an empty selection.
    ''' </summary>
    Private Sub livNoDrivesOrNoViewOnDrive_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livNoDrivesOrNoViewOnDrive.SelectedIndexChanged
        If livNoDrivesOrNoViewOnDrive.SelectedItems.Count > 0 Then
            btnHide.Enabled = True
            btnUnHide.Enabled = True
            btnRestrict.Enabled = True
            btnUnRestrict.Enabled = True
            If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(2).Text = "Yes" AndAlso livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(4).Text = "Yes" Then
                btnHide.Enabled = False
            End If
            If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(2).Text = "" AndAlso livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(4).Text = "" Then
                btnUnHide.Enabled = False
            End If
            If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(3).Text = "Yes" AndAlso livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(5).Text = "Yes" Then
                btnRestrict.Enabled = False
            End If
            If livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(3).Text = "" AndAlso livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0).SubItems(5).Text = "" Then
                btnUnRestrict.Enabled = False
            End If
        Else
            btnHide.Enabled = False
            btnUnHide.Enabled = False
            btnRestrict.Enabled = False
            btnUnRestrict.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows a row in red when any of its four flag columns is non-empty, and in the normal text
    ''' colour only when all four are "".
    ''' </summary>
    Private Sub SetSelectedListViewItemColor()
        With livNoDrivesOrNoViewOnDrive.SelectedItems.Item(0)
            If .SubItems(2).Text = "" AndAlso .SubItems(3).Text = "" AndAlso .SubItems(4).Text = "" AndAlso .SubItems(5).Text = "" Then
                .ForeColor = SystemColors.ControlText

            Else
                .ForeColor = Color.Red
            End If
        End With
    End Sub

#End Region

#Region "Removable Storage Devices"
    '************************************************************************************************************
    'Restrict Access To Removable Storage Devices
    '************************************************************************************************************
    Private Sub initRemovableStorage()
        ' Each combo is given its device class GUID, which is kept as its Tag and read back by
        ' SavePermission on save.
        AddCheckedComboBoxItem(cbcbCDDVD, "{53f56308-b6bf-11d0-94f2-00a0c91efb8b}")
        AddCheckedComboBoxItem(cbcbFloppy, "{53f56311-b6bf-11d0-94f2-00a0c91efb8b}")
        AddCheckedComboBoxItem(cbcbRemovable, "{53f5630d-b6bf-11d0-94f2-00a0c91efb8b}")
        AddCheckedComboBoxItem(cbcbTape, "{53f5630b-b6bf-11d0-94f2-00a0c91efb8b}")
        AddCheckedComboBoxItem(cbcbWPD, "{6AC27878-A6FA-4155-BA85-F98F491D4F33}")

        'Disable all USB Storage
        With ObjMyClsSysSecurity
            chkDisableUSBSTOR.Checked = .DisableUSBSTOR
            chkIdleEnable.Checked = .IdleEnable
        End With
    End Sub

    ''' <summary>
    ''' Adds four fixed items to the combo. Each item's Tag has the form "scope-valueName": CU reads
    ''' and writes under HKEY_CURRENT_USER, AU under HKEY_LOCAL_MACHINE. Each item's tick comes from
    ''' the security object's default property, indexed by hive, class GUID and value name. Any
    ''' exception skips the remaining items of that combo and is ignored.
    ''' </summary>
    Private Sub AddCheckedComboBoxItem(ByVal CheckBoxComboBoxName As PresentationControls.CheckBoxComboBox, ByVal ClassID As String)
        Try
            CheckBoxComboBoxName.CheckBoxProperties.AutoEllipsis = True
            CheckBoxComboBoxName.Tag = ClassID
            'Current User
            Dim strTitle As String = "Current User - Deny Reading"
            CheckBoxComboBoxName.Items.Add(strTitle)
            CheckBoxComboBoxName.CheckBoxItems.Item(strTitle).Tag = "CU-Deny_Read"
            CType(CheckBoxComboBoxName.CheckBoxItems.Item(strTitle), CheckBox).Checked = ObjMyClsSysSecurity(Registry.CurrentUser, ClassID, "Deny_Read")

            strTitle = "Current User - Deny Writing"
            CheckBoxComboBoxName.Items.Add(strTitle)
            CheckBoxComboBoxName.CheckBoxItems.Item(strTitle).Tag = "CU-Deny_Write"
            CType(CheckBoxComboBoxName.CheckBoxItems.Item(strTitle), CheckBox).Checked = ObjMyClsSysSecurity(Registry.CurrentUser, ClassID, "Deny_Write")

            'All User
            strTitle = "All Users - Deny Reading"
            CheckBoxComboBoxName.Items.Add(strTitle)
            CheckBoxComboBoxName.CheckBoxItems.Item(strTitle).Tag = "AU-Deny_Read"
            CType(CheckBoxComboBoxName.CheckBoxItems.Item(strTitle), CheckBox).Checked = ObjMyClsSysSecurity(Registry.LocalMachine, ClassID, "Deny_Read")

            strTitle = "All Users - Deny Writing"
            CheckBoxComboBoxName.Items.Add(strTitle)
            CheckBoxComboBoxName.CheckBoxItems.Item(strTitle).Tag = "AU-Deny_Write"
            CType(CheckBoxComboBoxName.CheckBoxItems.Item(strTitle), CheckBox).Checked = ObjMyClsSysSecurity(Registry.LocalMachine, ClassID, "Deny_Write")
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only enabled combos are saved. The chk checkboxes enable or disable them through
    ''' chkCDDVD_CheckedChanged, so an unticked device type keeps its stored permissions unchanged.
    ''' </summary>
    Private Sub btnSaveRemovableStorage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveRemovableStorage.Click
        PermissionSaveFailed = False
        For Each ControlItem As Control In grpRestrictAccessRemovable.Controls
            If TypeOf ControlItem Is PresentationControls.CheckBoxComboBox AndAlso ControlItem.Enabled = True Then
                SavePermission(CType(ControlItem, PresentationControls.CheckBoxComboBox))
                ' The portable-device combo is also written under a second class GUID, so both
                ' classes get the same four permissions.
                If ControlItem.Name = "cbcbWPD" Then
                    SavePermission(CType(ControlItem, PresentationControls.CheckBoxComboBox), "{F33FDC04-D1AC-4E8E-9A30-19BBD4B108AE}")
                End If
            End If
        Next
        ' These two flags are written even when a permission failed, before the error message is
        ' shown.
        ObjMyClsSysSecurity.DisableUSBSTOR = chkDisableUSBSTOR.Checked
        ObjMyClsSysSecurity.IdleEnable = chkIdleEnable.Checked
        If PermissionSaveFailed Then
            MessageBox.Show("Some device settings could not be saved. Run as administrator and try again.", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        MessageBox.Show("Settings completed, restart for changes to take effect!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Splits each item Tag on "-". For example, "AU-Deny_Write" gives scope "AU" and value name
    ''' "Deny_Write", and the item's tick is written under HKEY_LOCAL_MACHINE for the combo's Tag
    ''' GUID. Any scope other than "CU" is treated as local machine. Items with no Tag are skipped.
    ''' </summary>
    Private Sub SavePermission(ByVal CheckBoxComboBoxName As PresentationControls.CheckBoxComboBox, Optional ByVal AdditionalClassID As String = "")
        Try
            For Each ChkItem As PresentationControls.CheckBoxComboBoxItem In CheckBoxComboBoxName.CheckBoxItems
                ' The inner Try lets one failed write, such as lacking rights to
                ' HKEY_LOCAL_MACHINE, flag the failure and still go on to the other items.
                Try
                    If Not ChkItem.Tag Is Nothing Then
                        If ChkItem.Tag.ToString.Split("-"c)(0) = "CU" Then
                            ObjMyClsSysSecurity(Registry.CurrentUser, CType(CheckBoxComboBoxName.Tag, String), ChkItem.Tag.ToString.Split("-"c)(1)) = ChkItem.Checked
                            If AdditionalClassID <> "" Then
                                ObjMyClsSysSecurity(Registry.CurrentUser, AdditionalClassID, ChkItem.Tag.ToString.Split("-"c)(1)) = ChkItem.Checked
                            End If
                        Else
                            ObjMyClsSysSecurity(Registry.LocalMachine, CType(CheckBoxComboBoxName.Tag, String), ChkItem.Tag.ToString.Split("-"c)(1)) = ChkItem.Checked
                            If AdditionalClassID <> "" Then
                                ObjMyClsSysSecurity(Registry.LocalMachine, AdditionalClassID, ChkItem.Tag.ToString.Split("-"c)(1)) = ChkItem.Checked
                            End If
                        End If

                    End If
                Catch ex As Exception
                    PermissionSaveFailed = True
                End Try
            Next
        Catch ex As Exception
            PermissionSaveFailed = True
        End Try
    End Sub

    ''' <summary>
    ''' Restores by clearing the controls and then running the normal save path, so it obeys the
    ''' same enabled-only rule and error reporting as a manual save.
    ''' </summary>
    Private Sub btnRestoreRemovableStorage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreRemovableStorage.Click
        Dim DlgRst As DialogResult = MessageBox.Show("Are you sure to restore to system default?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If DlgRst = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The sweep runs before the two checkboxes below are cleared, so those two end unchecked
        ' even though the sweep ticks every CheckBox in the group.
        DeselectAllCheckBoxComboBoxs()
        chkDisableUSBSTOR.Checked = False
        chkIdleEnable.Checked = False
        btnSaveRemovableStorage_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Enables every combo and ticks every plain CheckBox in the group. Ticking the device
    ''' checkboxes raises chkCDDVD_CheckedChanged, which keeps their combos enabled so the following
    ''' save writes all of them.
    ''' </summary>
    Private Sub DeselectAllCheckBoxComboBoxs()
        For Each ControlItem As Control In grpRestrictAccessRemovable.Controls
            If TypeOf ControlItem Is PresentationControls.CheckBoxComboBox Then
                ControlItem.Enabled = True
                CType(ControlItem, PresentationControls.CheckBoxComboBox).ClearSelection()
            ElseIf TypeOf ControlItem Is CheckBox Then
                CType(ControlItem, CheckBox).Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches on the control name, so renaming a checkbox in the designer silently breaks its link
    ''' to its combo.
    ''' </summary>
    Private Sub chkCDDVD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFloppy.CheckedChanged, chkCDDVD.CheckedChanged, chkRemovable.CheckedChanged, chkTape.CheckedChanged, chkWPD.CheckedChanged
        Dim strName As String = CType(sender, CheckBox).Name.ToString
        If strName = "chkCDDVD" Then
            cbcbCDDVD.Enabled = CType(sender, CheckBox).Checked
        ElseIf strName = "chkFloppy" Then
            cbcbFloppy.Enabled = CType(sender, CheckBox).Checked
        ElseIf strName = "chkRemovable" Then
            cbcbRemovable.Enabled = CType(sender, CheckBox).Checked
        ElseIf strName = "chkTape" Then
            cbcbTape.Enabled = CType(sender, CheckBox).Checked
        ElseIf strName = "chkWPD" Then
            cbcbWPD.Enabled = CType(sender, CheckBox).Checked
        End If
    End Sub
#End Region

#Region "Restrict Access To Programs"
    '************************************************************************************************************
    'Restrict Access To Programs
    '************************************************************************************************************
    Private Sub initRestrictExe()
        ' Fills the blocked-program list from the security object.
        ObjMyClsSysSecurity.GetRestrictExe(livRestrictExe)
    End Sub

    Private Sub btnAddRestrictExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRestrictEXE.Click
        ' Adding a blocked program goes wholly through the security object, which is given the
        ' list and the shared file dialog.
        ObjMyClsSysSecurity.AddRestrictExeLivItems(livRestrictExe, OFDExe)
    End Sub

    Private Sub btnRemoveRestrictExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveRestrictExe.Click
        ' After removal the selection may have moved or emptied, so the Remove button state is
        ' recalculated at once.
        DeleteMoveToNext(livRestrictExe)
        livRestrictExe_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub btnSaveRestrictExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveRestrictExe.Click
        ' A non-empty list turns DisallowRun on and saves the entries. An empty list instead calls
        ' RestoreRestrictExe, so clearing every row and saving undoes the restriction.
        If Not livRestrictExe.Items.Count = 0 Then
            ObjMyClsSysSecurity.DisallowRun = True
            ObjMyClsSysSecurity.SaveRestrictExe(livRestrictExe)
        Else
            ObjMyClsSysSecurity.RestoreRestrictExe()
        End If
        MessageBox.Show("The setting has taken effect!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub livRestrictExe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livRestrictExe.SelectedIndexChanged
        If Not livRestrictExe.SelectedItems.Count = 0 Then
            btnRemoveRestrictExe.Enabled = True
        Else
            btnRemoveRestrictExe.Enabled = False
        End If
    End Sub

#End Region

#Region "Specify The Applications That Can Run"
    '************************************************************************************************************
    'Specify The Applications That Can Run
    '************************************************************************************************************
    Private Sub initCanRun()
        ObjMyClsSysSecurity.GetRunExe(livRunExe)
    End Sub

    ''' <summary>
    ''' OFDExe is shared with the blocked-program add, so its start folder and filter are set here
    ''' on each click.
    ''' </summary>
    Private Sub btnAddRunExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRunExe.Click
        OFDExe.InitialDirectory = Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles)
        OFDExe.Filter = "Executable File(*.EXE)|*.exe"
        If OFDExe.ShowDialog = Windows.Forms.DialogResult.OK Then
            ObjMyClsSysSecurity.AddCanRunLivItem(livRunExe, OFDExe.FileName)
        End If
    End Sub

    ''' <summary>
    ''' As with blocked programs, an empty allowed list calls RestoreAll rather than saving an empty
    ''' list.
    ''' </summary>
    Private Sub btnSaveRunExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveRunExe.Click
        If Not livRunExe.Items.Count = 0 Then
            ObjMyClsSysSecurity.SaveRunExe(livRunExe)
        Else
            ObjMyClsSysSecurity.RestoreAll()
        End If
        SaveAsk()
    End Sub

    Private Sub btnRemoveRunExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveRunExe.Click
        DeleteMoveToNext(livRunExe)
        livRunExe_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub livRunExe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livRunExe.SelectedIndexChanged
        If Not livRunExe.SelectedItems.Count = 0 Then
            btnRemoveRunExe.Enabled = True
        Else
            btnRemoveRunExe.Enabled = False
        End If
    End Sub

#End Region

#Region "Image Hijack"
    '************************************************************************************************************
    'Image Hijack
    '************************************************************************************************************
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TCDrvProgram.SelectedTabChanged
        ' The hijack scan runs only when its tab is selected, which keeps the registry walk out of
        ' form start-up.
        If TCDrvProgram.SelectedTab.Name = "TIImageHijack" Then
            InitImageFile()
        End If
    End Sub

    Private Sub InitImageFile()
        ' Enabling the timer moves the scan to a later tick, after the tab change has finished.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disposed on its first tick, so the automatic scan fires once. Later scans
        ' come from the Refresh button or adding an entry.
        Timer1.Dispose()
        btnRefreshImageFile_Click(Nothing, Nothing)
    End Sub

    Private Sub btnRefreshImageFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshImageFile.Click
        GetImageFile()
        ' An empty result after a scan, whether at start or on Refresh, is reported to the user.
        If livImageFile.Items.Count = 0 Then
            MessageBox.Show("No image hijack files on your system!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure to delete the selected image hijack files?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            DeleteImageFiles(livImageFile)
            ' Called directly so the Delete button reflects the rows left after deletion.
            livImageFile_ItemChecked(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnAddImageHiJack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddImageHiJack.Click
        Dim ObjfrmAddImageFile As New frmAddImageFile
        ObjfrmAddImageFile.ShowDialog()
        ' The list is rebuilt after the dialog closes so any entry it added appears.
        GetImageFile()
    End Sub

    Private Sub livImageFile_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles livImageFile.ItemChecked
        If livImageFile.CheckedItems.Count > 0 Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Shows a wait cursor for the length of the registry scan and clears the list first, so rows
    ''' from an earlier scan do not repeat.
    ''' </summary>
    Private Sub GetImageFile()
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        livImageFile.Items.Clear()
        GetImageFiles(livImageFile)
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Lists every Image File Execution Options subkey that has a non-empty Debugger value other
    ''' than "ntsd -d", compared without case. For example, a Debugger of "NTSD -D" is skipped,
    ''' while any other debugger path is listed and pre-checked for deletion.
    ''' </summary>
    Private Sub GetImageFiles(ByVal ListViewName As ListView)
        ' One three-element array, reused for each row, holds the key name, the debugger command
        ' and the suggested action.
        Dim ArrItemData(2) As String
        Dim ItemObjName As ListViewItem
        Using ImageObjName As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Image File Execution Options")
        Dim ImageDebugger As String
        For Each ImageDirName As String In ImageObjName.GetSubKeyNames()
            Using ImageSubKey As RegistryKey = ImageObjName.OpenSubKey(ImageDirName)
                ' A missing Debugger value defaults to "", which the test below filters out.
                ImageDebugger = CType(ImageSubKey.GetValue("Debugger", ""), String)
            End Using
            If ImageDebugger.ToLower <> "ntsd -d" AndAlso ImageDebugger <> "" Then
                ArrItemData(0) = ImageDirName
                ArrItemData(1) = ImageDebugger
                ArrItemData(2) = "Proposed to delete"
                ItemObjName = New ListViewItem(ArrItemData)
                ItemObjName.Checked = True  'Default
                ListViewName.Items.Add(ItemObjName)
            End If
        Next
        End Using
    End Sub

    ''' <summary>
    ''' Tries DeleteSubKeyTree first and then DeleteSubKey. After a successful tree delete, the
    ''' second call finds the key gone and throws; that exception is swallowed and Deleted stays
    ''' True.
    ''' </summary>
    Private Sub DeleteImageFiles(ByVal ListViewName As ListView)
        For Each Item As ListViewItem In ListViewName.CheckedItems
            Dim Deleted As Boolean = False
            Try
                Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Image File Execution Options\" & Item.Text)
                Deleted = True
            Catch ex As Exception

            End Try
            Try
                Registry.LocalMachine.DeleteSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Image File Execution Options\" & Item.Text)
                Deleted = True
            Catch ex As Exception

            End Try
            ' The row is removed from the list only when one of the registry deletes succeeded.
            If Deleted Then
                Item.Remove()
            Else
                MessageBox.Show("Unable to delete the image hijack entry " & Item.Text & ".", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Next
    End Sub


#End Region
    ''' <summary>
    ''' Any click on one of the five device combos moves focus to that combo; an exception there is
    ''' ignored.
    ''' </summary>
    Private Sub cbcbComputerAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbcbFloppy.Click, cbcbWPD.Click, cbcbTape.Click, cbcbRemovable.Click, cbcbCDDVD.Click
        Try
            CType(sender, PresentationControls.CheckBoxComboBox).Focus()
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
