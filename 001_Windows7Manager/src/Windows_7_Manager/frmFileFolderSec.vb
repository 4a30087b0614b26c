' Shows the system's known folders in a list view that MyClsSysSecurity fills at construction, and
' acts on the selected row. Selecting a row enables Open, which starts its path, and Change, which
' opens a confirm dialog to move the folder. A separate button launches FileSecurity.exe.
Imports MyCls
Namespace Windows_7_Manager
Public Class frmFileFolderSec
    Public Shared ObjfrmMain As frmMain
    Private ObjMyClsSysSecurity As New MyClsSysSecurity

    Public Sub New()
        ' 此调用是设计器所必需的。

        Me.InitializeComponent()


        Me.initFrm()
        ' 在 InitializeComponent() 调用之后添加任何初始化。

    End Sub
    Private Sub initFrm()
        ' Set before any confirm dialog exists, so a dialog opened later can reach this form
        ' through the shared field.
        frmMoveSysFolderConfirm.ObjfrmFileFolderSec = Me

        Me.Panel1.BackColor = SystemColors.Window
        Me.Panel3.BackColor = SystemColors.Window
        Me.picMyXP2.Image = publicVarFun.W7TradeLogo
        InitKnownFolder()
    End Sub

    Private Sub btnFileSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFileSecurity.Click
        ' An unregistered copy only gets a warning, and the tool launches anyway.
        If publicVarFun.IsRegistered = False Then MessageBox.Show("This software has not been registered, please decrypt the files before the trial expires!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Try

            ' FileSecurity.exe must sit in the startup folder; if it is missing, the error text is
            ' shown.
            Process.Start(Application.StartupPath & "\FileSecurity.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub
    Private Sub InitKnownFolder()

        Me.ObjMyClsSysSecurity.GetKnownFolders(Me.LivKnownFolder, Me.ILKnownFolder)
    End Sub

    Private Sub btnChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange.Click

        Dim ObjfrmMoveSysFolderConfirm As New frmMoveSysFolderConfirm
        ObjfrmMoveSysFolderConfirm.ShowDialog()
        ' Disabled whatever the dialog's outcome; selecting a row again re-enables it.
        btnChange.Enabled = False
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' Reuses the double-click handler, which ignores sender and e, so nulls are harmless.
        LivKnownFolder_DoubleClick(Nothing, Nothing)
    End Sub


    Private Sub LivKnownFolderr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LivKnownFolder.Click
        ' Count converts implicitly to Boolean, so any nonzero selection enables both buttons.
        If LivKnownFolder.SelectedItems.Count Then
            btnChange.Enabled = True
            btnOpen.Enabled = True
        Else
            btnChange.Enabled = False
            btnOpen.Enabled = False
        End If
    End Sub


    Private Sub LivKnownFolder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LivKnownFolder.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        Try

            ' SubItems(1) is the Current Path column. With no selection SelectedItems(0) throws;
            ' the Catch then opens nothing and the cursor is still reset.
            Process.Start(LivKnownFolder.SelectedItems(0).SubItems(1).Text)

        Catch ex As Exception
            ' Errors are shown only when a row was selected, so an empty selection fails silently.
            If LivKnownFolder.SelectedItems.Count > 0 Then MessageBox.Show(ex.Message)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

End Class
End Namespace
