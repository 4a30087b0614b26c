''' <summary>Sizes scaled to the screen's DPI.</summary>
Public Class DPI
    ''' <summary>The screen's DPI over 96: 1 at 96 DPI, 1.25 at 120 DPI.</summary>
    Public Shared Function GetDPIScale() As Single
        Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            Return g.DpiX / 96.0F
        End Using
    End Function

    ''' <summary>Scales the width of every column of a list view to the screen's DPI.</summary>
    Public Shared Sub SetListViewColumnWidth(ByVal listView As ListView)
        Dim scale As Single = GetDPIScale()
        For Each column As ColumnHeader In listView.Columns
            column.Width = CInt(column.Width * scale)
        Next
    End Sub
End Class
