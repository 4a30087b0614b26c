' Declares the kernel32 TerminateProcess export for managed callers, with SetLastError set so a
' caller can read the Win32 error code after a zero return.
Imports System.Runtime.InteropServices

Namespace CacheCleanup
Module NativeMethods
    <DllImport("kernel32", EntryPoint:="TerminateProcess", CharSet:=CharSet.Ansi, SetLastError:=True, ExactSpelling:=True)> _
    Public Function TerminateProcess(ByVal hProcess As IntPtr, ByVal uExitCode As UInt32) As Integer
    End Function
End Module
End Namespace
