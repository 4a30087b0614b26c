Imports System.Globalization

Public NotInheritable Class FormatUnit
    Private Shared ReadOnly Units() As String = {"Bytes", "KB", "MB", "GB", "TB", "PB"}

    ''' <summary>Gives the size as {number, unit}, the number with at most two decimals: 1536 gives {"1.5", "KB"}.</summary>
    Public Shared Function FormatBytes(ByVal bytes As Double) As String()
        Dim unit As Integer = 0
        While Math.Abs(bytes) >= 1024 AndAlso unit < Units.Length - 1
            bytes /= 1024
            unit += 1
        End While
        Return New String() {Math.Round(bytes, 2).ToString(CultureInfo.InvariantCulture), Units(unit)}
    End Function
End Class
