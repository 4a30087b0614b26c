Imports System.IO
Imports System.Text
Imports Microsoft.Win32
Imports PrivacyProtector

''' <summary>The PrivacyProtector program (004_PrivacyProtector, started by 003_My's MyApplication).</summary>
Public Class PrivacyProtectorTests
    Implements IDisposable

    ''' <summary>
    ''' This is the registry key that holds typed addresses. The typed-address test rewrites it
    ''' under CurrentUser.
    ''' </summary>
    Private Const TypedUrlsKey As String = "Software\Microsoft\Internet Explorer\TypedURLs"
    ''' <summary>
    ''' A new instance is made for each test, so each test gets a fresh main window, shown in the
    ''' constructor after the trial is reset.
    ''' </summary>
    Private ReadOnly main As New frmMain

    Public Sub New()
        Licence.StartFreshTrial()
        main.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        main.Dispose()
        ' The trial is reset again after disposing, which undoes the old FirstRun date the
        ' expired-trial test writes.
        Licence.StartFreshTrial()
    End Sub

    Private Function Panel(Of T As Form)(ByVal page As TabPage) As T
        ' Each tab page hosts exactly one child form of the given type; Single throws on none or
        ' on several.
        Return page.Controls.OfType(Of T)().Single()
    End Function

    <Fact>
    Public Sub Start_OpensTheMainWindow_WithOnePagePerPanel()
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "PrivacyProtector.exe")
        Using program As Process = Programs.Start(exe, "")
            ' The program started on its own must still be running after 5 seconds, and it is then
            ' killed.
            Assert.False(program.WaitForExit(5000), "the window stays open")
            program.Kill()
        End Using
        ' Each panel's shared ObjfrmMain must point to the frmMain this test created, and the
        ' history panel must be visible.
        Assert.Same(main, frmHistory.ObjfrmMain)
        Assert.Same(main, frmIndexDat.ObjfrmMain)
        Assert.Same(main, frmRecentDoc.ObjfrmMain)
        Assert.Same(main, frmTypedURLs.ObjfrmMain)
        Assert.True(Panel(Of frmHistory)(main.HistoryPage).Visible)
        Assert.NotNull(Panel(Of frmIndexDat)(main.IndexDatPage))
        Assert.NotNull(Panel(Of frmRecentDoc)(main.RecentDocPage))
        Assert.NotNull(Panel(Of frmTypedURLs)(main.TypedURLsPage))
    End Sub

    <Fact>
    Public Sub Start_EndsAfterItsMessage_WhenTheTrialHasExpired()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(Licence.Key)
            ' A FirstRun date 20 days back, written as yyyy-MM-dd, makes the trial expired.
            key.SetValue("FirstRun", Date.Today.AddDays(-20).ToString("yyyy-MM-dd"))
        End Using
        ' The test's own window is hidden and messages are pumped before the program starts.
        main.Hide()
        Pump()
        Using program As Process = Programs.Start(Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "PrivacyProtector.exe"), "")
            Assert.False(program.WaitForExit(5000), "the message waits for its answer")
            ' OK, pressed on the only window of that name that shows: the program's message.
            Process.Start("xdotool", "search --onlyvisible --name ""Privacy Protector"" key --window %1 Return").WaitForExit()
            ' The program gets ten seconds to end after Return is sent. If it is still running, it
            ' is killed before the assertion so it does not outlive the test.
            Dim ended As Boolean = program.WaitForExit(10000)
            If Not ended Then program.Kill()
            Assert.True(ended, "the program ends after its message")
        End Using
    End Sub

    <Fact>
    Public Sub TypedUrls_AreListed_Found_Sorted_AndTheCheckedOnesDeleted()
        ' Any earlier values are removed first, so the three values set next are the only ones
        ' listed.
        Registry.CurrentUser.DeleteSubKeyTree(TypedUrlsKey, False)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(TypedUrlsKey)
            key.SetValue("url1", "http://www.example.com/")
            key.SetValue("url2", "http://news.example.org/")
            key.SetValue("url3", "http://www.other.net/")
        End Using
        main.Pages.SelectedTab = main.TypedURLsPage
        Dim urls As frmTypedURLs = Panel(Of frmTypedURLs)(main.TypedURLsPage)
        ' The list fills while messages are processed after the tab is selected, so the test pumps
        ' until all three rows are there.
        PumpUntil(Function() urls.UrlListView.Items.Count = 3)
        ' Every row starts checked, with Select All checked and Delete enabled.
        Assert.Equal(3, urls.UrlListView.CheckedItems.Count)
        Assert.True(urls.DeleteButton.Enabled AndAlso urls.SelectAllCheckBox.Checked)

        ' The search ignores case: "EXAMPLE" marks url1 and url2 with the HotTrack colour but not
        ' url3.
        urls.FindTextBox.Text = "EXAMPLE"
        Assert.Equal({"url1", "url2"}, urls.UrlListView.Items.Cast(Of ListViewItem)().Where(Function(i) i.BackColor = SystemColors.HotTrack).Select(Function(i) i.Text).OrderBy(Function(t) t))

        urls.SelectAllCheckBox.Checked = False
        Assert.Empty(urls.UrlListView.CheckedItems)
        Assert.False(urls.DeleteButton.Enabled)

        ' Column 1 holds the address. Compared as text, the first click orders url2, url1, url3,
        ' and the second click reverses it to url3, url1, url2.
        CallPrivate(urls, "LVTypedURLs_ColumnClick", urls.UrlListView, New ColumnClickEventArgs(1))
        Assert.Equal({"url2", "url1", "url3"}, urls.UrlListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
        CallPrivate(urls, "LVTypedURLs_ColumnClick", urls.UrlListView, New ColumnClickEventArgs(1))
        Assert.Equal({"url3", "url1", "url2"}, urls.UrlListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))

        ' After the reversed sort, row 1 is url1; checking it enables Delete, and deleting it
        ' leaves url2 and url3.
        urls.UrlListView.Items(1).Checked = True
        Assert.True(urls.DeleteButton.Enabled)
        ' Yes is pressed on the confirmation. Exactly one message may appear, and it must contain
        ' strRemoveYesNo; afterwards the registry and the list hold two entries and the main label
        ' reads strAllClean.
        Dim asked As List(Of String) = Answering(Sub() urls.DeleteButton.PerformClick(), Press("Yes"))
        Assert.Contains(strRemoveYesNo, Assert.Single(asked))
        Assert.Equal({"url2", "url3"}, Registry.CurrentUser.OpenSubKey(TypedUrlsKey).GetValueNames().OrderBy(Function(n) n))
        Assert.Equal(2, urls.UrlListView.Items.Count)
        Assert.Equal(strAllClean, main.lblTypedURLs.Text)
    End Sub

    <Fact>
    Public Sub IndexDat_FilesAreFound_TheirEntriesRead_AndTheCheckedOnesDeleted()
        Dim home As String = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        ' The test writes three index.dat files under the home folder, one with an upper-case
        ' name, which the scan must find (count 3). Each file holds records separated by byte 255.
        Dim cache As String = Path.Combine(home, "Cache", "Content.IE5", "index.dat")
        Dim history As String = Path.Combine(home, ".config", "History", "History.IE5", "INDEX.DAT")
        Dim cookies As String = Path.Combine(home, ".config", "Cookies", "index.dat")
        For Each file As String In {cache, history, cookies}
            Directory.CreateDirectory(Path.GetDirectoryName(file))
        Next
        ' The cache yields one entry: the two records that differ in letter case and in a '?' or
        ' '%' tail become a single lower-case address, and the bare "http" record gives nothing.
        File.WriteAllBytes(cache, Bytes(ChrW(255) & "http://www.Example.com/page?q=1" & ChrW(255) & "http://www.example.com/page%20x" & ChrW(255) & "http" & ChrW(255)))
        ' For the history record, only the address after '@' is kept.
        File.WriteAllBytes(history, Bytes(ChrW(255) & "Visited: user@http://www.example.org/news" & ChrW(255)))
        ' The cookie record is listed lower-cased from "Cookie:", and the empty "Cookie:" record
        ' is dropped.
        File.WriteAllBytes(cookies, Bytes(ChrW(255) & "Cookie:user@shop.example/" & ChrW(255) & "Cookie:" & ChrW(255)))

        main.Pages.SelectedTab = main.IndexDatPage
        Dim indexDat As frmIndexDat = Panel(Of frmIndexDat)(main.IndexDatPage)
        ' The If guards a label text that is still Nothing; the scan has finished once the label
        ' starts with "Index.Dat File(s)".
        PumpUntil(Function() If(main.LabelItem13.Text, "").StartsWith("Index.Dat File(s)"))
        Assert.Equal("Index.Dat File(s) (3)", main.LabelItem13.Text)
        Dim files As List(Of ListViewItem) = indexDat.IndexDatListView.Items.Cast(Of ListViewItem)().ToList()
        ' Both sides are sorted, since the list order is not what is tested.
        Assert.Equal({cache, history, cookies}.OrderBy(Function(f) f), files.Select(Function(i) i.Text).OrderBy(Function(f) f))
        Assert.True(files.All(Function(i) i.Checked))

        ' Each kind of file is read by its own scan: cache and history for addresses, cookies for Cookie: entries.
        Dim entries As Func(Of String, IEnumerable(Of String)) = Function(file)
                                                                     ' Selecting one file row, and unselecting the rest,
                                                                     ' fills the entries view for that file, and the
                                                                     ' lambda returns what is then shown.
                                                                     files.ForEach(Sub(i) i.Selected = i.Text = file)
                                                                     Return indexDat.IndexEntriesView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToList()
                                                                 End Function
        Assert.Equal({"http://www.example.org/news"}, entries(history))
        Assert.Equal({"http://www.example.com/page"}, entries(cache))
        indexDat.IndexEntriesView.Items(0).Selected = True
        ' A selected address entry enables both open buttons; the selected cookie entry checked
        ' below disables them.
        Assert.True(indexDat.OpenIndexDatButton.Enabled AndAlso indexDat.OpenMainButton.Enabled)
        Assert.Equal({"cookie:user@shop.example/"}, entries(cookies))
        indexDat.IndexEntriesView.Items(0).Selected = True
        Assert.False(indexDat.OpenIndexDatButton.Enabled OrElse indexDat.OpenMainButton.Enabled)

        indexDat.SelectAllCheckBox.Checked = False
        Assert.False(indexDat.DeleteButton.Enabled)
        Dim cacheItem As ListViewItem = files.Single(Function(i) i.Text = cache)
        cacheItem.Checked = True
        ' Any message that asks a question, shown by a '?' or a Yes button, is answered Yes, and
        ' any other is answered OK. Exactly two messages must appear.
        Dim shown As List(Of String) = Answering(Sub() indexDat.DeleteButton.PerformClick(), Sub(f) Press(If(f.Text.Contains("?") OrElse AllControls(f).Any(Function(c) c.Text = "Yes"), "Yes", "OK"))(f))
        Assert.Equal(2, shown.Count)
        ' Only the checked cache file is deleted and dropped from the list. History and cookies
        ' stay, and the test removes them itself.
        Assert.False(File.Exists(cache))
        Assert.True(File.Exists(history))
        Assert.Equal({history, cookies}.OrderBy(Function(f) f), indexDat.IndexDatListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).OrderBy(Function(f) f))
        File.Delete(history)
        File.Delete(cookies)
    End Sub

    <Fact>
    Public Sub RecentDocuments_Shortcuts_AreFound_Selected_Sorted_AndDeleted()
        ' Mono has no Recent folder (its path is ""), so the scan can't run here; the rows are put in
        ' as the scan puts them, from shortcuts read the way it reads them.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Dim target As String = Path.Combine(folder, "notes.txt")
        ' Only notes.txt is created, so the "notes" shortcut points at an existing file and "gone"
        ' at a missing one.
        File.WriteAllText(target, "notes")
        Dim links As New List(Of String)
        For Each name As String In {"notes", "gone"}
            Dim link As New clsShortcut.ShellShortcut(Path.Combine(folder, name & ".lnk"))
            link.Path = Path.Combine(folder, name & ".txt")
            link.Save()
            links.Add(Path.Combine(folder, name & ".lnk"))
        Next
        Dim recent As frmRecentDoc = Panel(Of frmRecentDoc)(main.RecentDocPage)
        ' Reading Handle creates the list view's window before rows are added.
        Assert.NotEqual(IntPtr.Zero, recent.RecentDocList.Handle)
        For Each link As String In links
            Dim args As W7MPCL.Shortcut.ShortcutArguments = W7MPCL.Shortcut.GetShortcutArgs(link)
            Dim row As New ListViewItem({Path.GetFileNameWithoutExtension(link), args.Path, "", If(args.SmallIcon Is Nothing, "False", "True")})
            ' Each row holds the name, the target, an empty column and whether an icon was found.
            ' Rows with no icon start checked.
            row.Checked = args.SmallIcon Is Nothing
            recent.RecentDocList.Items.Add(row)
        Next

        recent.FindTextBox.Text = "NOT"
        ' "NOT" matches "notes" regardless of case, which colours row 0, but does not match
        ' "gone".
        Assert.Equal(SystemColors.HotTrack, recent.RecentDocList.Items(0).BackColor)
        Assert.Equal(SystemColors.Window, recent.RecentDocList.Items(1).BackColor)

        ' Clicking column 0 sorts by name, putting gone before notes.
        CallPrivate(recent, "livRecentDoc_ColumnClick", recent.RecentDocList, New ColumnClickEventArgs(0))
        Assert.Equal({"gone", "notes"}, recent.RecentDocList.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))

        recent.RecentDocList.Items(1).Selected = True
        Assert.True(recent.ExecuteButton.Enabled AndAlso recent.GoToFolderButton.Enabled)

        recent.SelectAllCheck.Checked = True
        Assert.Equal(2, recent.RecentDocList.CheckedItems.Count)
        ' The delete handler is called directly. Answering Yes removes both checked rows and
        ' leaves a single space in lblFileFolder.
        Answering(Sub() CallPrivate(recent, "btnDelete_Click", Nothing, EventArgs.Empty), Press("Yes"))
        Assert.Empty(recent.RecentDocList.Items)
        Assert.Equal(" ", main.lblFileFolder.Text)
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub History_TabsLoadThroughTheCache_FindSelectAndSortTheirRows()
        Dim history As frmHistory = Panel(Of frmHistory)(main.HistoryPage)
        ' The test waits until the form's private _Reset flag becomes True before checking the
        ' first load.
        PumpUntil(Function() CBool(GetField(history, "_Reset")))
        ' WinINet is the Windows host: here the cache can't be read, so every tab loads empty.
        Assert.Empty(history.HistoryList.Items)
        ' lblInfo shows a resource text followed by the row count, which is 0 for each tab here.
        Assert.Equal(HiddenText("R7b2adee493de4bd9b49986aca74e2e15") & "0", main.lblInfo.Text)
        history.MainTabControl.SelectedTab = history.KeywordsTab
        ' Switching to the Keywords tab changes the label's text and shows the keywords panel in
        ' place of the history panel.
        Assert.Equal(HiddenText("R15f9eb7441434d308c2128b81fd0d025") & "0", main.lblInfo.Text)
        Assert.True(history.KeywordsPanel.Visible)
        Assert.False(history.HistoryPanel.Visible)

        history.MainTabControl.SelectedTab = history.HistoryTab
        ' The rows are added directly, each holding an address, a date and a visit count.
        history.HistoryList.Items.Add(New ListViewItem({"http://www.example.com/", "2026-12-01 10:00:00", "12"}))
        history.HistoryList.Items.Add(New ListViewItem({"http://www.other.net/", "2026-11-30 10:00:00", "3"}))
        history.FindTextBox.Text = "other"
        ' "other" marks only the second row.
        Assert.Equal(SystemColors.HotTrack, history.HistoryList.Items(1).BackColor)
        Assert.Equal(SystemColors.Window, history.HistoryList.Items(0).BackColor)
        history.SelectAllCheckBox.Checked = True
        Assert.Equal(2, history.HistoryList.CheckedItems.Count)
        ' Unticking one entry clears Select All and keeps the other entry ticked.
        history.HistoryList.Items(0).Checked = False
        history.HistoryList.Items(1).Selected = True
        Assert.False(history.SelectAllCheckBox.Checked)
        Assert.Equal(1, history.HistoryList.CheckedItems.Count)
        ' Column 2 sorts the counts as numbers, so 3 comes before 12; a text sort would put "12"
        ' first. Column 1 then puts the earlier date first.
        CallPrivate(history, "ColumnClick", history.HistoryList, New ColumnClickEventArgs(2))
        Assert.Equal({"3", "12"}, history.HistoryList.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text))
        CallPrivate(history, "ColumnClick", history.HistoryList, New ColumnClickEventArgs(1))
        Assert.Equal("2026-11-30 10:00:00", history.HistoryList.Items(0).SubItems(1).Text)
    End Sub

    ''' <summary>A text of the program's own resources (My.Resources).</summary>
    Private Shared Function HiddenText(ByVal name As String) As String
        ' The text is looked up by name in the "Resources" set embedded in the program's assembly.
        Return New Resources.ResourceManager("Resources", GetType(frmMain).Assembly).GetString(name)
    End Function

    Private Shared Function Bytes(ByVal text As String) As Byte()
        ' Each character becomes one byte holding its code, so ChrW(255) gives 0xFF; a character
        ' above 255 makes CByte throw an overflow.
        Return text.Select(Function(c) CByte(AscW(c))).ToArray()
    End Function
End Class
