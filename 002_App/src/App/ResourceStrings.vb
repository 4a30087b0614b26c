' Stand-in for the program's hidden string table: the real texts are not recovered. Each id gives a
' placeholder made from the id itself, so distinct ids stay distinct.
Namespace App
    Friend Module ResourceStrings
        Friend Function GetString(ByVal id As Integer) As String
            Return "#" & id
        End Function
    End Module
End Namespace
