' Lists the Internet Explorer typed-URL entries stored under the current user's registry key and
' lets the user open, search, sort and delete them. Load fills the list with one checked row per
' registry value, showing the value name and its URL. Delete removes each checked row's value from
' the registry and from the list, and updates a label on the main form. Every change to item
' checks or to the Select All box goes through EnableDisableDeleteButtonSelectAll, which keeps the
' Delete button and the Select All box consistent with the counts.
Imports Microsoft.Win32
Namespace PrivacyProtector
Public Class frmTypedURLs
    ''' <summary>
    ''' Must be assigned before Delete is clicked, because btnDelete_Click writes status text to its
    ''' lblTypedURLs label.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain
    ''' <summary>
    ''' Shared by the load handler and DeleteTypedURL; each of them opens the key and closes it in
    ''' its own Finally block.
    ''' </summary>
    Dim regKey As RegistryKey
    Dim LVItem As ListViewItem

    Private Sub TypedURLs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 holds the registry value name, which becomes the item Text, and index 1 holds
        ' the URL, which becomes subitem 1.
        Dim values(1) As String
        Try

            ' The key is opened read-only. If the key is absent, regKey is Nothing and
            ' GetValueNames throws, the outer Catch swallows it, and the list stays empty.
            regKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\TypedURLs")
            For Each lname As String In regKey.GetValueNames
                ' The inner Try means a value that cannot be read skips only that row.
                Try
                    values(0) = lname
                    values(1) = CStr(regKey.GetValue(lname, ""))
                    LVItem = New ListViewItem(values)
                    ' Every row starts checked, so clicking Delete straight away targets all of
                    ' the entries.
                    LVItem.Checked = True
                    UrlListView.Items.Add(LVItem)
                Catch ex As Exception
                End Try
            Next
        Catch
        Finally
            If regKey IsNot Nothing Then regKey.Close()
        End Try
        ' This also handles an empty list, which disables both Delete and Select All.
        Me.EnableDisableDeleteButtonSelectAll(UrlListView.Items.Count, UrlListView.CheckedItems.Count)
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        Try
            If Me.UrlListView.SelectedItems.Count > 0 Then
                ' Opens the URL of the first selected row through the shell, and any failure is
                ' ignored.
                Process.Start(Me.UrlListView.SelectedItems.Item(0).SubItems.Item(1).Text)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If Me.UrlListView.CheckedItems.Count <> 0 Then
            If MessageBox.Show(strRemoveYesNo, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                DeleteButton.Enabled = False
                ObjfrmMain.lblTypedURLs.Text = strTypedURLsPath
                ' DoEvents lets the wait cursor and the label repaint before the deletion loop
                ' runs.
                Application.DoEvents()
                For Each LVItem As ListViewItem In Me.UrlListView.CheckedItems
                    ' The item Text is the registry value name, which DeleteTypedURL uses to find
                    ' the value.
                    DeleteTypedURL(LVItem.Text)
                    Application.DoEvents()
                    LVItem.Remove()
                Next
                Me.EnableDisableDeleteButtonSelectAll(UrlListView.Items.Count, UrlListView.CheckedItems.Count)
                ObjfrmMain.lblTypedURLs.Text = strAllClean
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reopens the key as writable on every call. Errors are swallowed, so the row is still removed
    ''' from the list even if its value is already gone.
    ''' </summary>
    Private Sub DeleteTypedURL(ByVal name As String)
        Try
            regKey = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\TypedURLs", True)
            regKey.DeleteValue(name)
        Catch
        Finally
            If regKey IsNot Nothing Then regKey.Close()
        End Try
    End Sub

    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllCheckBox.CheckedChanged
        If SelectAllCheckBox.Checked Then
            If Me.UrlListView.Items.Count <> 0 Then
                For Each LVItem As ListViewItem In Me.UrlListView.Items
                    LVItem.Checked = True
                Next
            End If
            EnableDisableDeleteButtonSelectAll(Me.UrlListView.Items.Count, Me.UrlListView.CheckedItems.Count)
        Else
            If Me.UrlListView.Items.Count <> 0 Then
                For Each LVItem As ListViewItem In Me.UrlListView.Items
                    LVItem.Checked = False
                Next
            End If
            EnableDisableDeleteButtonSelectAll(Me.UrlListView.Items.Count, Me.UrlListView.CheckedItems.Count)
        End If
    End Sub

    Private Sub txtFind_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindTextBox.TextChanged
        ' BeginUpdate and EndUpdate stop repainting while every row is recoloured.
        UrlListView.BeginUpdate()
        For Each LVItem As ListViewItem In UrlListView.Items
            If FindTextBox.Text <> "" Then
                ' Matches a case-insensitive substring against the URL column, not against the
                ' value name.
                Select Case LVItem.SubItems(1).Text.ToLower.Contains(FindTextBox.Text.ToLower)
                    Case True
                        LVItem.ForeColor = Color.White
                        LVItem.BackColor = SystemColors.HotTrack
                        LVItem.EnsureVisible()
                    Case Else
                        LVItem.ForeColor = SystemColors.ControlText
                        LVItem.BackColor = SystemColors.Window
                End Select
            Else
                ' An empty search box restores the default colours on every row.
                LVItem.ForeColor = SystemColors.ControlText
                LVItem.BackColor = SystemColors.Window
            End If
        Next
        UrlListView.EndUpdate()
    End Sub

    Private Sub LVTypedURLs_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles UrlListView.ItemCheck
        ' ItemCheck is raised before the check state changes, so CheckedItems still reflects the
        ' old state and the count is adjusted by one. For example, with 5 items and 4 checked,
        ' checking the last one gives 4 + 1 = 5, which equals the item count, so Select All
        ' becomes checked.
        If e.CurrentValue = CheckState.Checked Then
            Me.EnableDisableDeleteButtonSelectAll(Me.UrlListView.Items.Count, Me.UrlListView.CheckedItems.Count - 1)
        Else
            Me.EnableDisableDeleteButtonSelectAll(Me.UrlListView.Items.Count, Me.UrlListView.CheckedItems.Count + 1)
        End If
    End Sub

    Private Sub LVTypedURLs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UrlListView.SelectedIndexChanged
        If UrlListView.SelectedItems.Count > 0 Then ViewButton.Enabled = True Else ViewButton.Enabled = False
    End Sub

    Private Sub LVTypedURLs_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles UrlListView.ColumnClick
        W7MPCL.clsListViewItemSorter.sortListView(UrlListView, e)
    End Sub

    ''' <summary>
    ''' Takes the total number of items and the number of checked items.
    ''' </summary>
    Private Sub EnableDisableDeleteButtonSelectAll(ByVal itmLVcount As Integer, ByVal itmCLIcount As Integer)
        Select Case itmLVcount
            Case 0
                DeleteButton.Enabled = False
                SelectAllCheckBox.Enabled = False
            Case Else
                Select Case itmCLIcount
                    ' With no items checked, Delete is disabled and the Select All box is cleared.
                    Case 0
                        DeleteButton.Enabled = False
                        SelectAllCheckBox.Checked = False
                    ' When every item is checked, Select All is shown as checked.
                    Case itmLVcount
                        DeleteButton.Enabled = True
                        SelectAllCheckBox.Checked = True
                    Case Else
                        If CInt(0 < itmCLIcount) < itmLVcount Then
                            DeleteButton.Enabled = True
                        End If
                End Select
                SelectAllCheckBox.Enabled = True
        End Select
    End Sub
End Class
End Namespace
