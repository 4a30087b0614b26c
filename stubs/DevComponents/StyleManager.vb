' Stand-in for the DevComponents DotNetBar StyleManager: it holds the colour scheme of the whole
' program; panels whose colours name a part of the scheme take them from it.
Namespace DevComponents.DotNetBar
    Public Class StyleManager
        Inherits Component

        Private Shared current As eStyle = eStyle.Office2007Blue

        Public Property ManagerStyle As eStyle
            Get
                Return current
            End Get
            Set(ByVal value As eStyle)
                current = value
                For Each f As Form In Application.OpenForms
                    f.Invalidate(True)
                Next
            End Set
        End Property

        ''' <summary>The colour of a part of the current scheme.</summary>
        Friend Shared Function SchemeColor(ByVal part As eColorSchemePart) As Color
            ' Each scheme: panel background, second background, border, text.
            Dim scheme() As Integer
            Select Case current
                Case eStyle.Office2007Silver, eStyle.Office2010Silver : scheme = {&HF3F4F6, &HD5D8DE, &HA4ABB8, &H4C535C}
                Case eStyle.Office2007Black : scheme = {&H535353, &H2F2F2F, &H0, &HFFFFFF}
                Case eStyle.Windows7Blue : scheme = {&HE9EFF6, &HD6E0EE, &H8CA0BE, &H1E395B}
                Case Else : scheme = {&HE3EFFF, &HAFD2FF, &H6593CF, &H15428B}
            End Select
            Select Case part
                Case eColorSchemePart.PanelBackground, eColorSchemePart.BarBackground : Return Color.FromArgb(255, Color.FromArgb(scheme(0)))
                Case eColorSchemePart.PanelBackground2, eColorSchemePart.ItemPressedBackground, eColorSchemePart.ItemPressedBackground2 : Return Color.FromArgb(255, Color.FromArgb(scheme(1)))
                Case eColorSchemePart.PanelBorder : Return Color.FromArgb(255, Color.FromArgb(scheme(2)))
                Case eColorSchemePart.PanelText, eColorSchemePart.ItemText : Return Color.FromArgb(255, Color.FromArgb(scheme(3)))
            End Select
            Return Color.Empty
        End Function
    End Class
End Namespace
