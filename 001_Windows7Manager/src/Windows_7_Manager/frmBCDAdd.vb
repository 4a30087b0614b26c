' A dialog for adding a boot entry: the user picks an OS type, a drive and a caption, and Save
' passes them to BCD.objBoot. Choices are fed to W7MPCL.ComboBoxSetting.AddDataToComboBox as
' "text#-#value" strings, and the NT6/NT5 checks read back the part after "#-#" through
' SelectedValue. Changing the type rebuilds the drive list and resets the caption. After saving,
' the form that opened it is refreshed through the shared ObjfrmBCD.
Namespace Windows_7_Manager
Public Class frmBCDAdd

    ''' <summary>
    ''' Must be set before Save is clicked, since Save calls its refresh handler directly.
    ''' </summary>
    Public Shared ObjfrmBCD As frmBCD
    ''' <summary>
    ''' Stays False while Load fills cboType, so the binding's own SelectedIndexChanged does not
    ''' rebuild the drive list early.
    ''' </summary>
    Private InitFinished As Boolean

    Private Sub frmBCDAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtCaption.Text = "Microsoft Windows 7"
            ' One list is reused for both combos and cleared in between.
            Dim Array As New ArrayList
            Array.Add("Windows Vista/7#-#NT6")
            Array.Add("Windows NT/2K/XP/2K3#-#NT5")

            W7MPCL.ComboBoxSetting.AddDataToComboBox(cboType, Array)

            Array.Clear()

            Dim strDrive As String
            ' A drive comes back as "C:\"; Substring(0, 2) keeps "C:" for both the shown text and
            ' the value.
            For Each strDrive In System.Environment.GetLogicalDrives

                If System.IO.Directory.Exists(strDrive & "\windows") = True Then
                    Array.Add(strDrive.Substring(0, 2) & "#-#" & strDrive.Substring(0, 2))
                End If

            Next

            W7MPCL.ComboBoxSetting.AddDataToComboBox(cboPartition, Array)

        Catch ex As Exception

        End Try

        ' Set after the Try, so the type handler is enabled even if filling the combos threw.
        InitFinished = True
    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If cboType.SelectedValue = "NT6" Then
            BCD.objBoot.CreateVistaEntry(txtCaption.Text, cboPartition.SelectedValue)
        ElseIf cboType.SelectedValue = "NT5" Then
            BCD.objBoot.CreateXPEntry(txtCaption.Text, cboPartition.SelectedValue)
        End If
        ' Reloads the entries in the opener so the new one appears.
        ObjfrmBCD.btnXRefresh_Click(Nothing, Nothing)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtCaption_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCaption.TextChanged
        ' Save is enabled only when both the caption and a drive are non-empty; the drive handler
        ' repeats this test.
        If txtCaption.Text <> "" AndAlso cboPartition.Text <> "" Then
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False
        End If
    End Sub


    Private Sub cboPartition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPartition.SelectedIndexChanged
        lblVolumeLabel.Text = ""
        Try
            ' Errors only leave the label blank.
            Dim VolumeLabel As String = BCD.objBoot.GetVolumeLabel(cboPartition.Text)
            If VolumeLabel <> "" Then
                lblVolumeLabel.Text = "(" & VolumeLabel & ")"
            End If
        Catch ex As Exception

        End Try

        If txtCaption.Text <> "" AndAlso cboPartition.Text <> "" Then
            btnSave.Enabled = True
        Else
            btnSave.Enabled = False
        End If

    End Sub

    Private Sub cboType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        If Not InitFinished Then
            Return
        End If

        Dim Array As New ArrayList
        ' Unbinds the old list before rebinding.
        If cboPartition.Items.Count > 0 Then cboPartition.DataSource = Nothing

        If cboType.SelectedValue = "NT5" Then
            txtCaption.Text = "Microsoft Windows XP"
            Dim strDrive As String
            For Each strDrive In System.Environment.GetLogicalDrives

                ' For NT5 a drive qualifies only with ntldr at its root and a windows or winnt
                ' folder.
                If System.IO.File.Exists(strDrive & "\ntldr") = True Then
                    If System.IO.Directory.Exists(strDrive & "\windows") = True OrElse _
                       System.IO.Directory.Exists(strDrive & "\winnt") = True Then

                        Array.Add(strDrive.Substring(0, 2) & "#-#" & strDrive.Substring(0, 2))
                    End If
                End If
            Next
            W7MPCL.ComboBoxSetting.AddDataToComboBox(cboPartition, Array)

        ElseIf cboType.SelectedValue = "NT6" Then
            ' Setting the caption also fires TextChanged, which rechecks Save.
            txtCaption.Text = "Microsoft Windows 7"
            Dim strDrive As String
            For Each strDrive In System.Environment.GetLogicalDrives

                If System.IO.Directory.Exists(strDrive & "\windows") = True Then
                    Array.Add(strDrive.Substring(0, 2) & "#-#" & strDrive.Substring(0, 2))
                End If
            Next

            W7MPCL.ComboBoxSetting.AddDataToComboBox(cboPartition, Array)
        End If

    End Sub

End Class
End Namespace
