' Stand-in for the DevComponents DotNetBar ButtonX: a WinForms button that can carry sub-items.
' They drop down from the arrow at its right, or from the whole button when AutoExpandOnClick.
Namespace DevComponents.DotNetBar
    Public Class ButtonX
        Inherits Button

        Private Const ArrowWidth As Integer = 14
        Private ReadOnly menu As New ContextMenuStrip
        Private ReadOnly _subItems As New SubItemsCollection(menu.Items)
        Private originalImage As Image
        Private _imageFixedSize As Size
        Private clickedOnArrow As Boolean

        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return _subItems
            End Get
        End Property

        ''' <summary>
        ''' These settings are only stored. This button draws as a plain WinForms button, while
        ''' DotNetBar's ButtonX paints itself from its colour table and style.
        ''' </summary>
        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
        Public Property AutoExpandOnClick As Boolean
        Public Property PopupSide As ePopupSide
        Public Property FocusCuesEnabled As Boolean = True
        Public Property ImageTextSpacing As Integer

        Public Overloads Property TextAlignment As eButtonTextAlignment
            Get
                Return If(TextAlign = ContentAlignment.MiddleLeft, eButtonTextAlignment.Left, If(TextAlign = ContentAlignment.MiddleRight, eButtonTextAlignment.Right, eButtonTextAlignment.Center))
            End Get
            Set(ByVal value As eButtonTextAlignment)
                TextAlign = If(value = eButtonTextAlignment.Left, ContentAlignment.MiddleLeft, If(value = eButtonTextAlignment.Right, ContentAlignment.MiddleRight, ContentAlignment.MiddleCenter))
                If value = eButtonTextAlignment.Left Then TextImageRelation = TextImageRelation.ImageBeforeText
            End Set
        End Property

        ''' <summary>The image, drawn at ImageFixedSize when that is set.</summary>
        Public Shadows Property Image As Image
            Get
                Return originalImage
            End Get
            Set(ByVal value As Image)
                originalImage = value
                ShowImage()
            End Set
        End Property

        Public Property ImageFixedSize As Size
            Get
                Return _imageFixedSize
            End Get
            Set(ByVal value As Size)
                _imageFixedSize = value
                ShowImage()
            End Set
        End Property

        Private Sub ShowImage()
            If originalImage Is Nothing OrElse _imageFixedSize.Width <= 0 OrElse _imageFixedSize.Height <= 0 Then
                MyBase.Image = originalImage
            Else
                MyBase.Image = New Bitmap(originalImage, _imageFixedSize)
            End If
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            clickedOnArrow = e.X >= Width - ArrowWidth
            MyBase.OnMouseUp(e)
        End Sub

        ''' <summary>
        ''' The arrow opens the sub-items without clicking; with AutoExpandOnClick the button opens
        ''' them and clicks.
        ''' </summary>
        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            Dim onArrow As Boolean = clickedOnArrow
            clickedOnArrow = False
            ' The sub-items always drop down under the button's left edge because PopupSide is
            ' never read here, whereas the library's button opens them on the side PopupSide
            ' names.
            If SubItems.Count > 0 AndAlso (AutoExpandOnClick OrElse onArrow) Then menu.Show(Me, New Point(0, Height))
            If Not (SubItems.Count > 0 AndAlso onArrow) Then MyBase.OnClick(e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If SubItems.Count = 0 Then Return
            Dim x As Integer = Width - ArrowWidth \ 2 - 4
            Dim y As Integer = Height \ 2 - 1
            e.Graphics.FillPolygon(SystemBrushes.ControlText, {New Point(x - 4, y), New Point(x + 4, y), New Point(x, y + 4)})
        End Sub
    End Class
End Namespace
