''' <summary>Reads settings files in the INI format ([section] and key=value lines).</summary>
Public Class MyClsAccessINI
    ''' <summary>The value of the key in the section, "" when the file, section or key is missing.</summary>
    Public Shared Function INIRead(ByVal file As String, ByVal section As String, ByVal key As String) As String
        If Not IO.File.Exists(file) Then Return ""
        Dim inSection As Boolean = False
        For Each raw As String In IO.File.ReadAllLines(file)
            Dim line As String = raw.Trim()
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                inSection = String.Equals(line.Substring(1, line.Length - 2).Trim(), section, StringComparison.OrdinalIgnoreCase)
            ElseIf inSection AndAlso line.Contains("=") Then
                Dim equals As Integer = line.IndexOf("="c)
                If String.Equals(line.Substring(0, equals).Trim(), key, StringComparison.OrdinalIgnoreCase) Then Return line.Substring(equals + 1).Trim()
            End If
        Next
        Return ""
    End Function
End Class
