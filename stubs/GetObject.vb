' Stand-in for COM's GetObject, which Mono does not have (Interaction.GetObject always throws there).
' It is found before Microsoft.VisualBasic.Interaction.GetObject by name lookup, and hands back a
' plain WMI stand-in: every member, call and index answers with an empty result.
Imports System.Dynamic

Public Module ComObjects
    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        Return New WmiStandIn()
    End Function
End Module

''' <summary>A WMI service or object with nothing in it: each query gives an empty collection.</summary>
Public Class WmiStandIn
    Inherits DynamicObject

    Public Overrides Function TryGetMember(ByVal binder As GetMemberBinder, ByRef result As Object) As Boolean
        result = New Object() {}
        Return True
    End Function

    Public Overrides Function TryInvokeMember(ByVal binder As InvokeMemberBinder, ByVal args() As Object, ByRef result As Object) As Boolean
        result = New Object() {}
        Return True
    End Function

    Public Overrides Function TryGetIndex(ByVal binder As GetIndexBinder, ByVal indexes() As Object, ByRef result As Object) As Boolean
        result = New Object() {}
        Return True
    End Function

    Public Overrides Function TrySetMember(ByVal binder As SetMemberBinder, ByVal value As Object) As Boolean
        Return True
    End Function
End Class
