' Manages the disk space Windows reserves for restore points on each drive (shadow copy storage).
' On load it checks the VSS service and offers to set it to automatic and start it if it is
' disabled. It then reads the WMI shadow storage records into a drive combo box, alongside two
' parallel lists of maximum and used bytes. Choosing a drive turns those values into labels and a
' trackbar percentage, and moving the trackbar recomputes GRT, which never drops below 314572800
' bytes. Applying runs vssadmin with GRT, and Refresh_info clears the combo box and both lists
' before calling LoadMain again.
Imports ServiceControllerExtended
Imports System.ServiceProcess
Imports W7MPCL

Namespace Windows7Manager
Partial Public Class frmSysSecurityOther
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents btnDefault As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents HelpToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EnableSysRestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisbleSysRestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAllRestorePoiintToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Icons are scaled before LoadMain fills the data, and IsLoaded is set only after all three
    ''' steps finish.
    ''' </summary>
    Private Sub frmSysSecurityOther_Load1(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Load_Visual()
        LoadMain()
        Load_Lang()
        IsLoaded = True
    End Sub

    Private Sub Load_Visual()
        Const DefaultIconSize% = 24
        Dim nDPI! = W7MPCL.DPI.GetDPIScale()
        ' The Single result is rounded into an Integer, so a DPI scale of 1.25 gives 30-pixel
        ' icons.
        Dim iDPIIconSize% = DefaultIconSize * nDPI
        'icons
        PictureBox1.Image = MyClsIcon.ResizeImage(My.Resources.SystemRestore32, iDPIIconSize, iDPIIconSize)
        PictureBox2.Image = MyClsIcon.ResizeImage(My.Resources.ControlPanel32, iDPIIconSize, iDPIIconSize)
        ImageList1.ImageSize = New Size(ImageList1.ImageSize.Width * nDPI, ImageList1.ImageSize.Height * nDPI)
    End Sub

    Private Sub LoadMain()
        W7MPCL.DPI.SetListViewColumnWidth(ListView1)
        Try
            Dim Service As New ServiceControllerEx("VSS")
            ' The startup type is compared as a string.
            If Service.StartupType = "Disabled" Then
                If MessageBox.Show(W7M_T_VSSDisabled, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Service.StartupType = W7M_T_Automatic
                    Service.Start()
                    ' After Start the code waits a fixed three seconds before querying WMI and
                    ' does not check the service state.
                    System.Threading.Thread.Sleep(3000)
                    Try
                        GetShadowStroage(ComboBoxDrive)
                        ' Setting index 0 raises SelectedIndexChanged, which fills the labels. On
                        ' an empty combo box it throws instead, so Panel3 is disabled.
                        ComboBoxDrive.SelectedIndex = 0
                    Catch ex As Exception
                        Panel3.Enabled = False
                    End Try
                Else
                    Panel3.Enabled = False
                End If
            Else
                Try
                    GetShadowStroage(ComboBoxDrive)
                    ComboBoxDrive.SelectedIndex = 0
                Catch ex As Exception
                    Panel3.Enabled = False
                End Try

            End If
        Catch ex As Exception
            Panel3.Enabled = False
            MessageBox.Show(ex.Message)
        End Try

        Try
            ' A value outside the control's range throws, and the exception is ignored.
            NumericUpDown1.Value = Scaned
        Catch ex As Exception

        End Try

        Dim s$ = W7M_T_Shadow0
        ShowHelpTip.SetControlToolTip(HelpToolTip1, Label10, W7MRS.Notepad, s, 120)
        ' The handler is called directly with Nothing arguments so its effect is applied once
        ' during load.
        CheckBox1_CheckedChanged(Nothing, Nothing)
        cbHideUnitResPoints.Checked = bHideUnitResPoints
    End Sub

    Private Sub cbHideUnitResPoints_CheckedChanged(sender As Object, e As EventArgs) Handles cbHideUnitResPoints.CheckedChanged
        bHideUnitResPoints = cbHideUnitResPoints.Checked
        Panel2.Enabled = Not cbHideUnitResPoints.Checked
    End Sub

    Private Sub ComboBoxDrive_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxDrive.SelectedIndexChanged
        Try
            Dim i% = ComboBoxDrive.SelectedIndex
            ' The selected index also indexes list_usedSpace and list_gRT, because
            ' GetShadowStroage fills all three in the same order.
            TotalSize = CLng(GetDriveTotalSize(ComboBoxDrive.Text))
            UsedSpace = CLng(list_usedSpace(i).ToString)
            GRT = CLng(list_gRT(i).ToString)

            ' FormatBytes returns the number at index 0 and the unit at index 1, and the two are
            ' joined.
            LabelTotalSpace.Text = ComboBoxDrive.Text.Remove(1, 1) + W7M_T_restoreSpace + W7MPCL.FormatUnit.FormatBytes(TotalSize)(0) + W7MPCL.FormatUnit.FormatBytes(TotalSize)(1)
            LabelUsedSpace.Text = ComboBoxDrive.Text.Remove(1, 1) + W7M_T_restoreusedSpace + W7MPCL.FormatUnit.FormatBytes(UsedSpace)(0) + W7MPCL.FormatUnit.FormatBytes(UsedSpace)(1)
            LabelMaxspace.Text = ComboBoxDrive.Text.Remove(1, 1) + W7M_T_restoreMaxspace + W7MPCL.FormatUnit.FormatBytes(GRT)(0) + W7MPCL.FormatUnit.FormatBytes(GRT)(1)

            ' 314572800 bytes is 300 × 1024 × 1024, which is 300 MiB.
            Const MinSize As Long = 314572800L

            If GRT <= MinSize Then
                TrackBar1.Value = 0
            Else
                ' For example, 10 GiB of a 100 GiB drive sets the trackbar to 10. A percentage
                ' above the trackbar's maximum throws, and the catch below swallows it.
                TrackBar1.Value = ((GRT / TotalSize) * 100)
            End If

            NumericUpDown1_ValueChanged_start()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TrackBar1_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar1.Scroll
        ' For example, a 500000000000-byte drive at value 20 gives a GRT of 100000000000 bytes.
        GRT& = (TotalSize * TrackBar1.Value / 100)
        NumericUpDown1_ValueChanged_start()
    End Sub

    Private Sub NumericUpDown1_ValueChanged_start()
        ' At position 0, or at or below the minimum, GRT is forced to 314572800 bytes, so the
        ' resize always sends at least that size.
        If TrackBar1.Value <> 0 AndAlso GRT > 314572800L Then
            Label5.Text = TrackBar1.Value & W7M_T_used & FormatUnit.FormatBytes(GRT)(0) + FormatUnit.FormatBytes(GRT)(1) & ""
        Else
            Label5.Text = TrackBar1.Value & W7M_T_used_0
            GRT = 314572800L
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Cursor = Cursors.WaitCursor
        Button1.Enabled = False
        Try
            ' The first character of the combo box text is used as the drive letter for both /For
            ' and /On.
            Dim drive = ComboBoxDrive.Text.Chars(0)
            Dim proc As New Process
            proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            proc.StartInfo.FileName = Environment.SystemDirectory + "\vssadmin.exe"
            proc.StartInfo.Arguments = "Resize ShadowStorage /For=" & drive & ": /On=" & drive & ": /MaxSize=" + W7MPCL.FormatUnit.FormatBytes(GRT)(0) + W7MPCL.FormatUnit.FormatBytes(GRT)(1)
            proc.Start()

            ' This loop keeps the form responsive while waiting for vssadmin. Button1 was disabled
            ' above to prevent the click from being handled again during the wait.
            Do Until proc.HasExited
                Application.DoEvents()
            Loop

            ' Only exit code 0 counts as success. Any other code offers to open Disk Cleanup
            ' through the link handler.
            If proc.ExitCode = 0 Then
                MessageBox.Show(drive & W7M_T_restore_sucess & W7MPCL.FormatUnit.FormatBytes(GRT)(0) + W7MPCL.FormatUnit.FormatBytes(GRT)(1) & "。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Refresh_info()
            Else
                If MessageBox.Show(W7M_T_restore_failed_a & drive & W7M_T_restore_failed_b, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    LinkLabel_LinkClicked(Nothing, Nothing)
                End If
            End If

            proc.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' The catch swallows errors, so the button and cursor are restored whether the resize
        ' succeeds, fails or throws.
        Button1.Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles ButtonDelete_All_Restore_Points.Click
        ' UsedSpace holds the value from the last drive selection.
        If UsedSpace > 0 Then
            If MessageBox.Show(W7M_T_delRestorePointA & ComboBoxDrive.Text.Remove(1, 1).ToString + W7M_T_delRestorePointB, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                RTNSysRemovePoint(ComboBoxDrive.Text)
                Refresh_info()
            End If
        Else
            MessageBox.Show(W7M_T_NoOld, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub LinkLabel_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            System.Diagnostics.Process.Start(Environment.SystemDirectory + "\cleanmgr.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Refresh_info()
        Me.Cursor = Cursors.WaitCursor
        ' The combo box and lists are cleared before LoadMain appends to them again; otherwise the
        ' indexes would no longer line up.
        ComboBoxDrive.Items.Clear()
        list_gRT.Clear()
        list_usedSpace.Clear()
        LoadMain()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Each WMI record adds one combo item and one entry to each list. An error stops the loop
    ''' silently, so only the records read before it stay in the lists.
    ''' </summary>
    Sub GetShadowStroage(ComboBoxName As ComboBox)
        Try
            Dim _shadowstorage As Object = objWMIService.Execute(W7M_T_ShadowStorage)
            For Each _process As Object In _shadowstorage
                ComboBoxName.Items.Add(sh(_process.commandLine.ToString))
                list_gRT.Add(_process.MaxSpace.ToString)
                list_usedSpace.Add(_process.UsedSpace.ToString)
            Next
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' sh runs a second shadow storage query and compares the text after the first "{"
    ''' case-insensitively, appending a space to the DeviceID side. It returns the matching record's
    ''' commandLine, or an empty string if nothing matches or an error occurs.
    ''' </summary>
    Private Function sh(ByVal s1 As String) As String
        Try
            Dim Result As Object = objWMIService.Execute("SELECT * FROM Win32_ShadowStorage")
            For Each item As Object In Result
                If item.DeviceID.ToString.Split("{")(1).ToLower & " " = s1.Split("{")(1).ToLower Then
                    Return item.commandLine.ToString
                End If
            Next
        Catch ex As Exception

        End Try
        Return ""
    End Function

End Class
End Namespace
