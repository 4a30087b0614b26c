' Shows an About dialog that fills labels with product, contact and license details, fades in once
' shown and fades out while closing. Links open the web page or a pre-addressed mail through the
' shell, and any failure to launch is shown in a message box.
Namespace Windows_7_Manager
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starts fully transparent so the fade in the Shown handler begins from invisible instead
        ' of flashing the finished form first.
        Opacity = 0

        llHttp.Text = W7MPCL.SoftwareInfo.CompanyURL

        lnkSupport.Text = W7MPCL.SoftwareInfo.SupportMail
        lnkSuggestion.Text = W7MPCL.SoftwareInfo.SuggestionMail

        lblVersion.Text = String.Format("Version: {0}", W7MPCL.SoftwareInfo.ProductVersion)
        lblCopyright.Text = My.Application.Info.Copyright
        lblDescription.Text = "Description: " & My.Application.Info.Description
        lblCompany.Text = "Producer: " & My.Application.Info.CompanyName

        ' A registered copy names its licensee; an unregistered one gets a red warning instead.
        If IsRegistered Then
            lblRegister.Text = "This copy of " & My.Application.Info.ProductName & " is licensed to " & W7MPCL.MyClsDetermineRegister.GetRegName()
        Else
            lblRegister.Text = "Not Registered!"
            lblRegister.ForeColor = Color.Red
        End If
    End Sub

    Private Sub frmAbout_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim opa As Single = 0
        ' Steps of 0.01 every 10 ms give about 100 steps, roughly one second, during which the UI
        ' thread is blocked; Update forces each repaint because no messages are processed.
        Do
            Opacity = opa
            Update()
            Threading.Thread.Sleep(10)
            opa += 0.01F
        Loop Until opa > 1
        ' Single steps accumulate rounding error, so the last value set may fall short of 1; this
        ' pins it exactly.
        Opacity = 1
    End Sub

    Private Sub frmAbout_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim opa As Single = 1
        Do
            Opacity = opa
            Update()
            Threading.Thread.Sleep(10)
            opa -= 0.01F
        Loop Until opa < 0
        ' The close is not cancelled, so the form closes once this fade finishes.
        Opacity = 0
    End Sub

    Private Sub llHttp_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llHttp.LinkClicked
        Try
            Process.Start(W7MPCL.SoftwareInfo.CompanyURL)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub lnkSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSupport.LinkClicked
        ' The subject carries the product name and version so mail identifies the build.
        Dim uri As String = "mailto:" & W7MPCL.SoftwareInfo.SupportMail & "?subject=" & My.Application.Info.ProductName & " " & W7MPCL.SoftwareInfo.ProductVersion
        Try
            Process.Start(uri)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub lnkSuggestion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkSuggestion.LinkClicked
        Dim uri As String = "mailto:" & W7MPCL.SoftwareInfo.SuggestionMail & "?subject=" & My.Application.Info.ProductName & " " & W7MPCL.SoftwareInfo.ProductVersion
        Try
            Process.Start(uri)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub
End Class
End Namespace
