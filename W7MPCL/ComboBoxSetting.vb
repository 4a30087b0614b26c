''' <summary>Combo boxes filled from "display#-#value" entries, selected by value or display text.</summary>
Public Class ComboBoxSetting
    Private Const Separator As String = "#-#"

    ''' <summary>One entry of a combo box: the text shown and the value behind it.</summary>
    Public Class Entry
        Public Property Display As String
        Public Property Value As String
    End Class

    Public Shared Sub AddDataToComboBox(ByVal comboBox As ComboBox, ByVal entries As IEnumerable)
        Dim list As New List(Of Entry)
        For Each text As String In entries
            Dim at As Integer = text.IndexOf(Separator)
            If at < 0 Then
                list.Add(New Entry With {.Display = text, .Value = text})
            Else
                list.Add(New Entry With {.Display = text.Substring(0, at), .Value = text.Substring(at + Separator.Length)})
            End If
        Next
        comboBox.DataSource = Nothing
        comboBox.DisplayMember = "Display"
        comboBox.ValueMember = "Value"
        comboBox.DataSource = list
    End Sub

    ''' <summary>
    ''' Selects the entry whose value (byValue) or display text (byDisplay) equals the text; when
    ''' none does, the entry whose value is the fallback; when none does either, nothing.
    ''' </summary>
    Public Shared Sub MatchComboBoxValueMemberOrDisplayMember(ByVal comboBox As ComboBox, ByVal byValue As Boolean, ByVal byDisplay As Boolean, ByVal text As String, ByVal fallbackValue As String)
        Dim entries As List(Of Entry) = TryCast(comboBox.DataSource, List(Of Entry))
        If entries Is Nothing Then Return
        Dim index As Integer = entries.FindIndex(Function(e) (byValue AndAlso e.Value = text) OrElse (byDisplay AndAlso e.Display = text))
        If index < 0 Then index = entries.FindIndex(Function(e) e.Value = fallbackValue)
        comboBox.SelectedIndex = index
    End Sub
End Class
