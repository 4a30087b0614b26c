' Options dialog that loads two checkbox settings and the list of colour schemes when it opens.
' Each checkbox change is written straight back to MyCls.MyClsRegConfig. The user can change or
' clear the password through W7MPCL.DeterminePassword. Choosing a scheme stores it in
' W7MPCL.DotNetBarColorSchemeType, applies it to Moudle_Other.objStyleManager and recolours the
' main form through the shared ObjfrmMain, so that reference must be assigned before a scheme is
' picked.
Namespace Windows_7_Manager
Public Class frmOptions
    ''' <summary>
    ''' Shared rather than per-instance, so the caller sets it once on the class and the scheme
    ''' handler reaches the main form without owning it.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain
    Private strLBBGFile As String
    Private ObjDR As System.Windows.Forms.DialogResult

#Region "Private Sub frmOptions_Load"
    ''' <summary>
    ''' Stays False until Load ends. Setting cboColorSchemesType.Text inside InitColorSchemesType
    ''' raises SelectedIndexChanged, and this flag makes that early event do nothing.
    ''' </summary>
    Private blnInitFinished As Boolean
    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call InitColorSchemesType()
        ' Setting Checked raises CheckedChanged, which has no blnInitFinished guard, so the value
        ' just read is written back unchanged.
        chkMinToTray.Checked = MyCls.MyClsRegConfig.MinToTray
        chkDisableStartupLiveUpdate.Checked = MyCls.MyClsRegConfig.DisableStartupLiveUpdate
        blnInitFinished = True
    End Sub
#End Region

#Region "password Control"
    ''' <summary>
    ''' The old password must check out before anything changes. After that, matching new boxes that
    ''' are both empty remove the password, and matching non-empty boxes store the new one. A failed
    ''' check clears only the boxes the user must retype.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If W7MPCL.DeterminePassword.PwdIsRight(txtOldPwd.Text) = False Then
            ToolTip1.ToolTipTitle = "Did you forget your original password?"
            ToolTip1.SetToolTip(txtOldPwd, "Any Text")
            ToolTip1.Show("Please type your original password again." & vbNewLine & _
            "Be sure to use the correct uppercase and lowercase letters.", txtOldPwd, 3000)
            txtOldPwd.Text = ""
        Else
            If txtNewPwd.Text <> txtNewPwdAgain.Text Then
                ToolTip1.ToolTipTitle = "New password Error"
                ToolTip1.SetToolTip(txtOldPwd, "Any Text")
                ToolTip1.Show("The passwords you typed do not match," & vbNewLine & _
                "please retype the new password in both boxes!", txtNewPwd, 3000)
                txtNewPwd.Text = ""
                txtNewPwdAgain.Text = ""
            Else
                ' Both boxes already match at this point, so this only tests for an empty new
                ' password. That means removing the password rather than storing an empty one.
                If txtNewPwd.Text = "" And txtNewPwdAgain.Text = "" Then
                    Try
                        W7MPCL.DeterminePassword.RemoveRegPwd()
                        MessageBox.Show("The password removed!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch
                        MessageBox.Show("fail in removing password!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Else
                    Try
                        W7MPCL.DeterminePassword.WriteRegPwd(txtNewPwd.Text)
                        MessageBox.Show("Set password successfully!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch
                        MessageBox.Show("fail in setting password!", My.Application.Info.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                txtOldPwd.Text = ""
                txtNewPwd.Text = ""
                txtNewPwdAgain.Text = ""
            End If
        End If
    End Sub
#End Region

#Region "Color Schemes Type"
    Private Sub InitColorSchemesType()
        Dim strDefaultSchemesType As String
        ' The current scheme's name, compared below with each enum name so the combo box opens on
        ' it.
        strDefaultSchemesType = W7MPCL.DotNetBarColorSchemeType.ColorSchemeType.ToString

        Dim strColorSchemesType As String
        For Each strColorSchemesType In [Enum].GetNames(GetType(DevComponents.DotNetBar.eStyle))
            cboColorSchemesType.Items.Add(strColorSchemesType)
            ' Reads as "is not empty": the inner comparison yields a Boolean that is then compared
            ' with False. With an empty name, no item is selected.
            If strDefaultSchemesType = "" = False Then
                If strColorSchemesType = strDefaultSchemesType Then
                    cboColorSchemesType.Text = strColorSchemesType
                End If
            End If
        Next
    End Sub

    Private Sub cboColorSchemesType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColorSchemesType.SelectedIndexChanged
        If blnInitFinished Then
            If cboColorSchemesType.SelectedIndex >= 0 Then
                Dim StrColorSchemesType As String
                Dim ColorSchemesType As DevComponents.DotNetBar.eStyle
                StrColorSchemesType = cboColorSchemesType.SelectedItem.ToString

                ' The item text came from Enum.GetNames, so parsing it yields the matching eStyle
                ' value.
                ColorSchemesType = [Enum].Parse(GetType(DevComponents.DotNetBar.eStyle), StrColorSchemesType)
                W7MPCL.DotNetBarColorSchemeType.ColorSchemeType = ColorSchemesType
                Moudle_Other.objStyleManager.ManagerStyle = ColorSchemesType
                ' The main window's title bar takes its colours from the new scheme.
                frmOptions.ObjfrmMain.DeepTitleColor()
            End If
        End If
    End Sub

    Private Sub btnRestoreColorSchemeType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestoreColorSchemeType.Click
        W7MPCL.DotNetBarColorSchemeType.ColorSchemeType = W7MPCL.DotNetBarColorSchemeType.DefaultColorSchemeType
        ' If this changes the selection, SelectedIndexChanged applies the default again and also
        ' recolours the main window's title bar.
        cboColorSchemesType.Text = W7MPCL.DotNetBarColorSchemeType.DefaultColorSchemeType.ToString
        ' Applied directly as well, because SelectedIndexChanged does not fire when the combo box
        ' already shows the default.
        Moudle_Other.objStyleManager.ManagerStyle = W7MPCL.DotNetBarColorSchemeType.DefaultColorSchemeType
    End Sub

    Private Sub chkMinNoTray_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMinToTray.CheckedChanged
        ' Saved on every toggle, including the one raised while Load sets the box.
        MyCls.MyClsRegConfig.MinToTray = chkMinToTray.Checked
    End Sub

    Private Sub chkDisableStartupLiveUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDisableStartupLiveUpdate.CheckedChanged
        ' Saved immediately, with no OK step, like the tray option above.
        MyCls.MyClsRegConfig.DisableStartupLiveUpdate = chkDisableStartupLiveUpdate.Checked
    End Sub
#End Region

End Class
End Namespace
