''' <summary>Reads a shortcut (.lnk) file.</summary>
Public Class Shortcut
    Public Class ShortcutArguments
        ''' <summary>The target's path, "" when the shortcut names none.</summary>
        Public Property Path As String = ""
        Public Property Arguments As String = ""
        ''' <summary>The target's small icon; Nothing when the target doesn't exist.</summary>
        Public Property SmallIcon As Icon
    End Class

    Public Shared Function GetShortcutArgs(ByVal linkFile As String) As ShortcutArguments
        Dim link As New clsShortcut.ShellShortcut(linkFile)
        Dim result As New ShortcutArguments With {.Path = link.Path, .Arguments = link.Arguments}
        Dim target As String = Environment.ExpandEnvironmentVariables(link.Path)
        If IO.File.Exists(target) Then
            Using large As Icon = Icon.ExtractAssociatedIcon(target)
                If large IsNot Nothing Then result.SmallIcon = New Icon(large, SystemInformation.SmallIconSize)
            End Using
        ElseIf IO.Directory.Exists(target) Then
            result.SmallIcon = SystemIcons.WinLogo
        End If
        Return result
    End Function
End Class
