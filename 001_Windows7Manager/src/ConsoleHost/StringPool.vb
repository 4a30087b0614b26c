' Stand-in for the program's hidden string pool: the real texts are not recovered. Each id gives a
' placeholder made from the id itself, so distinct ids stay distinct.
Namespace ConsoleHost
    Friend Module StringPool
        Friend Function ReadString(ByVal id As Integer) As String
            Return "#" & id
        End Function
    End Module
End Namespace
