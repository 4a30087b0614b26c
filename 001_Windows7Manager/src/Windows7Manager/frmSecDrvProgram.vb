' A settings form that shows drive and program-compatibility options taken from the shared
' secDrvData object, lets the user edit them, and hands them back to that object. On load, images
' and list columns are scaled for DPI first, then each section is filled in turn, and the drive
' list is filled last. Drive rows carry marker text in sub-item columns 2 to 5. The four drive
' buttons open one shared context menu, and the field curEdit remembers which button opened it.
' The menu handlers then decide which column to set or clear. ButtonOK passes the edited list back
' through SaveDriveList.
Imports My.Resources
Imports W7MPCL
Imports System.IO
Imports Microsoft.Win32
Imports PresentationControls

Namespace Windows7Manager
Partial Public Class frmSecDrvProgram
    Inherits Form

    ''' <summary>
    ''' LoadDpi runs before LoadDriveInfo because LoadDiskListInfo adds drive icons to
    ''' ImageListForListViewDriveList, whose ImageSize is changed in LoadDpi.
    ''' </summary>
    Private Sub frmSecDrvProgram_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDpi()
        LoadDriveInfo()
        ' DoEvents between the loaders lets the form repaint while each section is read.
        Application.DoEvents()
        LoadProgramCompInfo()
        Application.DoEvents()
        LoadOtheriInfo()
        Application.DoEvents()
        LoadExperimentalInfo()
        Application.DoEvents()
        LoadDriveList()

        ' Each tooltip links a label and a control or icon to a title and text, passed with the
        ' value 120.
        Dim ToolTipText$ = ClsSysText.C56015
        ShowHelpTip.SetControlToolTip(lblDriveStData, HelpIconDriveStData, ClsSysText.C56297, ToolTipText, 120)

        ToolTipText = ClsSysText.C56346
        ShowHelpTip.SetControlToolTip(lblKaspersky, CheckBoxKasperskyDriveLetter, ClsSysText.C56662, ToolTipText, 120)

        ToolTipText = ClsSysText.C56705
        ShowHelpTip.SetControlToolTip(CheckBoxAddLastShutdown, lblLastShutdown, ClsSysText.C57047, ToolTipText, 120)

        ToolTipText = ClsSysText.C57110
        ShowHelpTip.SetControlToolTip(CheckBoxIntelG6, lblIntelG6, ClsSysText.C57632, ToolTipText, 120)

    End Sub

    Private Sub LoadDpi()
        ' The icons are designed at 24 pixels and scaled by the DPI factor. For example, at a
        ' scale of 1.5 the size is CInt(24 * 1.5) = 36, giving 36x36 images.
        Dim sizeI% = 24
        Dim scaleFactor! = DPI.GetDPIScale()
        Dim sizeDpiSupport% = CInt(sizeI * scaleFactor)

        PictureBoxHideDrive.Image = MyClsIcon.ResizeImage(Resource32.HideDrive32, sizeDpiSupport, sizeDpiSupport)
        PictureBoxRemovableDrive.Image = MyClsIcon.ResizeImage(Resource32.RemovableDrive32, sizeDpiSupport, sizeDpiSupport)
        PictureBoxDisableExe.Image = MyClsIcon.ResizeImage(Resource32.Disable32, sizeDpiSupport, sizeDpiSupport)
        PictureBoxDiskImmunity.Image = MyClsIcon.ResizeImage(Resource32.DiskImmunity32, sizeDpiSupport, sizeDpiSupport)

        DPI.SetListViewColumnWidth(ListViewDriveList)
        DPI.SetListViewColumnWidth(ListViewProgramCompInfo)
        DPI.SetListViewColumnWidth(ListViewExperimental)
        DPI.SetListViewColumnWidth(ListViewOtheriInfo)

        ' Both image lists are enlarged by the same factor, so the list-view icons stay in
        ' proportion with the scaled columns.
        ImageListForListViewDriveList.ImageSize = New Size(CInt(ImageListForListViewDriveList.ImageSize.Width * scaleFactor), CInt(ImageListForListViewDriveList.ImageSize.Height * scaleFactor))
        ImageListForButNotInstallListView.ImageSize = New Size(CInt(ImageListForButNotInstallListView.ImageSize.Width * scaleFactor), CInt(ImageListForButNotInstallListView.ImageSize.Height * scaleFactor))
    End Sub

    ''' <summary>
    ''' The drive list is filled before the three check boxes are read from secDrvData.
    ''' </summary>
    Private Sub LoadDriveInfo()
        LoadDiskListInfo()
        Dim disklist = secDrvData
        CheckBoxHideDriveStData.Checked = disklist.HideDriveStData
        CheckBoxRemovableDrive.Checked = disklist.RemovableDrive
        CheckBoxDisableExeOnDrive.Checked = disklist.ImageFileExecutionOptions
    End Sub

    ''' <summary>
    ''' Only these three flags are written back here. Column edits in the drive list are saved
    ''' separately by ButtonOK_Click.
    ''' </summary>
    Private Sub ButtonApplyDrive_Click(sender As Object, e As EventArgs) Handles ButtonApplyDrive.Click
        With secDrvData
            .HideDriveStData = CheckBoxHideDriveStData.Checked
            .RemovableDrive = CheckBoxRemovableDrive.Checked
            .ImageFileExecutionOptions = CheckBoxDisableExeOnDrive.Checked
        End With
        MessageBox.Show(ClsSysText.C57693, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Each row's Text is a drive name that is matched against DriveInfo.Name, so its format must
    ''' match, as in "C:\". A row whose icon lookup returns Nothing keeps its previous ImageIndex.
    ''' </summary>
    Private Sub LoadDiskListInfo()
        Dim driveIcon As Icon
        Dim item As ListViewItem
        For Each item In ListViewDriveList.Items
            item.SubItems(1).Text = GetVolumeLabel(item.Text)
            driveIcon = MyClsIcon.GetDefaultIconByDPI(item.Text, "")
            If driveIcon IsNot Nothing Then
                ImageListForListViewDriveList.Images.Add(driveIcon)
                ' The icon was just appended, so it is the last entry in the list.
                item.ImageIndex = ImageListForListViewDriveList.Images.Count - 1
            End If
        Next
        ' The rows are handed to secDrvData, which fills in their state columns.
        secDrvData.ReadDriveList(ListViewDriveList)
    End Sub

    ''' <summary>
    ''' Returns the label of the drive whose name exactly matches driveName. It returns "" when no
    ''' drive matches or the drive list cannot be read.
    ''' </summary>
    Private Function GetVolumeLabel(driveName As String) As String
        Try
            For Each drive As DriveInfo In DriveInfo.GetDrives()
                ' A drive that throws while its name or label is read, such as one that is not
                ' ready, is skipped, and the search goes on to the next drive.
                Try
                    If drive.Name = driveName Then
                        Return drive.VolumeLabel
                    End If
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Columns 2 and 4 belong to the DisableLetter/DisableExe pair, and columns 3 and 5 to the
    ''' Immunity/FileAttribute pair. The first button of each pair writes the C57780 marker and the
    ''' second clears it. The first menu item targets column 2 or 3, and the second targets column 4
    ''' or 5. A menu item is disabled when its target column is already in the state the button
    ''' would set.
    ''' </summary>
    Private Sub ButtonDiskDisableLetter_MouseClick(sender As Object, e As MouseEventArgs) Handles ButtonDiskFileAttribute.MouseClick, ButtonDiskImmunity.MouseClick, ButtonDiskDisableExe.MouseClick, ButtonDiskDisableLetter.MouseClick
        If e.Button = MouseButtons.Left Then
            ' Both items are re-enabled first, because the menu is shared and the previous button
            ' may have disabled them.
            ToolStripMenuItemDiskDisableLetter.Enabled = True
            ToolStripMenuItemDiskImmunity.Enabled = True

            ' The menu opens just below the button that was clicked.
            Dim pointForMenu = New Point(0, CType(sender, Button).Height)
            Select Case CType(sender, Button).Name
                Case "ButtonDiskDisableLetter"
                    curEdit = EditObject.DiskDisableLetter
                    If Me.ListViewDriveList.SelectedItems(0).SubItems(2).Text = ClsSysText.C57780 Then
                        ToolStripMenuItemDiskDisableLetter.Enabled = False
                    End If
                    If Me.ListViewDriveList.SelectedItems(0).SubItems(4).Text = ClsSysText.C57780 Then
                        ToolStripMenuItemDiskImmunity.Enabled = False
                    End If
                Case "ButtonDiskDisableExe"
                    curEdit = EditObject.DiskDisableExe
                    If Me.ListViewDriveList.SelectedItems(0).SubItems(2).Text = "" Then
                        ToolStripMenuItemDiskDisableLetter.Enabled = False
                    End If
                    If Me.ListViewDriveList.SelectedItems(0).SubItems(4).Text = "" Then
                        ToolStripMenuItemDiskImmunity.Enabled = False
                    End If
                Case "ButtonDiskImmunity"
                    curEdit = EditObject.DiskImmunity
                    If Me.ListViewDriveList.SelectedItems(0).SubItems(3).Text = ClsSysText.C57780 Then
                        ToolStripMenuItemDiskDisableLetter.Enabled = False
                    End If
                    If Me.ListViewDriveList.SelectedItems(0).SubItems(5).Text = ClsSysText.C57780 Then
                        ToolStripMenuItemDiskImmunity.Enabled = False
                    End If
                Case "ButtonDiskFileAttribute"
                    curEdit = EditObject.DiskFileAttribute
                    If Me.ListViewDriveList.SelectedItems(0).SubItems(3).Text = "" Then
                        ToolStripMenuItemDiskDisableLetter.Enabled = False
                    End If
                    If Me.ListViewDriveList.SelectedItems(0).SubItems(5).Text = "" Then
                        ToolStripMenuItemDiskImmunity.Enabled = False
                    End If
            End Select
            ' The chosen item's handler reads curEdit, set above, to know which column to change.
            ContextMenuStripEditList.Show(CType(sender, Button), pointForMenu)
        End If
    End Sub
    ''' <summary>
    ''' Example: column 2 holds the marker and column 4 is empty. After clicking
    ''' ButtonDiskDisableLetter, only the second item is enabled, and choosing it writes the marker
    ''' into column 4 through the handler below. The refresh then disables ButtonDiskDisableLetter,
    ''' because both of its columns now hold the marker.
    ''' </summary>
    Private Sub ToolStripMenuItemDiskDisableLetter_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemDiskDisableLetter.Click
        If curEdit = EditObject.DiskDisableLetter Then
            ListViewDriveList.SelectedItems(0).SubItems(2).Text = ClsSysText.C57780
        ElseIf curEdit = EditObject.DiskDisableExe Then
            ListViewDriveList.SelectedItems(0).SubItems(2).Text = ""
        ElseIf curEdit = EditObject.DiskImmunity Then
            ListViewDriveList.SelectedItems(0).SubItems(3).Text = ClsSysText.C57780
        ElseIf curEdit = EditObject.DiskFileAttribute Then
            ListViewDriveList.SelectedItems(0).SubItems(3).Text = ""
        End If
        ' The row colour and button states are recomputed after every edit so they match the new
        ' column text.
        ChangeListItemColor()
        ' The handler does not use its arguments, so Nothing is passed for both.
        ListViewDriveList_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' The same curEdit dispatch as above, but aimed at column 4 or 5.
    ''' </summary>
    Private Sub ToolStripMenuItemDiskImmunity_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemDiskImmunity.Click
        If curEdit = EditObject.DiskDisableLetter Then
            ListViewDriveList.SelectedItems(0).SubItems(4).Text = ClsSysText.C57780
        ElseIf curEdit = EditObject.DiskDisableExe Then
            ListViewDriveList.SelectedItems(0).SubItems(4).Text = ""
        ElseIf curEdit = EditObject.DiskImmunity Then
            ListViewDriveList.SelectedItems(0).SubItems(5).Text = ClsSysText.C57780
        ElseIf curEdit = EditObject.DiskFileAttribute Then
            ListViewDriveList.SelectedItems(0).SubItems(5).Text = ""
        End If
        ChangeListItemColor()
        ListViewDriveList_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' The list-view rows, including the marker columns, are passed to secDrvData for saving.
    ''' </summary>
    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        secDrvData.SaveDriveList(ListViewDriveList)
        ClsProgram.SafeGC()
    End Sub

    ''' <summary>
    ''' Each button is enabled unless both of its columns are already in the state it would set.
    ''' With no selection, all four buttons are disabled, which keeps the menu handlers from reading
    ''' SelectedItems(0) while the selection is empty.
    ''' </summary>
    Private Sub ListViewDriveList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListViewDriveList.SelectedIndexChanged
        If ListViewDriveList.SelectedItems.Count > 0 Then
            ButtonDiskDisableLetter.Enabled = True
            ButtonDiskDisableExe.Enabled = True
            ButtonDiskImmunity.Enabled = True
            ButtonDiskFileAttribute.Enabled = True
            If ListViewDriveList.SelectedItems(0).SubItems(2).Text = ClsSysText.C57780 AndAlso ListViewDriveList.SelectedItems(0).SubItems(4).Text = ClsSysText.C57780 Then
                ButtonDiskDisableLetter.Enabled = False
            End If
            If ListViewDriveList.SelectedItems(0).SubItems(2).Text = "" AndAlso ListViewDriveList.SelectedItems(0).SubItems(4).Text = "" Then
                ButtonDiskDisableExe.Enabled = False
            End If
            If ListViewDriveList.SelectedItems(0).SubItems(3).Text = ClsSysText.C57780 AndAlso ListViewDriveList.SelectedItems(0).SubItems(5).Text = ClsSysText.C57780 Then
                ButtonDiskImmunity.Enabled = False
            End If
            If ListViewDriveList.SelectedItems(0).SubItems(3).Text = "" AndAlso ListViewDriveList.SelectedItems(0).SubItems(5).Text = "" Then
                ButtonDiskFileAttribute.Enabled = False
            End If
        Else
            ButtonDiskDisableLetter.Enabled = False
            ButtonDiskDisableExe.Enabled = False
            ButtonDiskImmunity.Enabled = False
            ButtonDiskFileAttribute.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A row turns red when any of columns 2 to 5 holds text. It returns to the normal text colour
    ''' only when all four are empty.
    ''' </summary>
    Private Sub ChangeListItemColor()
        With ListViewDriveList.SelectedItems(0)
            If .SubItems(2).Text = "" AndAlso .SubItems(3).Text = "" AndAlso .SubItems(4).Text = "" AndAlso .SubItems(5).Text = "" Then
                .ForeColor = SystemColors.ControlText
            Else
                .ForeColor = Color.Red
            End If
        End With
    End Sub

    ''' <summary>
    ''' The three flag combo boxes are filled between the compatibility check boxes, each from its
    ''' own registry key path.
    ''' </summary>
    Private Sub LoadProgramCompInfo()
        With secDrvData
            CheckBoxProgramComp1.Checked = .ProgramComp1
            InitCheckBoxComboBox(CheckBoxComboBoxCompFlags1, ClsSysText.C57787)
            InitCheckBoxComboBox(CheckBoxComboBoxCompFlags2, "")
            InitCheckBoxComboBox(CheckBoxComboBoxCompFlags3, ClsSysText.C57864)
            CheckBoxProgramComp2.Checked = .ProgramComp2
            CheckBoxProgramComp3.Checked = .ProgramComp3
            CheckBoxProgramComp4.Checked = .ProgramComp4
        End With
    End Sub

    ''' <summary>
    ''' regKey is stored in the combo box's Tag. Each item's Tag holds a value name, and its checked
    ''' state is read from secDrvData's indexer using HKEY_LOCAL_MACHINE, regKey and that name. Any
    ''' exception stops the filling, leaving only the items added so far.
    ''' </summary>
    Private Sub InitCheckBoxComboBox(comboBox As CheckBoxComboBox, regKey As String)
        Dim itemText As String
        Try
            comboBox.CheckBoxProperties.AutoEllipsis = True
            comboBox.Tag = regKey
            Dim drvData = secDrvData
            itemText = ClsSysText.C57941
            comboBox.Items.Add(itemText)
            ' The item is looked up by its display text, so each item's text must be unique within
            ' the combo box.
            comboBox.CheckBoxItems(itemText).Tag = ClsSysText.C57966
            comboBox.CheckBoxItems(itemText).Checked = drvData(Registry.LocalMachine, regKey, ClsSysText.C57966)
            itemText = ClsSysText.C57985
            comboBox.Items.Add(itemText)
            comboBox.CheckBoxItems(itemText).Tag = ClsSysText.C58010
            comboBox.CheckBoxItems(itemText).Checked = drvData(Registry.LocalMachine, regKey, ClsSysText.C58010)
            itemText = ClsSysText.C58031
            comboBox.Items.Add(itemText)
            comboBox.CheckBoxItems(itemText).Tag = ClsSysText.C58060
            comboBox.CheckBoxItems(itemText).Checked = drvData(Registry.LocalMachine, regKey, ClsSysText.C58060)
            drvData = Nothing
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
