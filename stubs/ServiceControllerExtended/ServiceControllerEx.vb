' Stand-in for the ServiceControllerExtended library: a ServiceController that also reads and sets
' a service's startup type, kept in the registry (HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\
' Services\<name>, value Start: 2 automatic, 3 manual, 4 disabled).
Imports Microsoft.Win32

Namespace ServiceControllerExtended
    Public Class ServiceControllerEx
        Inherits ServiceProcess.ServiceController

        ' Kept here, for Mono's ServiceController can't give its ServiceName back.
        Private ReadOnly name As String

        Public Sub New(ByVal serviceName As String)
            MyBase.New(serviceName)
            name = serviceName
        End Sub

        Private ReadOnly Property KeyPath As String
            Get
                Return "SYSTEM\CurrentControlSet\Services\" & name
            End Get
        End Property

        ''' <summary>"Automatic", "Manual" or "Disabled" ("Boot" and "System" for drivers); "" for an unknown service.</summary>
        Public Property StartupType As String
            Get
                Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(KeyPath)
                    Dim start As Object = If(key Is Nothing, Nothing, key.GetValue("Start"))
                    If start Is Nothing Then Return ""
                    Select Case CInt(start)
                        Case 0 : Return "Boot"
                        Case 1 : Return "System"
                        Case 2 : Return "Automatic"
                        Case 3 : Return "Manual"
                        Case Else : Return "Disabled"
                    End Select
                End Using
            End Get
            Set(ByVal value As String)
                Dim start As Integer
                Select Case value
                    Case "Automatic", "自动" : start = 2
                    Case "Manual", "手动" : start = 3
                    Case "Disabled", "禁用" : start = 4
                    Case Else : Throw New ArgumentException("Unknown startup type: " & value)
                End Select
                Using key As RegistryKey = Registry.LocalMachine.CreateSubKey(KeyPath)
                    key.SetValue("Start", start, RegistryValueKind.DWord)
                End Using
            End Set
        End Property
    End Class
End Namespace
