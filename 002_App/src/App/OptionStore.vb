' Keeps the application's settings in module fields, loads and saves them under a per-user
' registry key, and adds or removes a logon scheduled task for this executable. LoadSettings and
' SaveSettings use the same five resource-string value names, so they must stay in step. The
' module also draws a bar meter and queries memory through a late-bound object created when the
' module initializes.
Imports System
Imports Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Threading.Thread

Namespace App
Module OptionStore
    Private Const LowerLimit As Int16 = 5
    Private Const UpperLimit As Int16 = 50

    Private wmiResults
    Private wmiItem
    Public StopCleanOnBusy As Boolean = True
    Public EmptyClipboard As Boolean = True
    Public CleanupPercent As Byte = 15
    Public AutoClean As Boolean = True
    Public IntervalSeconds As Int16 = 30
    ''' <summary>
    ''' Built once when the module initializes, from two resource strings placed around the company
    ''' name.
    ''' </summary>
    Private registryPath As String = ResourceStrings.GetString(2810) + ApplicationInfo.Info.CompanyName + ResourceStrings.GetString(2829)
    Public Sub LoadSettings()
        Dim RegFM As Microsoft.Win32.RegistryKey = Nothing
        Try
            ' If the key is missing, OpenSubKey returns Nothing and the next line throws, so the
            ' Catch leaves every field unchanged. A value that fails to convert stops loading at
            ' that point, and fields read before it keep their new values.
            RegFM = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(registryPath)
            StopCleanOnBusy = CType(RegFM.GetValue(ResourceStrings.GetString(2280), 1), Boolean)
            EmptyClipboard = CType(RegFM.GetValue(ResourceStrings.GetString(2321), 1), Boolean)
            CleanupPercent = CType(RegFM.GetValue(ResourceStrings.GetString(2350), 15), Byte)
            AutoClean = CType(RegFM.GetValue(ResourceStrings.GetString(2375), 1), Boolean)
            IntervalSeconds = CType(RegFM.GetValue(ResourceStrings.GetString(2394), 30), Int16)
        Catch ex As Exception
        Finally
            If RegFM IsNot Nothing Then RegFM.Close()
        End Try
    End Sub

    Public Sub SaveSettings()
        Dim RegFM As Microsoft.Win32.RegistryKey = Nothing
        Try
            ' CreateSubKey opens the key or creates it. Booleans are written as DWord 1 or 0, and
            ' LoadSettings reads any nonzero value back as True.
            RegFM = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(registryPath)
            RegFM.SetValue(ResourceStrings.GetString(2280), StopCleanOnBusy, Microsoft.Win32.RegistryValueKind.DWord)
            RegFM.SetValue(ResourceStrings.GetString(2321), EmptyClipboard, Microsoft.Win32.RegistryValueKind.DWord)
            RegFM.SetValue(ResourceStrings.GetString(2350), CleanupPercent, Microsoft.Win32.RegistryValueKind.DWord)
            RegFM.SetValue(ResourceStrings.GetString(2375), AutoClean, Microsoft.Win32.RegistryValueKind.DWord)
            RegFM.SetValue(ResourceStrings.GetString(2394), IntervalSeconds, Microsoft.Win32.RegistryValueKind.DWord)
        Catch ex As Exception
        Finally
            If RegFM IsNot Nothing Then RegFM.Close()
        End Try
    End Sub


    Private samples(99) As Integer
    ''' <summary>
    ''' Created from a resource-string moniker when the module initializes, and used only through
    ''' CallByName.
    ''' </summary>
    Private wmiService = GetObject(ResourceStrings.GetString(2890))

    Public Property StartupEnabled() As Boolean
        Get
            Try
                Dim ts As TaskScheduler.ScheduledTasks
                Dim t As TaskScheduler.Task
                ts = New TaskScheduler.ScheduledTasks
                Dim st As String
                ' A task counts as this program's task when its application path equals this
                ' executable's path, ignoring case. Any exception makes the getter return False.
                For Each st In ts.GetTaskNames
                    t = ts.OpenTask(st)
                    If t.ApplicationName.ToLower = Application.ExecutablePath.ToLower Then
                        t.Close()
                        ts.Dispose()
                        Return True
                    End If
                    t.Close()
                Next
                ts.Dispose()
            Catch ex As Exception

            End Try
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim _taskName As String = ResourceStrings.GetString(2425)
            Dim t As TaskScheduler.Task
            Dim ts As TaskScheduler.ScheduledTasks
            Try
                ts = New TaskScheduler.ScheduledTasks
                If value = True Then
                    Dim st As String
                    ' Setting True when a matching task already exists does nothing, so repeated
                    ' calls do not create duplicates.
                    For Each st In ts.GetTaskNames
                        t = ts.OpenTask(st)
                        If t.ApplicationName.ToLower = Application.ExecutablePath.ToLower Then 'Если создана задача автозапуска
                            t.Close()
                            ts.Dispose()
                            Exit Property
                        End If
                        t.Close()
                    Next
                    t = ts.CreateTask(_taskName)
                    t.ApplicationName = Application.ExecutablePath
                    ' Main compares its first argument against this same resource string, so a
                    ' logon launch takes Main's start-minimized branch with the tray icon shown.
                    t.Parameters = ResourceStrings.GetString(2271)
                    t.Flags = TaskScheduler.TaskFlags.RunOnlyIfLoggedOn

                    t.SetAccountInformation(Environment.MachineName + ResourceStrings.GetString(2488) + Environment.UserName, Nothing)
                    t.Triggers.Add(New TaskScheduler.OnLogonTrigger())
                    t.Save()
                    t.Close()
                    ts.Dispose()
                Else
                    ' Removal goes by the fixed task name, not by the path match that the getter
                    ' uses.
                    ts.DeleteTask(_taskName)
                    ts.Dispose()
                    Application.DoEvents()
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Set
    End Property

    Public Sub DrawMeter(ByVal percent As Integer, ByVal meterBox As PictureBox)
        Try
            Dim onPen, offPen As Pen
            Dim startPoint As Point
            Dim i As Integer = 0
            ' Draws 11 bars, with i from 0 to 10, each 50 pixels wide and 3 pixels below the
            ' previous one. Bar i is lit when percent is at least 100 - 10i, so the lowest bars
            ' light first. For example, percent 35 lights bars 7 to 10, and percent 0 lights none
            ' because of the nonzero check.
            Do
                onPen = New Pen(ColorTranslator.FromOle(&HC000), 2)
                offPen = New Pen(ColorTranslator.FromOle(&H4000), 2)
                startPoint = New Point(5, 5 + i * 3)
                Dim endPoint As New Point(55, 5 + i * 3 + 1)
                Dim g As Graphics = meterBox.CreateGraphics
                If percent >= 100 - i * 10 And percent <> 0 Then
                    g.DrawLine(onPen, startPoint, endPoint)
                Else
                    g.DrawLine(offPen, startPoint, endPoint)
                End If
                g.Dispose()
                onPen.Dispose()
                offPen.Dispose()
                i += 1
                If i > 10 Then Exit Do
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Public Function GetTotalMemory() As Long
        wmiResults = CallByName(wmiService, ResourceStrings.GetString(2491), CallType.Get, ResourceStrings.GetString(2510))
        ' Only the first item is read. If the results are empty, the loop ends without a Return
        ' and the function yields 0. The results field is shared with GetAvailableMemory and is
        ' overwritten by each call.
        For Each item In wmiResults
            Return CLng(CallByName(item, ResourceStrings.GetString(2623), CallType.Get))
        Next
    End Function
    Public Function GetAvailableMemory() As Long
        wmiResults = CallByName(wmiService, ResourceStrings.GetString(2491), CallType.Get, ResourceStrings.GetString(2668))
        For Each item In wmiResults
            Return CLng(CallByName(item, ResourceStrings.GetString(2773), CallType.Get))
        Next
    End Function

End Module
End Namespace
