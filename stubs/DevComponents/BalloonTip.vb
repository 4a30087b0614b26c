' Stand-in for the DevComponents DotNetBar BalloonTip: a balloon with a caption and the text set
' for a control, shown beside that control.
Namespace DevComponents.DotNetBar
    Public Class BalloonTip
        Inherits Component

        Private ReadOnly texts As New Dictionary(Of Control, String)
        Private ReadOnly tip As New ToolTip With {.IsBalloon = True}

        Public Event BalloonDisplaying As EventHandler

        Public Property CaptionText As String = ""

        Public Sub SetBalloonText(ByVal control As Control, ByVal text As String)
            texts(control) = text
        End Sub

        Public Function GetBalloonText(ByVal control As Control) As String
            Dim text As String = Nothing
            Return If(texts.TryGetValue(control, text), text, "")
        End Function

        Public Sub ShowBalloon(ByVal control As Control)
            RaiseEvent BalloonDisplaying(Me, EventArgs.Empty)
            tip.ToolTipTitle = CaptionText
            tip.Show(GetBalloonText(control), control, control.Width \ 2, control.Height, 5000)
        End Sub
    End Class
End Namespace
