' Stand-in for the tab controls of the DevComponents DotNetBar control library: a strip of tab
' items above (or beside) the panels they are attached to; picking a tab shows its panel.
Namespace DevComponents.DotNetBar
    Public Class TabItem
        Inherits BaseItem

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub

        Public Property AttachedControl As Control
    End Class

    Public Class TabControlPanel
        Inherits PanelEx

        Public Property TabItem As TabItem
    End Class

    Public Class TabStripTabChangedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal oldTab As TabItem, ByVal newTab As TabItem)
            Me.OldTab = oldTab
            Me.NewTab = newTab
        End Sub

        Public ReadOnly Property OldTab As TabItem
        Public ReadOnly Property NewTab As TabItem
    End Class

    Public Class TabControl
        Inherits Panel
        Implements ISupportInitialize

        Protected ReadOnly Strip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden, .RenderMode = ToolStripRenderMode.System}
        Private ReadOnly _tabs As TabsCollection
        Private selectedIndex As Integer = -1

        Public Event SelectedTabChanged(ByVal sender As Object, ByVal e As TabStripTabChangedEventArgs)

        Public Sub New()
            _tabs = New TabsCollection(Me)
            Controls.Add(Strip)
            AddHandler Strip.ItemClicked, Sub(sender, e) If TypeOf e.ClickedItem Is TabItem Then SelectedTab = DirectCast(e.ClickedItem, TabItem)
        End Sub

        Public ReadOnly Property Tabs As TabsCollection
            Get
                Return _tabs
            End Get
        End Property

        ''' <summary>
        ''' These four are only stored: tabs cannot be dragged into another order, the selected tab
        ''' keeps the strip's font, and the strip always draws in the system style, whereas the
        ''' library's control honours each of them.
        ''' </summary>
        Public Property CanReorderTabs As Boolean
        Public Property SelectedTabFont As Font
        Public Property Style As eTabStripStyle
        Public Property TabLayoutType As eTabLayoutType

        Public Property SelectedTabIndex As Integer
            Get
                Return selectedIndex
            End Get
            Set(ByVal value As Integer)
                Dim oldTab As TabItem = SelectedTab
                selectedIndex = value
                ShowSelectedPanel()
                If SelectedTab IsNot Nothing AndAlso SelectedTab IsNot oldTab Then RaiseEvent SelectedTabChanged(Me, New TabStripTabChangedEventArgs(oldTab, SelectedTab))
            End Set
        End Property

        Public Property SelectedTab As TabItem
            Get
                If selectedIndex < 0 OrElse selectedIndex >= Strip.Items.Count Then Return Nothing
                Return TryCast(Strip.Items(selectedIndex), TabItem)
            End Get
            Set(ByVal value As TabItem)
                SelectedTabIndex = Strip.Items.IndexOf(value)
            End Set
        End Property

        Friend Sub ShowSelectedPanel()
            For Each item As ToolStripItem In Strip.Items
                Dim tab As TabItem = TryCast(item, TabItem)
                If tab Is Nothing Then Continue For
                tab.Checked = tab Is SelectedTab
                If tab.AttachedControl IsNot Nothing Then tab.AttachedControl.Visible = tab.Checked
            Next
        End Sub

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            ' The strip is docked first, so the panels fill what it leaves.
            If e.Control IsNot Strip Then Strip.SendToBack()
            ShowSelectedPanel()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            ShowSelectedPanel()
        End Sub

        Public Class TabsCollection
            Private ReadOnly owner As TabControl

            Friend Sub New(ByVal owner As TabControl)
                Me.owner = owner
            End Sub

            Public Sub Add(ByVal item As BaseItem)
                owner.Strip.Items.Add(item)
                owner.ShowSelectedPanel()
            End Sub

            Public Sub AddRange(ByVal items() As BaseItem)
                For Each item As BaseItem In items
                    Add(item)
                Next
            End Sub

            Public ReadOnly Property Count As Integer
                Get
                    Return owner.Strip.Items.Count
                End Get
            End Property

            Default Public ReadOnly Property Item(ByVal index As Integer) As BaseItem
                Get
                    Return DirectCast(owner.Strip.Items(index), BaseItem)
                End Get
            End Property
        End Class
    End Class
End Namespace
