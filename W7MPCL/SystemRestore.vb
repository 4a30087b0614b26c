Imports System.Management

''' <summary>Windows System Restore, through its WMI class (root\default:SystemRestore).</summary>
Public Class SystemRestore
    Private Const BeginSystemChange As Integer = 100
    Private Const ModifySettings As Integer = 12

    ''' <summary>Turns System Restore on (or off) for a drive such as "C:\"; False where it can't be reached.</summary>
    Public Shared Function EnableSRForPartitoin(ByVal enable As Boolean, ByVal drive As String) As Boolean
        Return Invoke(If(enable, "Enable", "Disable"), drive)
    End Function

    ''' <summary>Creates a restore point with the description; False where System Restore can't be reached.</summary>
    Public Shared Function CreateSystemPoint(ByVal description As String) As Boolean
        Return Invoke("CreateRestorePoint", description, ModifySettings, BeginSystemChange)
    End Function

    Private Shared Function Invoke(ByVal method As String, ParamArray args() As Object) As Boolean
        Try
            Using restore As New ManagementClass("\\.\root\default", "SystemRestore", New ObjectGetOptions())
                Return CInt(restore.InvokeMethod(method, args)) = 0
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
