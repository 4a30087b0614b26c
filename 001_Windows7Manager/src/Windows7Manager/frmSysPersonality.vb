Imports System.ServiceProcess.ServiceController
Imports System.ServiceProcess
Imports System.Diagnostics.FileVersionInfo
Imports System.Management

Namespace Windows7Manager
Partial Public Class frmSysPersonality
    Inherits System.Windows.Forms.Form

    Private c1b0f74136ae7ed6c660345f75ecc03ab As A.cb0d8609f6e337a6839b4eab9eca9aa2d.c303362f4fbb075d7391323f7adb4ccfc
    ''' <summary>
    ''' Becomes True only at the end of Load, so handlers can tell user edits apart from the changes
    ''' made while the page is being filled.
    ''' </summary>
    Private cd34bb578319acadc4d6798bb448417da As Boolean
    Friend WithEvents ce04a6820a14359b71125ac584607f820 As DevComponents.DotNetBar.TabItem
    Friend WithEvents cef26df1578ef86853fcb18aa17c36b35 As DevComponents.DotNetBar.TabItem
    Friend WithEvents cc7111dd6a20ea2936e964c13061d2609 As DevComponents.DotNetBar.TabItem
    Friend WithEvents c78d611b37b8d8bc7529cfbdee6d35c8c As DevComponents.DotNetBar.TabItem
    Friend WithEvents c1a5d730442dbd86eab3f2aa89a20b8e7 As DevComponents.DotNetBar.TabItem
    Friend WithEvents c0607de613eba8e53f3bed2b5163c099b As DevComponents.DotNetBar.TabItem
    Friend WithEvents c18d145a2a0c563da5c6dcaf4aa83b1da As DevComponents.DotNetBar.TabItem
    Friend WithEvents c371bedbd6f98ea1c7c3cc180fac527ac As System.Windows.Forms.GroupBox
    Friend WithEvents cdc544a77425541d8f5021257afed538b As System.Windows.Forms.CheckBox
    Friend WithEvents cd6bc6df8083b7971ef02c7a47f23946b As System.Windows.Forms.CheckBox
    Friend WithEvents cfcf8fa943bd8aba81497726af887a9fb As System.Windows.Forms.CheckBox
    Friend WithEvents ce0af4cb48b5346ce00437917963aa52a As System.Windows.Forms.CheckBox
    Friend WithEvents c3ea0d1d6d346eab82b21e81da46a1b8c As System.Windows.Forms.CheckBox
    Friend WithEvents cedf300a16f432a2f81bc66fb9781a325 As System.Windows.Forms.ComboBox
    Friend WithEvents ca221f23a36f6d2c1aea562402263729a As System.Windows.Forms.ComboBox
    Friend WithEvents c6802ab15cd99a97539df4227d95ce09d As System.Windows.Forms.CheckBox
    Friend WithEvents c3303de4897337e9e754a6aef70bd1da4 As System.Windows.Forms.CheckBox
    Friend WithEvents c759a0a2fcc2871709284f299642b9971 As System.Windows.Forms.CheckBox
    Friend WithEvents cf612e3b0bd00cc6d4c33da4faeaee85c As System.Windows.Forms.ComboBox
    Friend WithEvents c94110daba5aa88410b5923c94d9ccbe2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents c9366e45b65bf0e2c544396de33b1ec35 As System.Windows.Forms.NumericUpDown
    Friend WithEvents c30813833752a844ef210a3875d5ce007 As System.Windows.Forms.ComboBox
    Friend WithEvents ccf214b4aaaedbdfcb5bcf6b18607ea37 As System.Windows.Forms.CheckBox
    Friend WithEvents c75f3d6a9848c4df8dcb7cdac9290e2c7 As System.Windows.Forms.CheckBox
    Friend WithEvents cf1f095bb102d415bf342a3f0b5fcf96b As System.Windows.Forms.CheckBox
    Friend WithEvents cbeb55c4f5922a28c4a8dfeb519352b98 As System.Windows.Forms.CheckBox
    Friend WithEvents c377660ed77b4b72a3d7b732ff48ff0ff As System.Windows.Forms.GroupBox
    Friend WithEvents c3ae43b4fc3d6c82496cdd0ff573e9775 As System.Windows.Forms.CheckBox
    Friend WithEvents cc22cec3a86c87c3f88a2645dc6903302 As System.Windows.Forms.CheckBox
    Friend WithEvents c853fd0962ccd196acdd032a5ca498cf3 As System.Windows.Forms.CheckBox
    Friend WithEvents cfb48ab853d556a0ace7b3789a545d818 As System.Windows.Forms.CheckBox

