''' <summary>Makes settings that the Windows shell reads at its start take effect.</summary>
Public Class RefreshSettings
    ''' <summary>Ends the shell (explorer) and starts it again.</summary>
    Public Shared Sub RestartExplorer()
        For Each shell As Process In Process.GetProcessesByName("explorer")
            Try
                shell.Kill()
                shell.WaitForExit(5000)
            Catch ex As Exception
            End Try
        Next
        Try
            Process.Start(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Windows), "explorer.exe"))
        Catch ex As Exception
        End Try
    End Sub
End Class
