Imports System.Data

''' <summary>
''' Combo boxes filled from "display#-#value" entries, selected by value or display text. The
''' entries are rows of a table, so a selected item's fields read as item(0) and item(1).
''' </summary>
Public Class ComboBoxSetting
    Private Const Separator As String = "#-#"

    Public Shared Sub AddDataToComboBox(ByVal comboBox As ComboBox, ByVal entries As IEnumerable)
        Dim table As New DataTable()
        table.Columns.Add("Display", GetType(String))
        table.Columns.Add("Value", GetType(String))
        For Each text As String In entries
            Dim at As Integer = text.IndexOf(Separator)
            If at < 0 Then
                table.Rows.Add(text, text)
            Else
                table.Rows.Add(text.Substring(0, at), text.Substring(at + Separator.Length))
            End If
        Next
        comboBox.DataSource = Nothing
        comboBox.DisplayMember = "Display"
        comboBox.ValueMember = "Value"
        comboBox.DataSource = table
    End Sub

    ''' <summary>
    ''' Selects the entry whose value (byValue) or display text (byDisplay) equals the text; when
    ''' none does, the entry whose value is the fallback; when none does either, nothing.
    ''' </summary>
    Public Shared Sub MatchComboBoxValueMemberOrDisplayMember(ByVal comboBox As ComboBox, ByVal byValue As Boolean, ByVal byDisplay As Boolean, ByVal text As String, ByVal fallbackValue As String)
        Dim table As DataTable = TryCast(comboBox.DataSource, DataTable)
        If table Is Nothing Then Return
        Dim rows As List(Of DataRow) = table.Rows.Cast(Of DataRow)().ToList()
        Dim index As Integer = rows.FindIndex(Function(r) (byValue AndAlso CStr(r("Value")) = text) OrElse (byDisplay AndAlso CStr(r("Display")) = text))
        If index < 0 Then index = rows.FindIndex(Function(r) CStr(r("Value")) = fallbackValue)
        comboBox.SelectedIndex = index
    End Sub
End Class
