' Mirrors security, UAC and logon settings between the SecurityCenter object and this form's check
' boxes, combo boxes and text fields. On load, each Print_ or Load routine reads SecurityCenter
' properties into controls, and the matching B_ or Build routine writes the same controls back
' into the same properties. So the two lists in each pair must stay aligned control for control.
' Link and button handlers launch system tools or a dialog. A few CheckedChanged handlers enable
' or disable dependent controls, and they fire during loading as the saved values are applied.
Imports System.Runtime.InteropServices
Imports W7MPCL

Imports System.ServiceProcess
Imports Windows7Manager.W7M_Strings

Namespace Windows7Manager
Partial Public Class frmSysSecurity
    Inherits System.Windows.Forms.Form

#Region "Load SysSecurity"

    ''' <summary>
    ''' The order sets the icons first, then each settings group. Print_Win_Update runs from inside
    ''' LoadAccountInfo rather than here.
    ''' </summary>
    Private Sub frmSysSecurity_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Print_Icons()
        Print_UAC()
        Print_Security_Center()
        Print_LogonSecurity()
        LoadAccountInfo()
        LoadCheckboxAppDeny()
    End Sub

    ''' <summary>
    ''' Scales the 24-pixel icon size by the DPI factor. For example, a scale of 1.5 gives 36 pixels
    ''' and 1.25 gives 30. The Single product is converted to Integer on assignment, so fractional
    ''' results are rounded rather than truncated.
    ''' </summary>
    Private Sub Print_Icons()
        Dim initialHeigth As Single = DPI.GetDPIScale
        Dim initialWidth As Integer = 24
        Dim width As Integer = initialWidth * initialHeigth

        PictureBox6.Image = MyClsIcon.ResizeImage(S.SysSecurity32, width, width)
        PictureBox5.Image = MyClsIcon.ResizeImage(S.Component32, width, width)
        PictureBox4.Image = MyClsIcon.ResizeImage(S.UAC32, width, width)
        PictureBox3.Image = MyClsIcon.ResizeImage(S.LogonSecurity32, width, width)
        PictureBox2.Image = MyClsIcon.ResizeImage(S.Updates32, width, width)
    End Sub

#End Region

#Region "Load UAC"

    ''' <summary>
    ''' Reads each UAC property into its check box. Control numbers do not follow property order, so
    ''' B_UAC must pair the same box with the same property, for example CheckBox29 with
    ''' VirtualizationFile and CheckBox16 with VirtualizationReg.
    ''' </summary>
    Private Sub Print_UAC()
        With SecurityCenter
            CheckBox4.Checked = .BlockAuthenticodeSign
            CheckBox6.Checked = .DisableForceUnload
            CheckBox3.Checked = .RunAllInAdminMode
            CheckBox5.Checked = .VirtualizeFileAndRegFailure
            CheckBox1.Checked = .DetectApplicationInstallation
            CheckBox2.Checked = .OnlyElevateSignedExe
            CheckBox14.Checked = .VirtualDosAndWin16Apps_Disable
            CheckBox29.Checked = .VirtualizationFile
            CheckBox16.Checked = .VirtualizationReg
            CheckBox13.Checked = .ProtectControlFunc
            CheckBox18.Checked = .UI_Desktop
            CheckBox19.Checked = .UI_SecureDesktop
            CheckBox17.Checked = .ConsentAsk
            CheckBox22.Checked = .CredentialAsk
            CheckBox20.Checked = .AutoElevateIfOnDomain
            CheckBox30.Checked = .SecureUIAPaths
            CheckBox32.Checked = .FilterAdministratorToken
        End With
    End Sub

    ''' <summary>
    ''' Writes the UAC check boxes back to SecurityCenter using exactly the pairing Print_UAC reads.
    ''' A swapped pair would silently store one setting under another.
    ''' </summary>
    Private Sub B_UAC()
        With SecurityCenter
            .BlockAuthenticodeSign = CheckBox4.Checked
            .DisableForceUnload = CheckBox6.Checked
            .RunAllInAdminMode = CheckBox3.Checked
            .VirtualizeFileAndRegFailure = CheckBox5.Checked
            .DetectApplicationInstallation = CheckBox1.Checked
            .OnlyElevateSignedExe = CheckBox2.Checked
            .VirtualDosAndWin16Apps_Disable = CheckBox14.Checked
            .VirtualizationFile = CheckBox29.Checked
            .VirtualizationReg = CheckBox16.Checked
            .ProtectControlFunc = CheckBox13.Checked
            .UI_Desktop = CheckBox18.Checked
            .UI_SecureDesktop = CheckBox19.Checked
            .ConsentAsk = CheckBox17.Checked
            .CredentialAsk = CheckBox22.Checked
            .AutoElevateIfOnDomain = CheckBox20.Checked
            .SecureUIAPaths = CheckBox30.Checked
            .FilterAdministratorToken = CheckBox32.Checked
        End With
    End Sub

    ''' <summary>
    ''' Hands the UAC panel TableLayoutPanel5 to the shared SetCheckbox helper with False. The
    ''' results reach SecurityCenter only when B_UAC runs.
    ''' </summary>
    Private Sub SetCheckbox1()
        SetCheckbox.UncheckAllCheckbox(TableLayoutPanel5, False)
    End Sub
