' Stand-in for the DevComponents DotNetBar PanelEx: a panel that paints itself in its Style.
Namespace DevComponents.DotNetBar
    Public Class PanelEx
        Inherits Panel

        Public Sub New()
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public ReadOnly Property Style As New ItemStyle
        ''' <summary>
        ''' Stored only: painting reads Style alone, while the library's panel uses both.
        ''' </summary>
        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle

        <Browsable(True)> Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Style.Paint(e.Graphics, ClientRectangle, Me)
            MyBase.OnPaint(e)
        End Sub
    End Class
End Namespace
