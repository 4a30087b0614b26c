' Collects a user name and a four-part license code, then hands them to
' MyClsDetermineRegister.WriteRegisterCode. Each code box moves focus to the next once it holds
' five characters. Pasting a whole dashed code into the first box fills all four boxes. The
' activate button is enabled only while all five boxes have text. A successful write restarts the
' application, and a failed one shows the support address.
Imports W7MPCL

Namespace Windows_7_Manager
Public Class frmRegister
    Private Sub frmRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.ProductName & " " & SoftwareInfo.ProductVersion
        txtUserName.Text = Environment.UserName
    End Sub

    Private Sub BtnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click

        ' The four parts are joined with dashes, so "AAAAA", "BBBBB", "CCCCC" and "DDDDD" become
        ' "AAAAA-BBBBB-CCCCC-DDDDD".
        If MyClsDetermineRegister.WriteRegisterCode(txt1.Text & "-" & txt2.Text & "-" & txt3.Text & "-" & txt4.Text, txtUserName.Text) Then
            MessageBox.Show("Registration completed, this software will restart automatically to verify the license code!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Application.Restart()
        Else
            MessageBox.Show("fail in registering this software, please contact " & SoftwareInfo.SupportMail, My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub txt1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt1.TextChanged
        ' Any change to the first box checks the clipboard, not only a real Ctrl-V. When the boxes
        ' were filled from it, focus is left where it is.
        If DetectTextChanged() Then
            'Text has changed by Control-V
            Return
        End If

        ' Five characters is the length of one code part.
        If Me.txt1.Text.Length >= 5 Then
            Me.txt2.Focus()
        End If
    End Sub

    Private Sub txt2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt2.TextChanged
        If Me.txt2.Text.Length >= 5 Then
            Me.txt3.Focus()
        End If
    End Sub

    Private Sub txt3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt3.TextChanged
        If Me.txt3.Text.Length >= 5 Then
            Me.txt4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if the clipboard text splits on "-" into exactly four five-character parts
    ''' while boxes two to four are empty, as in "ABCDE-FGHIJ-KLMNO-PQRST". It then places one part
    ''' in each box. Any clipboard error gives False.
    ''' </summary>
    Private Function DetectTextChanged() As Boolean
        Try
            'Detect if the Ctrl-V
            Dim splitCode() As String = Clipboard.GetText().Split("-"c)
            If splitCode.Length = 4 AndAlso splitCode(0).Length = 5 AndAlso splitCode(1).Length = 5 AndAlso splitCode(2).Length = 5 AndAlso splitCode(3).Length = 5 AndAlso _
                txt2.Text = "" AndAlso txt3.Text = "" AndAlso txt4.Text = "" Then
                txt1.Text = splitCode(0)
                txt2.Text = splitCode(1)
                txt3.Text = splitCode(2)
                txt4.Text = splitCode(3)
                Return True
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function

    Private Sub BtnBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyNow.Click

        Me.Cursor = Cursors.WaitCursor
        ' Clears TopMost so the opened browser window can appear above this form.
        Me.TopMost = False
        Dim url As String = SoftwareInfo.MyBuyNowLink
        Try
            ' A failure to open the link is ignored, and the cursor is still reset.
            Process.Start(url)
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Also handles the four code boxes, so the button state follows every edit to any of the five
    ''' fields.
    ''' </summary>
    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged, txt1.TextChanged, txt2.TextChanged, txt3.TextChanged, txt4.TextChanged
        If txtUserName.Text <> "" And _
            txt1.Text <> "" And _
            txt2.Text <> "" And _
            txt3.Text <> "" And _
            txt4.Text <> "" Then
            btnActivate.Enabled = True
        Else
            btnActivate.Enabled = False
        End If
    End Sub

End Class
End Namespace
