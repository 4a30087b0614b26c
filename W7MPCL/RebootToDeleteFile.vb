Imports System.Runtime.InteropServices

''' <summary>Deletes a file that is in use when Windows next starts.</summary>
Public Class RebootToDeleteFile
    Private Const MOVEFILE_DELAY_UNTIL_REBOOT As Integer = 4

    <DllImport("kernel32", CharSet:=CharSet.Unicode, SetLastError:=True)>
    Private Shared Function MoveFileEx(ByVal existingFileName As String, ByVal newFileName As String, ByVal flags As Integer) As Boolean
    End Function

    ''' <summary>True when the deletion is scheduled; False where Windows can't schedule it.</summary>
    Public Shared Function RebootDelete(ByVal path As String) As Boolean
        Try
            Return MoveFileEx(path, Nothing, MOVEFILE_DELAY_UNTIL_REBOOT)
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
