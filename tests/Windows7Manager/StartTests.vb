Imports Microsoft.Win32
Imports Windows7Manager
Imports Windows_7_Manager
Imports W7MPCL

''' <summary>The Windows7Manager program's start: licence and trial, splash and main window.</summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts from a fresh trial with the update-check preference cleared, so no test
    ''' inherits another test's licence state.
    ''' </summary>
    Public Sub New()
        Licence.StartFreshTrial()
        ConsoleHost.HelpProvider.Preferences.haveCheckUpdate = False
    End Sub

    ''' <summary>
    ''' The open-form collection is copied with ToList before disposing, because disposing a form
    ''' removes it from Application.OpenForms while the loop is still walking it. The trial is then
    ''' reset again so the next test starts clean.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Licence.StartFreshTrial()
    End Sub

    <Fact>
    Public Sub Start_OpensTheTrialWindow_OnANewMachine()
        ' The built executable sits next to the assembly that holds frmMain. WaitForExit(5000)
        ' returning False means the process was still running after five seconds, which the test
        ' takes as the trial window being open. The process is then killed so it does not outlive
        ' the test.
        Dim exe As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Windows7Manager.exe")
        Using program As Process = Programs.Start(exe, "")
            Assert.False(program.WaitForExit(5000), "the trial window stays open")
            program.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub Trial_ShowsTheDaysUsed_AndCountsDownToTryIt()
        CheckLicence()
        Dim trial As New frmTry
        trial.Show()
        ' On a fresh trial the day label reads 15 and no days are used. The Try It button starts
        ' as a disabled countdown showing 15, with Timer1 and Timer3 both running.
        Assert.Equal("15", trial.LblTrialDay.Text)
        Assert.Equal(0, trial.ProgressBar1.Value)
        Assert.Equal("0 day(s) used in trial version", trial.LblRemainDay.Text)
        Assert.Equal("15", trial.BtnXTryIt.Text)
        Assert.False(trial.BtnXTryIt.Enabled)
        Assert.True(trial.Timer1.Enabled AndAlso trial.Timer3.Enabled)
        ' Calling the private Timer3_Tick handler directly stands for real ticks. Fifteen calls
        ' bring the button text from 15 down to 0, and the sixteenth turns it into an enabled Try
        ' It button.
        For tick As Integer = 1 To 15
            CallPrivate(trial, "Timer3_Tick", Nothing, EventArgs.Empty)
        Next
        Assert.Equal("0", trial.BtnXTryIt.Text)
        CallPrivate(trial, "Timer3_Tick", Nothing, EventArgs.Empty)
        Assert.Equal("Try It", trial.BtnXTryIt.Text)
        Assert.True(trial.BtnXTryIt.Enabled)

        ' Clicking Try It must raise exactly one question, answered No, while messages are pumped
        ' until a visible frmMain exists. By then the trial form is disposed and no splash form is
        ' left open.
        Dim asked As List(Of String) = Answering(Sub()
                                                     trial.BtnXTryIt.PerformClick()
                                                     PumpUntil(Function() Application.OpenForms.OfType(Of frmMain)().Any(Function(f) f.Visible))
                                                 End Sub, Press("No"))
        Assert.True(trial.IsDisposed)
        Assert.Single(asked)
        Assert.Empty(Application.OpenForms.OfType(Of frmSplash)())
        Assert.True(Loaded(Application.OpenForms.OfType(Of frmMain)().Single()).Visible)
    End Sub

    <Fact>
    Public Sub ExpiredTrial_CannotGetPastTheTrialWindow()
        ' Writing FirstRun twenty days back, in yyyy-MM-dd form, puts the machine past the 15-day
        ' trial. RemainDays then holds "EXPLOSION", the countdown timer is off, Timer2 runs
        ' instead, and Try It stays disabled.
        Registry.CurrentUser.CreateSubKey(Licence.Key).SetValue("FirstRun", Date.Today.AddDays(-20).ToString("yyyy-MM-dd"))
        CheckLicence()
        Dim trial As New frmTry
        trial.Show()
        Assert.Equal("EXPLOSION", Moudle_Other.RemainDays)
        Assert.StartsWith("Your trial period have been expired!", trial.LblRemainDay.Text)
        Assert.False(trial.BtnXTryIt.Enabled)
        Assert.False(trial.Timer3.Enabled)
        Assert.True(trial.Timer2.Enabled)
        Dim register As Boolean
        ' The dialog handler records whether Buy Now opened a frmRegister, then closes that form
        ' so the click can return.
        Answering(Sub() trial.BtnXBuyNow.PerformClick(),
                  Sub(f)
                      register = TypeOf f Is frmRegister
                      f.Close()
                  End Sub)
        Assert.True(register, "Buy Now opens the register window")
    End Sub

    <Fact>
    Public Sub Register_MovesBetweenTheKeyFields_AndRefusesTheCode()
        Using register As New frmRegister
            register.Show()
            ' The user name is prefilled from the Windows account name, and Activate stays
            ' disabled until all four key fields are filled.
            Assert.Equal(Environment.UserName, register.txtUserName.Text)
            Assert.False(register.btnActivate.Enabled)
            register.txt1.Focus()
            ' Typing five characters into a key field moves focus to the next field, so the
            ' asserts follow the chain txt1 to txt4 and end with Activate enabled.
            register.txt1.Text = "ABCDE"
            Assert.True(register.txt2.Focused)
            register.txt2.Text = "FGHIJ"
            Assert.True(register.txt3.Focused)
            register.txt3.Text = "KLMNO"
            Assert.True(register.txt4.Focused)
            register.txt4.Text = "PQRST"
            Assert.True(register.btnActivate.Enabled)
            ' A made-up key is refused with exactly one OK message, and nothing is stored: the
            ' registered name stays empty and DetermineRegistered returns "0".
            Dim shown As List(Of String) = Answering(Sub() register.btnActivate.PerformClick(), Press("OK"))
            Assert.Contains("fail in registering this software", Assert.Single(shown))
            Assert.Equal("", MyClsDetermineRegister.GetRegName())
            Assert.Equal("0", MyClsDetermineRegister.DetermineRegistered())
        End Using
    End Sub

    <Fact>
    Public Sub MainWindow_Loads_TitleVersionSizesStatusAndLicence_AndAsksAboutARestorePointOnce()
        ' MainWindow.Open fills asked with the dialog texts shown while the window loads. The
        ' first open asks exactly one question. The second open, made after the first window is
        ' disposed, asks none.
        Dim asked As List(Of String) = Nothing
        Dim main As frmMain = MainWindow.Open(asked)
        Assert.Single(asked)
        Assert.Equal(My.Application.Info.Title & "#1826" & SoftwareInfo.ProductVersion, main.Text)
        Assert.Same(main, frmOptions.ObjfrmMain)
        ' The fixed tab size is 175 by 58 multiplied by the DPI scale. For example, at 1.5 that is
        ' 262.5 by 87, and CInt rounds 262.5 to the even 262.
        Dim scale As Single = DPI.GetDPIScale()
        Assert.Equal(New Size(CInt(175 * scale), CInt(58 * scale)), main.MainTabControl.FixedTabSize)
        Assert.Equal(SoftwareInfo.ProductVersion, main.lblVer.Text)
        Assert.EndsWith(If(Environment.Is64BitOperatingSystem, "#64969", "#64984"), main.lbiOS.Text)
        Assert.True(main.lblUnregistered.Visible, "the unregistered label shows in the trial")

        ' The update helper starts on a worker; the refresh button comes back on the form's own thread.
        main.btnXUpdates.Enabled = False
        ' The EnabledChanged handler records the id of the thread that re-enabled the button.
        ' After Loaded waits on the form, that id must equal the test's own thread, showing that
        ' the worker's result is handed back to the form's thread.
        Dim enabledOn As Integer = 0
        AddHandler main.btnXUpdates.EnabledChanged, Sub() enabledOn = Threading.Thread.CurrentThread.ManagedThreadId
        main.ScanWorker.RunWorkerAsync()
        Loaded(main)
        Assert.Equal(Threading.Thread.CurrentThread.ManagedThreadId, enabledOn)
        main.Dispose()

        Dim again As frmMain = MainWindow.Open(asked)
        Assert.Empty(asked)
    End Sub

    <Fact>
    Public Sub MainWindow_TitleBar_ImagesFollowTheMouse_FooterColoursFollowTheHeader_AndTheFormDrags()
        Dim main As frmMain = MainWindow.Open()
        ' The private title-button handlers are called with the picture box as sender. Assert.Same
        ' requires the exact shared Icons instance, not an equal copy.
        CallPrivate(main, "OnTitleButtonEnter", main.picClose, EventArgs.Empty)
        Assert.Same(ConsoleHost.Icons.CloseButtonEnter, main.picClose.Image)
        CallPrivate(main, "OnTitleButtonDown", main.picClose, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Same(ConsoleHost.Icons.CloseButtonDown, main.picClose.Image)
        CallPrivate(main, "OnTitleButtonLeave", main.picMin, EventArgs.Empty)
        Assert.Same(ConsoleHost.Icons.MinButtonNormal, main.picMin.Image)

        ' The footer colour is the header colour passed through ModifyBrightness with 0.6, and it
        ' must come out darker than the header.
        Dim header As Color = main.HeaderPanel.Style.BackColor1.Color
        Assert.Equal(RGBHSL.ModifyBrightness(header, 0.6), main.FooterPanel.Style.BackColor1.Color)
        Assert.True(main.FooterPanel.Style.BackColor1.Color.GetBrightness() < header.GetBrightness())

        ' Pressing at (10,10), moving to (40,30) and releasing shifts the form by the mouse delta:
        ' 40−10=30 across and 30−10=20 down.
        Dim before As Point = main.Location
        CallPrivate(main.FooterPanel, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        CallPrivate(main.FooterPanel, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 30, 0))
        CallPrivate(main.FooterPanel, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 40, 30, 0))
        Assert.Equal(New Point(before.X + 30, before.Y + 20), main.Location)
    End Sub
End Class
