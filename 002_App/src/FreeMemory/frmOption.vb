' Options dialog that copies values between its controls and the shared OptionStore. On load, it
' reads the startup flag, then calls LoadSettings and fills the other controls from the store. OK
' writes every control back and calls SaveSettings before closing. Defaults only resets the
' controls, so nothing is stored until OK is pressed, and Cancel closes without writing.
Imports App

Namespace FreeMemory
Public Class frmOption

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            AutoStartupCheckBox.Checked = OptionStore.StartupEnabled
            ' StartupEnabled is read before LoadSettings runs, and the other five values after it.
            ' Any exception is swallowed, so the controls after the failing line keep their
            ' designer values.
            OptionStore.LoadSettings()
            StopCleanOnBusyCheckBox.Checked = OptionStore.StopCleanOnBusy
            EmptyClipboardCheckBox.Checked = OptionStore.EmptyClipboard
            CleanPercentUpDown.Value = OptionStore.CleanupPercent
            AutoCleanCheckBox.Checked = OptionStore.AutoClean
            AutoCleanSecondsUpDown.Value = OptionStore.IntervalSeconds
        Catch ex As Exception
        End Try
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Try
            OptionStore.StartupEnabled = AutoStartupCheckBox.Checked
            OptionStore.StopCleanOnBusy = StopCleanOnBusyCheckBox.Checked
            OptionStore.EmptyClipboard = EmptyClipboardCheckBox.Checked
            ' CByte and CShort throw on values outside their ranges. The Catch then skips
            ' SaveSettings, yet the form still closes.
            OptionStore.CleanupPercent = CByte(CleanPercentUpDown.Value)
            OptionStore.AutoClean = AutoCleanCheckBox.Checked
            OptionStore.IntervalSeconds = CShort(AutoCleanSecondsUpDown.Value)
            OptionStore.SaveSettings()
        Catch ex As Exception
        End Try
        Me.Close()
    End Sub
    
    Private Sub AutoCleanCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoCleanCheckBox.CheckedChanged
        ' Runs only when Checked actually changes, so the interval controls follow the check box
        ' after Load and Defaults.
        AutoCleanSecondsUpDown.Enabled = AutoCleanCheckBox.Checked
        SecondsLabel.Enabled = AutoCleanCheckBox.Checked
        CleanPromptLabel.Enabled = AutoCleanCheckBox.Checked
    End Sub
    Private Sub DefaultButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultButton.Click
        AutoStartupCheckBox.Checked = True
        StopCleanOnBusyCheckBox.Checked = True
        EmptyClipboardCheckBox.Checked = True
        CleanPercentUpDown.Value = 15
        AutoCleanCheckBox.Checked = True
        AutoCleanSecondsUpDown.Value = 30
    End Sub
    Private Sub CancelOptionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelOptionButton.Click
        Me.Close()
    End Sub


End Class
End Namespace
