Public Class SetCheckbox
    ''' <summary>Unchecks the check boxes of a container; with includeNested, also those of the containers inside it.</summary>
    Public Shared Sub UncheckAllCheckbox(ByVal container As Control, ByVal includeNested As Boolean)
        For Each child As Control In container.Controls
            If TypeOf child Is CheckBox Then
                DirectCast(child, CheckBox).Checked = False
            ElseIf includeNested AndAlso child.HasChildren Then
                UncheckAllCheckbox(child, True)
            End If
        Next
    End Sub
End Class
