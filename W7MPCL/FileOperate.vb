Imports Microsoft.VisualBasic.FileIO

''' <summary>File operations as the Windows shell does them.</summary>
Public Class FileOperate
    ''' <summary>Copies a file or folder (with everything in it) to the target; gives 0 on success.</summary>
    Public Shared Function ShellCopy(ByVal source As String, ByVal target As String, ByVal overwrite As Boolean, ByVal showUI As Boolean) As Integer
        Return Transfer(source, target, overwrite, showUI, False)
    End Function

    ''' <summary>Moves a file or folder (with everything in it) to the target; gives 0 on success.</summary>
    Public Shared Function ShellMove(ByVal source As String, ByVal target As String, ByVal overwrite As Boolean, ByVal showUI As Boolean) As Integer
        Return Transfer(source, target, overwrite, showUI, True)
    End Function

    Private Shared Function Transfer(ByVal source As String, ByVal target As String, ByVal overwrite As Boolean, ByVal showUI As Boolean, ByVal move As Boolean) As Integer
        Dim ui As UIOption = If(showUI, UIOption.AllDialogs, UIOption.OnlyErrorDialogs)
        Try
            If IO.Directory.Exists(source) Then
                If move Then FileSystem.MoveDirectory(source, target, overwrite) Else FileSystem.CopyDirectory(source, target, overwrite)
            ElseIf move Then
                FileSystem.MoveFile(source, target, overwrite)
            Else
                FileSystem.CopyFile(source, target, overwrite)
            End If
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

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
