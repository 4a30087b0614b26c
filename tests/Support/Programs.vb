Imports Microsoft.Win32

''' <summary>Starts the built programs as their README command does: under Mono, beside each other.</summary>
Public Module Programs
    Public Function Start(ByVal exe As String, ByVal args As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & args) With {.UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    ''' <summary>How many processes run the program (Mono names them after itself, so their command lines tell).</summary>
    Public Function Running(ByVal program As String) As Integer
        Return IdsOf(program).Count()
    End Function

    Public Sub [Stop](ByVal program As String)
        For Each id As Integer In IdsOf(program)
            Try
                Process.GetProcessById(id).Kill()
            Catch ex As Exception
            End Try
        Next
    End Sub

    Private Iterator Function IdsOf(ByVal program As String) As IEnumerable(Of Integer)
        For Each p As Process In Process.GetProcesses()
            Dim cmdline As String = ""
            Try
                cmdline = IO.File.ReadAllText("/proc/" & p.Id & "/cmdline")
            Catch ex As Exception
            End Try
            Dim args() As String = cmdline.Split(ChrW(0))
            If IO.Path.GetFileName(args(0)).StartsWith("mono") AndAlso args.Any(Function(a) a.EndsWith(program & ".exe")) Then Yield p.Id
        Next
    End Function
End Module

''' <summary>The licence state the tests begin from: a fresh trial, as on a new machine.</summary>
Public Module Licence
    Public Const Key As String = "Software\vendor.example\Licence"

    Public Sub StartFreshTrial()
        Registry.CurrentUser.DeleteSubKeyTree(Key, False)
    End Sub
End Module

''' <summary>
''' A stand-in, for the tests only, of the Windows helper program that FreeMemory starts for each
''' process (rundll32.exe): it writes down the argument it was given.
''' </summary>
Public Module FakeHelper
    Public Function Run(ByVal action As Action) As List(Of String)
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        Dim log As String = IO.Path.Combine(folder, "runs.log")
        Dim helper As String = IO.Path.Combine(folder, "rundll32.exe")
        IO.File.WriteAllText(helper, "#!/bin/sh" & vbLf & "echo ""$1"" >> '" & log & "'" & vbLf)
        Process.Start("chmod", "+x " & helper).WaitForExit()
        Dim oldDirectory As String = Environment.CurrentDirectory
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.CurrentDirectory = folder
        Environment.SetEnvironmentVariable("PATH", folder & IO.Path.PathSeparator & oldPath)
        Try
            action()
            Threading.Thread.Sleep(300)
        Finally
            Environment.CurrentDirectory = oldDirectory
            Environment.SetEnvironmentVariable("PATH", oldPath)
        End Try
        Dim runs As New List(Of String)
        If IO.File.Exists(log) Then runs.AddRange(IO.File.ReadAllLines(log))
        IO.Directory.Delete(folder, True)
        Return runs
    End Function
End Module
