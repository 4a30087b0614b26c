''' <summary>The check every program makes as its main window loads.</summary>
Public NotInheritable Class RegisterPWDOK
    ''' <summary>
    ''' Passes only while the program is registered or inside its trial, and, when a startup
    ''' password is set, only once the user has typed it.
    ''' </summary>
    Public Shared Function RegisteredAndPasswordOK(ByVal owner As Form) As Boolean
        If MyClsDetermineRegister.DetermineRegistered() = MyClsDetermineRegister.Expired Then
            MessageBox.Show("The trial period has expired. Please register to go on using this program.", owner.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If Not DeterminePassword.IsSet() Then Return True
        Using prompt As New Form, box As New TextBox, ok As New Button, cancel As New Button
            prompt.Text = owner.Text
            prompt.FormBorderStyle = FormBorderStyle.FixedDialog
            prompt.StartPosition = FormStartPosition.CenterScreen
            prompt.ClientSize = New Size(260, 70)
            prompt.MinimizeBox = False
            prompt.MaximizeBox = False
            box.PasswordChar = "*"c
            box.SetBounds(10, 10, 240, 20)
            ok.Text = "OK"
            ok.DialogResult = DialogResult.OK
            ok.SetBounds(94, 40, 75, 23)
            cancel.Text = "Cancel"
            cancel.DialogResult = DialogResult.Cancel
            cancel.SetBounds(175, 40, 75, 23)
            prompt.Controls.AddRange(New Control() {box, ok, cancel})
            prompt.AcceptButton = ok
            prompt.CancelButton = cancel
            Return prompt.ShowDialog() = DialogResult.OK AndAlso DeterminePassword.PwdIsRight(box.Text)
        End Using
    End Function
End Class
