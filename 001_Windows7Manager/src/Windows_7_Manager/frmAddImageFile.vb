Imports Microsoft.Win32

Namespace Windows_7_Manager
''' <summary>
''' Adds an image hijack: when the named program is started, Windows runs the given program
''' instead (Image File Execution Options\name, value Debugger). The caller reloads its list.
''' </summary>
Public Class frmAddImageFile
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtImageName.Text.Trim = "" OrElse txtDebugger.Text.Trim = "" Then
            MessageBox.Show("Please type the program and the program to run instead!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Using key As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Image File Execution Options\" & IO.Path.GetFileName(txtImageName.Text.Trim))
            key.SetValue("Debugger", txtDebugger.Text.Trim)
        End Using
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
End Namespace
