' Shows every file in the user's Recent folder in a list view, reading each shortcut's target path
' and small icon through W7MPCL.Shortcut, then lets the user delete checked entries, open or
' reveal the selected target, highlight matches by name and sort by column. Loading runs on the
' first timer tick so the form can appear before the scan. Column 3 stores the text "True" or
' "False", which the search filter and Chk_Btn read back later. Chk_Btn is called after each load,
' check, selection or delete to keep the buttons and Select All box consistent with the item
' counts.
Imports W7MPCL

Namespace PrivacyProtector
Public Class frmRecentDoc
    ''' <summary>
    ''' Must be assigned before a delete, because btnDelete_Click writes to its lblFileFolder label.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain
    Dim iconListViewItem As System.Windows.Forms.ListViewItem

    Public Sub New()
        Initializing()
    End Sub

    Private Sub frmRecentDoc_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Loading waits for the timer so the form is shown first.
        RefreshTimer.Enabled = True
    End Sub

    Private Sub RefreshTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshTimer.Tick
        ' Disposing the timer on its first tick makes the scan run only once.
        RefreshTimer.Dispose()
        Dim strRecentDocPath As String
        ' Holds the four columns: name without extension, target path, last access time and the
        ' "True"/"False" flag.
        Dim arrPCRecentDoc(3) As String
        Dim objInitializing As New frmInitializing()
        objInitializing.Show(Me)
        ' Lets the progress window paint before the scan blocks the UI thread.
        Application.DoEvents()
        RecentDocList.BeginUpdate()
        Me.Dock = DockStyle.Fill
        Dim shortcutIcon As System.Drawing.Icon = Nothing
        Dim lviItems As ListViewItem = Nothing

        strRecentDocPath = Environment.GetFolderPath(Environment.SpecialFolder.Recent)
        For Each FileName As String In System.IO.Directory.GetFiles(strRecentDocPath)
            ' Any file that throws here is skipped silently and left out of the list.
            Try
                arrPCRecentDoc(0) = IO.Path.GetFileNameWithoutExtension(FileName)

                Dim shortcutProperties As W7MPCL.Shortcut.ShortcutArguments = W7MPCL.Shortcut.GetShortcutArgs(FileName)
                arrPCRecentDoc(1) = shortcutProperties.Path

                ' This is the access time of the shortcut file itself, not of its target.
                arrPCRecentDoc(2) = (New IO.FileInfo(FileName)).LastAccessTime.ToString

                shortcutIcon = Nothing
                ' Flag rules: a target path with an icon gives "True", a target path without an
                ' icon gives "False", and an empty path gives "True".
                If arrPCRecentDoc(1) <> "" Then
                    shortcutIcon = shortcutProperties.SmallIcon
                    If shortcutIcon IsNot Nothing Then
                        arrPCRecentDoc(3) = "True"
                    Else
                        arrPCRecentDoc(3) = "False"
                    End If
                Else
                    arrPCRecentDoc(3) = "True"
                End If
                lviItems = New ListViewItem(arrPCRecentDoc)
                ' An icon is appended and indexed as Count - 1, so with 4 images already present
                ' the new icon gets index 4. Index 0 means a target with no icon, and index 1
                ' means an empty path.
                If arrPCRecentDoc(1) <> "" Then
                    If shortcutIcon IsNot Nothing Then
                        RecentImages.Images.Add(shortcutIcon)
                        lviItems.ImageIndex = RecentImages.Images.Count - 1
                    Else
                        lviItems.ImageIndex = 0
                    End If
                Else
                    lviItems.ImageIndex = 1
                End If

                ' Rows flagged "False" start checked and red, so Delete removes them unless the
                ' user unchecks them.
                If arrPCRecentDoc(3) = "False" Then
                    lviItems.Checked = True
                    lviItems.ForeColor = Color.Red
                End If
                RecentDocList.Items.Add(lviItems)
            Catch ex As Exception

            End Try
        Next
        RecentDocList.EndUpdate()
        Chk_Btn(RecentDocList.Items.Count, RecentDocList.CheckedItems.Count)
        objInitializing.Close()
    End Sub

    Private Sub btnGoToFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoToFolderButton.Click
        Try
            ' The "/select," switch opens Explorer with the quoted target highlighted. With
            ' nothing selected, SelectedItems(0) throws and the error is ignored.
            Process.Start("explorer.exe", "/select,""" & RecentDocList.SelectedItems(0).SubItems(1).Text & """")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnExecute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExecuteButton.Click
        Try
            ' Opens the target with its associated program and reports any failure in a message
            ' box.
            Process.Start(RecentDocList.SelectedItems(0).SubItems(1).Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, CacheCleanup.AppInfo.AppInfo.Info.Title, _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        Dim strRecentDocPath As String
        If RecentDocList.CheckedItems.Count <> 0 Then
            If MessageBox.Show("Are you sure want to delete those file(s)?", _
                                CacheCleanup.AppInfo.AppInfo.Info.Title, _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                DeleteButton.Enabled = False

                ObjfrmMain.lblFileFolder.Text = "File(s) are being deleted. Please wait..."
                Application.DoEvents()

                strRecentDocPath = Environment.GetFolderPath(Environment.SpecialFolder.Recent)
                ' The shortcut path is rebuilt from the displayed name plus ".lnk", because column
                ' 0 drops the extension.
                For Each item As ListViewItem In RecentDocList.CheckedItems
                    IO.File.Delete(strRecentDocPath & "\" & item.Text & ".lnk")
                    Application.DoEvents()
                    item.Remove()
                Next
                Chk_Btn(RecentDocList.Items.Count, RecentDocList.CheckedItems.Count)

                ObjfrmMain.lblFileFolder.Text = " "
            End If
        End If
        ' Runs on every path, including when nothing is checked or the user answers No.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectAllCheck.CheckedChanged
        Dim liw, objlivFiles As ListViewItem

        ' Setting each item's Checked raises ItemCheck, which calls Chk_Btn again.
        If SelectAllCheck.Checked = True Then
            If RecentDocList.Items.Count <> 0 Then
                For Each liw In RecentDocList.Items
                    liw.Checked = True
                Next
            End If
            Chk_Btn(RecentDocList.Items.Count, RecentDocList.CheckedItems.Count)
        Else
            If RecentDocList.Items.Count <> 0 Then
                For Each objlivFiles In RecentDocList.Items
                    objlivFiles.Checked = False
                Next
            End If
            Chk_Btn(RecentDocList.Items.Count, RecentDocList.CheckedItems.Count)
        End If
    End Sub

    Private Sub livRecentDoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RecentDocList.SelectedIndexChanged
        Chk_Btn(RecentDocList.Items.Count, RecentDocList.CheckedItems.Count)
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FindTextBox.TextChanged
        RecentDocList.BeginUpdate()
        Dim liCF As ListViewItem
        For Each liCF In RecentDocList.Items
            ' Matching is case-insensitive. An empty search text skips straight to restoring the
            ' normal colours.
            If FindTextBox.Text <> "" Then
                If liCF.Text.ToLower.Contains(FindTextBox.Text.ToLower) Then
                    liCF.ForeColor = Color.White
                    liCF.BackColor = SystemColors.HotTrack
                    liCF.EnsureVisible()
                    Continue For
                End If
            End If
            ' Non-matching rows return to red or the default colour according to the flag in
            ' column 3.
            If liCF.SubItems(3).Text = "False" Then
                liCF.ForeColor = Color.Red
            Else
                liCF.ForeColor = SystemColors.ControlText
            End If
            liCF.BackColor = SystemColors.Window
        Next
        RecentDocList.EndUpdate()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, so CheckedItems.Count is corrected by one. For
    ''' example, with 2 checked, unchecking one passes 1.
    ''' </summary>
    Private Sub livRecentDoc_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles RecentDocList.ItemCheck
        If e.CurrentValue = CheckState.Checked Then
            Chk_Btn(RecentDocList.Items.Count, RecentDocList.CheckedItems.Count - 1)
        Else
            Chk_Btn(RecentDocList.Items.Count, RecentDocList.CheckedItems.Count + 1)
        End If
    End Sub

    Private Sub livRecentDoc_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles RecentDocList.ColumnClick
        clsListViewItemSorter.sortListView(RecentDocList, e)
    End Sub


    Private Sub Chk_Btn(ByVal intTotalItems As Integer, ByVal intCheckedItems As Integer)
        ' With no items, every button and the Select All box are disabled.
        If intTotalItems <> 0 Then
            ' Setting SelectAllCheck.Checked here raises its CheckedChanged handler, which checks
            ' or unchecks all items.
            If intCheckedItems = 0 Then
                DeleteButton.Enabled = False
                SelectAllCheck.Checked = False
            ElseIf intTotalItems = intCheckedItems Then
                DeleteButton.Enabled = True
                SelectAllCheck.Checked = True
            ElseIf 0 < intCheckedItems < intTotalItems Then
                DeleteButton.Enabled = True
            End If
            SelectAllCheck.Enabled = True

            ' Execute and Go To Folder are enabled only for a selected row that has a non-empty
            ' target and is not flagged "False".
            ExecuteButton.Enabled = False
            GoToFolderButton.Enabled = False
            If RecentDocList.SelectedItems.Count > 0 Then
                If RecentDocList.SelectedItems(0).SubItems(1).Text <> "" Then
                    If RecentDocList.SelectedItems(0).SubItems(3).Text <> "False" Then
                        ExecuteButton.Enabled = True
                        GoToFolderButton.Enabled = True
                    End If
                End If
            End If
        Else
            DeleteButton.Enabled = False
            SelectAllCheck.Enabled = False
            ExecuteButton.Enabled = False
            GoToFolderButton.Enabled = False

        End If
    End Sub

End Class
End Namespace
