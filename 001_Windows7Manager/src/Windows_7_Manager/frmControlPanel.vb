' Shows Control Panel items in a list view and lets the user run, hide, unhide or delete the
' selected one, add a few fixed items from a drop-down menu, or turn the whole Control Panel off.
' Every action goes through the single ControlPanelManager held by the form, which fills the list
' and carries out each change. After any change that succeeds, the handlers call btnRefresh_Click
' to rebuild the list. A red row background marks an item as hidden, and the selection handler
' copies that state into btnHide's text and Tag, which btnHide_Click then reads.
Namespace Windows_7_Manager
Public Class frmControlPanel
    ''' <summary>
    ''' Shared by every handler, so the list shown and the actions taken all go through one manager.
    ''' </summary>
    Dim objCPM As New ControlPanel.ControlPanelManager
    ''' <summary>
    ''' Disables the list and every button when the Control Panel is already turned off. The list is
    ''' still filled, so it shows as soon as the setting is cleared.
    ''' </summary>
    Private Sub frmControlPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked in code does not raise Click, so this line neither writes the setting
        ' back nor shows the confirmation message.
        chkNoControlPanel.Checked = objCPM.NoControlPanel
        If chkNoControlPanel.Checked = True Then
            livControlPanel.Enabled = False
            btnExecute.Enabled = False
            btnHide.Enabled = False
            btnDelete.Enabled = False
            btnRefresh.Enabled = False
            btnAddItem.Enabled = False
        End If
        btnRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Runs on Click, so only a user click gets here. Execute, Hide and Delete are turned back on
    ''' only if a row is still selected, matching the selection handler.
    ''' </summary>
    Private Sub chkNoControlPanel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoControlPanel.Click
        If chkNoControlPanel.Checked = True Then
            livControlPanel.Enabled = False
            btnRefresh.Enabled = False
            btnAddItem.Enabled = False
            btnExecute.Enabled = False
            btnHide.Enabled = False
            btnDelete.Enabled = False
        Else
            livControlPanel.Enabled = True
            btnRefresh.Enabled = True
            btnAddItem.Enabled = True
            If livControlPanel.SelectedItems.Count > 0 Then
                btnExecute.Enabled = True
                btnHide.Enabled = True
                btnDelete.Enabled = True
            Else
                btnExecute.Enabled = False
                btnHide.Enabled = False
                btnDelete.Enabled = False
            End If
        End If
        ' The setting is written after the controls are updated, and the message is shown whatever
        ' value was stored.
        objCPM.NoControlPanel = chkNoControlPanel.Checked

        MessageBox.Show("The setting completed and token effect!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        livControlPanel.Items.Clear()
        ' Selection is gone after the reload, so the per-item buttons are disabled until a row is
        ' picked again.
        objCPM.GetAllItems(livControlPanel, ilCP)
        btnExecute.Enabled = False
        btnHide.Enabled = False
        btnDelete.Enabled = False
    End Sub

    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        If livControlPanel.SelectedItems.Count > 0 Then
            Dim enumHidden As Boolean = False
            ' A red row means the item is hidden, and this flag tells the manager to launch it in
            ' that state.
            If livControlPanel.SelectedItems.Item(0).BackColor = Color.Red Then enumHidden = True
            ' Column 4 and column 8 of the row are passed as the two launch arguments.
            objCPM.RunCPItem(livControlPanel.SelectedItems.Item(0).SubItems(4).Text, livControlPanel.SelectedItems.Item(0).SubItems(8).Text, enumHidden)
        End If
    End Sub

    Private Sub btnHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHide.Click
        If livControlPanel.SelectedItems.Count > 0 Then
            Dim enumHide As Boolean
            ' The Tag is set by the selection handler, so this picks hiding or unhiding to match
            ' the selected row's current state.
            If btnHide.Tag = "Hide" Then
                enumHide = objCPM.HideItem(livControlPanel.SelectedItems.Item(0).SubItems(1).Text, True)
            Else
                enumHide = objCPM.HideItem(livControlPanel.SelectedItems.Item(0).SubItems(1).Text, False)
            End If
            If enumHide = True Then
                ' The message drops the last letter of the button text and appends "den". For
                ' example, "Hide" becomes "Hidden" and "Unhide" becomes "Unhidden".
                MessageBox.Show(btnHide.Text.Remove(btnHide.Text.Length - 1, 1) + "den successfully!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                btnRefresh_Click(Nothing, Nothing)
            Else
                MessageBox.Show(btnHide.Text.Remove(btnHide.Text.Length - 1, 1) + "den fail, this applet is protected by system!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    Private Sub lviControlPanel_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles livControlPanel.DoubleClick
        ' A double-click runs the same path as the Execute button and does nothing when no row is
        ' selected.
        btnExecute_Click(Nothing, Nothing)
    End Sub

    Private Sub lviControlPanel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles livControlPanel.SelectedIndexChanged
        If livControlPanel.SelectedItems.Count > 0 Then
            btnExecute.Enabled = True
            btnHide.Enabled = True
            btnDelete.Enabled = True
            ' The Tag mirrors the text, so btnHide_Click can branch on it without reading the
            ' caption.
            If livControlPanel.SelectedItems.Item(0).BackColor = Color.Red Then
                btnHide.Text = "Unhide"
                btnHide.Tag = "Unhide"
            Else
                btnHide.Text = "Hide"
                btnHide.Tag = "Hide"
            End If
        Else
            btnExecute.Enabled = False
            btnHide.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Reads the first selected row without checking the count. It relies on the Delete button
        ' being enabled only while a row is selected.
        If MessageBox.Show("Are you sure to delete " + livControlPanel.SelectedItems.Item(0).Text + "?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Column 1 identifies the item, the same key HideItem receives.
            If objCPM.DeleteItem(livControlPanel.SelectedItems.Item(0).SubItems(1).Text) Then
                btnRefresh_Click(Nothing, Nothing)
            Else
                MessageBox.Show("Fail in deleting item!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    Private Sub btnAddItem_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAddItem.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The point is relative to the button, so the menu opens directly under its
            ' bottom-left corner. Only a left click opens it.
            Dim p As New Drawing.Point(0, DirectCast(sender, Button).Height)
            Me.CMSAddItem.Show(DirectCast(sender, Button), p)
        End If
    End Sub

    Private Sub TSMIAdvancedUserAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMIAdvancedUserAccounts.Click
        ' All three add handlers follow this pattern: on success, confirm and reload the list; on
        ' failure, show a message and leave the list as it is.
        If objCPM.AddAdvancedUserAccounts() Then
            MessageBox.Show("Added successfully!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnRefresh_Click(Nothing, Nothing)
        Else
            MessageBox.Show("Fail in adding item!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub TSMILocalGroupPolicyEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMILocalGroupPolicyEditor.Click
        If objCPM.AddLocalGroupPolicyEditor() Then
            MessageBox.Show("Added successfully!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnRefresh_Click(Nothing, Nothing)
        Else
            MessageBox.Show("Fail in adding item!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub TMSIRegEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TMSIRegEditor.Click
        If objCPM.AddRegEditor() Then
            MessageBox.Show("Added successfully!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            btnRefresh_Click(Nothing, Nothing)
        Else
            MessageBox.Show("Fail in adding item!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
End Class
End Namespace
