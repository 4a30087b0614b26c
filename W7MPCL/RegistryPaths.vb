''' <summary>Registry keys the settings classes name.</summary>
Public Module RegistryPaths
    ''' <summary>Joined directly to a company name, so it ends with a backslash.</summary>
    Public Const REG_SOFTWARE As String = "Software\"
    ''' <summary>
    ''' None of these paths names a hive; the caller chooses the root key, since the settings
    ''' classes take it as their hive argument.
    ''' </summary>
    Public Const REG_SYSTEM As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System"
    Public Const Poliby_REG As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
    ''' <summary>
    ''' This is the same path as Poliby_REG, so both names lead to one key.
    ''' </summary>
    Public Const NTUserStr As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
    Public Const LSA_REG As String = "SYSTEM\CurrentControlSet\Control\Lsa"
    Public Const TCPIP_Parameters As String = "SYSTEM\CurrentControlSet\Services\Tcpip\Parameters"
    Public Const REG_MAIL32 As String = "Software\Policies\Microsoft\Windows Mail"
    Public Const IE_REG As String = "Software\Microsoft\Windows NT\CurrentVersion\AppCompatFlags\Layers"
    Public Const LIKON_REG As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Shell Icons"
    ''' <summary>
    ''' This is an architecture name, x86, not a registry path.
    ''' </summary>
    Public Const OSArchitectureX86Str As String = "x86"
End Module
