Imports Microsoft.Win32
Imports W7MPCL

''' <summary>The W7MPCL helpers that the screens' settings and lists rest on.</summary>
Public Class HelperTests
    Private Const Key As String = "Software\vendor.example\HelperTests"

    <Fact>
    Public Sub OnOffSettings_AreDwordsOfOneOrZero_AndAnInverseOneStoresTheOpposite()
        Registry.CurrentUser.DeleteSubKeyTree(Key, False)
        Assert.False(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, Key, "Plain"))
        Assert.False(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, Key, "HideThings"))
        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, Key, "Plain", True)
        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, Key, "HideThings", True)
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey(Key).GetValue("Plain"))
        Assert.Equal(0, Registry.CurrentUser.OpenSubKey(Key).GetValue("HideThings"))
        Assert.True(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, Key, "Plain"))
        Assert.True(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, Key, "HideThings"))
        MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, Key, "Plain", False)
        Assert.False(MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, Key, "Plain"))
    End Sub

    <Fact>
    Public Sub Sorting_ComparesNumbersDatesAndText_AndReversesOnASecondClick()
        Using list As New ListView With {.View = View.Details}
            list.Columns.Add("size")
            list.Columns.Add("name")
            Dim unused As IntPtr = list.Handle
            list.Items.Add(New ListViewItem({"1,024", "beta"}))
            list.Items.Add(New ListViewItem({"96", "Alpha"}))
            list.Items.Add(New ListViewItem({"5,120", "gamma"}))
            clsListViewItemSorter.sortListView(list, New ColumnClickEventArgs(0))
            Assert.Equal({"96", "1,024", "5,120"}, list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            clsListViewItemSorter.sortListView(list, New ColumnClickEventArgs(0))
            Assert.Equal({"5,120", "1,024", "96"}, list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
            clsListViewItemSorter.sortListView(list, New ColumnClickEventArgs(1))
            Assert.Equal({"Alpha", "beta", "gamma"}, list.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
        End Using
    End Sub

    <Fact>
    Public Sub Shortcuts_GiveTheirTarget_AndAnIconOnlyWhenTheTargetExists()
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Dim link As New clsShortcut.ShellShortcut(IO.Path.Combine(folder, "a.lnk"))
        link.Path = IO.Path.Combine(folder, "a.txt")
        link.Arguments = "/n /e, " & folder
        link.Save()
        Dim read As Shortcut.ShortcutArguments = Shortcut.GetShortcutArgs(IO.Path.Combine(folder, "a.lnk"))
        Assert.Equal(link.Path, read.Path)
        Assert.Equal(link.Arguments, read.Arguments)
        Assert.Null(read.SmallIcon)
        IO.File.WriteAllText(link.Path, "")
        Assert.NotNull(Shortcut.GetShortcutArgs(IO.Path.Combine(folder, "a.lnk")).SmallIcon)
        IO.Directory.Delete(folder, True)
    End Sub
End Class
