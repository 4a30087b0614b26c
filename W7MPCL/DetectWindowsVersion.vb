Public NotInheritable Class DetectWindowsVersion
    ''' <summary>False only on a Windows older than Windows 7 (6.1); the programs end there.</summary>
    Public Shared Function WindowsVersionOK() As Boolean
        Dim os As OperatingSystem = Environment.OSVersion
        Return os.Platform <> PlatformID.Win32NT OrElse os.Version >= New Version(6, 1)
    End Function

    Public Shared Function OSIs64bit() As Boolean
        Return Environment.Is64BitOperatingSystem
    End Function
End Class
