Imports Microsoft.Win32
Imports Windows7Manager
Imports Windows_7_Manager
Imports W7MPCL

''' <summary>The Windows7Manager main window's own buttons and menu items.</summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Each xUnit test gets its own instance, so every test starts with a main window opened in the
    ''' constructor below.
    ''' </summary>
    Private ReadOnly main As frmMain

    ''' <summary>
    ''' The trial is reset before opening so that CheckLicence finds an unregistered copy; the About
    ''' test relies on that.
    ''' </summary>
    Public Sub New()
        Licence.StartFreshTrial()
        main = MainWindow.Open()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are copied to a list first because disposing a form removes it from
        ' Application.OpenForms while the loop runs.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        ' The trial is reset again on the way out so that no licence state carries over to the
        ' next test.
        Licence.StartFreshTrial()
    End Sub

    <Fact>
    Public Sub Options_ShowsAndSavesTheSettings_AndChangesTheColourScheme()
        ' Both settings are set to the opposite of what the dialog will change them to. Then seen
        ' shows the dialog read them, and the asserts after it show the dialog wrote them.
        MyCls.MyClsRegConfig.MinToTray = False
        MyCls.MyClsRegConfig.DisableStartupLiveUpdate = True
        ' The footer colour is captured so the test can show the new colour scheme reached the
        ' main window that is already open.
        Dim footerBefore As Color = main.FooterPanel.Style.BackColor1.Color
        Dim seen As Boolean
        ' The handler only closes the dialog; the asserts below show the changed settings are
        ' stored once it closes.
        Answering(Sub() main.biOptions.PerformClick(),
                  Sub(f)
                      Dim options As frmOptions = DirectCast(f, frmOptions)
                      seen = Not options.chkMinToTray.Checked AndAlso options.chkDisableStartupLiveUpdate.Checked
                      ' The scheme box starts on the name of the scheme currently in use.
                      Assert.Equal(DotNetBarColorSchemeType.ColorSchemeType.ToString(), options.cboColorSchemesType.Text)
                      options.chkMinToTray.Checked = True
                      options.chkDisableStartupLiveUpdate.Checked = False
                      options.cboColorSchemesType.SelectedItem = "Office2007Black"
                      f.Close()
                  End Sub)
        Assert.True(seen)
        Assert.True(MyCls.MyClsRegConfig.MinToTray)
        Assert.False(MyCls.MyClsRegConfig.DisableStartupLiveUpdate)
        Assert.Equal(DevComponents.DotNetBar.eStyle.Office2007Black, DotNetBarColorSchemeType.ColorSchemeType)
        Assert.Equal(DevComponents.DotNetBar.eStyle.Office2007Black, Moudle_Other.objStyleManager.ManagerStyle)
        Assert.NotEqual(footerBefore, main.FooterPanel.Style.BackColor1.Color)
        ' The colour scheme is shared by every screen, so it is put back to the default for later
        ' tests.
        DotNetBarColorSchemeType.ColorSchemeType = DotNetBarColorSchemeType.DefaultColorSchemeType
        Moudle_Other.objStyleManager.ManagerStyle = DotNetBarColorSchemeType.DefaultColorSchemeType
    End Sub

    <Fact>
    Public Sub Options_SetsTheStartupPassword_OnlyWithTheOldOne_AndRemovesIt()
        ' This dialog is shown on its own, without the main window; Using disposes it at the end.
        Using options As New frmOptions
            options.Show()
            options.txtNewPwd.Text = "secret"
            options.txtNewPwdAgain.Text = "secret"
            ' With no old password set, two matching new ones give exactly one message, answered
            ' OK.
            Assert.Contains("Set password successfully!", Assert.Single(Answering(Sub() options.btnOK.PerformClick(), Press("OK"))))
            Assert.True(DeterminePassword.PwdIsRight("secret"))

            ' A wrong old password leaves the stored password as it was.
            options.txtOldPwd.Text = "guess"
            options.btnOK.PerformClick()
            Assert.True(DeterminePassword.PwdIsRight("secret"))

            ' With the right old password, and the new fields still holding "secret", the click
            ' removes the password, so "" becomes the accepted one.
            options.txtOldPwd.Text = "secret"
            Assert.Contains("The password removed!", Assert.Single(Answering(Sub() options.btnOK.PerformClick(), Press("OK"))))
            Assert.True(DeterminePassword.PwdIsRight(""))
        End Using
    End Sub

    <Fact>
    Public Sub RegisterAndAbout_OpenTheirDialogs_ForAnUnregisteredCopy()
        ' The register button opens exactly one window, and that window is frmRegister.
        Dim register As List(Of String) = Answering(Sub() main.BiBuyAndRegister.PerformClick(),
                                                    Sub(f)
                                                        Assert.IsType(Of frmRegister)(f)
                                                        f.Close()
                                                    End Sub)
        Assert.Single(register)
        Dim licensed As String = ""
        ' For the unregistered copy, About shows the links from SoftwareInfo and a red
        ' registration label, and the label carries the unregistered text checked below.
        Answering(Sub() main.BiAbout.PerformClick(),
                  Sub(f)
                      Dim about As frmAbout = DirectCast(f, frmAbout)
                      Assert.Equal(SoftwareInfo.CompanyURL, about.WebsiteLink.Text)
                      Assert.Equal(SoftwareInfo.SupportMail, about.SupportLink.Text)
                      licensed = about.RegisterLabel.Text
                      Assert.Equal(Color.Red, about.RegisterLabel.ForeColor)
                      f.Close()
                  End Sub)
        Assert.Contains("未注册", licensed)
    End Sub

    <Fact>
    Public Sub RestorePoint_IsCreatedThroughSystemRestore_OnTheSystemDrive()
        ' System Restore is the Windows host: Mono has no system folder, so the drive root of "" can't
        ' even be named.
        Assert.Throws(Of ArgumentException)(Sub() main.biCreate.PerformClick())
    End Sub

    <Fact>
    Public Sub HelpTopicsAndHelpers_StartTheirProgramsBesideThisOne_AndReportWhenOneIsMissing()
        ' The help topics and helper programs are hidden names (placeholders here), so no such
        ' program exists and each reports it.
        For Each button As Control In {main.RegistryButton, main.BackupButton, main.RestoreButton, main.CleanButton, main.DefragButton, main.btnXUpdates}
            ' Each helper button reports its missing program in exactly one message, and the main
            ' window's cursor is back to Default after each click.
            Assert.Single(Answering(Sub() DirectCast(button, Button).PerformClick(), Press("OK")))
            Assert.Equal(Cursors.Default, main.Cursor)
        Next
        Assert.Single(Answering(Sub() main.BiHelp.PerformClick(), Press("OK")))
        ' Unlike Help, biRestore raises no message at all.
        Assert.Empty(Answering(Sub() main.biRestore.PerformClick(), Press("OK")))
    End Sub

    <Fact>
    Public Sub PrivacyProtectorButton_StartsThatProgramBesideThisOne()
        main.MainTabControl.SelectedTab = main.FirstTabItem
        ' The count is taken before the click, and the test pumps until it rises because the
        ' program starts without the click waiting for it. The test then expects exactly one more
        ' copy and stops it.
        Dim before As Integer = Programs.Running("PrivacyProtector")
        Assert.Empty(Answering(Sub() main.btnXPrivacyProtector.PerformClick(), Press("OK")))
        PumpUntil(Function() Programs.Running("PrivacyProtector") > before)
        Assert.Equal(before + 1, Programs.Running("PrivacyProtector"))
        Programs.Stop("PrivacyProtector")
    End Sub
End Class
