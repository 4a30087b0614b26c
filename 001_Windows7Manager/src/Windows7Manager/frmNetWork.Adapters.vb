' Lists the results of two WMI queries in one ListView and acts on the selected row. Each row
' records its query by its second column, its Tag and its image index. UpdateItemStates enables
' two toolbar buttons only for rows from the second query. One of those buttons starts a process
' on the folder above the row's third column. The other finds the WMI instance whose matching
' property equals that column, invokes a method on it and maps the returned code to text. Further
' handlers save settings and, after a confirmation, reset them to defaults.
Imports System.Management
Imports System.IO
Imports W7MPCL.ListViewMoveToNext
Imports W7MPCL.clsListViewItemSorter


Namespace Windows7Manager
Partial Public Class frmNetWork
    Inherits System.Windows.Forms.Form

    Private Sub PopulateAdapterList()
        ' The four-slot array is refilled for each row before a new ListViewItem is built from it.
        Dim arrItems(3) As String
        Dim lvwItem As ListViewItem
        Dim mos As New ManagementObjectSearcher(ConsoleHost.StringPool.ReadString(78469))
        Using results As ManagementObjectCollection = mos.Get()
        For Each objMgt As Object In results
            ' Columns 0, 2 and 3 come from WMI properties, and a property that is Nothing makes
            ' ToString throw. Column 1 and the Tag hold a fixed label for this query, and
            ' UpdateItemStates compares against that Tag.
            arrItems(0) = objMgt(ConsoleHost.StringPool.ReadString(76409)).ToString
            arrItems(1) = ConsoleHost.StringPool.ReadString(37249)
            arrItems(2) = objMgt(ConsoleHost.StringPool.ReadString(3246)).ToString
            arrItems(3) = objMgt(ConsoleHost.StringPool.ReadString(1435)).ToString
            lvwItem = New ListViewItem(arrItems)
            ' Image 0 marks rows from the first query and image 1 marks rows from the second.
            lvwItem.ImageIndex = 0
            lvwItem.Tag = ConsoleHost.StringPool.ReadString(37249)
            NetworkList.Items.Add(lvwItem)
        Next
        End Using
        mos.Dispose()
        mos = New ManagementObjectSearcher(ConsoleHost.StringPool.ReadString(78552))
        Using results As ManagementObjectCollection = mos.Get()
        For Each objMgt As Object In results
            arrItems(0) = objMgt(ConsoleHost.StringPool.ReadString(76409)).ToString
            arrItems(1) = ConsoleHost.StringPool.ReadString(78629)
            arrItems(2) = objMgt(ConsoleHost.StringPool.ReadString(3246)).ToString
            arrItems(3) = objMgt(ConsoleHost.StringPool.ReadString(1435)).ToString
            lvwItem = New ListViewItem(arrItems)
            lvwItem.ImageIndex = 1
            lvwItem.Tag = ConsoleHost.StringPool.ReadString(78629)
            NetworkList.Items.Add(lvwItem)
        Next
        End Using
        mos.Dispose()

        ' After a reload nothing is selected, so this call disables both buttons.
        UpdateItemStates(Nothing, Nothing)

    End Sub



    Private Sub OnRefreshClick(ByVal sender As System.Object, _
                         ByVal e As System.EventArgs) _
                         Handles ReloadButtonItem.Click
        ' The list is cleared first so reloading does not append duplicate rows.
        NetworkList.Items.Clear()
        PopulateAdapterList()
    End Sub


    Private Sub OnOpenFolderClick(ByVal sender As System.Object, _
                       ByVal e As System.EventArgs) _
                       Handles DisconnectButtonItem.Click
        Try

            ' With no selection, SelectedItems(0) throws and the empty Catch ignores it.
            Dim devicePath As String = NetworkList.SelectedItems(0).SubItems(2).Text
            ' A three-character path such as "D:\" is a root, and Directory.GetParent returns
            ' Nothing for it. Such paths take the second branch. "D:\Data\x" gives the parent
            ' "D:\Data".
            If devicePath.Length <> 3 Then
                Process.Start(ConsoleHost.StringPool.ReadString(3948), Directory.GetParent(devicePath).ToString)
            Else
                Process.Start(ConsoleHost.StringPool.ReadString(3948), ConsoleHost.StringPool.ReadString(78638))
            End If

        Catch
        End Try
    End Sub

    Private Sub OnRemoveClick(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs) _
                        Handles RefreshButtonItem.Click
        Dim cimhwc As ManagementClass = New ManagementClass(ConsoleHost.StringPool.ReadString(78737))
        Dim shutdown As ManagementBaseObject
        Try
            ' Comparison is case-insensitive because both sides are uppercased.
            Dim selectedPath As String = NetworkList.SelectedItems(0).SubItems(2).Text.ToUpper
            For Each device As Object In cimhwc.GetInstances
                If device(ConsoleHost.StringPool.ReadString(3246)).ToString.ToUpper = selectedPath Then
                    ' CallByName invokes the method late-bound on each matching instance. The code
                    ' is read as Int16 from the returned object and turned into text.
                    shutdown = CallByName(device, ConsoleHost.StringPool.ReadString(78760), CallType.Method, ConsoleHost.StringPool.ReadString(2929), Nothing, Nothing)
                    Dim statusText As String = GetStatusText(Convert.ToInt16(shutdown.Properties(ConsoleHost.StringPool.ReadString(78785)).Value))
                    ' Only the code-0 text removes the row through DeleteMoveToNext. Any other
                    ' text, including the empty one, is shown to the user.
                    If statusText = ConsoleHost.StringPool.ReadString(78808) Then
                        DeleteMoveToNext(NetworkList)
                    Else
                        MessageBox.Show(statusText)
                    End If
                End If
            Next
        Catch ex As Exception
            ' This also reports the error raised when no row is selected.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Codes without a case, such as 1 or 5, return an empty string.
    ''' </summary>
    Private Function GetStatusText(ByVal statusCode As Integer) As String
        Select Case statusCode
            Case 0
                Return ConsoleHost.StringPool.ReadString(78808)
            Case 2
                Return ConsoleHost.StringPool.ReadString(78823)
            Case 8
                Return ConsoleHost.StringPool.ReadString(78850)
            Case 9
                Return ConsoleHost.StringPool.ReadString(78881)
            Case 10
                Return ConsoleHost.StringPool.ReadString(78906)
            Case 21
                Return ConsoleHost.StringPool.ReadString(78933)
            Case 22
                Return ConsoleHost.StringPool.ReadString(78968)
            Case 23
                Return ConsoleHost.StringPool.ReadString(78999)
            Case 24
                Return ConsoleHost.StringPool.ReadString(79030)
            Case 25
                Return ConsoleHost.StringPool.ReadString(79085)
            Case Else
                Return ""
        End Select
    End Function

    Private Sub UpdateItemStates(ByVal sender As System.Object, _
                     ByVal e As System.EventArgs) _
                     Handles NetworkList.SelectedIndexChanged
        ' Every row added here has a Tag, so ToString on it succeeds. Only rows tagged with the
        ' second query's label enable the buttons.
        If NetworkList.SelectedItems.Count > 0 AndAlso NetworkList.SelectedItems(0).Tag.ToString = ConsoleHost.StringPool.ReadString(78629) Then
            RefreshButtonItem.Enabled = True
            DisconnectButtonItem.Enabled = True
        Else
            RefreshButtonItem.Enabled = False
            DisconnectButtonItem.Enabled = False
        End If

    End Sub

    Private Sub OnColumnClick(ByVal sender As System.Object, _
                       ByVal e As System.Windows.Forms.ColumnClickEventArgs) _
                       Handles NetworkList.ColumnClick
        ' Sorting is delegated to sortListView, which receives the clicked column.
        sortListView(NetworkList, e)

    End Sub


    Private Sub OnFormLoad2(ByVal sender As System.Object, _
                         ByVal e As System.EventArgs)
        ' A wait cursor covers the three save calls and is restored before loadred runs.
        Me.Cursor = Cursors.WaitCursor

        SaveSettingsFromControls()
        SaveAdvancedOptions()
        SaveViewOptions()

        Me.Cursor = Cursors.Default

        ConsoleHost.HelpProvider.loadred()
    End Sub

    Private Sub OnResetConfirmClick(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs)
        Dim answer As DialogResult _
               = MessageBox.Show(ConsoleHost.StringPool.ReadString(46602), ConsoleHost.AppInfoHolder.AppInfo.Info.Title, _
                                 MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Anything other than No continues to the reset.
        If answer = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Defaults are restored first, then OnFormLoad2 saves those restored values and restores
        ' the cursor.
        ResetDefaults()
        ResetAdvancedDefaults()
        ClearViewCheckboxes()
        OnFormLoad2(Nothing, Nothing)
    End Sub


    Private Sub OnExitClick(ByVal sender As System.Object, _
                        ByVal e As System.EventArgs)
        Me.Close()
    End Sub

End Class
End Namespace
