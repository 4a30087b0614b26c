Imports System.Globalization

''' <summary>
''' Sorts a list view by a clicked column; clicking the same column again reverses the order.
''' Numbers (such as sizes with thousands separators) compare as numbers, dates as dates, and
''' everything else as text, ignoring case.
''' </summary>
Public Class clsListViewItemSorter
    Implements IComparer

    Private ReadOnly column As Integer
    Private ReadOnly order As SortOrder

    Private Sub New(ByVal column As Integer, ByVal order As SortOrder)
        Me.column = column
        Me.order = order
    End Sub

    ''' <summary>
    ''' Meant as the ColumnClick handler; the sort direction comes from the sorter that the previous
    ''' click left on the list view.
    ''' </summary>
    Public Shared Sub sortListView(ByVal listView As ListView, ByVal e As ColumnClickEventArgs)
        Dim previous As clsListViewItemSorter = TryCast(listView.ListViewItemSorter, clsListViewItemSorter)
        Dim order As SortOrder = SortOrder.Ascending
        ' Only a repeat click on the column last sorted ascending turns it descending, and a third
        ' click sorts it ascending again; a new column always starts ascending.
        If previous IsNot Nothing AndAlso previous.column = e.Column AndAlso previous.order = SortOrder.Ascending Then order = SortOrder.Descending
        listView.ListViewItemSorter = New clsListViewItemSorter(e.Column, order)
        listView.Sort()
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As String = TextOf(DirectCast(x, ListViewItem))
        Dim b As String = TextOf(DirectCast(y, ListViewItem))
        Dim result As Integer
        Dim numberA, numberB As Double
        Dim dateA, dateB As Date
        ' Both texts must parse for a typed comparison: under an English culture "1,200" and "950"
        ' compare as 1200 and 950, so 950 comes first, whereas as text "1,200" would come first.
        If Double.TryParse(a, NumberStyles.Number, CultureInfo.CurrentCulture, numberA) AndAlso Double.TryParse(b, NumberStyles.Number, CultureInfo.CurrentCulture, numberB) Then
            result = numberA.CompareTo(numberB)
        ElseIf Date.TryParse(a, dateA) AndAlso Date.TryParse(b, dateB) Then
            result = dateA.CompareTo(dateB)
        Else
            result = String.Compare(a, b, StringComparison.CurrentCultureIgnoreCase)
        End If
        Return If(order = SortOrder.Descending, -result, result)
    End Function

    Private Function TextOf(ByVal item As ListViewItem) As String
        ' Items with fewer subitems than the column compare as empty text, which sorts before any
        ' other text.
        If column < item.SubItems.Count Then Return item.SubItems(column).Text
        Return ""
    End Function
End Class
