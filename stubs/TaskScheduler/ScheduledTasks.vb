' Stand-in for the old TaskScheduler library (ScheduledTasks/Task), which wraps the Windows task
' scheduler. Here the tasks are kept as small text files, one per task, in TaskScheduler.Folder.
Imports System.IO

Namespace TaskScheduler
    <Flags()> Public Enum TaskFlags
        None = 0
        RunOnlyIfLoggedOn = &H2000
    End Enum

    Public MustInherit Class Trigger
        Friend MustOverride ReadOnly Property Kind As String
    End Class

    Public Class OnLogonTrigger
        Inherits Trigger
        Friend Overrides ReadOnly Property Kind As String
            Get
                Return "OnLogon"
            End Get
        End Property
    End Class

    Public Class ScheduledTasks
        Implements IDisposable

        ''' <summary>Where the tasks are kept (the scheduler's own folder on Windows).</summary>
        Public Shared ReadOnly Property Folder As String
            Get
                Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Tasks")
            End Get
        End Property

        Public Function GetTaskNames() As String()
            If Not Directory.Exists(Folder) Then Return New String() {}
            Return Array.ConvertAll(Directory.GetFiles(Folder, "*.job"), Function(f) Path.GetFileNameWithoutExtension(f))
        End Function

        Public Function OpenTask(ByVal name As String) As Task
            Dim file As String = Task.FileOf(name)
            If Not IO.File.Exists(file) Then Return Nothing
            Dim t As New Task(name)
            For Each line As String In IO.File.ReadAllLines(file)
                Dim i As Integer = line.IndexOf("="c)
                If i < 0 Then Continue For
                Dim value As String = line.Substring(i + 1)
                Select Case line.Substring(0, i)
                    Case "ApplicationName" : t.ApplicationName = value
                    Case "Parameters" : t.Parameters = value
                    Case "Flags" : t.Flags = CType(CInt(value), TaskFlags)
                    Case "Account" : t.AccountName = value
                    Case "Trigger" : If value = "OnLogon" Then t.Triggers.Add(New OnLogonTrigger())
                End Select
            Next
            Return t
        End Function

        ''' <summary>Throws when a task of that name already exists, as the scheduler does.</summary>
        Public Function CreateTask(ByVal name As String) As Task
            If IO.File.Exists(Task.FileOf(name)) Then Throw New ArgumentException("The task " & name & " already exists.")
            Return New Task(name)
        End Function

        Public Function DeleteTask(ByVal name As String) As Boolean
            Dim file As String = Task.FileOf(name)
            If Not IO.File.Exists(file) Then Return False
            IO.File.Delete(file)
            Return True
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class Task
        Private ReadOnly name As String

        Friend Sub New(ByVal name As String)
            Me.name = name
        End Sub

        Friend Shared Function FileOf(ByVal name As String) As String
            Return Path.Combine(ScheduledTasks.Folder, name & ".job")
        End Function

        Public Property ApplicationName As String = ""
        Public Property Parameters As String = ""
        Public Property Flags As TaskFlags
        Public ReadOnly Property Triggers As New List(Of Trigger)
        Friend Property AccountName As String = ""

        ''' <summary>
        ''' The password is ignored in this stub, while the real task stores it with the account so
        ''' the scheduler can run the task under that account.
        ''' </summary>
        Public Sub SetAccountInformation(ByVal accountName As String, ByVal password As String)
            Me.AccountName = accountName
        End Sub

        Public Sub Save()
            Directory.CreateDirectory(ScheduledTasks.Folder)
            Dim lines As New List(Of String) From {
                "ApplicationName=" & ApplicationName, "Parameters=" & Parameters,
                "Flags=" & CInt(Flags), "Account=" & AccountName}
            For Each t As Trigger In Triggers
                lines.Add("Trigger=" & t.Kind)
            Next
            IO.File.WriteAllLines(FileOf(name), lines)
        End Sub

        Public Sub Close()
        End Sub
    End Class
End Namespace
