' Stand-in for the items of the DevComponents DotNetBar control library (buttons, labels and tabs
' that live in bars, menus and tab strips). Each item is a WinForms ToolStripMenuItem, so any tool
' strip or menu can hold it, and its sub-items drop down from it.
Namespace DevComponents.DotNetBar
    Public Class BaseItem
        Inherits ToolStripMenuItem

        Public Sub New()
            _subItems = New SubItemsCollection(DropDownItems)
        End Sub

        Public Sub New(ByVal container As IContainer)
            Me.New()
            container.Add(Me)
        End Sub

        Private ReadOnly _subItems As SubItemsCollection

        Public ReadOnly Property SubItems As SubItemsCollection
            Get
                Return _subItems
            End Get
        End Property

        Public Property GlobalItem As Boolean
        Public Property BeginGroup As Boolean
        Public Property PopupSide As ePopupSide
    End Class

    ''' <summary>The sub-items of an item or button: the items of the menu that drops down from it.</summary>
    Public Class SubItemsCollection
        Private ReadOnly items As ToolStripItemCollection

        Friend Sub New(ByVal items As ToolStripItemCollection)
            Me.items = items
        End Sub

        Public Sub Add(ByVal item As BaseItem)
            items.Add(item)
        End Sub

        Public Sub AddRange(ByVal newItems() As BaseItem)
            items.AddRange(newItems)
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property
    End Class

    Public Class ButtonItem
        Inherits BaseItem
    End Class

    Public Class LabelItem
        Inherits BaseItem

        Public Property WordWrap As Boolean
        Public Overloads Property TextAlignment As StringAlignment
    End Class
End Namespace
