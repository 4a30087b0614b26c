''' <summary>Icons of files, folders and resources, sized for the screen.</summary>
Public Class MyClsIcon
    Public Enum IconSize
        Small
        Large
    End Enum

    Public Shared Function ResizeImage(ByVal image As Image, ByVal width As Integer, ByVal height As Integer) As Image
        If image Is Nothing Then Return Nothing
        Return New Bitmap(image, Math.Max(1, width), Math.Max(1, height))
    End Function

    ''' <summary>The icon of a file (its own or its type's); a folder's for a folder; the program icon otherwise.</summary>
    Public Shared Function GetDefaultIcon(ByVal path As String, ByVal size As IconSize, ByVal iconLocation As String) As Icon
        Dim location As String = If(iconLocation <> "", iconLocation, path)
        Dim file As String = Environment.ExpandEnvironmentVariables(SplitPathIndex(location)(0))
        Dim found As Icon = Nothing
        If IO.File.Exists(file) Then
            found = Icon.ExtractAssociatedIcon(file)
        ElseIf IO.Directory.Exists(file) Then
            found = SystemIcons.WinLogo
        End If
        Return New Icon(If(found, SystemIcons.Application), SizeOf(size))
    End Function

    Public Shared Function GetDefaultIconByDPI(ByVal path As String, ByVal iconLocation As String) As Icon
        Return New Icon(GetDefaultIcon(path, IconSize.Large, iconLocation), ScaledSmallSize())
    End Function

    ''' <summary>The icon of a folder (that of its desktop.ini when it names one).</summary>
    Public Shared Function GetFolderIcon(ByVal folder As String, ByVal size As IconSize) As Icon
        Dim iconResource As String = MyClsAccessINI.INIRead(IO.Path.Combine(folder, "desktop.ini"), ".ShellClassInfo", "IconResource")
        If iconResource <> "" Then Return GetDefaultIcon(folder, size, iconResource)
        Return New Icon(SystemIcons.WinLogo, SizeOf(size))
    End Function

    Public Shared Function GetFolderIconByDPI(ByVal folder As String) As Icon
        Return New Icon(GetFolderIcon(folder, IconSize.Large), ScaledSmallSize())
    End Function

    ''' <summary>The icon at an index of a file; only the file's own icon can be read here.</summary>
    Public Shared Function ExtractIcons(ByVal file As String, ByVal index As Integer, ByVal small As Boolean) As Icon
        Return GetDefaultIcon(file, If(small, IconSize.Small, IconSize.Large), "")
    End Function

    ''' <summary>Splits "file,index" (as icon locations are written) into the file and the index ("0" when none).</summary>
    Public Shared Function SplitPathIndex(ByVal location As String) As String()
        Dim comma As Integer = location.LastIndexOf(","c)
        Dim index As Integer
        If comma > 0 AndAlso Integer.TryParse(location.Substring(comma + 1).Trim(), index) Then
            Return New String() {location.Substring(0, comma).Trim().Trim(""""c), index.ToString()}
        End If
        Return New String() {location.Trim().Trim(""""c), "0"}
    End Function

    Private Shared Function SizeOf(ByVal size As IconSize) As Size
        Return If(size = IconSize.Small, SystemInformation.SmallIconSize, SystemInformation.IconSize)
    End Function

    Private Shared Function ScaledSmallSize() As Size
        Dim side As Integer = CInt(SystemInformation.SmallIconSize.Width * DPI.GetDPIScale())
        Return New Size(side, side)
    End Function
End Class
