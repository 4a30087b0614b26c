' Stand-in for the PresentationControls CheckBoxComboBox: a combo box whose entries are check
' boxes. Each entry added to Items gets its CheckBoxComboBoxItem; opening the combo box drops
' down the check boxes, which really check and uncheck.
Namespace PresentationControls
    Public Class CheckBoxProperties
        Public Property AutoEllipsis As Boolean
        Public Property ForeColor As Color = SystemColors.ControlText
    End Class

    Public Class CheckBoxComboBoxItem
        Inherits CheckBox
    End Class

    Public Class CheckBoxComboBoxItemList
        Inherits List(Of CheckBoxComboBoxItem)

        ''' <summary>The entry with this text, Nothing when there is none.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal text As String) As CheckBoxComboBoxItem
            Get
                Return Find(Function(i) i.Text = text)
            End Get
        End Property
    End Class

    Public Class CheckBoxComboBox
        Inherits ComboBox

        Private ReadOnly entries As New CheckBoxComboBoxItemList
        Private ReadOnly list As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
        Private ReadOnly host As New ToolStripControlHost(list) With {.AutoSize = False}
        Private ReadOnly popup As New ToolStripDropDown

        Public Sub New()
            popup.Items.Add(host)
            ' Drawn here, so that the closed box names the ticked entries.
            DrawMode = DrawMode.OwnerDrawFixed
        End Sub

        Public Property CheckBoxProperties As New CheckBoxProperties
        ''' <summary>
        ''' Stored only: each entry takes its text from the item's ToString, whereas the library's
        ''' control shows the item member that this names.
        ''' </summary>
        Public Property DisplayMemberSingleItem As String = ""

        Public ReadOnly Property CheckBoxItems As CheckBoxComboBoxItemList
            Get
                For i As Integer = entries.Count To Items.Count - 1
                    Dim entry As New CheckBoxComboBoxItem With {.Text = Items(i).ToString(), .AutoSize = True}
                    entry.AutoEllipsis = CheckBoxProperties.AutoEllipsis
                    entry.ForeColor = CheckBoxProperties.ForeColor
                    AddHandler entry.CheckedChanged, Sub() Invalidate()
                    entries.Add(entry)
                    list.Controls.Add(entry)
                Next
                Return entries
            End Get
        End Property

        ''' <summary>Unchecks every entry.</summary>
        Public Sub ClearSelection()
            For Each entry As CheckBoxComboBoxItem In CheckBoxItems
                entry.Checked = False
            Next
        End Sub

        Protected Overrides Sub OnDropDown(ByVal e As EventArgs)
            MyBase.OnDropDown(e)
            Dim unused As CheckBoxComboBoxItemList = CheckBoxItems
            ' As tall as its entries, scrolling past a screen's height.
            Dim wanted As Size = list.GetPreferredSize(Size.Empty)
            host.Size = New Size(Math.Max(Width, wanted.Width + SystemInformation.VerticalScrollBarWidth), Math.Min(wanted.Height, Screen.FromControl(Me).WorkingArea.Height))
            BeginInvoke(New MethodInvoker(Sub()
                                              DroppedDown = False
                                              popup.Show(Me, 0, Height)
                                          End Sub))
        End Sub

        Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
            e.DrawBackground()
            Dim shown As String = ""
            If (e.State And DrawItemState.ComboBoxEdit) <> 0 Then
                shown = String.Join(", ", CheckBoxItems.FindAll(Function(entry) entry.Checked).ConvertAll(Function(entry) entry.Text))
            ElseIf e.Index >= 0 Then
                shown = Items(e.Index).ToString()
            End If
            TextRenderer.DrawText(e.Graphics, shown, Font, e.Bounds, e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        End Sub
    End Class
End Namespace
