Imports Microsoft.Win32

Public Class DetectHardwares
    ''' <summary>True when Windows was started by UEFI firmware (it records the firmware type in the registry).</summary>
    Public Shared Function BIOSIsUEFI() As Boolean
        Return MyClsREG_DWORD.GetRegValue(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Control", "PEFirmwareType", 1) = 2
    End Function
End Class
