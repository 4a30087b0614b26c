' Shows the trial status screen and the choices a user has from it. On load it reads the trial
' length and the days used, fills the labels and progress bar, and then takes either the expired
' branch or the countdown branch. The three timers each fire once to show a balloon tip or to step
' the countdown on the try button. The buy button opens registration modally, the link labels open
' a mail message, and closing the form ends the whole application.
Imports W7MPCL.ShowHelpTip

Imports Microsoft.Win32

Namespace Windows7Manager
Public Class frmTry
    Private Sub frmTry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler BalloonTip1.BalloonDisplaying, AddressOf BalloonTip_BalloonDisplaying

        Me.Text = My.Application.Info.Title & " v " & W7MPCL.SoftwareInfo.ProductVersion.ToString

        Me.LnkContact.Text = W7MPCL.SoftwareInfo.ContactMail
        Me.LnkSupport.Text = W7MPCL.SoftwareInfo.SupportMail
        Dim d As Byte = W7MPCL.TrialDays.GetTrialDays
        Me.LblTrialDay.Text = d.ToString
        ' The progress bar runs from 0 to the trial length d, so it fills as days are used.
        Me.ProgressBar1.Maximum = d
        ' When TimeUsed holds this literal instead of a number, the bar is emptied and only the
        ' Buy Now balloon is scheduled, and the countdown timer never starts.
        If ConsoleHost.HelpProvider.TimeUsed = "EXPLOSION" Then


            Me.LblRemainDay.Text = "Your trial period have been expired!" & Environment.NewLine & "Please contact sales@vendor.example fo more info."
            Me.ProgressBar1.Value = 0
            Me.Timer2.Enabled = True
        Else
            ' Otherwise TimeUsed is converted with CByte as the count of days already used.
            Me.ProgressBar1.Value = CByte(ConsoleHost.HelpProvider.TimeUsed)
            Me.LblRemainDay.Text = Me.ProgressBar1.Value & " day(s) used in trial version"
            ' The used-days balloon is scheduled only while fewer than four days are used, that is
            ' 0 to 3.
            If Me.ProgressBar1.Value < 4 Then
                Me.Timer1.Enabled = True
            End If
            ' The countdown starts at the days left: for example d = 15 with 3 used gives "12".
            Me.BtnXTryIt.Text = (d - Me.ProgressBar1.Value).ToString
            Me.Timer3.Enabled = True
        End If

    End Sub
    Private Sub btnXTryIt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnXTryIt.Click
        Dim f As New frmSplash
        f.Show()
        Me.Dispose()

    End Sub

    Private Sub btnXBuyNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnXBuyNow.Click
        Dim f As New frmRegister
        f.ShowDialog()
    End Sub


    ''' <summary>
    ''' Application.Exit stops the message loop and End then ends the process, so closing this form
    ''' quits the program.
    ''' </summary>
    Private Sub frmTry_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
        Application.DoEvents()
        End
    End Sub

    Private Sub lnkContact_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkContact.LinkClicked
        Dim ss As String
        ' Process.Start hands the mailto URI to the default mail handler, with the title and
        ' version as the subject, and any failure is shown in a message box.
        ss = "mailto:" & W7MPCL.SoftwareInfo.ContactMail & "?Subject=" & My.Application.Info.Title & " v " & W7MPCL.SoftwareInfo.ProductVersion.ToString
        Try
            System.Diagnostics.Process.Start(ss)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub lnkSupport_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkSupport.LinkClicked
        Dim ss As String
        ' This works like the contact link but uses the support address.
        ss = "mailto:" & W7MPCL.SoftwareInfo.SupportMail & "?Subject=" & My.Application.Info.Title & " v " & W7MPCL.SoftwareInfo.ProductVersion.ToString
        Try
            System.Diagnostics.Process.Start(ss)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled first so that the balloon appears only once.
        Me.Timer1.Enabled = False
        Dim s As String = Me.ProgressBar1.Value & " day(s) used in trial version"
        BalloonTip1.SetBalloonText(Me.LblRemainDay, s)
        BalloonTip1.ShowBalloon(Me.LblRemainDay)
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Me.Timer2.Enabled = False

        Dim s As String = "Click to launch registration for Win7Manager"
        BalloonTip1.SetBalloonText(Me.BtnXBuyNow, s)
        BalloonTip1.ShowBalloon(Me.BtnXBuyNow)

    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Me.Timer3.Enabled = False
        ' Each tick lowers the number by one and re-arms the timer. Starting from "12", twelve
        ' ticks reach "0", and the thirteenth tick sets the text to "Try It", enables the button
        ' and disposes the timer.
        If Me.BtnXTryIt.Text = 0.ToString Then
            Me.BtnXTryIt.Text = "Try It"
            Me.BtnXTryIt.Enabled = True
            Me.Timer3.Dispose()
        Else
            Me.BtnXTryIt.Text = (CInt(Me.BtnXTryIt.Text) - 1).ToString
            Me.Timer3.Enabled = True
        End If
    End Sub
End Class
End Namespace