#End Region

#Region "Load Security Center"

    ''' <summary>
    ''' Calls SecurityCenter.SetUAC directly, independent of any check box state on the form.
    ''' </summary>
    Private Sub LinkLabel8_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel8.LinkClicked
        SecurityCenter.SetUAC()
    End Sub

    ''' <summary>
    ''' Loads the Security Center group. Assigning CheckBox28 here raises its CheckedChanged
    ''' handler, so LinkLabel10 starts enabled or disabled to match the stored value.
    ''' </summary>
    Private Sub Print_Security_Center()
        With SecurityCenter
            CheckBox11.Checked = .Antivirus
            CheckBox10.Checked = .Firewall
            CheckBox8.Checked = .Windows_AutoUpdate
            CheckBox9.Checked = .Interent_Security
            CheckBox7.Checked = .ShowAlertsSecurityMessages
            CheckBox12.Checked = .UAC
            CheckBox35.Checked = .Backup_Restore
            CheckBox34.Checked = .File_History
            CheckBox36.Checked = .FindMyDevice
            CheckBox37.Checked = .Troubleshooting
            CheckBox28.Checked = .SoftwareProtection
            CheckBox31.Checked = .SmartScreen
            CheckBox40.Checked = .SystemCache
        End With
    End Sub

    ''' <summary>
    ''' Inverse of Print_Security_Center. The pairs must match that routine one for one.
    ''' </summary>
    Private Sub BuildSecurityCenter()
        With SecurityCenter
            .Antivirus = CheckBox11.Checked
            .Firewall = CheckBox10.Checked
            .Windows_AutoUpdate = CheckBox8.Checked
            .Interent_Security = CheckBox9.Checked
            .ShowAlertsSecurityMessages = CheckBox7.Checked
            .UAC = CheckBox12.Checked
            .Backup_Restore = CheckBox35.Checked
            .File_History = CheckBox34.Checked
            .FindMyDevice = CheckBox36.Checked
            .Troubleshooting = CheckBox37.Checked
            .SoftwareProtection = CheckBox28.Checked
            .SmartScreen = CheckBox31.Checked
            .SystemCache = CheckBox40.Checked
        End With
    End Sub

    ''' <summary>
    ''' Applies the shared helper to the Security Center panel TableLayoutPanel7.
    ''' </summary>
    Private Sub SetCheckbox2()
        SetCheckbox.UncheckAllCheckbox(TableLayoutPanel7, False)
    End Sub

    Private Sub LinkLabel10_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel10.LinkClicked
        Try
            ' Starts the executable formed by appending a resource path to the system directory,
            ' passing a second resource string as its arguments. A launch failure is shown to the
            ' user as a message box instead of propagating.
            Process.Start(Environment.SystemDirectory & Res.Windows7Manager_v430_RunDLL32, Res.Windows7Manager_v430_useraccountcontrolsettingsrundll32)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox28_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged
        ' The link is usable only while CheckBox28 is unchecked.
        LinkLabel10.Enabled = Not CheckBox28.Checked
    End Sub

#End Region

#Region "Restrict user"

    ''' <summary>
    ''' Assigning CheckBox15 here fires its handler, which enables or disables TableLayoutPanel10
    ''' according to the loaded value.
    ''' </summary>
    Private Sub Print_LogonSecurity()
        With SecurityCenter
            CheckBox15.Checked = .DisablePasswordAfterInact
            CheckBox33.Checked = .AutoLogonDisable
            CheckBox38.Checked = .AutoLockComputerInactivity
            CheckBox39.Checked = .DontDisplaySecQues
            CheckBox21.Checked = .ChangePass_AfterLogon
        End With
    End Sub

    ''' <summary>
    ''' Inverse of Print_LogonSecurity, with the same five control-to-property pairs.
    ''' </summary>
    Private Sub BuildLogonSecurity()
        With SecurityCenter
            .DisablePasswordAfterInact = CheckBox15.Checked
            .AutoLogonDisable = CheckBox33.Checked
            .AutoLockComputerInactivity = CheckBox38.Checked
            .DontDisplaySecQues = CheckBox39.Checked
            .ChangePass_AfterLogon = CheckBox21.Checked
        End With
    End Sub

    ''' <summary>
    ''' TableLayoutPanel10 is the same panel that CheckBox15 enables and disables.
    ''' </summary>
    Private Sub SetCheckbox3()
        SetCheckbox.UncheckAllCheckbox(TableLayoutPanel10, False)
    End Sub

    Private Sub Button26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button26.Click
        Dim RestrictLogon As New Process()
        ' The target path is the system directory plus a resource value. Unlike LinkLabel10, there
        ' is no Try here, so a launch failure propagates out of the click handler.
        RestrictLogon.StartInfo.FileName = Environment.SystemDirectory & Res.Windows7Manager_v430_userpasswords2
        RestrictLogon.Start()
    End Sub

    Private Sub CheckBox15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        TableLayoutPanel10.Enabled = Not CheckBox15.Checked
    End Sub

#End Region

#Region "Windows Update"

    ''' <summary>
    ''' Opens the compatibility manager modally, so this form waits until it closes.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim frm As New frmCompatibleManager
        frm.ShowDialog()
    End Sub

#End Region

#Region "Windows Update"
    ''' <summary>
    ''' Adds each update name, then finds its check box by that same name to set it from IsAppUpd.
    ''' The whole loop shares one empty Catch, so the first failure ends filling and leaves the
    ''' remaining names out.
    ''' </summary>
    Private Sub Print_Win_Update()
        Try
            CheckBoxComboBox1.CheckBoxProperties.AutoEllipsis = True
            For Each Item As String In SecurityCenter.GetUpdateList
                CheckBoxComboBox1.Items.Add(Item)
                DirectCast(CheckBoxComboBox1.CheckBoxItems(Item), CheckBox).Checked = SecurityCenter.IsAppUpd(Item)
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Only acts while CheckBoxComboBox1 is enabled. Each item is enabled or disabled by its text
    ''' inside its own Try, so one failing item does not stop the rest.
    ''' </summary>
    Private Sub BuildAppUpdate()
        If CheckBoxComboBox1.Enabled = True Then
            Dim a As PresentationControls.CheckBoxComboBoxItem
            For Each a In CheckBoxComboBox1.CheckBoxItems
                Try
                    If a.Checked = True Then
                        SecurityCenter.EnableAppUpdate(a.Text)
                    Else
                        SecurityCenter.DisableAppUpdate(a.Text)
                    End If
                Catch ex As Exception
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Unchecks every item in CheckBoxComboBox1, then enables CheckBoxComboBox2.
    ''' </summary>
    Private Sub DisableUpdateItems()
        For Each a As PresentationControls.CheckBoxComboBoxItem In CheckBoxComboBox1.CheckBoxItems
            If a.Checked = True Then a.Checked = False
        Next
        CheckBoxComboBox2.Enabled = True
    End Sub

#End Region

#Region "Load Users"

    ''' <summary>
    ''' Fills account fields, policy combo boxes, legal notice texts and lockout values, and fills
    ''' the update list midway through. CheckBox23 is checked when either the domain or the user
    ''' text is non-empty; otherwise it keeps its designer state.
    ''' </summary>
    Private Sub LoadAccountInfo()
        With SecurityCenter
            TextBox1.Text = .CurrentDomain
            TextBox2.Text = .CurrentUser
            If TextBox1.Text <> "" OrElse TextBox2.Text <> "" Then
                CheckBox23.Checked = True
            End If

            CheckBox25.Checked = .SecureLogon
            CheckBox24.Checked = .JoinDomain
            CheckBox26.Checked = .Guest
            ' NumericUpDown raises an exception for values outside its range. This assignment is
            ' not inside a Try, unlike NumericUpDown3 below.
            NumericUpDown1.Value = .Expiration
            Try
                Dim arr As New ArrayList
                arr.Add(Res.Windows7Manager_v430_Local)
                arr.Add(Res.Windows7Manager_v430_SAM)
                arr.Add(Res.Windows7Manager_v430_User)

                ComboBoxSetting.AddDataToComboBox(ComboBox3, arr)
                Dim AuthMode As Integer = .CurrentAuthMode
                ' The numeric mode is passed as text, for example 2 becomes "2", along with the
                ' local-option resource string. Any exception leaves ComboBox3 with just the three
                ' added items.
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(ComboBox3, True, False, AuthMode.ToString, Res.Windows7Manager_v430_Local)
            Catch ex As Exception
            End Try

            Try
                Dim arr1 As New ArrayList
                arr1.Add(Res.Windows7Manager_v430_Open)
                arr1.Add(Res.Windows7Manager_v430_Close)
                ComboBoxSetting.AddDataToComboBox(ComboBox4, arr1)
                Dim FIPS As Boolean = .CurrentFIPS
                ' Boolean.ToString yields "True" or "False", and that text is what gets matched
                ' against the two-item list.
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(ComboBox4, True, False, FIPS.ToString, Res.Windows7Manager_v430_Close)
            Catch ex As Exception
            End Try
            CheckBox41.Checked = .ProgramblockingChange
            Print_Win_Update()
            Try
                Dim arr1 As New ArrayList
                arr1.Add(Res.Windows7Manager_v430_Open)
                arr1.Add(Res.Windows7Manager_v430_Close)
                ComboBoxSetting.AddDataToComboBox(ComboBox5, arr1)
                Dim Comp As Boolean = .CurrentComp
                ' Same pattern as ComboBox4, applied to the CurrentComp value.
                ComboBoxSetting.MatchComboBoxValueMemberOrDisplayMember(ComboBox5, True, False, Comp.ToString, Res.Windows7Manager_v430_Close)
            Catch ex As Exception
            End Try
            CheckBox27.Checked = .AccountLockoutDuration
            CheckBox42.Checked = .EnableAutomaticEncryption
            CheckBox41.Checked = .ProgramblockingChange
            TextBox3.Text = .LegalNoticeTitle
            TextBox4.Text = .LegalNoticeText
            TextBox5.Text = .LogonMessage
            ' An empty stored legal notice text is replaced on screen by the current Windows user
            ' name, so saving would not keep it empty.
            If TextBox4.Text = "" Then
                TextBox4.Text = Environment.UserName
            End If
            CheckBox43.Checked = .LastLoggedOnUser
            CheckBox44.Checked = .LastLoggedOnPassword
            Try
                ' An out-of-range lockout threshold throws; the empty Catch then leaves the
                ' control at its previous value.
                NumericUpDown3.Value = .AccountLockoutThreshold
            Catch
            End Try
            ' CheckBoxComboBox3 is usable only while CheckBox41, loaded just above from
            ' ProgramblockingChange, is checked.
            CheckBoxComboBox3.Enabled = CheckBox41.Checked
        End With
    End Sub

#End Region

End Class
End Namespace
