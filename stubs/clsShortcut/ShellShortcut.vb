' Stand-in for the clsShortcut library's ShellShortcut, which wraps the Windows shell's IShellLink
' COM object. Mono has no COM, so this reads and writes the shortcut (.lnk) file format itself:
' the target path, arguments, working folder, description, icon location and window style.
Imports System.IO
Imports System.Text

Namespace clsShortcut
    Public Class ShellShortcut
        Private Const HasLinkTargetIDList As Integer = &H1
        Private Const HasLinkInfo As Integer = &H2
        Private Const HasName As Integer = &H4
        Private Const HasRelativePath As Integer = &H8
        Private Const HasWorkingDir As Integer = &H10
        Private Const HasArguments As Integer = &H20
        Private Const HasIconLocation As Integer = &H40
        Private Const IsUnicode As Integer = &H80
        Private Shared ReadOnly LinkClsid As Byte() = New Guid("00021401-0000-0000-C000-000000000046").ToByteArray()

        Private ReadOnly linkFile As String

        Public Property Path As String = ""
        Public Property Arguments As String = ""
        Public Property WorkingDirectory As String = ""
        Public Property Description As String = ""
        Public Property IconPath As String = ""
        Public Property IconIndex As Integer
        Public Property WindowStyle As ProcessWindowStyle = ProcessWindowStyle.Normal

        ''' <summary>Reads the shortcut when the file exists; a new one starts empty.</summary>
        Public Sub New(ByVal linkPath As String)
            linkFile = linkPath
            If File.Exists(linkPath) Then Read(File.ReadAllBytes(linkPath))
        End Sub

        Private Sub Read(ByVal data() As Byte)
            If data.Length < &H4C OrElse BitConverter.ToInt32(data, 0) <> &H4C Then Throw New InvalidDataException(linkFile & " is not a shortcut.")
            Dim flags As Integer = BitConverter.ToInt32(data, &H14)
            IconIndex = BitConverter.ToInt32(data, &H38)
            Select Case BitConverter.ToInt32(data, &H3C)
                Case 3 : WindowStyle = ProcessWindowStyle.Maximized
                Case 7, 2, 6 : WindowStyle = ProcessWindowStyle.Minimized
                Case Else : WindowStyle = ProcessWindowStyle.Normal
            End Select
            Dim pos As Integer = &H4C
            ' A target held only in the ID list is skipped here, so Path stays empty unless link
            ' info or a relative path gives it, whereas the Windows shell would resolve such a
            ' target from the ID list.
            If (flags And HasLinkTargetIDList) <> 0 Then pos += 2 + BitConverter.ToUInt16(data, pos)
            If (flags And HasLinkInfo) <> 0 Then
                Dim infoSize As Integer = BitConverter.ToInt32(data, pos)
                Dim infoFlags As Integer = BitConverter.ToInt32(data, pos + 8)
                ' Only a local base path is read; a target on a network share, which the shell
                ' would take from the network part of the link info, leaves Path empty in this
                ' stub.
                If (infoFlags And 1) <> 0 Then
                    Path = AnsiAt(data, pos + BitConverter.ToInt32(data, pos + 16)) & AnsiAt(data, pos + BitConverter.ToInt32(data, pos + 24))
                End If
                pos += infoSize
            End If
            Dim unicode As Boolean = (flags And IsUnicode) <> 0
            If (flags And HasName) <> 0 Then Description = StringAt(data, pos, unicode)
            Dim relative As String = If((flags And HasRelativePath) <> 0, StringAt(data, pos, unicode), "")
            If (flags And HasWorkingDir) <> 0 Then WorkingDirectory = StringAt(data, pos, unicode)
            If (flags And HasArguments) <> 0 Then Arguments = StringAt(data, pos, unicode)
            If (flags And HasIconLocation) <> 0 Then IconPath = StringAt(data, pos, unicode)
            If Path = "" AndAlso relative <> "" Then Path = IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(IO.Path.GetFullPath(linkFile)), relative))
        End Sub

        Private Shared Function AnsiAt(ByVal data() As Byte, ByVal start As Integer) As String
            Dim [end] As Integer = Array.IndexOf(data, CByte(0), start)
            Return Encoding.Default.GetString(data, start, [end] - start)
        End Function

        ''' <summary>Reads a counted string of the string-data section and moves past it.</summary>
        Private Shared Function StringAt(ByVal data() As Byte, ByRef pos As Integer, ByVal unicode As Boolean) As String
            Dim count As Integer = BitConverter.ToUInt16(data, pos)
            pos += 2
            Dim bytes As Integer = If(unicode, count * 2, count)
            Dim text As String = If(unicode, Encoding.Unicode.GetString(data, pos, bytes), Encoding.Default.GetString(data, pos, bytes))
            pos += bytes
            Return text
        End Function

        ''' <summary>Writes the shortcut: its target as a local path, then its strings in Unicode.</summary>
        Public Sub Save()
            ' Shortcuts saved here carry no ID list, zero times, attributes and size, and a fixed
            ' volume ID, where the shell would fill these in from the target itself.
            Dim flags As Integer = HasLinkInfo Or IsUnicode
            If Description <> "" Then flags = flags Or HasName
            If WorkingDirectory <> "" Then flags = flags Or HasWorkingDir
            If Arguments <> "" Then flags = flags Or HasArguments
            If IconPath <> "" Then flags = flags Or HasIconLocation
            Using stream As New MemoryStream(), writer As New BinaryWriter(stream)
                writer.Write(&H4C)
                writer.Write(LinkClsid)
                writer.Write(flags)
                writer.Write(0)                      ' file attributes
                writer.Write(New Byte(23) {})        ' creation, access and write times
                writer.Write(0)                      ' file size
                writer.Write(IconIndex)
                writer.Write(If(WindowStyle = ProcessWindowStyle.Maximized, 3, If(WindowStyle = ProcessWindowStyle.Minimized, 7, 1)))
                writer.Write(New Byte(11) {})        ' hot key and reserved
                Dim basePath() As Byte = Encoding.Default.GetBytes(Path & ChrW(0))
                Const InfoHeader As Integer = 28, VolumeSize As Integer = 17
                writer.Write(InfoHeader + VolumeSize + basePath.Length + 1)
                writer.Write(InfoHeader)
                writer.Write(1)                      ' VolumeIDAndLocalBasePath
                writer.Write(InfoHeader)             ' volume ID offset
                writer.Write(InfoHeader + VolumeSize) ' local base path offset
                writer.Write(0)                      ' common network relative link offset
                writer.Write(InfoHeader + VolumeSize + basePath.Length)
                writer.Write(VolumeSize)             ' volume ID: a fixed disk with no label
                writer.Write(3)
                writer.Write(0)
                writer.Write(16)
                writer.Write(CByte(0))
                writer.Write(basePath)
                writer.Write(CByte(0))               ' empty common path suffix
                For Each text As String In {Description, WorkingDirectory, Arguments, IconPath}
                    If text = "" Then Continue For
                    writer.Write(CUShort(text.Length))
                    writer.Write(Encoding.Unicode.GetBytes(text))
                Next
                writer.Write(0)                      ' terminal block
                File.WriteAllBytes(linkFile, stream.ToArray())
            End Using
        End Sub
    End Class
End Namespace
