Imports Microsoft.VisualBasic.FileIO

''' <summary>File operations as the Windows shell does them.</summary>
Public Class FileOperate
    ''' <summary>Deletes a file or folder, into the recycle bin when asked; gives 0 on success.</summary>
    Public Shared Function ShellDirectDelete(ByVal path As String, ByVal toRecycleBin As Boolean) As Integer
        Dim recycle As RecycleOption = If(toRecycleBin, RecycleOption.SendToRecycleBin, RecycleOption.DeletePermanently)
        Try
            If IO.Directory.Exists(path) Then
                FileSystem.DeleteDirectory(path, UIOption.OnlyErrorDialogs, recycle)
            Else
                FileSystem.DeleteFile(path, UIOption.OnlyErrorDialogs, recycle)
            End If
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function
End Class
