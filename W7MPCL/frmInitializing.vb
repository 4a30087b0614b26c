''' <summary>A small please-wait window that a screen shows, owned by itself, while it loads.</summary>
Public Class frmInitializing
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        ControlBox = False
        ClientSize = New Size(240, 60)
        Text = Application.ProductName
        Controls.Add(New Label With {.Text = "Initializing, please wait...", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter})
    End Sub
End Class
