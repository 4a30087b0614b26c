' Lets the user move, copy or repoint the Windows known folder selected in the list view of
' frmFileFolderSec, or restore it to its default location. The shared form reference is read on
' load and by both action buttons, which take the path, GUID text and default path from columns 1
' to 3 of the selected row. Each action calls ChangeKnownFolderToNewPath and, on success, clears
' and refills the parent's list through GetKnownFolders. The form then closes.
Imports System.IO
Namespace Windows_7_Manager
Public Class frmMoveSysFolderConfirm
	''' <summary>
	''' Must be assigned before this form is shown. Load and both buttons read SelectedItems(0),
	''' which throws when no row is selected.
	''' </summary>
	Public Shared ObjfrmFileFolderSec As frmFileFolderSec
	Dim ObjMyClsSysSecurity As New MyCls.MyClsSysSecurity

	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub frmMoveSysFolderConfirm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
		With ObjfrmFileFolderSec
			picSpecialFolder.Image = OpenFolderIcon
			lblFolderName.Text = .LivKnownFolder.SelectedItems(0).Text
			lblOriginalPath.Text = .LivKnownFolder.SelectedItems(0).SubItems(1).Text
			' Restore is disabled when the folder already sits at its default. For example,
			' "C:\Users\A\Desktop" matches "%USERPROFILE%\Desktop" once the variable expands to
			' C:\Users\A, ignoring case.
			If .LivKnownFolder.SelectedItems(0).SubItems(1).Text.ToLower = Environment.ExpandEnvironmentVariables(.LivKnownFolder.SelectedItems(0).SubItems(3).Text).ToLower Then
				btnRestore.Enabled = False
			End If
		End With
	End Sub

	Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub
	Private Function ConditionOK() As Boolean
		' Three characters or fewer covers a drive root such as "D:\" (length 3). "D:\A" (length
		' 4) passes this check.
		If txtTargetPath.Text.Length <= 3 Then '根目录，无法移动
			MessageBox.Show("Can not choose root path!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
			txtTargetPath.Focus()
			Return False
		End If
		' With no original path, the drive and equality checks are skipped and the target is
		' accepted.
		If Not lblOriginalPath.Text = "" Then
			' Only the first character, the drive letter, is compared. "C:\New" against
			' "C:\Users\A\Music" asks the user to confirm, and "No" cancels.
			If txtTargetPath.Text(0).ToString.ToLower = lblOriginalPath.Text(0).ToString.ToLower Then
				If MessageBox.Show("It is not recommendatory to move in same partition, continue?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
					Return False
				End If
			End If
			If txtTargetPath.Text.ToLower = lblOriginalPath.Text.ToLower Then
				MessageBox.Show("Original location is same with the target location!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
				txtTargetPath.Focus()
				Return False
			End If
		End If
		Return True
	End Function

	Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
		If Not ConditionOK() Then Exit Sub
		Me.Cursor = Cursors.WaitCursor
		' Both buttons are disabled so another change cannot start while this one runs.
		btnOK.Enabled = False : btnRestore.Enabled = False
		Try
			Dim GuidstrFolder As String
			Dim Bol As Boolean
			Dim _Item As ListViewItem = ObjfrmFileFolderSec.LivKnownFolder.SelectedItems(0)
			GuidstrFolder = _Item.SubItems(2).Text()
			' The checked radio button picks the mode. When neither Move nor Copy is checked,
			' DoNothing is passed with the same paths.
			If radMSFCMove.Checked Then
				Bol = ObjMyClsSysSecurity.ChangeKnownFolderToNewPath(MyCls.MyClsSysSecurity.EnumCopyMoveDoNothing.Move, GuidstrFolder, lblOriginalPath.Text(), txtTargetPath.Text(), _Item.Tag)
			ElseIf radMSFCCopy.Checked Then
				Bol = ObjMyClsSysSecurity.ChangeKnownFolderToNewPath(MyCls.MyClsSysSecurity.EnumCopyMoveDoNothing.Copy, GuidstrFolder, lblOriginalPath.Text(), txtTargetPath.Text(), _Item.Tag)
			Else
				Bol = ObjMyClsSysSecurity.ChangeKnownFolderToNewPath(MyCls.MyClsSysSecurity.EnumCopyMoveDoNothing.DoNothing, GuidstrFolder, lblOriginalPath.Text(), txtTargetPath.Text(), _Item.Tag)
			End If
			Application.DoEvents()
			If Bol Then
				' A non-empty Tag routes success to SaveAsk instead of the plain message.
				If _Item.Tag <> "" Then
					SaveAsk() '询问是否需要保存
				Else
					MessageBox.Show("Done successfully!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
				' The list is rebuilt so its rows show the new path, so the selection this form
				' read is gone afterwards.
				ObjfrmFileFolderSec.LivKnownFolder.Items.Clear()
				ObjMyClsSysSecurity.GetKnownFolders(ObjfrmFileFolderSec.LivKnownFolder, ObjfrmFileFolderSec.ILKnownFolder)
			Else
				MessageBox.Show("Settings fail!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
		' Closes in every case, including after an exception message or a failed change.
		Me.Close()
	End Sub

	Private Sub btnRestore_Click(sender As System.Object, e As System.EventArgs) Handles btnRestore.Click
		If MessageBox.Show("Are you sure to restore " & lblFolderName.Text & " to default location?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
		btnOK.Enabled = False : btnRestore.Enabled = False
		Try	'目录在已知文件夹中以win7为准
			Dim OldPath, RestorePath, GuidStr As String
			Dim Bol As Boolean
			Dim _Item As ListViewItem = ObjfrmFileFolderSec.LivKnownFolder.SelectedItems(0)

			GuidStr = _Item.SubItems(2).Text
			OldPath = _Item.SubItems(1).Text
			' The target is the default path from column 3 with variables expanded. The source is
			' the current path from column 1.
			RestorePath = Environment.ExpandEnvironmentVariables(_Item.SubItems(3).Text)
			Try
				' Errors while creating the folder are swallowed, and the change is still
				' attempted below.
				If Not Directory.Exists(RestorePath) Then
					Directory.CreateDirectory(RestorePath)	'创建目录之后移动才有效
					System.Threading.Thread.Sleep(1000)	'等待1秒，保证有足够的时间创建目录
				End If
			Catch ex As Exception
			End Try

			If radMSFCMove.Checked Then
				Bol = ObjMyClsSysSecurity.ChangeKnownFolderToNewPath(MyCls.MyClsSysSecurity.EnumCopyMoveDoNothing.Move, GuidStr, OldPath, RestorePath, _Item.Tag)
			ElseIf radMSFCCopy.Checked Then
				Bol = ObjMyClsSysSecurity.ChangeKnownFolderToNewPath(MyCls.MyClsSysSecurity.EnumCopyMoveDoNothing.Copy, GuidStr, OldPath, RestorePath, _Item.Tag)
			Else
				Bol = ObjMyClsSysSecurity.ChangeKnownFolderToNewPath(MyCls.MyClsSysSecurity.EnumCopyMoveDoNothing.DoNothing, GuidStr, OldPath, RestorePath, _Item.Tag)
			End If
			Application.DoEvents()
			If Bol Then
				If _Item.Tag <> "" Then
					SaveAsk() '询问是否需要保存
				Else
					MessageBox.Show("Restored successfully!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
				ObjfrmFileFolderSec.LivKnownFolder.Items.Clear()
				ObjMyClsSysSecurity.GetKnownFolders(ObjfrmFileFolderSec.LivKnownFolder, ObjfrmFileFolderSec.ILKnownFolder)
			Else
				MessageBox.Show("Restored fail!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message)
		End Try
		Me.Close()
	End Sub

	Private Sub picSpecialFolder_Click(sender As System.Object, e As System.EventArgs) Handles picSpecialFolder.Click
		' The picture box acts as the browse button and fills the target text box only when the
		' dialog returns OK.
		FolderBrowserDialog1.ShowNewFolderButton = True
		FolderBrowserDialog1.Description = My.Application.Info.ProductName
		Dim DestDialog As DialogResult = FolderBrowserDialog1.ShowDialog()
		If DestDialog = Windows.Forms.DialogResult.OK Then
			Dim SelectedPath As String = FolderBrowserDialog1.SelectedPath
			txtTargetPath.Text = SelectedPath
		End If
	End Sub
	Private Sub txtTargetPath_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTargetPath.TextChanged
		' Keeps OK disabled while the target is empty.
		If txtTargetPath.Text = "" Then
			btnOK.Enabled = False
		Else
			btnOK.Enabled = True
		End If
	End Sub
End Class
End Namespace
