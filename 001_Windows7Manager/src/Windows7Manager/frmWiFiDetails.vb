' Shows, in a text box, netsh's details for one wireless profile, with the key in clear text. The
' profile name is stored by the constructor and used when the form loads.
Imports System.Windows.Forms

Namespace Windows7Manager
Public Class frmWiFiDetails

    Private ProfileName As String

    Public Sub New(ByVal ProfileName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.ProfileName = ProfileName

    End Sub

    Private Sub frmWiFiDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim myProcess As New Process
        ' Output can only be redirected with shell execute turned off. CreateNoWindow hides the
        ' console.
        myProcess.StartInfo.UseShellExecute = False
        myProcess.StartInfo.RedirectStandardOutput = True
        myProcess.StartInfo.CreateNoWindow = True
        myProcess.StartInfo.FileName = Environment.SystemDirectory & "\netsh.exe"
        ' Double quotes are stripped so the name cannot end the quoted argument early, e.g. my"net
        ' becomes mynet.
        myProcess.StartInfo.Arguments = "wlan show profile name=""" & Replace(ProfileName, """", "") & """ key=clear" 'netsh parameters
        myProcess.Start()

        ' ReadToEnd blocks until netsh closes its output, so the form waits for the full listing.
        Me.RichTextBox1.Text = myProcess.StandardOutput.ReadToEnd
        myProcess.Close()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
