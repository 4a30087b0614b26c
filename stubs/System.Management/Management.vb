' Stand-in for the framework's System.Management (WMI), taken by the projects in its place, for Mono
' leaves its searchers and class instances unimplemented. Like GetObject.vb's WMI stand-in it finds
' nothing: every query and every class's instances come back empty, and a method call answers as a
' refused call does, with a non-zero return value, so nothing pretends to have been done.
Imports System.Globalization

Namespace System.Management
    Public Class ObjectGetOptions
    End Class

    Public Class PropertyData
        Public Property Value As Object
    End Class

    Public Class ManagementBaseObject
        Inherits Component

        Public ReadOnly Property Properties As New Dictionary(Of String, PropertyData)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName).Value
            End Get
        End Property
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        ''' <summary>What WMI's methods return when they refuse a call (2: access denied).</summary>
        Private Const Refused As Integer = 2

        Public Function InvokeMethod(ByVal methodName As String, ByVal args() As Object) As Object
            Return Refused
        End Function

        Public Function InvokeMethod(ByVal methodName As String, ByVal inParameters As ManagementBaseObject, ByVal options As Object) As ManagementBaseObject
            Dim result As New ManagementBaseObject
            result.Properties("ReturnValue") = New PropertyData With {.Value = Refused}
            Return result
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementClass
        Inherits ManagementObject

        Public Sub New(ByVal path As String)
        End Sub

        Public Sub New(ByVal scope As String, ByVal path As String, ByVal options As ObjectGetOptions)
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return New ManagementObjectCollection
        End Function
    End Class

    Public Class ManagementObjectSearcher
        Public Sub New(ByVal queryString As String)
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Return New ManagementObjectCollection
        End Function
    End Class

    Public NotInheritable Class ManagementDateTimeConverter
        ''' <summary>A DMTF date and time (yyyyMMddHHmmss.ffffff and the offset from UTC in minutes, "+060") as local time.</summary>
        Public Shared Function ToDateTime(ByVal dmtfDate As String) As Date
            Dim time As Date = Date.ParseExact(dmtfDate.Substring(0, 21), "yyyyMMddHHmmss.ffffff", CultureInfo.InvariantCulture)
            Dim offset As Integer = Integer.Parse(dmtfDate.Substring(21), NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture)
            Return New DateTimeOffset(time, TimeSpan.FromMinutes(offset)).LocalDateTime
        End Function
    End Class
End Namespace
