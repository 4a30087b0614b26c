Imports Microsoft.Win32
Imports W7MPCL

''' <summary>The licence rules that every program's start rests on (W7MPCL).</summary>
Public Class LicenceTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test begins with no licence key and the
    ''' trial starts from today.
    ''' </summary>
    Public Sub New()
        Licence.StartFreshTrial()
    End Sub

    ''' <summary>
    ''' Clearing the key again afterwards keeps the values these tests write (a bad FirstRun, a
    ''' stored code, a password) from reaching tests in other classes that read the same key.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Licence.StartFreshTrial()
    End Sub

    <Fact>
    Public Sub Trial_StartsOnTheFirstRun_CountsWholeDays_AndEndsAfterFifteen()
        ' The first check on a fresh key starts the trial and answers "0"; TrialState is then
        ' asked about other days, counted from today as the first run.
        Assert.Equal("0", MyClsDetermineRegister.DetermineRegistered())
        Dim firstRun As Date = Date.Today
        ' Worked through: 14 days after the first run is still inside the trial and gives "14".
        ' Day 15 is past it, and a day before the first run counts as expired too.
        Assert.Equal("14", MyClsDetermineRegister.TrialState(firstRun.AddDays(14)))
        Assert.Equal("EXPLOSION", MyClsDetermineRegister.TrialState(firstRun.AddDays(15)))
        Assert.Equal("EXPLOSION", MyClsDetermineRegister.TrialState(firstRun.AddDays(-1)))
    End Sub

    <Fact>
    Public Sub Trial_AFirstRunDateThatCannotBeRead_CountsAsExpired()
        ' A FirstRun value that is no date is not taken as a fresh start: the check reads it as an
        ' expired trial.
        Registry.CurrentUser.CreateSubKey(Licence.Key).SetValue("FirstRun", "soon")
        Assert.Equal("EXPLOSION", MyClsDetermineRegister.DetermineRegistered())
    End Sub

    <Fact>
    Public Sub Registration_NoCodeIsAccepted_AndAStoredCodeRegistersNothing()
        ' WriteRegisterCode accepts no code, so no name is stored or read back, and the server
        ' check answers True when there is nothing to verify.
        Assert.False(MyClsDetermineRegister.WriteRegisterCode("ABCDE-FGHIJ-KLMNO-PQRST", "someone"))
        Assert.Equal("", MyClsDetermineRegister.GetRegName())
        Assert.True(MyClsDetermineRegister.VerifyCodeFromSever())

        ' Writing a code and name straight into the key, without WriteRegisterCode, still leaves
        ' the trial answer "0", fails the server check and shows no name.
        Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(Licence.Key)
        key.SetValue("Code", "ABCDE-FGHIJ-KLMNO-PQRST")
        key.SetValue("Name", "someone")
        Assert.Equal("0", MyClsDetermineRegister.DetermineRegistered())
        Assert.False(MyClsDetermineRegister.VerifyCodeFromSever())
        Assert.Equal("", MyClsDetermineRegister.GetRegName())
    End Sub

    <Fact>
    Public Sub Password_IsCheckedAgainstTheStoredOne_AndRemoved()
        ' With no stored password only the empty one is right; a written password must match
        ' exactly, case included, and removing it brings back the empty one.
        Assert.True(DeterminePassword.PwdIsRight(""))
        Assert.False(DeterminePassword.PwdIsRight("secret"))
        DeterminePassword.WriteRegPwd("secret")
        Assert.True(DeterminePassword.PwdIsRight("secret"))
        Assert.False(DeterminePassword.PwdIsRight("Secret"))
        Assert.False(DeterminePassword.PwdIsRight(""))
        DeterminePassword.RemoveRegPwd()
        Assert.True(DeterminePassword.PwdIsRight(""))
    End Sub

    <Fact>
    Public Sub StartCheck_PassesInTheTrial_AsksForTheStartupPassword_AndStopsAnExpiredTrial()
        Using owner As New Form With {.Text = "Owner"}
            ' In a fresh trial with no password, the start check passes without opening any
            ' window.
            Assert.True(RegisterPWDOK.RegisteredAndPasswordOK(owner))

            DeterminePassword.WriteRegPwd("secret")
            Dim typed As String = ""
            ' Fills the prompt's only text box with whatever typed holds when the prompt appears,
            ' so one handler serves both the right and the wrong attempt.
            Dim typeAndPressOK As Action(Of Form) = Sub(f)
                                                        AllControls(f).OfType(Of TextBox)().Single().Text = typed
                                                        Press("OK")(f)
                                                    End Sub
            Dim passed As Boolean
            typed = "secret"
            ' Exactly one modal window, the prompt, opens; the right password lets the start go
            ' on, and a wrong one stops it.
            Assert.Single(Answering(Sub() passed = RegisterPWDOK.RegisteredAndPasswordOK(owner), typeAndPressOK))
            Assert.True(passed)
            typed = "guess"
            Answering(Sub() passed = RegisterPWDOK.RegisteredAndPasswordOK(owner), typeAndPressOK)
            Assert.False(passed)

            ' Backdating the first run by 15 days puts today past the trial, which day 15 showed
            ' above; the check then shows one window whose text mentions "expired", and it fails.
            Registry.CurrentUser.CreateSubKey(Licence.Key).SetValue("FirstRun", Date.Today.AddDays(-15).ToString("yyyy-MM-dd"))
            Dim shown As List(Of String) = Answering(Sub() passed = RegisterPWDOK.RegisteredAndPasswordOK(owner), Press("OK"))
            Assert.False(passed)
            Assert.Contains("expired", Assert.Single(shown))
        End Using
    End Sub
End Class
