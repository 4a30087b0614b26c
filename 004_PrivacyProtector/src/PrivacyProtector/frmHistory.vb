' A form with four list views (history, cookies, temp and keywords tabs) fills each list through
' CacheListPopulator.PopulateCacheList, setting a different one of its four flags for each list,
' and lets the user search, sort, open and delete entries. A one-shot timer fills the first tab
' after the form loads. Later tab switches fill a list only while it is empty. _SelectedTabItem
' sends every button, search and select-all action to the list of the current tab. SelectCount
' keeps the buttons and select-all box in line with that list's counts, and status text goes to
' lblInfo on the shared ObjfrmMain form.
Imports W7MPCL
Imports CacheCleanup

Namespace PrivacyProtector
Public Class frmHistory

    ''' <summary>
    ''' Must be assigned before the first Reset runs, because every status update writes to its
    ''' lblInfo label.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain
    Dim _livTag As System.Windows.Forms.ListViewItem
    ''' <summary>
    ''' Holds the Name of the current tab, so the Case strings used throughout must match the tab
    ''' names exactly. It starts at "HistoryTab" to match the tab selected in Load.
    ''' </summary>
    Dim _SelectedTabItem As String = "HistoryTab"
    ''' <summary>
    ''' Stays False until the first load finishes, so the tab-change handler ignores tab events that
    ''' happen earlier, such as the one from setting SelectedTabIndex in Load.
    ''' </summary>
    Dim _Reset As Boolean


    Private Sub frmHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting index 0 keeps the tab on screen in agreement with the initial value of
        ' _SelectedTabItem.
        MainTabControl.SelectedTabIndex = 0
        StartupTimer.Enabled = True
    End Sub

    Private Sub StartupTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartupTimer.Tick
        ' Disposing the timer on its first tick makes it fire only once, so the list load runs
        ' after the form has finished loading rather than inside Load.
        StartupTimer.Dispose()
        Reset()
        _Reset = True
    End Sub

    ''' <summary>
    ''' Fills only the list of the current tab; the four Boolean flags given to PopulateCacheList
    ''' choose which list is built. A modal-less initializing window owned by this form stays up
    ''' until the fill completes.
    ''' </summary>
    Private Sub Reset()
        Dim frmReset As New W7MPCL.frmInitializing
        frmReset.Show(Me)
        ' DoEvents lets the initializing window and each status text paint before the long fill
        ' blocks the UI thread.
        Application.DoEvents()
        Select Case _SelectedTabItem
            Case "HistoryTab"
                ObjfrmMain.lblInfo.Text = My.Resources.R9239511edc7b409f8b30d1f15478b4b2
                Application.DoEvents()
                CacheListPopulator.PopulateCacheList(HistoryList, True, False, False, False)
                ' Refreshes the button states from the new counts, for example enabling select-all
                ' when the list now has items.
                SelectCount(HistoryList.Items.Count, HistoryList.SelectedItems.Count, HistoryList.CheckedItems.Count)
                ObjfrmMain.lblInfo.Text = My.Resources.R7b2adee493de4bd9b49986aca74e2e15 & HistoryList.Items.Count
                Application.DoEvents()
            Case "CookieTab"
                ObjfrmMain.lblInfo.Text = My.Resources.Rf1767ae0e50a4a3aac4c68e3a30aba79
                Application.DoEvents()
                CacheListPopulator.PopulateCacheList(CookieList, False, True, False, False)
                SelectCount(CookieList.Items.Count, CookieList.SelectedItems.Count, CookieList.CheckedItems.Count)
                ObjfrmMain.lblInfo.Text = My.Resources.Rc50fb3fe1fc14fd8a026f26da0331b4c & CookieList.Items.Count
                Application.DoEvents()
            Case "TempTab"
                ObjfrmMain.lblInfo.Text = My.Resources.Rc124f50ab71b433daa5aa565ffeaa218
                Application.DoEvents()
                CacheListPopulator.PopulateCacheList(TempList, False, False, True, False)
                SelectCount(TempList.Items.Count, TempList.SelectedItems.Count, TempList.CheckedItems.Count)
                ObjfrmMain.lblInfo.Text = My.Resources.Rea2e1dc86eba4d8ebc1ad2f219977b68 & TempList.Items.Count
                Application.DoEvents()
            Case "KeywordsTab"
                ObjfrmMain.lblInfo.Text = My.Resources.R3d9656b47ec240d89af24f5d95905247
                Application.DoEvents()
                CacheListPopulator.PopulateCacheList(KeywordsList, False, False, False, True)
                SelectCount(KeywordsList.Items.Count, KeywordsList.SelectedItems.Count, KeywordsList.CheckedItems.Count)
                ObjfrmMain.lblInfo.Text = My.Resources.R15f9eb7441434d308c2128b81fd0d025 & KeywordsList.Items.Count
                Application.DoEvents()
        End Select
        frmReset.Close()
    End Sub

    Private Sub DeleteCheckedButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCheckedButton.Click
        ' Nothing is deleted unless the user answers Yes to the confirmation box.
        If MessageBox.Show(My.Resources.R8c396b7085d0437c965bfdccb694bbea, AppInfo.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' The button is disabled during the work. SelectCount turns it back on afterwards only
            ' if checked items still remain in the list.
            DeleteCheckedButton.Enabled = False
            ObjfrmMain.lblInfo.Text = My.Resources.Raf7a45fe7f3f461c975fce973ca747e9
            Application.DoEvents()
            Try
                Select Case _SelectedTabItem
                    Case "HistoryTab"
                        DeleteItems(HistoryList)
                        SelectCount(HistoryList.Items.Count, HistoryList.SelectedItems.Count, HistoryList.CheckedItems.Count)
                    Case "CookieTab"
                        DeleteItems(CookieList)
                        SelectCount(CookieList.Items.Count, CookieList.SelectedItems.Count, CookieList.CheckedItems.Count)
                    Case "TempTab"
                        DeleteItems(TempList)
                        SelectCount(TempList.Items.Count, TempList.SelectedItems.Count, TempList.CheckedItems.Count)
                    Case "KeywordsTab"
                        DeleteItems(KeywordsList)
                        SelectCount(KeywordsList.Items.Count, KeywordsList.SelectedItems.Count, KeywordsList.CheckedItems.Count)
                End Select
                ObjfrmMain.lblInfo.Text = My.Resources.Rfe245d051ca34a609c7bec8a48feaa49
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' For each checked row, passes the row's Tag string to CacheListPopulator.DeleteUrlCacheEntryA
    ''' and then removes the row from the list. An exception on one row is caught, that row stays,
    ''' and the loop moves on to the next.
    ''' </summary>
    Private Sub DeleteItems(ByVal objListViewItem As ListView)
        For Each livTag As ListViewItem In objListViewItem.CheckedItems
            Try
                Dim itemTag As String = livTag.Tag
                CacheListPopulator.DeleteUrlCacheEntryA(itemTag)
                Application.DoEvents()
                livTag.Remove()
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Opens the first selected entry with the shell through Process.Start; the value opened
    ''' depends on the tab. With nothing selected, SelectedItems(0) throws, and the catch shows that
    ''' exception's message instead.
    ''' </summary>
    Private Sub ViewButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewButton.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case _SelectedTabItem
                Case "HistoryTab"
                    Select Case _SelectedTabItem
                        Case "HistoryTab"
                            ' Only history text beginning with "http" or "www" (checked
                            ' case-insensitively) is opened; any other text does nothing.
                            If (HistoryList.SelectedItems(0).Text.ToLower.StartsWith("http")) Then
                                Dim objProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(HistoryList.SelectedItems(0).Text)
                            ElseIf (HistoryList.SelectedItems(0).Text.ToLower.StartsWith("www")) Then
                                Dim objProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start("http://" & HistoryList.SelectedItems(0).Text)
                            End If
                    End Select
                Case "CookieTab"
                    ' Cookies open the text of the fifth column (SubItems index 4); keywords below
                    ' open the fourth column (index 3), and temp files open the row's Tag.
                    Dim objProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(CookieList.SelectedItems(0).SubItems(4).Text)
                Case "TempTab"
                    System.Diagnostics.Process.Start(TempList.SelectedItems(0).Tag)
                Case "KeywordsTab"
                    Dim objProcess As System.Diagnostics.Process = System.Diagnostics.Process.Start(KeywordsList.SelectedItems(0).SubItems(3).Text)
            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' Because the catch handles every exception, the cursor is always restored here.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub FindTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindTextBox.TextChanged
        Select Case _SelectedTabItem
            Case "HistoryTab"
                FindListViewItem(HistoryList)
            Case "CookieTab"
                FindListViewItem(CookieList)
            Case "TempTab"
                FindListViewItem(TempList)
            Case "KeywordsTab"
                FindListViewItem(KeywordsList)
        End Select
    End Sub

    ''' <summary>
    ''' Does a case-insensitive substring match of the find text against each row's main text only;
    ''' subitems are not searched. Matches are highlighted, and every other row is reset to normal
    ''' colours. BeginUpdate and EndUpdate hold off repainting until all rows are done.
    ''' </summary>
    Private Sub FindListViewItem(ByVal objListView As ListView)
        objListView.BeginUpdate()
        For Each lvItem As ListViewItem In objListView.Items
            ' An empty find box clears every highlight.
            If FindTextBox.Text <> "" Then
                If lvItem.Text.ToLower.Contains(FindTextBox.Text.ToLower) Then
                    lvItem.ForeColor = Color.White
                    lvItem.BackColor = SystemColors.HotTrack
                    ' Each match scrolls into view in turn, so the view ends on the last match in
                    ' list order.
                    lvItem.EnsureVisible()
                Else
                    lvItem.ForeColor = SystemColors.ControlText
                    lvItem.BackColor = SystemColors.Window
                End If
            Else
                lvItem.ForeColor = SystemColors.ControlText
                lvItem.BackColor = SystemColors.Window
            End If
        Next
        objListView.EndUpdate()
    End Sub

    ''' <summary>
    ''' Sets every row of the current list to the box's checked state. SelectCount detaches this
    ''' handler when it needs to change the box without changing the rows.
    ''' </summary>
    Private Sub SelectAllCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllCheckBox.CheckedChanged
        Select Case _SelectedTabItem
            Case "HistoryTab"
                For Each livItem As ListViewItem In HistoryList.Items
                    livItem.Checked = SelectAllCheckBox.Checked
                Next
            Case "TempTab"
                For Each livItem As ListViewItem In TempList.Items
                    livItem.Checked = SelectAllCheckBox.Checked
                Next
            Case "CookieTab"
                For Each livItem As ListViewItem In CookieList.Items
                    livItem.Checked = SelectAllCheckBox.Checked
                Next
            Case "KeywordsTab"
                For Each livItem As ListViewItem In KeywordsList.Items
                    livItem.Checked = SelectAllCheckBox.Checked
                Next
        End Select
    End Sub

    Private Sub MainTabControl_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles MainTabControl.SelectedTabChanged
        If _Reset Then
            ' _SelectedTabItem is updated before any Reset call, because Reset picks its list from
            ' this field.
            _SelectedTabItem = e.NewTab.Name
            Application.DoEvents()
            Select Case e.NewTab.Name
                Case "HistoryTab"
                    ' Lists are filled lazily and only once. A list that is already filled just
                    ' has its counts and status refreshed, while an empty list, including one
                    ' emptied by deletion, is reloaded.
                    If HistoryList.Items.Count = 0 Then
                        Reset()
                    Else
                        SelectCount(HistoryList.Items.Count, HistoryList.SelectedItems.Count, HistoryList.CheckedItems.Count)
                        ObjfrmMain.lblInfo.Text = My.Resources.R7b2adee493de4bd9b49986aca74e2e15 & HistoryList.Items.Count
                        Application.DoEvents()
                    End If
                Case "CookieTab"
                    If CookieList.Items.Count = 0 Then
                        Reset()
                    Else
                        SelectCount(CookieList.Items.Count, CookieList.SelectedItems.Count, CookieList.CheckedItems.Count)
                        ObjfrmMain.lblInfo.Text = My.Resources.Rc50fb3fe1fc14fd8a026f26da0331b4c & CookieList.Items.Count
                        Application.DoEvents()
                    End If
                Case "TempTab"
                    If TempList.Items.Count = 0 Then
                        Reset()
                    Else
                        SelectCount(TempList.Items.Count, TempList.SelectedItems.Count, TempList.CheckedItems.Count)
                        ObjfrmMain.lblInfo.Text = My.Resources.Rea2e1dc86eba4d8ebc1ad2f219977b68 & TempList.Items.Count
                        Application.DoEvents()
                    End If
                Case "KeywordsTab"
                    If KeywordsList.Items.Count = 0 Then
                        Reset()
                    Else
                        SelectCount(KeywordsList.Items.Count, KeywordsList.SelectedItems.Count, KeywordsList.CheckedItems.Count)
                        ObjfrmMain.lblInfo.Text = My.Resources.R15f9eb7441434d308c2128b81fd0d025 & KeywordsList.Items.Count
                        Application.DoEvents()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four lists and picks the list to sort by the Name of the sender,
    ''' which is read late-bound.
    ''' </summary>
    Private Sub ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles HistoryList.ColumnClick, TempList.ColumnClick, CookieList.ColumnClick, KeywordsList.ColumnClick
        Select Case sender.Name.ToString
            Case "HistoryList"
                clsListViewItemSorter.sortListView(HistoryList, e)
            Case "TempList"
                clsListViewItemSorter.sortListView(TempList, e)
            Case "CookieList"
                clsListViewItemSorter.sortListView(CookieList, e)
            Case "KeywordsList"
                clsListViewItemSorter.sortListView(KeywordsList, e)
        End Select
    End Sub

    Private Sub List_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempList.DoubleClick, HistoryList.DoubleClick, CookieList.DoubleClick, KeywordsList.DoubleClick
        ' A double-click acts like the View button. The arguments are Nothing because that handler
        ' never reads them.
        ViewButton_Click(Nothing, Nothing)
    End Sub

    Private Sub List_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempList.SelectedIndexChanged, HistoryList.SelectedIndexChanged, CookieList.SelectedIndexChanged, KeywordsList.SelectedIndexChanged
        Dim objListView As ListView = DirectCast(sender, ListView)
        ' Shares one handler across all four lists by casting the sender, so the counts always
        ' come from the list that raised the event.
        SelectCount(objListView.Items.Count, objListView.SelectedItems.Count, objListView.CheckedItems.Count)
    End Sub

    ''' <summary>
    ''' Sets the control states from the current list's total, selected and checked counts. An empty
    ''' list disables all three controls, and View is enabled only while at least one row is
    ''' selected.
    ''' </summary>
    Private Sub SelectCount(ByVal count As Integer, ByVal selected As Integer, ByVal checked As Integer)
        If count > 0 Then
            SelectAllCheckBox.Enabled = True
            If selected > 0 Then
                ViewButton.Enabled = True
            Else
                ViewButton.Enabled = False
            End If
            ' With no rows checked, unchecking the select-all box may fire its handler, but that
            ' only unchecks rows that are already unchecked.
            If checked = 0 Then
                DeleteCheckedButton.Enabled = False
                SelectAllCheckBox.Checked = False
            ElseIf checked > 0 AndAlso checked < count Then
                DeleteCheckedButton.Enabled = True
                ' The handler is detached around this change, because otherwise unchecking the box
                ' would run SelectAllCheckBox_CheckedChanged and uncheck the 2 rows the user
                ' checked.
                RemoveHandler SelectAllCheckBox.CheckedChanged, AddressOf SelectAllCheckBox_CheckedChanged
                SelectAllCheckBox.Checked = False
                AddHandler SelectAllCheckBox.CheckedChanged, AddressOf SelectAllCheckBox_CheckedChanged
            ElseIf checked = count Then
                DeleteCheckedButton.Enabled = True
                SelectAllCheckBox.Checked = True
            End If
        Else
            DeleteCheckedButton.Enabled = False
            ViewButton.Enabled = False
            SelectAllCheckBox.Enabled = False
        End If
    End Sub

End Class
End Namespace
