' Edits the Windows Explorer shortcut pinned to the current user's taskbar, letting the user aim
' it at one of a fixed set of shell locations or at a custom folder, and choose its window style.
' On load, two combo boxes are filled with display/value entries, and the shortcut's current
' arguments and window style are read to preselect the matching options. On OK, the explorer path,
' arguments and window style are written back and the shortcut is saved. One shortcut object,
' built from a fixed per-user path when the form is created, is shared by both handlers.
Imports W7MPCL
Namespace Windows_7_Manager
Public Class frmExplorerTarget

    ''' <summary>
    ''' This path is resolved at construction, so objShortcut below already refers to it by the time
    ''' Load runs.
    ''' </summary>
    Dim ExplorerLNKFile As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData).ToString() + "\Microsoft\Internet Explorer\Quick Launch\User Pinned\TaskBar\Windows Explorer.lnk"

    Dim IconFile As String
    Dim IconIndex As Integer

    Dim objShortcut As New clsShortcut.ShellShortcut(ExplorerLNKFile)

    Private Sub frmExplorerTarget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim lst2 As New ArrayList
            ' Each entry joins display text and value with "#-#". The Libraries entry has an empty
            ' value, so it matches a shortcut with no arguments.
            lst2.Add("Libraries (Default)" + "#-#")
            lst2.Add("Document Library" + "#-#" + System.Environment.ExpandEnvironmentVariables("%UserProfile%\AppData\Roaming\Microsoft\Windows\Libraries\Documents.library-ms").ToString)
            ' Display names come from the W7MPCL class-ID lookup, and values are Explorer
            ' "/n,::{...}" arguments.
            lst2.Add(W7MPCL.GetClassInfoFromClassID.GetClassName("{20d04fe0-3aea-1069-a2d8-08002b30309d}") + "#-#" + "/n,::{20d04fe0-3aea-1069-a2d8-08002b30309d}")
            lst2.Add(W7MPCL.GetClassInfoFromClassID.GetClassName("{450d8fba-ad25-11d0-98a8-0800361b1103}") + "#-#" + "/n,::{450d8fba-ad25-11d0-98a8-0800361b1103}")
            lst2.Add(W7MPCL.GetClassInfoFromClassID.GetClassName("{21EC2020-3AEA-1069-A2DD-08002B30309D}") + "#-#" + "/n,::{20d04fe0-3aea-1069-a2d8-08002b30309d}\::{21EC2020-3AEA-1069-A2DD-08002B30309D}")
            ComboBoxSetting.AddDataToComboBox(cboSelectSystemPath, lst2)

            ' Arguments that contain "::{", are empty, or equal the Documents library path count
            ' as a system target. Anything else is treated as a custom folder.
            If objShortcut.Arguments.Contains("::{") OrElse objShortcut.Arguments = "" OrElse objShortcut.Arguments.ToLower = (System.Environment.ExpandEnvironmentVariables("%UserProfile%\AppData\Roaming\Microsoft\Windows\Libraries\Documents.library-ms")).ToLower Then
                radExplorerTargetSystem.Checked = True
                Dim strarguments As String = objShortcut.Arguments.ToString
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboSelectSystemPath, True, False, strarguments, "")
            Else
                radExplorerTargetCustom.Checked = True
                ' Custom arguments follow the "/n /e, folder" form that btnOK writes, so the text
                ' after the first comma is the folder: "/n /e, C:\Data" gives "C:\Data". Without a
                ' comma, index 1 throws and the catch shows the message.
                txtCustomFolder.Text = objShortcut.Arguments.Split(New Char() {","c}, 2)(1).Trim
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Try
            Dim lst5 As New ArrayList
            lst5.Add("Normal" + "#-#" + "Normal")
            lst5.Add("Maximize" + "#-#" + "Maximized")
            lst5.Add("Minimize" + "#-#" + "Minimized")
            ComboBoxSetting.AddDataToComboBox(cboWindowStyle, lst5)

            ' The enum name ("Normal", "Maximized" or "Minimized") matches the values in lst5. If
            ' there is no match, "Normal" is selected.
            Dim strWindowStyle As String = objShortcut.WindowStyle.ToString
            ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboWindowStyle, True, False, strWindowStyle, "Normal")
        Catch ex As Exception

        End Try

    End Sub


    Private Sub picFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picFolder.Click
        Try
            ' When a custom folder has been typed, the dialog opens there.
            If txtCustomFolder.Text <> "" Then
                FolderBrowserDialog1.SelectedPath = txtCustomFolder.Text
            End If
        Catch ex As Exception

        End Try

        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtCustomFolder.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub radExplorerTargetSystem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radExplorerTargetSystem.CheckedChanged
        ' Only the controls of the selected option stay usable.
        cboSelectSystemPath.Enabled = radExplorerTargetSystem.Checked
    End Sub

    Private Sub radExplorerTargetCustom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radExplorerTargetCustom.CheckedChanged
        txtCustomFolder.Enabled = radExplorerTargetCustom.Checked
        picFolder.Enabled = radExplorerTargetCustom.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The target is reset to explorer.exe on every save, whatever it was before.
            objShortcut.Path = "%windir%\explorer.exe"
            If radExplorerTargetSystem.Checked = True Then
                ' For the Libraries entry this is an empty string, so Explorer starts with no
                ' arguments.
                objShortcut.Arguments = CStr(cboSelectSystemPath.SelectedValue)
            Else
                If txtCustomFolder.Text = "" Then
                    MessageBox.Show("Please choose the specified folder!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Returns before saving, and the form stays open so the user can pick a
                    ' folder.
                    Exit Sub
                Else
                    objShortcut.Arguments = "/n /e, " + txtCustomFolder.Text
                End If
            End If

            Dim strWindowStyle As String = cboWindowStyle.SelectedValue.ToString

            Dim WindowStyle As ProcessWindowStyle
            ' Any other value leaves WindowStyle at its default, ProcessWindowStyle.Normal.
            Select Case strWindowStyle
                Case "Normal"
                    WindowStyle = ProcessWindowStyle.Normal
                Case "Maximized"
                    WindowStyle = ProcessWindowStyle.Maximized
                Case "Minimized"
                    WindowStyle = ProcessWindowStyle.Minimized
            End Select

            objShortcut.WindowStyle = WindowStyle
            objShortcut.Save()

            MessageBox.Show("The settings completed and taken effect!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Reached after both a successful save and a caught error, so the form closes either way.
        Me.Close()
    End Sub

    Private Sub btnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReturn.Click
        Me.Close()
    End Sub
End Class
End Namespace
