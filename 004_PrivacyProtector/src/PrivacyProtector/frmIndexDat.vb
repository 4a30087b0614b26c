' Finds files named index.dat under two user folders, lists each with its size in KB, and lets the
' user delete the checked ones or browse the web addresses and cookie entries found inside one.
' Loading the form only starts a timer. The first tick runs the recursive scan in
' ScanAllIndexdatFiles, which fills IndexDatListView, and then writes the count to a label on the
' shared frmMain instance. Selecting a listed file runs GetIndexDatHistoryList, a raw byte scan
' whose unique lowercased strings fill IndexEntriesView. The check, select-all and delete handlers
' all call ManageIndexDatButtonStates to keep the controls in step with the item counts.
Namespace PrivacyProtector
Public Class frmIndexDat
    ''' <summary>
    ''' Must be assigned before the first timer tick, because the tick handler and the scan write
    ''' progress text and the final count to LabelItem13 on this instance.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain

#Region "Declaration"

    ''' <summary>
    ''' LVT, ITM and objFi are scratch fields. Every ScanAllIndexdatFiles and GetFileSize call
    ''' overwrites them, so they hold nothing between calls.
    ''' </summary>
    Dim LVT As ListViewItem
    Dim ITM(1) As String
    Dim objFi As System.IO.FileInfo
#End Region

    Private Sub frmIndexDat_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Dock = DockStyle.Fill
        ' The scan starts from the timer rather than here, so Load can return and the form can
        ' appear before the slow directory walk begins.
        ScanTimer.Enabled = True

        Dim strDescription As String = ""
        W7MPCL.ShowHelpTip.SetControlToolTip(HelpToolTip, HelpPicture, Windows.Forms.Application.ProductName, strDescription, 12 * 10)
    End Sub

    Private Sub ScanTimer_Tick(sender As Object, e As EventArgs) Handles ScanTimer.Tick
        ' Disposing the timer on its first tick makes the scan run once per form instance.
        ScanTimer.Dispose()

        Dim ObjfrmLoading As New W7MPCL.frmInitializing
        ObjfrmLoading.Show(Me)
        Application.DoEvents()

        Dim IndexDatAt As String = ""

        IndexDatListView.Items.Clear()

        Try
            ' The first scan root is the parent folder of the roaming application data folder, so
            ' the walk covers its sibling folders too.
            IndexDatAt = IO.Directory.GetParent(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData).ToString()).ToString
            ScanAllIndexdatFiles(IndexDatAt, ObjfrmMain.LabelItem13, IndexDatListView)
        Catch Err As Exception
        End Try

        Try
            Dim HistoryPath As String = Environment.GetFolderPath(Environment.SpecialFolder.History).ToString
            ' The History folder is scanned separately only when its path does not already lie
            ' under the first root, so the same files are not listed twice.
            If HistoryPath.ToLower.Contains(IndexDatAt.ToLower) = False Then
                ScanAllIndexdatFiles(HistoryPath, ObjfrmMain.LabelItem13, IndexDatListView)
            End If
        Catch Err As Exception
        End Try

        ManageIndexDatButtonStates(IndexDatListView.Items.Count, IndexDatListView.CheckedItems.Count)
        ObjfrmMain.LabelItem13.Text = "Index.Dat File(s) (" & IndexDatListView.Items.Count & ")"
        ObjfrmLoading.Close()
    End Sub

    ''' <summary>
    ''' Walks dir depth first. Each subdirectory is passed back into this method, and each file
    ''' named index.dat, matched without regard to case, adds a checked row holding the full path
    ''' and its size. The outer Try means a folder that cannot be listed only skips that subtree.
    ''' The inner Try skips a single file that fails.
    ''' </summary>
    Public Sub ScanAllIndexdatFiles(ByVal dir As String, ByVal LabelItemName As DevComponents.DotNetBar.LabelItem, ByVal ListViewName As ListView)
        Try
            Dim di As New System.IO.DirectoryInfo(dir)
            Dim aryFi As System.IO.FileSystemInfo() = di.GetFileSystemInfos()

            Dim fi As System.IO.FileSystemInfo
            For Each fi In aryFi
                If TypeOf fi Is System.IO.DirectoryInfo Then
                    ScanAllIndexdatFiles(fi.FullName, LabelItemName, ListViewName)
                ElseIf TypeOf fi Is System.IO.FileInfo Then

                    Try
                        If IO.Path.GetFileName(fi.FullName).ToLower = "index.dat" Then
                            LabelItemName.Text = "Checking..." & fi.FullName
                            ' DoEvents lets the label repaint and the window stay responsive
                            ' during a long walk. It also lets other handlers run mid-scan.
                            Application.DoEvents()
                            ITM(0) = fi.FullName
                            ITM(1) = GetFileSize(fi.FullName)

                            LVT = New ListViewItem(ITM)
                            LVT.Checked = True
                            Dim LVX As ListViewItem = ListViewName.Items.Add(LVT)
                            LVT.EnsureVisible()
                            Application.DoEvents()
                        End If
                    Catch ex As Exception

                    End Try
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Length divided by 1024 gives a Double, and CLng rounds it half to even. For example, 1536
    ''' bytes gives 1.5 and then "2", 2560 bytes gives 2.5 and then "2", and 1,536,000 bytes gives
    ''' "1,500" with the thousands separator.
    ''' </summary>
    Private Function GetFileSize(ByVal FilePath As String) As String
        objFi = New IO.FileInfo(FilePath)
        Return Format(CLng(objFi.Length / 1024), "#,##0")
    End Function

    Private Sub DeleteButton_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
        If MessageBox.Show("Are you sure you want to delete selected entry from the list?", CacheCleanup.AppInfo.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Return

        Me.Cursor = Cursors.WaitCursor

        DeleteButton.Enabled = False

        Dim itmx As ListViewItem
        ' A file is first deleted directly. If that returns nonzero, it is queued for deletion at
        ' reboot instead. The row is removed only when one of the two succeeds, so files that fail
        ' both stay listed and checked.
        For Each itmx In IndexDatListView.CheckedItems
            If W7MPCL.FileOperate.ShellDirectDelete(itmx.Text, False) <> 0 Then
                If W7MPCL.RebootToDeleteFile.RebootDelete(itmx.Text) = True Then
                    itmx.Remove()
                End If
            Else
                itmx.Remove()
            End If
            Application.DoEvents()
        Next

        ManageIndexDatButtonStates(IndexDatListView.Items.Count, IndexDatListView.CheckedItems.Count)

        Me.Cursor = Cursors.Default

        MessageBox.Show("File has been deleted successfully!", CacheCleanup.AppInfo.AppInfo.Info.Title, MessageBoxButtons.OK)
    End Sub

    Private Sub OpenIndexDatButton_Click(sender As Object, e As EventArgs) Handles OpenIndexDatButton.Click
        Try
            ' The selected entry text is handed to the shell as is, so it opens in whatever
            ' program handles that address. If nothing is selected, SelectedItems(0) throws and
            ' the Catch ignores the click.
            Dim urlx As Process = Process.Start(IndexEntriesView.SelectedItems(0).Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OpenMainButton_Click(sender As Object, e As EventArgs) Handles OpenMainButton.Click

        Dim regexPath As String = ""

        Try
            Dim splitPath() As String = System.Text.RegularExpressions.Regex.Split(IndexEntriesView.SelectedItems(0).Text, "//")

            regexPath = splitPath(0) & "//" & splitPath(1).Split("/"c)(0)

            If regexPath <> "" Then
                Dim url As Process = Process.Start(regexPath)
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region "CheckBox"

    Private Sub SelectAllCheckBox_CheckedChanged(sender As Object, e As System.EventArgs) Handles SelectAllCheckBox.CheckedChanged
        If SelectAllCheckBox.Checked = True Then
            ' Comparing an Integer with Nothing compares it with zero, so the loops run only when
            ' the list has rows.
            If IndexDatListView.Items.Count <> Nothing Then
                Dim itemX As System.Windows.Forms.ListViewItem
                For Each itemX In IndexDatListView.Items
                    itemX.Checked = True
                Next
            End If
            ManageIndexDatButtonStates(IndexDatListView.Items.Count, IndexDatListView.CheckedItems.Count)
        Else
            If IndexDatListView.Items.Count <> Nothing Then
                Dim itemX As System.Windows.Forms.ListViewItem
                For Each itemX In IndexDatListView.Items
                    itemX.Checked = False
                Next
            End If
            ManageIndexDatButtonStates(IndexDatListView.Items.Count, IndexDatListView.CheckedItems.Count)
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so CheckedItems still holds the old count.
    ''' Subtracting or adding one gives the count as it will be.
    ''' </summary>
    Private Sub IndexDatListView_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles IndexDatListView.ItemCheck
        If e.CurrentValue = CheckState.Checked Then
            ManageIndexDatButtonStates(IndexDatListView.Items.Count, IndexDatListView.CheckedItems.Count - 1)
        Else
            ManageIndexDatButtonStates(IndexDatListView.Items.Count, IndexDatListView.CheckedItems.Count + 1)
        End If
    End Sub

#End Region

#Region "ListView"

    Private Sub IndexDatListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexDatListView.SelectedIndexChanged
        ' begins "wait" cursor
        Me.Cursor = Cursors.WaitCursor

        Try
            ' only list entries if there are selected items
            If IndexDatListView.SelectedItems.Count > 0 Then
                ' clears content before listing entries
                IndexEntriesView.Items.Clear()
                Dim ShortHistoryList As SortedList

                ' A path containing "cookie" is parsed for cookie records, and any other file is
                ' parsed for web addresses.
                If IndexDatListView.SelectedItems(0).Text.ToLower.Contains("cookie") Then
                    ShortHistoryList = GetIndexDatHistoryList(IndexDatListView.SelectedItems(0).Text, False)
                Else
                    ShortHistoryList = GetIndexDatHistoryList(IndexDatListView.SelectedItems(0).Text, True)
                End If

                ' SortedList keeps its keys in order, so the entries view fills alphabetically.
                For Each TempType As String In ShortHistoryList.Keys
                    ' add entries into listview in sorted order (one at a time)
                    IndexEntriesView.Items.Add(TempType)
                Next
            End If
        Catch ex As Exception
        End Try

        ' ends "wait" cursor
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reads the whole file into memory with sharing allowed, so a file held open elsewhere can
    ''' still be read. It then looks for marker byte sequences. After each marker, it collects bytes
    ''' of 127 or below until it hits one of the two stop values in the Case lines or a byte above
    ''' 127. Each collected string is lowercased and added once. Any failure returns whatever was
    ''' gathered so far.
    ''' </summary>
    Private Function GetIndexDatHistoryList(IndexDatPath As String, ByVal IsHistory As Boolean) As SortedList
        Dim ShortHistoryList As New SortedList
        Try

            Dim fStream As System.IO.Stream = New System.IO.FileStream(IndexDatPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Dim IndexDat(fStream.Length - 1) As Byte

            fStream.Read(IndexDat, 0, IndexDat.Length)
            fStream.Close()

            If IsHistory = True Then
                For ArrayCounter As Integer = 0 To IndexDat.Length - 3
                    'Look for Hex values of (http)
                    If IndexDat(ArrayCounter) = CInt(&H68) AndAlso IndexDat(ArrayCounter + 1) = CInt(&H74) AndAlso IndexDat(ArrayCounter + 2) = CInt(&H74) Then
                        If IndexDat(ArrayCounter + 3) = CInt(&H70) Then
                            Dim strApppath As String = ""

                            ' If the file ends before a stop byte, this loop finishes without
                            ' reaching the add step, so that last string is dropped.
                            For x As Integer = ArrayCounter To IndexDat.Length - 1
                                'From the current start point to the end of array
                                Dim currentHexValue As Byte = IndexDat(x)

                                ' Stop at some special characters in URL
                                Select Case currentHexValue
                                    ' These two Case branches are empty, so they leave the Select
                                    ' and fall through to the add step, just as a byte above 127
                                    ' does.
                                    Case CInt(&H25)
                                    Case CInt(&H3F)
                                    Case Else
                                        If (currentHexValue <= 127) Then
                                            strApppath += ChrW(CInt(currentHexValue))
                                            Continue For
                                        End If
                                End Select
                                ' Changing the outer counter to the stop position makes the outer
                                ' scan resume just after this string instead of rescanning its
                                ' bytes.
                                ArrayCounter = x

                                If strApppath.Length > 4 Then
                                    Dim ext As String = strApppath.ToLower()
                                    If ShortHistoryList.Contains(ext) = False Then
                                        ShortHistoryList.Add(ext, ext)
                                    End If
                                End If
                                Exit For
                            Next
                        End If
                    End If
                Next
            Else
                'Look for Hex values of Cookie
                For ArrayCounter As Integer = 0 To IndexDat.Length - 6
                    ' 0x43 0x6F 0x6F 0x6B 0x69 0x65 : - 0x3A
                    If IndexDat(ArrayCounter) = CInt(&H43) AndAlso IndexDat(ArrayCounter + 1) = CInt(&H6F) AndAlso IndexDat(ArrayCounter + 2) = CInt(&H6F) AndAlso IndexDat(ArrayCounter + 3) = CInt(&H6B) AndAlso IndexDat(ArrayCounter + 4) = CInt(&H69) AndAlso IndexDat(ArrayCounter + 5) = CInt(&H65) AndAlso IndexDat(ArrayCounter + 6) = CInt(&H3A) Then
                        Dim strApppath As String = ""

                        For x As Integer = ArrayCounter To IndexDat.Length - 1

                            'From the current start point to the end of array
                            Dim currentHexValue As Byte = IndexDat(x)

                            ' Stop at some special characters in URL
                            Select Case currentHexValue
                                Case CInt(&H25)
                                Case CInt(&H3F)
                                Case Else
                                    If (currentHexValue <= 127) Then
                                        strApppath += ChrW(CInt(currentHexValue))
                                        Continue For
                                    End If
                            End Select
                            ArrayCounter = x
                            ' "Cookie:" is seven characters, so a string must carry at least one
                            ' byte after the marker. For example, "Cookie:x" has length 8 and is
                            ' kept.
                            If strApppath.Length > 7 Then ' Skipping the "Cookie:" part
                                Dim ext As String = strApppath.ToLower()
                                If ShortHistoryList.Contains(ext) = False Then
                                    ShortHistoryList.Add(ext, ext)
                                End If
                            End If
                            Exit For
                        Next
                    End If
                Next
            End If
        Catch Err As Exception
        End Try

        Return ShortHistoryList
    End Function

    Private Sub IndexEntriesView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexEntriesView.SelectedIndexChanged
        Try
            ' only enable open buttons if the selected entry is a web address
            If IndexEntriesView.SelectedItems.Count > 0 Then
                ' The test is case sensitive. History entries were lowercased and start with
                ' "http", so they qualify. Cookie entries start with "cookie:", so they never
                ' enable the open buttons.
                If IndexEntriesView.SelectedItems(0).Text.StartsWith("http") Then
                    OpenIndexDatButton.Enabled = True
                    OpenMainButton.Enabled = True
                    Return
                End If
            End If

            OpenIndexDatButton.Enabled = False
            OpenMainButton.Enabled = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub IndexDatListView_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles IndexDatListView.ColumnClick
        ' sorts listview
        W7MPCL.clsListViewItemSorter.sortListView(IndexDatListView, e)
    End Sub
#End Region

#Region "Control"
    ''' <summary>
    ''' Zero items disables both delete and select-all. Zero checked disables delete and clears
    ''' select-all. All checked enables delete and ticks select-all. Some checked only enables
    ''' delete. Setting SelectAllCheckBox.Checked raises its CheckedChanged only when the value
    ''' actually changes, so the handler that calls back in here runs once and then stops.
    ''' </summary>
    Private Sub ManageIndexDatButtonStates(ByVal ListItemsCount As Integer, ByVal CheckedItemCount As Integer)
        If ListItemsCount = Nothing Then

            DeleteButton.Enabled = False
            SelectAllCheckBox.Enabled = False
            Return

        End If

        If CheckedItemCount = Nothing Then

            DeleteButton.Enabled = False
            SelectAllCheckBox.Checked = False

        ElseIf ListItemsCount = CheckedItemCount Then

            DeleteButton.Enabled = True
            SelectAllCheckBox.Checked = True

        ElseIf CheckedItemCount > Nothing AndAlso ListItemsCount > CheckedItemCount Then

            DeleteButton.Enabled = True

        End If

        SelectAllCheckBox.Enabled = True
    End Sub
#End Region
End Class
End Namespace
