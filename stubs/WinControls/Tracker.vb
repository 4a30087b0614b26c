' Stand-in for the WinControls.Tracker history graph control: it keeps the values it is given and
' draws them as a green line on a grid, scaled between LowerRange and UpperRange (ForeColor is the
' control's text colour, not the line's).
Namespace WinControls
    Public Class Tracker
        Inherits Control

        Private ReadOnly history As New List(Of Integer)
        Private currentValue As Integer

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Property LowerRange As Integer = 0
        Public Property UpperRange As Integer = 100

        Public Property Value As Integer
            Get
                Return currentValue
            End Get
            Set(ByVal v As Integer)
                currentValue = v
                history.Add(v)
                If history.Count > Math.Max(2, Width \ 4) Then history.RemoveAt(0)
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.Clear(BackColor)
            Dim span As Integer = Math.Max(1, UpperRange - LowerRange)
            Using gridPen As New Pen(Color.DarkGreen), linePen As New Pen(Color.Lime, 2)
                For y As Integer = 0 To Height Step 12
                    e.Graphics.DrawLine(gridPen, 0, y, Width, y)
                Next
                For i As Integer = 1 To history.Count - 1
                    e.Graphics.DrawLine(linePen, (i - 1) * 4, YOf(history(i - 1), span), i * 4, YOf(history(i), span))
                Next
            End Using
        End Sub

        Private Function YOf(ByVal v As Integer, ByVal span As Integer) As Integer
            Dim clamped As Integer = Math.Min(Math.Max(v, LowerRange), UpperRange)
            Return Height - 1 - CInt((clamped - LowerRange) * (Height - 2) / span)
        End Function
    End Class
End Namespace
