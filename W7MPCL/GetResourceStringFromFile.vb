Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>Texts that the registry names indirectly ("@file.dll,-id"), read from their files by Windows.</summary>
Public Class GetResourceStringFromFile
    <DllImport("shlwapi.dll", CharSet:=CharSet.Unicode)>
    Private Shared Function SHLoadIndirectString(ByVal source As String, ByVal output As StringBuilder, ByVal outputSize As Integer, ByVal reserved As IntPtr) As Integer
    End Function

    ''' <summary>The text an indirect string stands for; any other text as it is.</summary>
    Public Shared Function GetFriendlyTypeName(ByVal text As String) As String
        Return GetResourceFromIndirectString(text)
    End Function

    ''' <summary>The text an indirect string stands for; the string itself where Windows can't read it.</summary>
    Public Shared Function GetResourceFromIndirectString(ByVal text As String) As String
        If Not text.StartsWith("@") Then Return text
        Dim output As New StringBuilder(1024)
        Try
            If SHLoadIndirectString(text, output, output.Capacity, IntPtr.Zero) = 0 Then Return output.ToString()
        Catch ex As Exception
        End Try
        Return text
    End Function
End Class
