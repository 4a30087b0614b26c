' Stand-in for the DevComponents DotNetBar reflection controls: a label and a picture with a
' background style (the reflection itself is not drawn). The label shows its text without its markup tags.
Namespace DevComponents.DotNetBar
    Public Class ElementStyle
        Public Property [Class] As String = ""
        Public Property CornerType As eCornerType
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    Public Class ReflectionLabel
        Inherits Label

        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(ByVal value As String)
                MyBase.Text = System.Text.RegularExpressions.Regex.Replace(value, "<[^>]*>", "")
            End Set
        End Property
    End Class

    Public Class ReflectionImage
        Inherits PictureBox

        Public ReadOnly Property BackgroundStyle As New ElementStyle
    End Class
End Namespace
