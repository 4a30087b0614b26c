Imports System.IO
Imports System.Diagnostics

Namespace Windows_7_Manager
Module BCD
    Public objBoot As New Boot

    Public Class Boot
        Private BcdeditFile As String = Environment.SystemDirectory & "\bcdedit.exe"
        ''' <summary>
        ''' Each bcdedit call waits at most 10 seconds. After that, execution moves on even if
        ''' bcdedit is still running.
        ''' </summary>
        Const ProcessWaitMS As Integer = 10000
        ''' <summary>
        ''' Stays 30 until ReadContentFromBcdEdit reads the boot manager timeout.
        ''' </summary>
        Public Timeout As Integer = 30

        ''' <summary>
        ''' Parses plain bcdedit output. Each block starts with a dashed line, then the identifier
        ''' line, and ends at a blank line. It depends on the English field names. Any exception
        ''' ends the whole read, keeping the rows added so far.
        ''' </summary>
        Public Sub ReadContentFromBcdEdit(ByVal ListViewName As ListView)
            Dim strArrInfos(3) As String
            Dim defaultBoot As String = ""
            Dim intCount As Integer = 0

            'Create Out
            Try
                Using Output As Process = New Process
                'Set up the process to run 
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.RedirectStandardOutput = True
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.Start()


                Dim OutputReader As StreamReader = Output.StandardOutput
                Dim strString As String
                Dim strPath As String = ""

                'Lese Datei aus Output aus!
                While Not OutputReader.EndOfStream
                    strString = OutputReader.ReadLine
                    If strString.Contains("----") Then
                        strString = OutputReader.ReadLine

                        ' Entries are checked against defaultBoot as they are read, so the default
                        ' is only marked when the boot manager block comes before them.
                        If strString.Contains("{bootmgr}") Then
                            ' At end of stream ReadLine returns Nothing. Nothing = "" is True in
                            ' VB, so the loop also ends there.
                            Do While Not strString = ""
                                If strString.StartsWith("default") Then
                                    ' "default" and "timeout" are 7 characters. The rest is the
                                    ' padded value, and a non-numeric timeout throws.
                                    defaultBoot = Trim(strString.Remove(0, 7))
                                ElseIf strString.StartsWith("timeout") Then
                                    Timeout = CInt(Trim(strString.Remove(0, 7)))
                                End If
                                strString = OutputReader.ReadLine
                            Loop
                        Else
                            Do While Not strString = ""
                                If intCount = 0 Then
                                    ' The identifier line, for example "identifier {current}"
                                    ' gives "{current}". A line without "{" throws and ends the
                                    ' read.
                                    strArrInfos(3) = Trim("{" & strString.Split("{"c)(1))
                                ElseIf strString.StartsWith("description") Then
                                    ' Prefix lengths match the field names: "description" is 11
                                    ' characters, "device" 6 and "path" 4.
                                    strArrInfos(0) = Trim(strString.Remove(0, 11))
                                ElseIf strString.StartsWith("device") Then
                                    ' "partition=C:" becomes "C:". Combined with a path of
                                    ' "\Windows\system32\winload.exe", the column shows
                                    ' "C:\Windows\system32\winload.exe".
                                    strArrInfos(1) = Trim(strString.Remove(0, 6)).Replace("partition=", "")
                                ElseIf strString.StartsWith("path") Then
                                    strPath = Trim(strString.Remove(0, 4))
                                End If
                                intCount = intCount + 1
                                strString = OutputReader.ReadLine
                            Loop

                            strArrInfos(1) = strArrInfos(1) & strPath
                            strArrInfos(2) = ""

                            Dim lviItem As New ListViewItem(strArrInfos)
                            ListViewName.Items.Add(lviItem)
                            ' Plain string comparison, so both sides must use the same form, for
                            ' example "{current}".
                            If strArrInfos(3) = defaultBoot Then
                                lviItem.Checked = True
                                lviItem.SubItems(2).Text = "Default Boot"
                                lviItem.Tag = "DefaultBoot"
                            Else
                                lviItem.SubItems(2).Text = "Other Boot"
                                lviItem.Tag = "OthertBoot"
                            End If

                            'Variablen leeren:
                            intCount = 0
                            strArrInfos(0) = ""
                            strArrInfos(1) = ""
                            strArrInfos(2) = ""
                            strArrInfos(3) = ""
                            strPath = ""
                        End If
                    End If

                End While
                OutputReader.Close()

                Output.Close()
                End Using
            Catch ex As Exception

            End Try
        End Sub
        Public Sub SetDescription(ByVal ID As String, ByVal Description As String)
            Try
                Using Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/set " & ID & " Description " & ControlChars.Quote & Description & ControlChars.Quote
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                End Using
            Catch ex As Exception
                Throw
            End Try
        End Sub
        Public Sub SetDefault(ByVal ID As String)
            Try
                Using Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/default " & ID
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                End Using
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' Identifiers separated by spaces, in menu order, for example "{current} {ntldr}".
        ''' </summary>
        Public Sub SetDisplayOrder(ByVal IDOrder As String)
            Try
                Using Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/displayorder " & IDOrder
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                End Using
            Catch ex As Exception
                Throw
            End Try
        End Sub
        Public Sub Delete(ByVal ID As String)
            Try
                Using Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/delete " & ID
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                End Using
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' Value in seconds.
        ''' </summary>
        Public Sub SetTimeout(ByVal intTimeout As Integer)
            Try
                Using Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/timeout " & intTimeout
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                End Using
            Catch ex As Exception
                Throw
            End Try
        End Sub
        Public Sub SetPartition(ByVal ID As String, ByVal Partition As String)
            Try
                Using Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/set " & ID & " device partition=" & Partition
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                End Using
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' Reuses one Process for four bcdedit calls, waiting after each. The entry must exist
        ''' before its device and path are set, and /addlast appends it to the menu.
        ''' </summary>
        Public Sub CreateXPEntry(ByVal Caption As String, ByVal PartitionWithColon As String)
            Try
                Using Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/create {ntldr} -d " & ControlChars.Quote & Caption & ControlChars.Quote
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                Output.StartInfo.Arguments = "/set {ntldr} device partition=" & PartitionWithColon
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                Output.StartInfo.Arguments = "/set {ntldr} path \ntldr"
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                Output.StartInfo.Arguments = "/displayorder {ntldr} /addlast"
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub
        ''' <summary>
        ''' Output is redirected so the identifier of the new entry can be read back. If no
        ''' identifier is found, none of the later steps run.
        ''' </summary>
        Public Sub CreateVistaEntry(ByVal Caption As String, ByVal PartitionWithColon As String)
            Try
                Using Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.RedirectStandardOutput = True
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/create /d " & ControlChars.Quote & Caption & ControlChars.Quote & " -application osloader"
                Output.Start()
                Output.WaitForExit()

                Dim OutputReader As StreamReader = Output.StandardOutput
                Dim currectID As String
                Dim strString As String = ""
                currectID = ""
                While Not OutputReader.EndOfStream
                    strString = OutputReader.ReadLine
                    If strString.Contains("{") AndAlso strString.Contains("}") Then
                        ' The last line with braces wins. For example "The entry {x} was
                        ' successfully created." gives "{x}".
                        currectID = "{" & strString.Split("{"c)(1).Split("}"c)(0) & "}"
                    End If
                End While

                If Not currectID = "" Then
                    ' The device and osdevice both point to the same partition. The path and
                    ' systemroot are relative to it.
                    Output.StartInfo.Arguments = "/set " & currectID & " device partition=" & PartitionWithColon
                    Output.Start()
                    Output.WaitForExit(ProcessWaitMS)
                    Output.StartInfo.Arguments = "/set " & currectID & " path \windows\system32\winload.exe"
                    Output.Start()
                    Output.WaitForExit(ProcessWaitMS)
                    Output.StartInfo.Arguments = "/set " & currectID & " osdevice partition=" & PartitionWithColon
                    Output.Start()
                    Output.WaitForExit(ProcessWaitMS)
                    Output.StartInfo.Arguments = "/set " & currectID & " systemroot \windows"
                    Output.Start()
                    Output.WaitForExit(ProcessWaitMS)
                    Output.StartInfo.Arguments = "/displayorder " & currectID & " /addlast"
                    Output.Start()
                    Output.WaitForExit(ProcessWaitMS)
                End If
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' "C:" matches the drive name "C:\" regardless of case. If no drive matches, or reading
        ''' the label throws, the result is "".
        ''' </summary>
        Public Function GetVolumeLabel(ByVal Partition As String) As String
            Try
                For Each drive As DriveInfo In DriveInfo.GetDrives
                    If Partition.ToLower & "\" = drive.Name.ToLower Then
                        Return drive.VolumeLabel.ToString
                    End If
                    ' Keeps the UI responsive while the drives are enumerated.
                    Application.DoEvents()
                Next
            Catch ex As Exception

            End Try
            Return ""
        End Function

        ''' <summary>
        ''' Success is judged by the file existing after the wait, so a file already there with that
        ''' name also counts. An exception returns False, the Boolean default.
        ''' </summary>
        Public Function BackupBoot(ByVal BackupFileName As String) As Boolean
            Try
                Dim Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/export " & ControlChars.Quote & BackupFileName & ControlChars.Quote
                Output.Start()
                Output.WaitForExit(ProcessWaitMS)
                Return File.Exists(BackupFileName)
            Catch ex As Exception

            End Try
        End Function

        Public Function RestoreBoot(ByVal BackupFileName As String) As Boolean
            Try
                Dim Output As Process = New Process
                Output.StartInfo.UseShellExecute = False
                Output.StartInfo.CreateNoWindow = True
                Output.StartInfo.FileName = BcdeditFile
                Output.StartInfo.Arguments = "/import " & ControlChars.Quote & BackupFileName & ControlChars.Quote
                Output.Start()
                ' True only when bcdedit finished within the wait and reported success.
                Return Output.WaitForExit(ProcessWaitMS) AndAlso Output.ExitCode = 0
            Catch ex As Exception

            End Try
        End Function
    End Class

End Module
End Namespace
