' Stand-in for the DevComponents DotNetBar SuperTabControl: the tab control with its strip on the
' left or top, fixed-size tabs, and a control box (menu and close boxes) that is shown or hidden.
Namespace DevComponents.DotNetBar
    Public Class SuperTabItem
        Inherits TabItem

        Public Property CanCustomize As Boolean
        Public Property CloseButtonVisible As Boolean
        Public Property Stretch As Boolean
        Public Property TabFont As Font
        Public Overloads Property TextAlignment As eItemAlignment?
    End Class

    Public Class SuperTabControlPanel
        Inherits TabControlPanel
    End Class

    Public Class SuperTabControlBox
        Inherits BaseItem

        Public ReadOnly Property MenuBox As New BaseItem
        Public ReadOnly Property CloseBox As New BaseItem
    End Class

    Public Class SuperTabControl
        Inherits TabControl

        Private _fixedTabSize As Size

        Public ReadOnly Property ControlBox As New SuperTabControlBox
        Public Property ReorderTabsEnabled As Boolean
        Public Property AntiAlias As Boolean
        Public Property TabStyle As eSuperTabStyle
        Public Property TabFont As Font

        Public Property TabAlignment As eTabStripAlignment
            Get
                Return If(Strip.Dock = DockStyle.Left, eTabStripAlignment.Left, eTabStripAlignment.Top)
            End Get
            Set(ByVal value As eTabStripAlignment)
                Strip.Dock = If(value = eTabStripAlignment.Left, DockStyle.Left, DockStyle.Top)
                Strip.LayoutStyle = If(value = eTabStripAlignment.Left, ToolStripLayoutStyle.VerticalStackWithOverflow, ToolStripLayoutStyle.HorizontalStackWithOverflow)
            End Set
        End Property

        ''' <summary>The size of every tab (its items keep their own size when it is empty).</summary>
        Public Property FixedTabSize As Size
            Get
                Return _fixedTabSize
            End Get
            Set(ByVal value As Size)
                _fixedTabSize = value
                For Each item As ToolStripItem In Strip.Items
                    If TypeOf item Is TabItem AndAlso Not value.IsEmpty Then
                        item.AutoSize = False
                        item.Size = value
                    End If
                Next
            End Set
        End Property
    End Class
End Namespace
