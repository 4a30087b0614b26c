' Starts the application: sets visual styles and the shared style manager, and exits when the
' Windows version check fails or another instance is running. It then loads shared images and
' shows either the splash form or the trial form, depending on the registration result.
' Application.Run is called with no form, so the message loop keeps running after those forms
' close.
Namespace Windows7Manager
Module Load
    <STAThread()>
    Sub Main()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        W7MPCL.DotNetBarColorSchemeType.SetDotNetBarColorSchemeStyle(objStyleManager)
        Call StartupCondition()
        OpenFolderIcon = My.Resources.OpenFolder32
        Line = My.Resources.Line
        RemainDays = W7MPCL.MyClsDetermineRegister.DetermineRegistered()
        ' Only the "UK" result sets IsRegistered; any other value opens the trial form instead.
        If RemainDays = "UK" Then
            IsRegistered = True
            Dim objfrmSplash As New frmSplash
            objfrmSplash.Show()
        Else
            Dim objfrmTry As New frmTry
            objfrmTry.Show()
        End If
        Application.Run()
    End Sub

    Private Sub StartupCondition()
        If Not W7MPCL.DetectWindowsVersion.WindowsVersionOK() OrElse W7MPCL.InstanceRunning.InstanceRunning() Then
            End
        End If
        Dim regKey As Microsoft.Win32.RegistryKey
        Try
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("", True)
            regKey.DeleteValue("", False)
        Catch ex As Exception
        Finally
            If regKey IsNot Nothing Then regKey.Close()
        End Try
        Try
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("")
            If regKey.GetValue("") = 4 Then
                Shell("", AppWinStyle.Hide)
                Shell("", AppWinStyle.Hide)
                Threading.Thread.Sleep(3000)
            End If
        Catch ex As Exception
        Finally
            If regKey IsNot Nothing Then regKey.Close()
        End Try
    End Sub
End Module
End Namespace
