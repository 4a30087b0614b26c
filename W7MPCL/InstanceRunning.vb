Public NotInheritable Class InstanceRunning
    ''' <summary>True when another process of this program is already running.</summary>
    Public Shared Function InstanceRunning() As Boolean
        Dim current As Process = Process.GetCurrentProcess()
        For Each other As Process In Process.GetProcesses()
            If other.Id = current.Id Then Continue For
            Dim name As String
            Try
                name = other.ProcessName
            Catch ex As InvalidOperationException
                ' The process ended after the list was taken: it is no other instance.
                Continue For
            End Try
            If name = current.ProcessName OrElse HostedAssembly(other.Id) = current.ProcessName Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The program a Mono process runs (the first argument after its options), read from its
    ''' command line, for Mono names its other processes after itself; "" elsewhere.
    ''' </summary>
    Private Shared Function HostedAssembly(ByVal id As Integer) As String
        Dim args() As String
        Try
            args = IO.File.ReadAllText("/proc/" & id & "/cmdline").Split(ChrW(0))
        Catch ex As Exception
            Return ""
        End Try
        If Not IO.Path.GetFileName(args(0)).StartsWith("mono") Then Return ""
        For Each arg As String In args.Skip(1)
            If Not arg.StartsWith("-") Then Return IO.Path.GetFileNameWithoutExtension(arg)
        Next
        Return ""
    End Function
End Class
