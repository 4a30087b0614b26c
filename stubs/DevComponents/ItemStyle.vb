' Stand-in for the style objects of the DevComponents DotNetBar control library: the colours,
' border and text layout that a panel draws itself with.
Namespace DevComponents.DotNetBar
    ''' <summary>A colour given directly or as a part of the colour scheme.</summary>
    Public Class ColorEx
        Private explicitColor As Color = Drawing.Color.Empty

        ''' <summary>The colour set directly, else that of its scheme part, else Empty.</summary>
        Public Property Color As Color
            Get
                If explicitColor.IsEmpty AndAlso ColorSchemePart <> eColorSchemePart.None Then Return StyleManager.SchemeColor(ColorSchemePart)
                Return explicitColor
            End Get
            Set(ByVal value As Color)
                explicitColor = value
            End Set
        End Property

        Public Property ColorSchemePart As eColorSchemePart = eColorSchemePart.None

        Public Function Resolve(ByVal fallback As Color) As Color
            Return If(Color.IsEmpty, fallback, Color)
        End Function
    End Class

    Public Class ItemStyle
        Public Property Alignment As StringAlignment = StringAlignment.Near
        Public Property BackColor1 As New ColorEx
        Public Property BackColor2 As New ColorEx
        Public Property BorderColor As New ColorEx
        Public Property ForeColor As New ColorEx
        Public Property Font As Font
        Public Property GradientAngle As Integer = 90
        Public Property Border As eBorderType = eBorderType.None
        Public Property BorderSide As eBorderSide = eBorderSide.All
        Public Property MarginLeft As Integer

        ''' <summary>Draws the background, the border and the text of a control in this style.</summary>
        Public Sub Paint(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal owner As Control)
            If bounds.Width <= 0 OrElse bounds.Height <= 0 Then Return
            Dim c1 As Color = BackColor1.Resolve(owner.BackColor)
            Dim c2 As Color = BackColor2.Resolve(c1)
            Using brush As New Drawing2D.LinearGradientBrush(bounds, c1, c2, GradientAngle)
                g.FillRectangle(brush, bounds)
            End Using
            ' Every border type but None, Etched included, is drawn here as the same plain
            ' one-pixel line as SingleLine, whereas the library draws those two types differently.
            If Border <> eBorderType.None Then
                Using pen As New Pen(BorderColor.Resolve(SystemColors.ControlDark))
                    Dim r As Rectangle = bounds
                    If (BorderSide And eBorderSide.Left) <> 0 Then g.DrawLine(pen, r.Left, r.Top, r.Left, r.Bottom - 1)
                    If (BorderSide And eBorderSide.Right) <> 0 Then g.DrawLine(pen, r.Right - 1, r.Top, r.Right - 1, r.Bottom - 1)
                    If (BorderSide And eBorderSide.Top) <> 0 Then g.DrawLine(pen, r.Left, r.Top, r.Right - 1, r.Top)
                    If (BorderSide And eBorderSide.Bottom) <> 0 Then g.DrawLine(pen, r.Left, r.Bottom - 1, r.Right - 1, r.Bottom - 1)
                End Using
            End If
            If owner.Text <> "" Then
                Dim textBounds As New Rectangle(bounds.Left + MarginLeft, bounds.Top, bounds.Width - MarginLeft, bounds.Height)
                Using brush As New SolidBrush(ForeColor.Resolve(owner.ForeColor)), format As New StringFormat()
                    format.Alignment = Alignment
                    format.LineAlignment = StringAlignment.Center
                    g.DrawString(owner.Text, If(Font, owner.Font), brush, textBounds, format)
                End Using
            End If
        End Sub
    End Class
End Namespace
