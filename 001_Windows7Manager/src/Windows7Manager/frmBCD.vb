' Lists the boot entries that bcdedit reports, lets the user reorder, rename, delete, add and back
' up or restore them, and choose the default entry, the timeout and a partition. Edits are held
' only in the list view and a pending-delete queue until Save writes them through BCD.objBoot in a
' fixed order and then reloads the list. Column 3 of each row carries the entry identifier used by
' every write call. Row Tag values of "isDefault" and "notDefault" mark the default entry. Backup
' status is kept for the session, so Save asks for a backup only once it has not succeeded.
Namespace Windows7Manager
Public Class frmBCD
    ''' <summary>
    ''' Identifiers of rows the user deleted; they are removed from the store only when Save runs,
    ''' and nothing here clears the queue after a save or refresh.
    ''' </summary>
    Private FLagtakeItem As New ArrayList
    ''' <summary>
    ''' Set True only after a backup succeeds; Save skips its backup prompt while it is True.
    ''' </summary>
    Private BootCopy As Boolean = False
    ''' <summary>
    ''' Despite the name, holds the identifier of the currently selected row, set in ButtonStatus
    ''' and used by Save for the partition change.
    ''' </summary>
    Private CurrentDefaultID As String
    ''' <summary>
    ''' Re-entrancy guard: livBoot_ItemCheck sets Checked on other rows, which raises ItemCheck
    ''' again, and this flag makes those nested calls return at once.
    ''' </summary>
    Private OnLy As Boolean

    Private Sub frmBCD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not IO.File.Exists(Environment.SystemDirectory & "\bcdedit.exe") Then
            MessageBox.Show("对不起，没有找到BCDEdit。请重试。如果BCDEdit丢失，我们建议您重新安装Windows 7。", "启动项管理器", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        Else
            ' Gives the add dialog a reference back to this form.
            frmBCDAdd.ObjfrmBCD = Me
            Call W7MPCL.DPI.SetListViewColumnWidth(BootList)
            Call ReFreshList()
        End If
    End Sub

    Private Sub ReFreshList()
        Call BCD.objBoot.ReadContentFromBcdEdit(BootList)
        TimeoutUpDown.Value = CType(BCD.objBoot.Timeout, Decimal)
        ' Selecting the first row raises SelectedIndexChanged, so ButtonStatus sets the button
        ' states and CurrentDefaultID right after loading.
        BootList.Items.Item(0).Selected = True
        BootList.Focus()
    End Sub

    Public Sub btnXRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        BootList.Items.Clear()
        Call ReFreshList()
    End Sub

    Private Sub btnXBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupButton.Click
        Cursor = Cursors.WaitCursor
        If CInt_BCD() Then
            BootCopy = True
        Else
            BootCopy = False
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Returns True only when a file was chosen and BackupBoot reported success; a cancelled
    ''' dialog, a failed backup or any exception gives False.
    ''' </summary>
    Private Function CInt_BCD() As Boolean
        Try
            ' With no default extension, the name keeps its trailing dot and ends up without an
            ' extension.
            SaveDialog.DefaultExt = ""
            SaveDialog.FileName = "Windows7·BCD启动引导备份文件·" & Format(Now, "yyyy年MM月dd日") & "."
            SaveDialog.OverwritePrompt = True
            If SaveDialog.ShowDialog = DialogResult.OK Then
                Dim Disk As String = SaveDialog.FileName
                If BCD.objBoot.BackupBoot(Disk) Then
                    Dim Reply As DialogResult
                    Reply = MessageBox.Show("备份操作完成，您想立即打开资源管理器查看备份文件吗?", ConsoleHost.AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                    If Reply = DialogResult.Yes Then
                        ' The /select switch opens the folder with the backup file highlighted.
                        System.Diagnostics.Process.Start("explorer.exe", "/select," & Disk)
                    End If
                    Return True
                Else
                    MessageBox.Show("备份操作失败！", ConsoleHost.AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function

    Private Sub btnXRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreButton.Click
        Cursor = Cursors.WaitCursor
        Try
            OpenDialog.AddExtension = False
            OpenDialog.DefaultExt = ""
            OpenDialog.FileName = ""
            If OpenDialog.ShowDialog = DialogResult.OK Then
                Dim DiskPath As String = OpenDialog.FileName
                If BCD.objBoot.RestoreBoot(DiskPath) Then
                    BootList.Items.Clear()
                    ' Calls the Load handler directly, so the bcdedit check and the full reload
                    ' run again.
                    frmBCD_Load(Nothing, Nothing)
                    MessageBox.Show("还原完成，重新启动后生效。", ConsoleHost.AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("还原失败，备份文件可能已经损坏。", ConsoleHost.AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub btnXUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpButton.Click
        Call DownUpItem(BootList, False, DownButton, UpButton)
        Application.DoEvents()
    End Sub

    Private Sub btnXDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownButton.Click
        Call DownUpItem(BootList, True, DownButton, UpButton)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Moves the selected row by cloning it, removing the original and inserting the clone one
    ''' place up or down, then selecting it. For example, moving down from index 3 in a 5-row list
    ''' removes it (4 rows left), inserts the clone at 4, and disables Down because 3 = 5 − 2. Any
    ''' exception is swallowed, such as no selection or an insert at index −1, and EndUpdate still
    ''' runs.
    ''' </summary>
    Sub DownUpItem(ByVal ListViewName As ListView, ByVal ButtonDown As Boolean, ByVal ButtonDownName As DevComponents.DotNetBar.ButtonX, ByVal ButtonUpName As DevComponents.DotNetBar.ButtonX)
        ListViewName.BeginUpdate()
        Try
            Dim intItemIndex As Integer = ListViewName.SelectedItems(0).Index
            ' The clone is taken before removal so the row's text, sub-items and Tag survive the
            ' move.
            Dim litItem As ListViewItem = ListViewName.SelectedItems(0).Clone
            Application.DoEvents()
            Call W7MPCL.ListViewMoveToNext.DeleteMoveToNext(ListViewName)
            If ButtonDown Then
                ListViewName.Items.Insert(intItemIndex + 1, litItem)
                Application.DoEvents()
                ListViewName.Focus()
                ' Selecting the moved row raises SelectedIndexChanged, which lets ButtonStatus
                ' recompute the Up and Down states.
                ListViewName.Items(intItemIndex + 1).Selected = True
                If Not intItemIndex = ListViewName.Items.Count - 2 Then Exit Try
                ButtonDownName.Enabled = False
            Else
                ListViewName.Items.Insert(intItemIndex - 1, litItem)
                Application.DoEvents()
                ListViewName.Focus()
                ListViewName.Items(intItemIndex - 1).Selected = True
            End If
        Catch
        End Try
        ListViewName.EndUpdate()
    End Sub

    Private Sub btnXRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameButton.Click
        Try
            ' Edited text becomes the entry description when Save calls SetDescription.
            BootList.SelectedItems(0).BeginEdit()
        Catch
        End Try
    End Sub

    Private Sub btnXAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        Dim Reply As New frmBCDAdd
        Reply.ShowDialog()
    End Sub

    Private Sub btnXDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Try
            If MessageBox.Show("确定要删除" & ChrW(&H201C) & BootList.SelectedItems(0).Text & ChrW(&H201D) & "吗？一旦保存将不可还原！", ConsoleHost.AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                ' Only the identifier is queued, and the row is removed from view; the store is
                ' unchanged until Save.
                FLagtakeItem.Add(BootList.SelectedItems(0).SubItems(3).Text)
                W7MPCL.ListViewMoveToNext.DeleteMoveToNext(BootList)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnXSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' If the user accepts the backup offer but it fails or is cancelled, a second confirmation
        ' follows, and answering No stops the save. Declining the first offer goes straight on to
        ' saving.
        If BootCopy = False Then
            If MessageBox.Show("在更改引导设置之前，强烈建议备份原有的设置。" & vbCrLf & vbCrLf & "开始备份引导配置吗？", ConsoleHost.AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                If Not CInt_BCD() Then
                    If MessageBox.Show("您确定不需要备份引导配置并立即保存吗？", ConsoleHost.AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then Exit Sub
                End If
            End If
        End If
        Cursor = Cursors.WaitCursor
        Try
            Dim FLAG As String = ""
            ' Builds the comma-separated order from the rows as shown: identifiers A, B and C give
            ' "A,B,C". Each row's description is written in the same pass.
            For Each Item As ListViewItem In BootList.Items
                If FLAG = "" Then
                    FLAG = Item.SubItems(3).Text
                Else
                    FLAG &= "," & Item.SubItems(3).Text
                End If
                Call BCD.objBoot.SetDescription(Item.SubItems(3).Text, Item.Text)
                Application.DoEvents()
            Next
            Call BCD.objBoot.SetDisplayOrder(FLAG)
            ' Deletions run after the display order is written, so the order string still contains
            ' the deleted entries' identifiers only if their rows were left in the list.
            For Each DeleteFlag As String In FLagtakeItem
                BCD.objBoot.Delete(DeleteFlag)
            Next
            If PartitionCheck.Checked = True Then
                BCD.objBoot.SetPartition(CurrentDefaultID, PartitionCombo.Text)
            End If
            BCD.objBoot.SetTimeout(CInt(TimeoutUpDown.Value))

            ' Only the row tagged "isDefault" by the check handler becomes the default.
            For Each Tobj As ListViewItem In BootList.Items
                If Tobj.Tag.ToString = "isDefault" Then
                    BCD.objBoot.SetDefault(Tobj.SubItems(3).Text)
                End If
            Next
            ' Pauses two seconds before the list is re-read.
            System.Threading.Thread.Sleep(2000)
            BootList.Items.Clear()
            frmBCD_Load(Nothing, Nothing)
            Application.DoEvents()
            MessageBox.Show("设置已完成，重新启动计算机以使更改生效。", ConsoleHost.AppInfoHolder.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub btnXCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keeps exactly one row checked as the default. Checking an unchecked row clears every row's
    ''' check, column 2 and tag, then marks this row; the pending NewValue of Checked then applies
    ''' to it. Trying to uncheck the checked row is refused by resetting NewValue to CurrentValue.
    ''' </summary>
    Private Sub livBoot_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles BootList.ItemCheck
        If OnLy Then Exit Sub
        Try
            If e.CurrentValue = CheckState.Unchecked Then
                OnLy = True
                For filed As Integer = 0 To BootList.Items.Count - 1
                    BootList.Items(filed).Checked = False
                    BootList.Items(filed).SubItems(2).Text = ""
                    BootList.Items(filed).Tag = "notDefault"
                Next
                BootList.Items(e.Index).SubItems(2).Text = "isDefault"
                BootList.Items(e.Index).Tag = "isDefault"
            Else
                e.NewValue = e.CurrentValue
            End If
            ' Reset inside the Try, so an exception before this line leaves the guard set and
            ' later check changes are ignored.
            OnLy = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub livBoot_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BootList.SelectedIndexChanged
        ButtonStatus(BootList)
    End Sub

    Private Sub chkPartition_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitionCheck.CheckedChanged
        PartitionCombo.Enabled = PartitionCheck.Checked
    End Sub

    ''' <summary>
    ''' Enables the buttons for the selection. With one row, moving and deleting are off; the last
    ''' row cannot move down and the first cannot move up.
    ''' </summary>
    Sub ButtonStatus(ByVal ListViewName As ListView)
        If ListViewName.SelectedItems.Count > 0 Then
            CurrentDefaultID = BootList.SelectedItems(0).SubItems(3).Text
            PartitionCheck.Enabled = True
            ' Takes the first two characters of column 1 as the partition, so a value starting
            ' "D:" fills in "D:"; a shorter value throws here.
            PartitionCombo.Text = BootList.SelectedItems(0).SubItems(1).Text.Substring(0, 2)
            If ListViewName.Items.Count = 1 Then
                UpButton.Enabled = False
                DownButton.Enabled = False
                DeleteButton.Enabled = False
            Else
                If ListViewName.SelectedItems(0).Index = ListViewName.Items.Count - 1 Then
                    DownButton.Enabled = False
                    UpButton.Enabled = True
                ElseIf ListViewName.SelectedItems(0).Index = 0 Then
                    UpButton.Enabled = False
                    DownButton.Enabled = True
                Else
                    UpButton.Enabled = True
                    DownButton.Enabled = True
                End If
                DeleteButton.Enabled = True
            End If
            RenameButton.Enabled = True
        Else
            DownButton.Enabled = False
            UpButton.Enabled = False
            RenameButton.Enabled = False
            DeleteButton.Enabled = False
            PartitionCheck.Enabled = False
        End If
    End Sub

    Private Sub cboPartition_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitionCombo.SelectedIndexChanged
        Try
            Dim Report As String = BCD.objBoot.GetVolumeLabel(PartitionCombo.Text)
            ' An empty result leaves the previous label text in place.
            If Not Report = "" Then
                VolumeLabel.Text = "描述：" & Report & "."
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
End Namespace
