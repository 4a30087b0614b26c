Imports Microsoft.Win32

''' <summary>Starts the built programs as their README command does: under Mono, beside each other.</summary>
Public Module Programs
    Public Function Start(ByVal exe As String, ByVal args As String) As Process
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & args) With {.UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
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