#Region "Initialization"

    ''' <summary>
    ''' The order matters: controls are filled first and the flag is set last, so the
    ''' SelectedValueChanged handler ignores every change that happens during loading.
    ''' </summary>
    Private Sub cd766e0287c47f67c7da7494cfc134898(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        c89b13ae21dd9cfda15f94f099c1554df()
        c611b6129cbee3ea72a595dd4173881a1()
        ca104d33c12b944532404f0744058f276()
        ca58f63b4d74fab184f0030f4db6e44a7()
        c8aac132224e94c9cbccb3a95c2d31cd3()
        ca1d60526b0e71d17b6a754001278ad28()
        c9d39648196fd1cf70a4a15cce8ba1d74()
        c3b1f5f6b5a25dfae9b858e27ebf2a4ed()
        ' This must stay the last step. If it were set earlier, filling the delay combo would fire
        ' its handler and overwrite the numeric value that was just loaded.
        cd34bb578319acadc4d6798bb448417da = True
    End Sub

    Private Sub c89b13ae21dd9cfda15f94f099c1554df()
        ' icon resize for D.P.I
        Dim DPIscale As Single = W7MPCL.DPI.GetDPIScale
        Dim Length As Integer = 24
        'Icon Resize
        Dim IconLength As Integer = CInt(Length * DPIscale)
        c18d145a2a0c563da5c6dcaf4aa83b1da.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.SysPersonality32, IconLength, IconLength)
        c0607de613eba8e53f3bed2b5163c099b.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Explorer32, IconLength, IconLength)
        c1a5d730442dbd86eab3f2aa89a20b8e7.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Explorer32, IconLength, IconLength)
        c78d611b37b8d8bc7529cfbdee6d35c8c.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Desktop32, IconLength, IconLength)
        cc7111dd6a20ea2936e964c13061d2609.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.StartMenu32, IconLength, IconLength)
        ce04a6820a14359b71125ac584607f820.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Taskbar32, IconLength, IconLength)
        cef26df1578ef86853fcb18aa17c36b35.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Notification32, IconLength, IconLength)
    End Sub

    ''' <summary>
    ''' Copies the stored settings into the controls. Each combo is filled in its own Try, so one
    ''' failure does not stop the others from loading. A failure is silent, and that control keeps
    ''' its designer value.
    ''' </summary>
    Private Sub c611b6129cbee3ea72a595dd4173881a1()
        With c1b0f74136ae7ed6c660345f75ecc03ab
            cd6bc6df8083b7971ef02c7a47f23946b.Checked = .c6d5d4f9592f9d7c6ef401c897a0d4c19
            cfcf8fa943bd8aba81497726af887a9fb.Checked = .c5531b878316f94b05e68b5ea4368d230
            cdc544a77425541d8f5021257afed538b.Checked = .c289fb8f636e07e83918f9ff584482528
            ce0af4cb48b5346ce00437917963aa52a.Checked = .cf1ab995ee2ef074e104b63d197c947cc
            c3ea0d1d6d346eab82b21e81da46a1b8c.Checked = .c6f08e0ca16d8a4a987bd021a3b1f8488
            cfb48ab853d556a0ace7b3789a545d818.Checked = .c6801b93d873c06d88359780afd8f61cb
            c853fd0962ccd196acdd032a5ca498cf3.Checked = .c26eb219dcd0920f46425961dc9a3c7f6
            c3ae43b4fc3d6c82496cdd0ff573e9775.Checked = .c85afcaac7d0ee05524b4b00d1e1c765d()
            cc22cec3a86c87c3f88a2645dc6903302.Checked = .c1b4fae8eb110da54ced0691eb3e17191

            c94110daba5aa88410b5923c94d9ccbe2.Value = .cea78a464dab31313c6bfa7e9db378f01

            Try

                ' A value outside the NumericUpDown Minimum/Maximum throws
                ' ArgumentOutOfRangeException. When that happens the control keeps its designer
                ' value.
                c9366e45b65bf0e2c544396de33b1ec35.Value = .ce11a4f7b5debea6329e700620507125a
            Catch ex As Exception

            End Try

            Try
                Dim al As New ArrayList
                al.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94418))
                al.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94453))
                al.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94490))
                W7MPCL.ComboBoxSetting.AddDataToComboBox(c30813833752a844ef210a3875d5ce007, al)
                ' Called directly so the combo text matches the loaded number. ValueChanged does
                ' not fire if the loaded value equals the control's starting value.
                cd35b7101b0e3ceb65052f89fbe93cb3c(Nothing, Nothing)
            Catch ex As Exception

            End Try

            Try
                Dim alToProcessPriority As New ArrayList
                alToProcessPriority.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94543))
                alToProcessPriority.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94566))
                alToProcessPriority.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94587))
                alToProcessPriority.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94622))
                alToProcessPriority.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94645))
                W7MPCL.ComboBoxSetting.AddDataToComboBox(cf612e3b0bd00cc6d4c33da4faeaee85c, alToProcessPriority)
                Dim pValue As String = c1b0f74136ae7ed6c660345f75ecc03ab.c44c8d31c3c670700289c3b4fbff0daaf.ToString
                ' The last argument is the same entry that restore-defaults selects, so both paths
                ' fall back to one choice.
                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cf612e3b0bd00cc6d4c33da4faeaee85c, True, False, pValue, A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94670))
            Catch ex As Exception

            End Try

            c6802ab15cd99a97539df4227d95ce09d.Checked = .c0eea301d2ba35359f11885b6494b750f
            Try
                Dim ddl As New ArrayList

                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94675))
                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94708))
                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94741))
                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94772))
                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94809))
                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94868))
                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94933))
                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94996))
                ddl.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95083))
                W7MPCL.ComboBoxSetting.AddDataToComboBox(ca221f23a36f6d2c1aea562402263729a, ddl)
                Dim Value As String = c1b0f74136ae7ed6c660345f75ecc03ab.c67e00c71c5c9ec7551c24d710b6b30f8
                ' The fallback entry here is also the one restore-defaults selects.
                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(ca221f23a36f6d2c1aea562402263729a, True, False, Value, A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95178))
            Catch ex As Exception

            End Try

            Try
                Dim udlv As New ArrayList
                udlv.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95181))
                udlv.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95202))
                udlv.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95245))
                W7MPCL.ComboBoxSetting.AddDataToComboBox(cedf300a16f432a2f81bc66fb9781a325, udlv)
                Dim Value As String = .c1a54a2d0430522ab3f7a19a4125600a3
                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cedf300a16f432a2f81bc66fb9781a325, True, False, Value, "")
            Catch ex As Exception

            End Try

        End With
    End Sub

    ''' <summary>
    ''' Writes the controls back to the stored settings. Plain checkboxes are always written. Each
    ''' grouped value is written only when its enabling control is on; otherwise the stored value is
    ''' left unchanged.
    ''' </summary>
    Private Sub c016dbbc72c1d3fb54f7cf5c347253bb8()
        With c1b0f74136ae7ed6c660345f75ecc03ab
            .c6d5d4f9592f9d7c6ef401c897a0d4c19 = cd6bc6df8083b7971ef02c7a47f23946b.Checked
            .c5531b878316f94b05e68b5ea4368d230 = cfcf8fa943bd8aba81497726af887a9fb.Checked
            .c289fb8f636e07e83918f9ff584482528 = cdc544a77425541d8f5021257afed538b.Checked
            .cf1ab995ee2ef074e104b63d197c947cc = ce0af4cb48b5346ce00437917963aa52a.Checked
            .c6f08e0ca16d8a4a987bd021a3b1f8488 = c3ea0d1d6d346eab82b21e81da46a1b8c.Checked
            .c6801b93d873c06d88359780afd8f61cb = cfb48ab853d556a0ace7b3789a545d818.Checked
            .c26eb219dcd0920f46425961dc9a3c7f6 = c853fd0962ccd196acdd032a5ca498cf3.Checked

            ' When this box is off, neither value in the group is saved, even if its checkbox
            ' changed.
            If cbeb55c4f5922a28c4a8dfeb519352b98.Checked Then
                ' Written through a method call, the counterpart of the method call that reads
                ' this value on load.
                .cf0a2cb833cdc7cc2dce0e5cec2c0695a(c3ae43b4fc3d6c82496cdd0ff573e9775.Checked)
                .c1b4fae8eb110da54ced0691eb3e17191 = cc22cec3a86c87c3f88a2645dc6903302.Checked
            End If

            If c75f3d6a9848c4df8dcb7cdac9290e2c7.Checked Then
                .ce11a4f7b5debea6329e700620507125a = c9366e45b65bf0e2c544396de33b1ec35.Value
            End If

            If cf1f095bb102d415bf342a3f0b5fcf96b.Checked Then
                .c44c8d31c3c670700289c3b4fbff0daaf = cf612e3b0bd00cc6d4c33da4faeaee85c.SelectedValue
            End If

            If ccf214b4aaaedbdfcb5bcf6b18607ea37.Checked Then
                .cea78a464dab31313c6bfa7e9db378f01 = c94110daba5aa88410b5923c94d9ccbe2.Value
            End If

            .c0eea301d2ba35359f11885b6494b750f = c6802ab15cd99a97539df4227d95ce09d.Checked
            ' This one is gated on the combo's Enabled state, not a checkbox. That is why
            ' restore-defaults sets Enabled directly.
            If cedf300a16f432a2f81bc66fb9781a325.Enabled Then

                ' A selected item is required, because SelectedValue is dereferenced.
                ' Restore-defaults guarantees one by selecting index 0.
                .c1a54a2d0430522ab3f7a19a4125600a3 = cedf300a16f432a2f81bc66fb9781a325.SelectedValue.ToString

            End If

            If c759a0a2fcc2871709284f299642b9971.Checked Then .c67e00c71c5c9ec7551c24d710b6b30f8 = ca221f23a36f6d2c1aea562402263729a.SelectedValue.ToString

        End With
    End Sub

    ''' <summary>
    ''' Resets the controls to default values and turns on every enabling control. The next save
    ''' then writes all of them, not only the ones that were already enabled.
    ''' </summary>
    Private Sub ce5356ade07ad493e8948e9f20a00f701()
        W7MPCL.SetCheckbox.UncheckAllCheckbox(c371bedbd6f98ea1c7c3cc180fac527ac, False)

        ' Checking this also re-enables its group through the CheckedChanged handler.
        cbeb55c4f5922a28c4a8dfeb519352b98.Checked = True
        ' Nothing converts to False for a Boolean, so both boxes end up unchecked.
        c3ae43b4fc3d6c82496cdd0ff573e9775.Checked = Nothing
        cc22cec3a86c87c3f88a2645dc6903302.Checked = Nothing

        ' Setting this first enables the delay controls through its handler before the value is
        ' assigned.
        c75f3d6a9848c4df8dcb7cdac9290e2c7.Checked = True
        'Value = 3 => 3 seconds delay
        c9366e45b65bf0e2c544396de33b1ec35.Value = 3
        cf1f095bb102d415bf342a3f0b5fcf96b.Checked = True
        cf612e3b0bd00cc6d4c33da4faeaee85c.SelectedValue = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94670)
        ccf214b4aaaedbdfcb5bcf6b18607ea37.Checked = True
        c94110daba5aa88410b5923c94d9ccbe2.Value = 400
        c759a0a2fcc2871709284f299642b9971.Checked = True
        ca221f23a36f6d2c1aea562402263729a.SelectedValue = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95178)
        ' Setting Enabled directly leaves the matching checkbox as it is. The next CheckedChanged
        ' on that box overrides this.
        cedf300a16f432a2f81bc66fb9781a325.Enabled = True
        cedf300a16f432a2f81bc66fb9781a325.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Runs a system tool only after the user confirms. Any failure to start it is swallowed.
    ''' </summary>
    Private Sub c5793424e1f84e857a90f87e2be0449a5(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles c94f1a5a99a5e13b823e5e195acfb2972.LinkClicked
        Dim result As DialogResult = MessageBox.Show(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95294), A.c71853b7470024b01d46ff19913bfdfec.c32b8312416d3ca08b1e82cabf78323d9.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = System.Windows.Forms.DialogResult.Yes Then
            Try
                Dim myprocList As New Process
                With myprocList
                    ' UseShellExecute must be False for CreateNoWindow to take effect.
                    .StartInfo.UseShellExecute = False
                    .StartInfo.CreateNoWindow = True
                    ' Environment.SystemDirectory has no trailing separator, so the appended name
                    ' must begin with one.
                    .StartInfo.FileName = Environment.SystemDirectory & A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95428)
                    .StartInfo.Arguments = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95455)
                    .Start()

                    ' Each OK press re-checks HasExited. The message keeps reappearing until the
                    ' tool has exited, and the page is blocked the whole time.
                    While Not myprocList.HasExited
                        MessageBox.Show(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95500), A.c71853b7470024b01d46ff19913bfdfec.c32b8312416d3ca08b1e82cabf78323d9.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End While
                End With
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub c58bed92c527cdc5a9b3b02f8882c02e6(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbeb55c4f5922a28c4a8dfeb519352b98.CheckedChanged
        c377660ed77b4b72a3d7b732ff48ff0ff.Enabled = cbeb55c4f5922a28c4a8dfeb519352b98.Checked

    End Sub

    Private Sub c19f79929f465de3890f88aa51129bd6e(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles c83cc6ecaef709bcdd15ee37f3de7ba6f.LinkClicked
        Try
            Dim absolutePath As Process = New Process
            ' Application.StartupPath has no trailing separator, so the appended path must begin
            ' with one.
            absolutePath.StartInfo.FileName = Application.StartupPath & A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95632)
            absolutePath.Start()
            ' Blocks the UI thread until the launched program closes.
            absolutePath.WaitForExit()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub c548d17c66c7cd0b1871db8e05874c29e(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cdd128a16e855cdbf6cb6fe4c4076ac8c.LinkClicked
        Try
            Dim Dfa As New frmDragFileAction
            ' The form is shown modeless, so this handler returns at once.
            Dfa.Show()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cdad5486ea64f3b4c769f8d6b9f615032(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c75f3d6a9848c4df8dcb7cdac9290e2c7.CheckedChanged
        c30813833752a844ef210a3875d5ce007.Enabled = c75f3d6a9848c4df8dcb7cdac9290e2c7.Checked
        c9366e45b65bf0e2c544396de33b1ec35.Enabled = c75f3d6a9848c4df8dcb7cdac9290e2c7.Checked
    End Sub

    ''' <summary>
    ''' Turns the combo choice into the numeric delay. Two entries map to the sentinels 0 and -1.
    ''' The third entry keeps any positive value already set.
    ''' </summary>
    Private Sub c7e20a39ba0c24eff6a844f3109c03f89(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c30813833752a844ef210a3875d5ce007.SelectedValueChanged

        ' Ignored until Load has finished, so filling the combo cannot overwrite the loaded delay.
        If cd34bb578319acadc4d6798bb448417da Then
            Dim ValueChange As String = c30813833752a844ef210a3875d5ce007.SelectedValue.ToString
            If ValueChange = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(85399) Then
                c9366e45b65bf0e2c544396de33b1ec35.Value = 0
            ElseIf ValueChange = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95673) Then
                ' Example: switching from an entry shown for 0 or -1 sets the delay to 3. A delay
                ' of 5 stays 5.
                If c9366e45b65bf0e2c544396de33b1ec35.Value = 0 OrElse c9366e45b65bf0e2c544396de33b1ec35.Value = -1 Then
                    c9366e45b65bf0e2c544396de33b1ec35.Value = 3
                End If
            ElseIf ValueChange = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95696) Then
                c9366e45b65bf0e2c544396de33b1ec35.Value = -1
            End If
        End If
    End Sub


    ''' <summary>
    ''' The inverse of the selection handler: 0 and -1 select their own entries, and any other value
    ''' selects the general entry. Setting Text can raise SelectedValueChanged again. Once loading
    ''' is done, that handler writes only the same sentinel, or leaves a positive value alone, so
    ''' the exchange stops.
    ''' </summary>
    Private Sub cd35b7101b0e3ceb65052f89fbe93cb3c(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c9366e45b65bf0e2c544396de33b1ec35.ValueChanged
        Dim UpDownValue As Decimal = c9366e45b65bf0e2c544396de33b1ec35.Value
        If UpDownValue = 0 Then
            c30813833752a844ef210a3875d5ce007.Text = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(85399)
        ElseIf UpDownValue = -1 Then
            c30813833752a844ef210a3875d5ce007.Text = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95711)
        Else : c30813833752a844ef210a3875d5ce007.Text = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95728)
        End If
    End Sub

    Private Sub c599d54ffaf0e8220bac45b40955e750c(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cf1f095bb102d415bf342a3f0b5fcf96b.CheckedChanged
        cf612e3b0bd00cc6d4c33da4faeaee85c.Enabled = cf1f095bb102d415bf342a3f0b5fcf96b.Checked
    End Sub

    Private Sub c54042e9d3293732186f136d786bccbd9(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ccf214b4aaaedbdfcb5bcf6b18607ea37.CheckedChanged
        c94110daba5aa88410b5923c94d9ccbe2.Enabled = ccf214b4aaaedbdfcb5bcf6b18607ea37.Checked
    End Sub

    Private Sub c8cad28ee62eab54d5c6dcd24f850e51c(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c759a0a2fcc2871709284f299642b9971.CheckedChanged
        ca221f23a36f6d2c1aea562402263729a.Enabled = c759a0a2fcc2871709284f299642b9971.Checked
    End Sub

    Private Sub c93f165c1e7d5ae85737b4baee6f1bb4e(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3303de4897337e9e754a6aef70bd1da4.CheckedChanged
        cedf300a16f432a2f81bc66fb9781a325.Enabled = c3303de4897337e9e754a6aef70bd1da4.Checked
    End Sub

    Private Sub cc5d77a3e094bcd511674df77c46bf656(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cbbc8a959a75ef143a7f85d10f0065180.LinkClicked
        Try
            Dim Serv As New Process
            ' SystemDirectory has no trailing separator, so the appended name must begin with one.
            ' Unlike the confirmed tool, this launch does not wait for the process to exit.
            Serv.StartInfo.FileName = Environment.SystemDirectory & A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95753)
            Serv.StartInfo.Arguments = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95780)
            Serv.Start()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
End Namespace
