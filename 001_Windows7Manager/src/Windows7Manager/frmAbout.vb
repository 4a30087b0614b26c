' Shows an About dialog that fills its labels from SoftwareInfo and the application assembly info,
' then fades itself in on showing and out on closing. Load sets opacity to zero first so that the
' Shown handler can raise it gradually. The three link labels hand a web address or a mailto URL
' to the shell. Closing through the OK button runs the fade-out in FormClosing.
Imports W7MPCL

Namespace Windows7Manager
Public Class frmAbout

#Region "加载"

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Opacity = 0  '窗体加载从透明逐渐显示
        WebsiteLink.Text = SoftwareInfo.CompanyURL   'http
        SupportLink.Text = SoftwareInfo.SupportMail  'mail1
        SuggestionLink.Text = SoftwareInfo.SuggestionMail    'e-mail
        VersionLabel.Text = String.Format("修订版: {0}", SoftwareInfo.ProductVersion)
        CopyrightLabel.Text = My.Application.Info.Copyright
        DescriptionLabel.Text = "修订说明: " & My.Application.Info.Description
        CompanyLabel.Text = "公司名称: " & My.Application.Info.CompanyName
        ' The registered user's name is shown only when ConsoleHost.HelpProvider.RegisterState is
        ' true; otherwise a red unregistered notice is shown.
        If ConsoleHost.HelpProvider.RegisterState Then
            RegisterLabel.Text = "注册用户: " & My.Application.Info.Title & ", " & MyClsDetermineRegister.GetRegName()
        Else    '测试版
            RegisterLabel.Text = "注册用户: 未注册，请购买"
            RegisterLabel.ForeColor = Color.Red
        End If
    End Sub

    Private Sub frmAbout_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Blocks the UI thread, so Update forces each repaint; 0.01 steps with 10 ms sleeps take
        ' about 100 iterations, roughly one second.
        Dim tmpOpacity As Single = 0    '设置渐显动画
        Do
            Me.Opacity = tmpOpacity
            Me.Update()
            Threading.Thread.Sleep(10)
            tmpOpacity += 0.01F
        Loop While tmpOpacity <= 1
        ' Adding 0.01 to a Single repeatedly accumulates rounding, so the loop can stop just short
        ' of 1; this sets full opacity exactly.
        Me.Opacity = 1
    End Sub

    Private Sub frmAbout_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim tmpOpacity As Single = 1
        Do
            Me.Opacity = tmpOpacity
            Me.Update()
            Threading.Thread.Sleep(10)
            tmpOpacity += -0.01F
        Loop While tmpOpacity >= 0
        ' Ends fully transparent before the form actually closes.
        Me.Opacity = 0
    End Sub

#End Region

#Region "控件事件"

    Private Sub WebsiteLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles WebsiteLink.LinkClicked
        Try
            ' The shell opens the address with the default handler; any failure is only reported
            ' in a message box.
            Process.Start(SoftwareInfo.CompanyURL)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub SupportLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SupportLink.LinkClicked
        ' The subject becomes the application title and product version joined by an underscore.
        Dim mail As String = "mailto:" & SoftwareInfo.SupportMail & "?Subject=" & My.Application.Info.Title & _
        "_" & SoftwareInfo.ProductVersion
        Try
            Process.Start(mail)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub SuggestionLink_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SuggestionLink.LinkClicked
        Dim mail As String = "mailto:" & SoftwareInfo.SuggestionMail & "?Subject=" & My.Application.Info.Title & _
        "_" & SoftwareInfo.ProductVersion
        Try
            Process.Start(mail)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Triggers FormClosing, which runs the fade-out.
        Me.Close()
    End Sub

#End Region

End Class
End Namespace
