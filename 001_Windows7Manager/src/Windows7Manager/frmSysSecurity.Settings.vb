' Moves values in both directions between the form's controls and the cache object held in
' c32a41755eba3df94908e8e13c0314b37. SetControlsValue copies cached values into a block of
' checkboxes and a counter. GetControlValues and GetFileSharingControlValues copy control state
' back; the file-sharing read validates text fields first and reports success through
' fileSharingValuesRead. CheckedChanged handlers keep each option's input enabled only while its
' checkbox is ticked. Apply gathers everything, then calls
' A.c84d4ba2517fbf223f4cf2479c54b9a1c.c5901cb7497e627ce22e66b833c077e24 only if the file-sharing
' read completed, and Reset confirms, restores defaults and then runs Apply itself.
Imports W7MPCL
Imports A.cb0d8609f6e337a6839b4eab9eca9aa2d

Namespace Windows7Manager
Partial Public Class frmSysSecurity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cache object that every Get/Set method here reads or writes through a With block, so it must
    ''' be assigned before any of them runs; a member access on Nothing throws
    ''' NullReferenceException.
    ''' </summary>
    Dim c32a41755eba3df94908e8e13c0314b37 As cb3a82b35c7f87ab60372955c12dc5b2d
    ''' <summary>
    ''' Set False on entry to GetFileSharingControlValues and True only when that method reaches its
    ''' end, so btnApply_Click can tell whether a validation message stopped the read.
    ''' </summary>
    Private fileSharingValuesRead As Boolean

    Friend WithEvents c45dcee02ca185ba0f81e85ca1f979988 As System.Windows.Forms.Panel
    Friend WithEvents c1921e2325c47d14a78a3c353a76a356a As System.Windows.Forms.CheckBox
    Friend WithEvents c5823d44b2a58fe058ec129641d743474 As System.Windows.Forms.CheckBox
    Friend WithEvents ce54b82afac13d74b19a776831874e3ce As System.Windows.Forms.CheckBox
    Friend WithEvents c7ba5964b6ee965cbeb0734dc63309410 As System.Windows.Forms.CheckBox
    Friend WithEvents cc36fd5951d60d9329585511615368a75 As System.Windows.Forms.CheckBox
    Friend WithEvents c15078f918b6d66e4dcaa8d14326f95fc As System.Windows.Forms.CheckBox
    Friend WithEvents chkDisableCount As System.Windows.Forms.CheckBox
    Friend WithEvents c43f4901b413735831cfe2c9b1e7abff8 As System.Windows.Forms.CheckBox
    Friend WithEvents nudDisableCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents cd973eca912c7268b18bafb39d1ae6eea As System.Windows.Forms.CheckBox
    Friend WithEvents cbd07c96a3158c803895b1f0da292d22c As System.Windows.Forms.CheckBox
    Friend WithEvents c608d8653b0ff1bf536e07981ef224b2b As System.Windows.Forms.Panel
    Friend WithEvents c9ac06efd43132861e8d3e3dc27518aa0 As System.Windows.Forms.ComboBox
    Friend WithEvents cc31448b15f51cd85ba53dde7ff021025 As System.Windows.Forms.CheckBox
    Friend WithEvents cd37d1fa6f4fcdd7cb099cdd92756a8e6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents c2cb8a840fc1c24ec57f8978b20325fbc As System.Windows.Forms.CheckBox
    Friend WithEvents ccd7355cd40118fafc28c591e1d9688b6 As System.Windows.Forms.CheckBox
    Friend WithEvents c376bc0095492dae82d00b889a0de0977 As PresentationControls.CheckBoxComboBox
    Friend WithEvents c591a3267af6f57c8eebcd7847ad328a3 As System.Windows.Forms.CheckBox
    Friend WithEvents c2a33260a15d264733cd805cd851206b6 As System.Windows.Forms.CheckBox
    Friend WithEvents c0bedf3fbfebb37e84f17f6d1820f2a56 As System.Windows.Forms.CheckBox
    Friend WithEvents c0f17c2f842a97b7a1fa83faba61b78ce As System.Windows.Forms.ComboBox
    Friend WithEvents c8e55bfd2b7db60bd0df35491b24cd449 As System.Windows.Forms.CheckBox
    Friend WithEvents c9d73a95207560810a04bbcecdc47d8ed As System.Windows.Forms.CheckBox
    Friend WithEvents ce5e4843ee6bf997f58532e002dc43218 As System.Windows.Forms.GroupBox
    Friend WithEvents c5f55a8695672c54a1ae099f64a9ab63f As System.Windows.Forms.TextBox
    Friend WithEvents ce68a14a1f44e68b1da295fde0bec71ee As System.Windows.Forms.TextBox
    Friend WithEvents c6a5b1e7e4f86338e8e9043add95bd392 As System.Windows.Forms.CheckBox
    Friend WithEvents cf5a144b2b291e080642a22189ddd84e9 As System.Windows.Forms.ComboBox
    Friend WithEvents c10cf48cd3cd3ded072c04662685bee93 As System.Windows.Forms.CheckBox
    Friend WithEvents cc668de2fbd290e500731dbb24fae19f4 As System.Windows.Forms.CheckBox
    Friend WithEvents c0184488a3a9e962ad9be7fdc574d72d3 As System.Windows.Forms.GroupBox
    Friend WithEvents c1a080d38fe071973c28591a0a378022f As System.Windows.Forms.TextBox
    Friend WithEvents c8f8bdb3a220f7828cc5f9057db82e9f5 As System.Windows.Forms.Button
    Friend WithEvents ca0ae0ac9ad7ad15b43d7f21a636d6176 As System.Windows.Forms.TextBox
    Friend WithEvents cc41e16af508bf97c286fa128809927f9 As System.Windows.Forms.TextBox
    Friend WithEvents c03380100b701431773c63996e06155f0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents cecb78a6767242c49c1714c645e5ff80f As System.Windows.Forms.CheckBox
    Friend WithEvents c93af30cf41f5b66b9f22af38aab18e8e As System.Windows.Forms.CheckBox
    Friend WithEvents c6d4ab7a19e053c8cabf53d4be8c75c86 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Inputs are copied only where their enabling checkbox is ticked, so an unticked option leaves
    ''' the cached value as it was instead of clearing it, except in the branches that explicitly
    ''' blank fields.
    ''' </summary>
    Private Sub GetFileSharingControlValues()
        fileSharingValuesRead = False
        With c32a41755eba3df94908e8e13c0314b37
            ' CustomShare_CheckedChanged disables this group while custom share is ticked, so in
            ' that case none of these values are read and the cache keeps what it held.
            If ce5e4843ee6bf997f58532e002dc43218.Enabled Then
                If c6a5b1e7e4f86338e8e9043add95bd392.Checked Then
                    ' Both text boxes must be non-empty, and whitespace counts as non-empty; if
                    ' either is blank the user is warned and the method returns before writing
                    ' anything, leaving fileSharingValuesRead False.
                    If ce68a14a1f44e68b1da295fde0bec71ee.Text <> "" AndAlso c5f55a8695672c54a1ae099f64a9ab63f.Text <> "" Then
                        .cede1772a34a25fe9ee8a2653d04d52e4 = ce68a14a1f44e68b1da295fde0bec71ee.Text
                        .c3ce75916e9cfa3c57cd570a39d033223 = c5f55a8695672c54a1ae099f64a9ab63f.Text
                    Else
                        MessageBox.Show(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(119834), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        Return
                    End If
                Else
                    ' With the credential box unticked both cached strings are blanked, so earlier
                    ' credentials do not survive into the next apply.
                    .cede1772a34a25fe9ee8a2653d04d52e4 = ""
                    .c3ce75916e9cfa3c57cd570a39d033223 = ""
                End If
                .cdd3b127cfeee6fb690075f612cc71c3b = c9d73a95207560810a04bbcecdc47d8ed.Checked
                .cb647eac7814445ed792ef61f52f32b61 = c591a3267af6f57c8eebcd7847ad328a3.Checked
                .cd48945b2939601efadd33e1614199727 = c2a33260a15d264733cd805cd851206b6.Checked
                .c9be86f5c85ea2513986f4e8f1edb4193 = c0bedf3fbfebb37e84f17f6d1820f2a56.Checked
                If c2cb8a840fc1c24ec57f8978b20325fbc.Checked Then
                    ' Convert.ToInt32 on a Decimal rounds half to even, for example 2.5 becomes 2;
                    ' with the limit box unticked the cached limit is left unchanged.
                    .c447adc1562d8a218a686e9c827743b78 = Convert.ToInt32(cd37d1fa6f4fcdd7cb099cdd92756a8e6.Value)
                End If
            End If
            If c8e55bfd2b7db60bd0df35491b24cd449.Checked Then
                ' CBool converts whatever the combo's SelectedValue holds; a value it cannot
                ' convert throws InvalidCastException here.
                .cf412d010bdae2f484285b70b6b7b37b4 = CBool(c0f17c2f842a97b7a1fa83faba61b78ce.SelectedValue)
            End If
            c61c0c363bd78abc4fbfed4772a997d4e()
            If cc31448b15f51cd85ba53dde7ff021025.Checked Then
                .cdb7334bcc8c160837240b6c1e7989f2f = CInt(c9ac06efd43132861e8d3e3dc27518aa0.SelectedValue)
            End If
            If c10cf48cd3cd3ded072c04662685bee93.Checked Then
                .cf5269da00c8dae0d8b3619f3dd24c083 = CBool(cf5a144b2b291e080642a22189ddd84e9.SelectedValue)
            End If
            ' The custom-share flag is stored before the check below, so a blank entry in
            ' ca0ae0ac9ad7ad15b43d7f21a636d6176 still updates this flag even though the method
            ' then returns.
            .cba2b1902b3473c543e223fe6446b8ed4 = cc668de2fbd290e500731dbb24fae19f4.Checked
            If cc668de2fbd290e500731dbb24fae19f4.Checked Then
                ' Only ca0ae0ac9ad7ad15b43d7f21a636d6176 is required;
                ' c1a080d38fe071973c28591a0a378022f and cc41e16af508bf97c286fa128809927f9 may be
                ' empty and are stored as they are.
                If ca0ae0ac9ad7ad15b43d7f21a636d6176.Text = "" Then
                    MessageBox.Show(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(119893), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Return
                End If
                .c82bb09ef443e6cdd3d07aee126bdfda6 = c1a080d38fe071973c28591a0a378022f.Text
                .c8ec50c4d13e567a50e84c3d93c84f1d4 = cc41e16af508bf97c286fa128809927f9.Text
                .c34582dd0db32d175095b47b0e604282d = ca0ae0ac9ad7ad15b43d7f21a636d6176.Text
                .cea271969fc6e3a0e27ab1ec744c6a584 = c93af30cf41f5b66b9f22af38aab18e8e.Checked
                .cc566fd105a18d2edf915311bb3f199b1 = cecb78a6767242c49c1714c645e5ff80f.Checked
                If c6d4ab7a19e053c8cabf53d4be8c75c86.Checked Then
                    .c6d009e9b0fa11c0e6f143622d103143d = Convert.ToInt32(c03380100b701431773c63996e06155f0.Value)
                End If
            Else
                ' Unticked custom share blanks these cached values and zeroes the limit;
                ' c82bb09ef443e6cdd3d07aee126bdfda6 is not cleared on this path and keeps its
                ' previous text.
                .c8ec50c4d13e567a50e84c3d93c84f1d4 = ""
                .c34582dd0db32d175095b47b0e604282d = ""
                .cea271969fc6e3a0e27ab1ec744c6a584 = False
                .cc566fd105a18d2edf915311bb3f199b1 = False
                .c6d009e9b0fa11c0e6f143622d103143d = 0
            End If
            fileSharingValuesRead = True
        End With
    End Sub

    ''' <summary>
    ''' Puts the file-sharing controls into their default state and writes a few defaults straight
    ''' into the cache; the rest reach the cache only when GetFileSharingControlValues runs
    ''' afterwards, as btnReset_Click arranges. Setting Checked here raises the CheckedChanged
    ''' handlers below, which re-enable the matching inputs.
    ''' </summary>
    Private Sub SetDefaultFileSharingControls()
        With c32a41755eba3df94908e8e13c0314b37
            ' The panel goes to the W7MPCL helper first, so the individual boxes set below are
            ' applied on top of whatever it leaves.
            W7MPCL.SetCheckbox.UncheckAllCheckbox(c608d8653b0ff1bf536e07981ef224b2b, False)
            c8e55bfd2b7db60bd0df35491b24cd449.Checked = True
            c0f17c2f842a97b7a1fa83faba61b78ce.SelectedValue = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(119823)
            c2cb8a840fc1c24ec57f8978b20325fbc.Checked = True
            ' The default limit is 0; because the limit box is ticked just above,
            ' GetFileSharingControlValues will store this 0.
            cd37d1fa6f4fcdd7cb099cdd92756a8e6.Value = 0
            cc31448b15f51cd85ba53dde7ff021025.Checked = True
            c9ac06efd43132861e8d3e3dc27518aa0.SelectedValue = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(7294)
            ca239b3dab9269144f3930f0642d412de()
            cf5a144b2b291e080642a22189ddd84e9.SelectedValue = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(119823)
            ' Stored immediately from whatever SelectedValue holds after the assignment above,
            ' rather than waiting for the Apply path.
            .cf5269da00c8dae0d8b3619f3dd24c083 = CBool(cf5a144b2b291e080642a22189ddd84e9.SelectedValue)
            ' The custom-share group is handled separately from the panel, and its cached strings
            ' and limit are reset here to match.
            W7MPCL.SetCheckbox.UncheckAllCheckbox(c0184488a3a9e962ad9be7fdc574d72d3, False)
            .c82bb09ef443e6cdd3d07aee126bdfda6 = ""
            .c8ec50c4d13e567a50e84c3d93c84f1d4 = ""
            .c34582dd0db32d175095b47b0e604282d = ""
            .c6d009e9b0fa11c0e6f143622d103143d = 0
        End With
    End Sub

    ''' <summary>
    ''' Both credential boxes follow this checkbox, matching GetFileSharingControlValues, which
    ''' reads them only while it is ticked.
    ''' </summary>
    Private Sub EnableCredentialFields_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c6a5b1e7e4f86338e8e9043add95bd392.CheckedChanged
        ce68a14a1f44e68b1da295fde0bec71ee.Enabled = c6a5b1e7e4f86338e8e9043add95bd392.Checked
        c5f55a8695672c54a1ae099f64a9ab63f.Enabled = c6a5b1e7e4f86338e8e9043add95bd392.Checked
    End Sub

    ''' <summary>
    ''' The list is read into the cache only while this box is ticked, so its enabled state mirrors
    ''' that rule; the handlers below follow the same pattern.
    ''' </summary>
    Private Sub EnableSharingOptionList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c8e55bfd2b7db60bd0df35491b24cd449.CheckedChanged
        c0f17c2f842a97b7a1fa83faba61b78ce.Enabled = c8e55bfd2b7db60bd0df35491b24cd449.Checked
    End Sub

    Private Sub EnableUserSelection_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ccd7355cd40118fafc28c591e1d9688b6.CheckedChanged
        c376bc0095492dae82d00b889a0de0977.Enabled = ccd7355cd40118fafc28c591e1d9688b6.Checked
    End Sub

    Private Sub EnableUserLimit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2cb8a840fc1c24ec57f8978b20325fbc.CheckedChanged
        cd37d1fa6f4fcdd7cb099cdd92756a8e6.Enabled = c2cb8a840fc1c24ec57f8978b20325fbc.Checked
    End Sub

    Private Sub EnableSharingValueList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cc31448b15f51cd85ba53dde7ff021025.CheckedChanged
        c9ac06efd43132861e8d3e3dc27518aa0.Enabled = cc31448b15f51cd85ba53dde7ff021025.Checked
    End Sub

    Private Sub EnableSharingSwitchList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c10cf48cd3cd3ded072c04662685bee93.CheckedChanged
        cf5a144b2b291e080642a22189ddd84e9.Enabled = c10cf48cd3cd3ded072c04662685bee93.Checked
    End Sub

    ''' <summary>
    ''' Flips two groups in opposite directions: ticking custom share enables
    ''' c0184488a3a9e962ad9be7fdc574d72d3 and disables ce5e4843ee6bf997f58532e002dc43218, which
    ''' makes GetFileSharingControlValues skip the standard block.
    ''' </summary>
    Private Sub CustomShare_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cc668de2fbd290e500731dbb24fae19f4.CheckedChanged
        c0184488a3a9e962ad9be7fdc574d72d3.Enabled = cc668de2fbd290e500731dbb24fae19f4.Checked
        ce5e4843ee6bf997f58532e002dc43218.Enabled = Not cc668de2fbd290e500731dbb24fae19f4.Checked
    End Sub

    Private Sub EnableCustomUserLimit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c6d4ab7a19e053c8cabf53d4be8c75c86.CheckedChanged
        c03380100b701431773c63996e06155f0.Enabled = c6d4ab7a19e053c8cabf53d4be8c75c86.Checked
    End Sub

    ''' <summary>
    ''' Each click toggles masking of ca0ae0ac9ad7ad15b43d7f21a636d6176. Password_TextChanged keeps
    ''' the button enabled only while that box holds text.
    ''' </summary>
    Private Sub ShowPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles c8f8bdb3a220f7828cc5f9057db82e9f5.Click
        ca0ae0ac9ad7ad15b43d7f21a636d6176.UseSystemPasswordChar = Not ca0ae0ac9ad7ad15b43d7f21a636d6176.UseSystemPasswordChar
    End Sub

    Private Sub Password_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ca0ae0ac9ad7ad15b43d7f21a636d6176.TextChanged
        ' Empty text disables the toggle, and masking stays in whatever state the last click left
        ' it.
        If ca0ae0ac9ad7ad15b43d7f21a636d6176.Text.Length > 0 Then
            c8f8bdb3a220f7828cc5f9057db82e9f5.Enabled = True
        Else
            c8f8bdb3a220f7828cc5f9057db82e9f5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Starts a program whose path is the system directory followed by a looked-up string; any
    ''' exception from Process.Start, such as a missing file, is shown as its message instead of
    ''' propagating.
    ''' </summary>
    Private Sub OpenSystemTool_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cd86d1208f6925809c3ae286bc10ccd3c.LinkClicked
        Try
            Process.Start(Environment.SystemDirectory & A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(119972))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, with a second looked-up string passed as the argument list.
    ''' </summary>
    Private Sub OpenSystemToolWithArguments_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles c14ce38592ba9922b25a91d1ba3d5b363.LinkClicked
        Try
            Process.Start(Environment.SystemDirectory & A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(119995), A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(120020))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region " Set Controls Value Methods "


    ''' <summary>
    ''' 'reads the values from the cache object and sets the control's
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControlsValue()
        ' Only the notification checkboxes and the counter are loaded here; this method does not
        ' touch the file-sharing controls.
        With c32a41755eba3df94908e8e13c0314b37
            'notifications
            cbd07c96a3158c803895b1f0da292d22c.Checked = .c4290bb77887e4a0da4867db80020d372
            cd973eca912c7268b18bafb39d1ae6eea.Checked = .c9c71bc7a51170097db581920109a906c
            c43f4901b413735831cfe2c9b1e7abff8.Checked = .ccd076e7966d526946f04f71350808bae

            ' NumericUpDown.Value throws ArgumentOutOfRangeException when the cached number lies
            ' outside Minimum..Maximum; the empty Catch swallows it and the control keeps its
            ' previous value.
            Try
                nudDisableCount.Value = .c4a55a47a0860150a87b2a4729b39dc58
            Catch

            End Try

            c15078f918b6d66e4dcaa8d14326f95fc.Checked = .c1bdb9fdd98c7c43cbdf2483152141ed2
            c1921e2325c47d14a78a3c353a76a356a.Checked = .c2c98bda58253efe83120b1c54e378bbb
            cc36fd5951d60d9329585511615368a75.Checked = .c88078c8a380f398343bcc88e6f2119b0
            c7ba5964b6ee965cbeb0734dc63309410.Checked = .c543f23af83074528dfffdca129dd4566
            ce54b82afac13d74b19a776831874e3ce.Checked = .cebc2609d8b7e6374d91fa7b2585b1f72
            c5823d44b2a58fe058ec129641d743474.Checked = .cdc667bb4040036f95a20e67af96548db
        End With
    End Sub

#End Region

#Region "Get Control Values"
    ''' <summary>
    ''' Mirror of SetControlsValue: each checkbox is written back to the same cache member it was
    ''' loaded from.
    ''' </summary>
    Private Sub GetControlValues()
        With c32a41755eba3df94908e8e13c0314b37
            'notification
            .c4290bb77887e4a0da4867db80020d372 = cbd07c96a3158c803895b1f0da292d22c.Checked
            .c9c71bc7a51170097db581920109a906c = cd973eca912c7268b18bafb39d1ae6eea.Checked
            .ccd076e7966d526946f04f71350808bae = c43f4901b413735831cfe2c9b1e7abff8.Checked
            ' The counter is stored only while chkDisableCount is ticked, otherwise the cached
            ' count stays as loaded; the Decimal is rounded half to even by Convert.ToInt32.
            If chkDisableCount.Checked = True Then .c4a55a47a0860150a87b2a4729b39dc58 = Convert.ToInt32(nudDisableCount.Value)
            .c1bdb9fdd98c7c43cbdf2483152141ed2 = c15078f918b6d66e4dcaa8d14326f95fc.Checked
            .c2c98bda58253efe83120b1c54e378bbb = c1921e2325c47d14a78a3c353a76a356a.Checked
            .c88078c8a380f398343bcc88e6f2119b0 = cc36fd5951d60d9329585511615368a75.Checked
            .c543f23af83074528dfffdca129dd4566 = c7ba5964b6ee965cbeb0734dc63309410.Checked
            .cebc2609d8b7e6374d91fa7b2585b1f72 = ce54b82afac13d74b19a776831874e3ce.Checked
            .cdc667bb4040036f95a20e67af96548db = c5823d44b2a58fe058ec129641d743474.Checked
        End With
    End Sub

#End Region

#Region "Set Default Values"

    ''' <summary>
    ''' Default for this block: the checkboxes in panel c45dcee02ca185ba0f81e85ca1f979988 go to the
    ''' W7MPCL helper, then the counter is turned back on with 10.
    ''' </summary>
    Private Sub UncheckAllControls()
        W7MPCL.SetCheckbox.UncheckAllCheckbox(c45dcee02ca185ba0f81e85ca1f979988, False)
        ' Ticking chkDisableCount raises its handler, enabling nudDisableCount, and
        ' GetControlValues will then store the 10 below.
        chkDisableCount.Checked = True
        nudDisableCount.Value = 10
    End Sub


#End Region

    Private Sub chkDisableCount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDisableCount.CheckedChanged
        nudDisableCount.Enabled = chkDisableCount.Checked
    End Sub

    ''' <summary>
    ''' Order matters: the three calls run first, then file sharing is read, and the final call runs
    ''' only after both reads succeed. The wait cursor is reset on both the early and the normal
    ''' exit.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        cb21d64febb4f398a4ca01ce96121b5ba()
        c6369f0c38bc47c5fb910f9eec3341bc1()
        cb8fdbe85327a21d9e18a4012dc4d05b5()
        ' An early Return inside this method leaves fileSharingValuesRead False, and then nothing
        ' further is stored or applied.
        GetFileSharingControlValues()
        If Not fileSharingValuesRead Then
            Me.Cursor = Cursors.Default
            Return
        End If
        GetControlValues()
        Me.Cursor = Cursors.Default
        ' Reached only when GetFileSharingControlValues completed, and only after the cursor has
        ' been restored.
        A.c84d4ba2517fbf223f4cf2479c54b9a1c.c5901cb7497e627ce22e66b833c077e24()
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Dim drq As DialogResult = MessageBox.Show(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(46303), My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Any answer other than No continues, and since the box offers only Yes and No, that means
        ' Yes.
        If drq = Windows.Forms.DialogResult.No Then Return
        c551bf874a857e2b3402efdd68d1be82b()
        c274f982c0aa8929426a3bba3a29d2365()
        c7c44e26226358ecfb66eac818ccd207f()
        ' Defaults are placed in the controls before Apply, so the control-to-cache reads inside
        ' Apply store them.
        SetDefaultFileSharingControls()
        UncheckAllControls()

        ' sender and e are Nothing here, which btnApply_Click accepts because it uses neither. If
        ' validation in GetFileSharingControlValues stops, the reset controls stay on screen but
        ' the later reads and the final call do not run.
        btnApply_Click(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Despite its name, this handles Click and gives focus to the clicked CheckBoxComboBox.
    ''' DirectCast throws InvalidCastException if sender is another type, and the empty Catch
    ''' ignores that.
    ''' </summary>
    Private Sub cmd_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles c376bc0095492dae82d00b889a0de0977.Click
        Try
            DirectCast(sender, PresentationControls.CheckBoxComboBox).Focus()
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
