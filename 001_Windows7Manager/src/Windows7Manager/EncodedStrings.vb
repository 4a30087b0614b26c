' Stand-ins for the program's hidden strings: the real texts are not recovered. Each id gives a
' placeholder made from the id itself, so distinct ids stay distinct; a call that already passes
' its text (A.l) gives that text.
Namespace Windows7Manager
    Friend Module EncodedStrings
        Friend Function Decode(ByVal id As Integer) As String
            Return "#" & id
        End Function

        Friend Function DecodeString(ByVal id As Integer) As String
            Return "#" & id
        End Function
    End Module

    Friend NotInheritable Class A
        Friend Shared Function l(ByVal text As String) As String
            Return text
        End Function

        Friend Shared Function lng(ByVal id As Integer) As String
            Return "#" & id
        End Function
    End Class
End Namespace
