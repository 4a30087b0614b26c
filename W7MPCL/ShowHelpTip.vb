''' <summary>Help texts shown as tool tips and balloons.</summary>
Public Class ShowHelpTip
    ''' <summary>
    ''' Shows the text, under a title, when the mouse rests on the control; the text is wrapped
    ''' into lines no wider than the given number of pixels.
    ''' </summary>
    Public Shared Sub SetControlToolTip(ByVal tip As ToolTip, ByVal control As Control, ByVal title As String, ByVal text As String, ByVal width As Integer)
        tip.ToolTipTitle = title
        tip.SetToolTip(control, Wrap(text, width, control.Font))
    End Sub

    ''' <summary>Gives a balloon that has no caption of its own the program's name as its caption.</summary>
    Public Shared Sub BalloonTip_BalloonDisplaying(ByVal sender As Object, ByVal e As EventArgs)
        Dim balloon As DevComponents.DotNetBar.BalloonTip = DirectCast(sender, DevComponents.DotNetBar.BalloonTip)
        If balloon.CaptionText = "" Then balloon.CaptionText = Application.ProductName
    End Sub

    Friend Shared Function Wrap(ByVal text As String, ByVal width As Integer, ByVal font As Font) As String
        Dim lines As New List(Of String)
        For Each paragraph As String In text.Replace(vbCrLf, vbLf).Split(ChrW(10))
            Dim line As String = ""
            For Each word As String In paragraph.Split(" "c)
                Dim candidate As String = If(line = "", word, line & " " & word)
                If line <> "" AndAlso TextRenderer.MeasureText(candidate, font).Width > width Then
                    lines.Add(line)
                    line = word
                Else
                    line = candidate
                End If
            Next
            lines.Add(line)
        Next
        Return String.Join(vbCrLf, lines)
    End Function
End Class
