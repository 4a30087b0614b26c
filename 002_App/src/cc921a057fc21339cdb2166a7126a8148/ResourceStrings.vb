' Stand-in for the program's hidden string table: the real texts are not recovered. Each id gives a
' placeholder made from the id itself, so distinct ids stay distinct.
Namespace cc921a057fc21339cdb2166a7126a8148
    Friend Module ResourceStrings
        Friend Function GetString(ByVal id As Integer) As String
            Return "#" & id
        End Function
    End Module
End Namespace
