Public NotInheritable Class TrialDays
    ''' <summary>The length of the trial in days.</summary>
    Public Shared Function GetTrialDays() As Byte
        Return 15
    End Function
End Class
