''' <summary>Window behaviour for borderless forms.</summary>
Public Class FormSetting
    ''' <summary>Lets the user drag the form by pressing the left button on the control and moving.</summary>
    Public Shared Sub MoveFormByMouseDown(ByVal control As Control, ByVal form As Form)
        Dim grip As Point
        Dim dragging As Boolean
        AddHandler control.MouseDown, Sub(sender, e)
                                          If e.Button <> MouseButtons.Left Then Return
                                          dragging = True
                                          grip = e.Location
                                      End Sub
        AddHandler control.MouseMove, Sub(sender, e)
                                          If dragging Then form.Location = New Point(form.Left + e.X - grip.X, form.Top + e.Y - grip.Y)
                                      End Sub
        AddHandler control.MouseUp, Sub(sender, e) dragging = False
    End Sub
End Class
