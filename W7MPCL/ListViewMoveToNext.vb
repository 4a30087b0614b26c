Public Class ListViewMoveToNext
    ''' <summary>Removes the selected rows and selects the row that took the first one's place (or the last row).</summary>
    Public Shared Sub DeleteMoveToNext(ByVal listView As ListView)
        If listView.SelectedItems.Count = 0 Then Return
        Dim index As Integer = listView.SelectedIndices(0)
        For Each item As ListViewItem In listView.SelectedItems.Cast(Of ListViewItem)().ToList()
            item.Remove()
        Next
        If listView.Items.Count = 0 Then Return
        Dim nextItem As ListViewItem = listView.Items(Math.Min(index, listView.Items.Count - 1))
        nextItem.Selected = True
        nextItem.Focused = True
        nextItem.EnsureVisible()
    End Sub
End Class
