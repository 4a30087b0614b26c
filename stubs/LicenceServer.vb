' Stand-in for the maker's licence server, which cannot be reached here: it refuses every code.
Public NotInheritable Class LicenceServer
    Public Shared Function Accepts(ByVal code As String, ByVal userName As String) As Boolean
        Return False
    End Function
End Class
