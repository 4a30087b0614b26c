Imports Microsoft.Win32

Namespace Windows_7_Manager
''' <summary>
''' Lists the programs that run in a compatibility mode for this user (AppCompatFlags\Layers:
''' value name the program, data its settings) and deletes the selected settings.
''' </summary>
Public Class frmCompatibleManager
    Private Const Layers As String = "Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers"

    Private Sub frmCompatibleManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        livCompatible.Items.Clear()
        Using key As RegistryKey = Registry.CurrentUser.OpenSubKey(Layers)
            If key Is Nothing Then Exit Sub
            For Each program As String In key.GetValueNames
                livCompatible.Items.Add(New ListViewItem(New String() {program, CStr(key.GetValue(program, ""))}))
            Next
        End Using
    End Sub

    Private Sub livCompatible_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles livCompatible.SelectedIndexChanged
        btnDelete.Enabled = livCompatible.SelectedItems.Count > 0
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(Layers)
            For Each item As ListViewItem In livCompatible.SelectedItems
                key.DeleteValue(item.Text, False)
                item.Remove()
            Next
        End Using
        btnDelete.Enabled = False
    End Sub
End Class
End Namespace
