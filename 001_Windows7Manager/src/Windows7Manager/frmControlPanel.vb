' Shows Control Panel items in a list view and lets the user run, hide or unhide, delete and add
' them, with the work done by one shared CLS_ControlPanel instance. The list's selection decides
' which action buttons are enabled. It also sets btnHide's caption and Tag, and the hide handler
' reads that Tag later. A red row background changes both the hide direction and the flag passed
' when running an item. Each change that succeeds calls the refresh handler, which reloads the
' list and disables the per-item buttons until a new row is selected.
Namespace Windows7Manager
Public Class frmControlPanel
    ''' <summary>
    ''' Created with the form and used by every handler, so they all work on the same manager.
    ''' </summary>
    Dim CPLMgr As CLS_ControlPanel = New CLS_ControlPanel

    Private Sub frmControlPanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The checkbox starts from the stored setting; when it is set, the list and the buttons
        ' below are disabled.
        chkNoControlPanel.Checked = CPLMgr.HideControlPanel
        If chkNoControlPanel.Checked = True Then livControlPanel.Enabled = False : btnExecute.Enabled = False : btnHide.Enabled = False : btnDelete.Enabled = False : btnRefresh.Enabled = False
        ' Called directly with Nothing arguments, which it never reads, to load the list on
        ' startup.
        RefreshBtnHide_Click(Nothing, Nothing)
    End Sub

    Private Sub chkNoControlPanel_Click(sender As Object, e As EventArgs) Handles chkNoControlPanel.Click
        ' When unchecked, the list, refresh and add buttons are enabled again, but the per-item
        ' buttons only if a row is still selected.
        If chkNoControlPanel.Checked = True Then livControlPanel.Enabled = False : btnRefresh.Enabled = False : btnAddItem.Enabled = False : btnExecute.Enabled = False : btnHide.Enabled = False : btnDelete.Enabled = False Else livControlPanel.Enabled = True : btnRefresh.Enabled = True : btnAddItem.Enabled = True : If livControlPanel.SelectedItems.Count > 0 Then btnExecute.Enabled = True : btnHide.Enabled = True : btnDelete.Enabled = True Else btnExecute.Enabled = False : btnHide.Enabled = False : btnDelete.Enabled = False
        CPLMgr.HideControlPanel = chkNoControlPanel.Checked
        MessageBox.Show(A.lng(10909), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub RefreshBtnHide_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Clearing first means the list holds only what InitlivControlPanelItems adds, and any
        ' selection is lost, which is why the per-item buttons are disabled.
        livControlPanel.Items.Clear()
        CPLMgr.InitlivControlPanelItems(livControlPanel, ilCP)
        btnExecute.Enabled = False : btnHide.Enabled = False : btnDelete.Enabled = False
    End Sub

    Private Sub btnExecute_Click(sender As Object, e As EventArgs) Handles btnExecute.Click
        If livControlPanel.SelectedItems.Count > 0 Then
            Dim nopause As Boolean = False
            ' Red rows pass nopause as True; columns 4 and 8 of the row are the other two
            ' arguments.
            If livControlPanel.SelectedItems(0).BackColor = Color.Red Then nopause = True
            CPLMgr.ExecuteCplItem(livControlPanel.SelectedItems(0).SubItems(4).Text, livControlPanel.SelectedItems(0).SubItems(8).Text, nopause)
        End If
    End Sub

    Private Sub btnHide_Click(sender As Object, e As EventArgs) Handles btnHide.Click
        If livControlPanel.SelectedItems.Count > 0 Then
            Dim result As Boolean
            ' The Tag holds A.lng(10833) for non-red rows, so these call HideCplItem with True and
            ' red rows call it with False.
            If btnHide.Tag = A.lng(10833) Then result = CPLMgr.HideCplItem(livControlPanel.SelectedItems(0).SubItems(1).Text, True) Else result = CPLMgr.HideCplItem(livControlPanel.SelectedItems(0).SubItems(1).Text, False)
            If result = True Then
                ' Drops the caption's last character, then adds the message text, so the message
                ' starts with the action's name.
                MessageBox.Show(btnHide.Text.Remove((btnHide.Text.Length) - 1, 1) & A.lng(10988), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                RefreshBtnHide_Click(Nothing, Nothing)
            Else
                MessageBox.Show(btnHide.Text.Remove((btnHide.Text.Length) - 1, 1) & A.lng(11023), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub livControlPanel_DoubleClick(sender As Object, e As EventArgs) Handles livControlPanel.DoubleClick
        ' Double-click reuses the execute handler, whose own count check covers a click with no
        ' row selected.
        btnExecute_Click(Nothing, Nothing)
    End Sub

    Private Sub livControlPanel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles livControlPanel.SelectedIndexChanged
        If livControlPanel.SelectedItems.Count > 0 Then
            btnExecute.Enabled = True
            btnHide.Enabled = True
            btnDelete.Enabled = True
            ' The Tag is set to the same text as the caption so btnHide_Click can tell which
            ' action the button currently stands for.
            If livControlPanel.SelectedItems(0).BackColor = Color.Red Then
                btnHide.Text = A.lng(11114)
                btnHide.Tag = A.lng(11114)
            Else
                btnHide.Text = A.lng(10833)
                btnHide.Tag = A.lng(10833)
            End If
        Else
            btnExecute.Enabled = False : btnHide.Enabled = False : btnDelete.Enabled = False
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        ' Reads SelectedItems(0) without checking the count, relying on btnDelete being enabled
        ' only while a row is selected.
        If MessageBox.Show(A.lng(11127) & livControlPanel.SelectedItems(0).Text & A.lng(11174), My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Column 1 is the same key the hide handler passes.
            If CPLMgr.UserDefinedRemove(livControlPanel.SelectedItems(0).SubItems(1).Text) Then
                RefreshBtnHide_Click(Nothing, Nothing)
            Else
                MessageBox.Show(A.lng(11177), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub btnAddItem_MouseClick(sender As Object, e As MouseEventArgs) Handles btnAddItem.MouseClick
        If e.Button = MouseButtons.Left Then
            ' A point at (0, button height) opens the menu just below the button's lower-left
            ' corner.
            Dim point As New Point(0, DirectCast(sender, Button).Height)
            CMSAddItem.Show(DirectCast(sender, Button), point)
        End If
    End Sub

    Private Sub TSMIAdvancedUserAccounts_Click(sender As Object, e As EventArgs) Handles TSMIAdvancedUserAccounts.Click
        ' On success the list is refreshed so the added entry shows; on failure only a message is
        ' shown.
        If CPLMgr.AddAdvancedUserAccounts Then
            MessageBox.Show(A.lng(11222), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            RefreshBtnHide_Click(Nothing, Nothing)
        Else
            Dim dres As DialogResult = MessageBox.Show(A.lng(11261), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub TSMILocalGroupPolicyEditor_Click(sender As Object, e As EventArgs) Handles TSMILocalGroupPolicyEditor.Click
        If CPLMgr.AddLocalGroupPolicyEditor Then
            Dim dres As DialogResult = MessageBox.Show(A.lng(11222), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            RefreshBtnHide_Click(Nothing, Nothing)
        Else
            MessageBox.Show(A.lng(11261), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub TMSIRegEditor_Click(sender As Object, e As EventArgs) Handles TMSIRegEditor.Click
        If CPLMgr.AddRegEditor Then
            MessageBox.Show(A.lng(11222), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            RefreshBtnHide_Click(Nothing, Nothing)
        Else
            MessageBox.Show(A.lng(11261), My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
End Namespace
