Public Class Detect_x86orx64
    ''' <summary>"x64" on a 64-bit system, "x86" otherwise.</summary>
    Public Shared Function Detect_x86x64() As String
        Return If(Environment.Is64BitOperatingSystem, "x64", "x86")
    End Function
End Class
