''' <summary>The licence and restore-point checks a welcome screen offers.</summary>
Public Module StartChecks
    ''' <summary>True once the trial is over and the program is not registered.</summary>
    Public Function IsExpired() As Boolean
        Return MyClsDetermineRegister.DetermineRegistered() = MyClsDetermineRegister.Expired
    End Function

    ''' <summary>Creates a restore point named after the program and its version.</summary>
    Public Function CreateSystemRestorePoint() As Boolean
        Return SystemRestore.CreateSystemPoint(Application.ProductName & " " & SoftwareInfo.ProductVersion)
    End Function
End Module
