' Shows and edits system personalization settings: on load it sizes the tab icons for the screen
' DPI, then copies values from ObjMyClsPersonalSet into check boxes, numeric boxes and combo
' boxes. SaveSystem writes the controls back to that object, skipping any optional value whose
' enabling check box is unchecked. RestoreSystem only moves the controls to default values and
' does not save them. Paired CheckedChanged handlers turn each value control on or off, and
' blnInitFinished keeps the wheel-scroll combo from changing the numeric box while the form is
' still being filled. Link handlers start external programs or open another form.
Imports System.ServiceProcess.ServiceController
Imports System.ServiceProcess
Imports System.Diagnostics.FileVersionInfo
Imports System.Management

Namespace Windows7Manager
Partial Public Class frmSysPersonality
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Settings object shared by InitSysPerSet (read) and SaveSystem (write); the With blocks in
    ''' both methods read and assign its properties directly.
    ''' </summary>
    Private ObjMyClsPersonalSet As Moudle_Function.MyClsPersonalSet
    ''' <summary>
    ''' Stays False until every init routine in the Load handler has returned;
    ''' cboWheelScrollLines_SelectedValueChanged does nothing until then, so filling the combo
    ''' during load cannot overwrite the scroll-line count that was just loaded.
    ''' </summary>
    Private blnInitFinished As Boolean

#Region "Initialization"

    ''' <summary>
    ''' Order matters: the flag is set last so that change events raised while the controls are
    ''' filled are ignored by the handlers that check it.
    ''' </summary>
    Private Sub frmSysPersonality_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetDPIScale()
        InitSysPerSet()
        InitExplorer1()
        InitExplorer2()
        InitDM()
        InitDesktop()
        InitTaskbar()
        InitNotify()
        blnInitFinished = True
    End Sub

    ''' <summary>
    ''' Scales a 24-pixel base icon size by the DPI factor, e.g. 24 * 1.25 = 30 or 24 * 1.5 = 36
    ''' pixels; CInt rounds to the nearest whole pixel.
    ''' </summary>
    Private Sub SetDPIScale()
        ' icon resize for D.P.I
        Dim DPIscale As Single = W7MPCL.DPI.GetDPIScale
        Dim Length As Integer = 24
        'Icon Resize
        Dim IconLength As Integer = CInt(Length * DPIscale)
        tiSystem.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.SysPersonality32, IconLength, IconLength)
        tiExplorer1.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Explorer32, IconLength, IconLength)
        tiExplorer2.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Explorer32, IconLength, IconLength)
        tiDesktop.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Desktop32, IconLength, IconLength)
        tiStartMenu.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.StartMenu32, IconLength, IconLength)
        tiTaskBar.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Taskbar32, IconLength, IconLength)
        tiNotification.Image = W7MPCL.MyClsIcon.ResizeImage(My.Resources.Notification32, IconLength, IconLength)
    End Sub

    ''' <summary>
    ''' Each combo box is filled and then matched to the stored value inside its own Try, so a
    ''' failure in one block leaves that combo empty while later settings still load.
    ''' </summary>
    Private Sub InitSysPerSet()
        With ObjMyClsPersonalSet
            chkVerboseStatus.Checked = .VerboseStatus
            chkShowInfoTip.Checked = .ShowInfoTip
            chkUserDuckingPreference.Checked = .UserDuckingPreference
            chbMetadataRetrieval.Checked = .DisableWMPAlbum
            chbNtfsEnableLastAccessUpdate.Checked = .NtfsEnableLastAccessUpdate
            chbSearchOnly.Checked = .SearchOnly
            chbSystemFolders.Checked = .SystemFolders
            chbAwayModeEnabled.Checked = .GetAwayModeEnabled()
            chbDisableHibernate.Checked = .DisableHibernate

            nudMouseHoverTime.Value = .MouseHoverTime

            Try

                ' NumericUpDown throws when the value lies outside its Minimum and Maximum; the
                ' empty Catch leaves the control at its previous value in that case.
                nudWheelScrollLines.Value = .WheelScrollLines
            Catch ex As Exception

            End Try

            Try
                Dim al As New ArrayList
                al.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94418))
                al.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94453))
                al.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94490))
                W7MPCL.ComboBoxSetting.AddDataToComboBox(cboWheelScrollLines, al)
                nudWheelScrollLines_ValueChanged(Nothing, Nothing)
            Catch ex As Exception

            End Try

            Try
                Dim alMouseSensitivity As New ArrayList
                alMouseSensitivity.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94543))
                alMouseSensitivity.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94566))
                alMouseSensitivity.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94587))
                alMouseSensitivity.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94622))
                alMouseSensitivity.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94645))
                W7MPCL.ComboBoxSetting.AddDataToComboBox(cboMouseSensitivity, alMouseSensitivity)
                ' Converted to a string so it can be compared against the combo's members; the
                ' last argument of the match call is the same value RestoreSystem later selects.
                Dim pValue As String = ObjMyClsPersonalSet.MouseSensitivity.ToString
                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboMouseSensitivity, True, False, pValue, A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94670))
            Catch ex As Exception

            End Try

            chkNoWinKeys.Checked = .NoWinKeys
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
                W7MPCL.ComboBoxSetting.AddDataToComboBox(cboInitialKeyboardIndicators, ddl)
                Dim Value As String = ObjMyClsPersonalSet.InitialKeyboardIndicators
                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboInitialKeyboardIndicators, True, False, Value, A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95178))
            Catch ex As Exception

            End Try

            Try
                Dim udlv As New ArrayList
                udlv.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95181))
                udlv.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95202))
                udlv.Add(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95245))
                W7MPCL.ComboBoxSetting.AddDataToComboBox(cboDisableSystemKeys, udlv)
                ' Matched with an empty last argument, unlike the other combo boxes, which pass a
                ' value here.
                Dim Value As String = .DisableSysKeys
                W7MPCL.ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(cboDisableSystemKeys, True, False, Value, "")
            Catch ex As Exception

            End Try

        End With
    End Sub

    ''' <summary>
    ''' Values without a gating check box are always written; power, wheel, sensitivity, hover and
    ''' keyboard-indicator values are written only when their check box (or, for system keys, the
    ''' combo's Enabled state) allows it, so otherwise the stored property is not assigned at all.
    ''' </summary>
    Private Sub SaveSystem()
        With ObjMyClsPersonalSet
            .VerboseStatus = chkVerboseStatus.Checked
            .ShowInfoTip = chkShowInfoTip.Checked
            .UserDuckingPreference = chkUserDuckingPreference.Checked
            .DisableWMPAlbum = chbMetadataRetrieval.Checked
            .NtfsEnableLastAccessUpdate = chbNtfsEnableLastAccessUpdate.Checked
            .SearchOnly = chbSearchOnly.Checked
            .SystemFolders = chbSystemFolders.Checked

            ' Hibernate and away-mode values are applied only when the same check box that enables
            ' grbPowerSettings is ticked.
            If chbEnablePowerSettings.Checked Then
                .SetToAwayMode(chbAwayModeEnabled.Checked)
                .DisableHibernate = chbDisableHibernate.Checked
            End If

            If chkWheelScrollLines.Checked Then
                ' The Decimal from the numeric box is converted implicitly to the property's type.
                .WheelScrollLines = nudWheelScrollLines.Value
            End If

            If chkMouseSensitivity.Checked Then
                .MouseSensitivity = cboMouseSensitivity.SelectedValue
            End If

            If chkMouseHoverTime.Checked Then
                .MouseHoverTime = nudMouseHoverTime.Value
            End If

            .NoWinKeys = chkNoWinKeys.Checked
            ' Enabled is driven by chbDisableSystemKeys_CheckedChanged, and RestoreSystem forces
            ' it to True, so this is the effective gate for this value.
            If cboDisableSystemKeys.Enabled Then

                .DisableSysKeys = cboDisableSystemKeys.SelectedValue.ToString

            End If

            If chkInitialKeyboardIndicators.Checked Then .InitialKeyboardIndicators = cboInitialKeyboardIndicators.SelectedValue.ToString

        End With
    End Sub

    Private Sub RestoreSystem()
        ' Runs first so the explicit assignments below decide the final state of the controls in
        ' grbSystem.
        W7MPCL.SetCheckbox.UncheckAllCheckbox(grbSystem, False)

        ' Setting these check boxes to True raises their CheckedChanged handlers when the state
        ' changes, which re-enables the paired value controls.
        chbEnablePowerSettings.Checked = True
        ' Nothing converts to False for a Boolean in Visual Basic, so both power options end up
        ' unchecked.
        chbAwayModeEnabled.Checked = Nothing
        chbDisableHibernate.Checked = Nothing

        chkWheelScrollLines.Checked = True
        'Value = 3 => 3 seconds delay
        nudWheelScrollLines.Value = 3
        chkMouseSensitivity.Checked = True
        cboMouseSensitivity.SelectedValue = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(94670)
        chkMouseHoverTime.Checked = True
        nudMouseHoverTime.Value = 400
        chkInitialKeyboardIndicators.Checked = True
        cboInitialKeyboardIndicators.SelectedValue = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95178)
        cboDisableSystemKeys.Enabled = True
        ' Index 0 selects the first entry added during InitSysPerSet.
        cboDisableSystemKeys.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Asks for Yes/No first; only on Yes does it start a program from the system directory with a
    ''' hidden window and no shell execute.
    ''' </summary>
    Private Sub lnlRestorePowerPlan_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnlRestorePowerPlan.LinkClicked
        Dim result As DialogResult = MessageBox.Show(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95294), My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = System.Windows.Forms.DialogResult.Yes Then
            Try
                Dim myprocList As New Process
                With myprocList
                    .StartInfo.UseShellExecute = False
                    .StartInfo.CreateNoWindow = True
                    .StartInfo.FileName = Environment.SystemDirectory & A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95428)
                    .StartInfo.Arguments = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95455)
                    .Start()

                    ' Each press of OK re-checks HasExited, so the information box keeps
                    ' reappearing until the started process has ended; any exception is swallowed.
                    While Not myprocList.HasExited
                        MessageBox.Show(A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95500), My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End While
                End With
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' The group's Enabled state mirrors the same check box that SaveSystem tests before writing
    ''' power settings.
    ''' </summary>
    Private Sub chbEnablePowerSettings_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbEnablePowerSettings.CheckedChanged
        grbPowerSettings.Enabled = chbEnablePowerSettings.Checked

    End Sub

    ''' <summary>
    ''' Starts a program located under the application's startup folder and blocks this form's UI
    ''' thread in WaitForExit until it closes; start errors are shown in a message box.
    ''' </summary>
    Private Sub c19f79929f465de3890f88aa51129bd6e(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles c83cc6ecaef709bcdd15ee37f3de7ba6f.LinkClicked
        Try
            Dim absolutePath As Process = New Process
            absolutePath.StartInfo.FileName = Application.StartupPath & A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95632)
            absolutePath.Start()
            absolutePath.WaitForExit()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opened with Show rather than ShowDialog, so this form stays usable while the new form is
    ''' open.
    ''' </summary>
    Private Sub llDragFileAction_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llDragFileAction.LinkClicked
        Try
            Dim Dfa As New frmDragFileAction
            Dfa.Show()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub chkWheelScrollLines_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWheelScrollLines.CheckedChanged
        cboWheelScrollLines.Enabled = chkWheelScrollLines.Checked
        nudWheelScrollLines.Enabled = chkWheelScrollLines.Checked
    End Sub

    ''' <summary>
    ''' Maps the chosen combo entry to the numeric box: the first compared value sets 0, the second
    ''' keeps a positive count or sets 3 when the box holds 0 or -1 (e.g. 7 stays 7, 0 becomes 3),
    ''' and the third sets -1.
    ''' </summary>
    Private Sub cboWheelScrollLines_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboWheelScrollLines.SelectedValueChanged

        If blnInitFinished Then
            Dim ValueChange As String = cboWheelScrollLines.SelectedValue.ToString
            If ValueChange = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(85399) Then
                nudWheelScrollLines.Value = 0
            ElseIf ValueChange = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95673) Then
                If nudWheelScrollLines.Value = 0 OrElse nudWheelScrollLines.Value = -1 Then
                    nudWheelScrollLines.Value = 3
                End If
            ElseIf ValueChange = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95696) Then
                nudWheelScrollLines.Value = -1
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reverse mapping of the combo handler: 0 and -1 each select their own text, and any other
    ''' count selects a third text, so the combo follows edits typed into the numeric box.
    ''' </summary>
    Private Sub nudWheelScrollLines_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudWheelScrollLines.ValueChanged
        Dim UpDownValue As Decimal = nudWheelScrollLines.Value
        If UpDownValue = 0 Then
            cboWheelScrollLines.Text = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(85399)
        ElseIf UpDownValue = -1 Then
            cboWheelScrollLines.Text = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95711)
        Else : cboWheelScrollLines.Text = A.ceab23ec593cfbcd51d1577cac10a3de0.c164fd8b98ea15459384e3e57e16a41af(95728)
        End If
    End Sub

    Private Sub chkMouseSensitivity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMouseSensitivity.CheckedChanged
        cboMouseSensitivity.Enabled = chkMouseSensitivity.Checked
    End Sub

    Private Sub chkMouseHoverTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMouseHoverTime.CheckedChanged
        nudMouseHoverTime.Enabled = chkMouseHoverTime.Checked
    End Sub

    Private Sub chkInitialKeyboardIndicators_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInitialKeyboardIndicators.CheckedChanged
        cboInitialKeyboardIndicators.Enabled = chkInitialKeyboardIndicators.Checked
    End Sub

    Private Sub chbDisableSystemKeys_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDisableSystemKeys.CheckedChanged
        cboDisableSystemKeys.Enabled = chbDisableSystemKeys.Checked
    End Sub

    ''' <summary>
    ''' Starts a program from the system directory with fixed arguments and does not wait for it;
    ''' start errors are shown in a message box.
    ''' </summary>
    Private Sub lilSystemMouse_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilSystemMouse.LinkClicked
        Try
            Dim Serv As New Process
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
