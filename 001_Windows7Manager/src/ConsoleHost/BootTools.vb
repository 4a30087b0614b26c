' Drives bcdedit.exe from the system directory: LoadEntries turns its plain listing into ListView
' rows and records the boot manager's default identifier and timeout, and the other methods start
' bcdedit with argument lines built from their parameters and from StringPool strings. Methods
' that run several steps reuse one Process object, restarting it with new arguments only after the
' previous wait ends, so the steps run in order. Write waits are capped at
' TIMEOUT_WAIT_FOR_PROCESSES, while the identifier query in ApplyBootEntry waits without limit. On
' exceptions the setter methods show a message box, LoadEntries and GetVolumeLabel stay silent,
' and the two Boolean functions return False.
Imports W7MPCL

Namespace ConsoleHost
''' <summary>
''' Class that contains properties and methods to simple interaction between BCDEDIT and Windows7Manager
''' </summary>
Module BootTools
    ''' <summary>
    ''' Every caller that goes through Instance shares one BootManager, and so one Timeout value,
    ''' which each LoadEntries call can overwrite.
    ''' </summary>
    Public Instance As BootManager = New BootManager

    Public Class BootManager
        ''' <summary>
        ''' A full path means the launch does not depend on the working directory or a PATH search.
        ''' </summary>
        Private cmdBCDEDIT As String = Environment.SystemDirectory + "\bcdedit.exe"
        ''' <summary>
        ''' Starts at 30 and is replaced only when LoadEntries finds a timeout line in the {bootmgr}
        ''' block; RunNumericArgument takes its own value and does not read this field.
        ''' </summary>
        Public Timeout As Integer = 30

        ''' <summary>
        ''' Milliseconds for WaitForExit; once it runs out, the method goes on to its next step or
        ''' to Close even if bcdedit is still running.
        ''' </summary>
        Private Const TIMEOUT_WAIT_FOR_PROCESSES As Integer = 10000

        ''' <summary>
        ''' Get in listview current settings of bcdedit
        ''' </summary>
        Public Sub LoadEntries(ByVal lst As ListView)
            ' Index 0 holds the description, 1 the device plus path, 2 the default status text and
            ' 3 the identifier, in the order the ListViewItem takes them as columns.
            Dim fields(3) As String
            Dim DefaultIdentifier As String = ""
            Dim funcNum As Integer = 0
            Dim lvi As ListViewItem
            Dim value2 As String = ""
            Dim s As String
            Try
                ' bcdedit runs with no arguments, and its output is read until the end of the
                ' stream instead of waiting for the process to exit.
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.RedirectStandardOutput = True
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = cmdBCDEDIT
                p.Start()
                Dim output As IO.StreamReader = p.StandardOutput
                While Not output.EndOfStream
                    s = output.ReadLine

                    ' A dashed line sits under each block title, so the line after it is the first
                    ' line of a block.
                    If s.Contains("---------") Then
                        s = output.ReadLine
                        ' A block whose header contains "{bootmgr}" is only read for its
                        ' default and timeout lines and never becomes a row. The blank line that
                        ' ends it has been consumed, so Continue goes straight on to the next
                        ' line.
                        If s.Contains("{bootmgr}") Then
                            While s <> ""
                                If s.StartsWith("default") Then
                                    DefaultIdentifier = Trim(s.Remove(0, 7))
                                ElseIf s.StartsWith("timeout") Then
                                    Timeout = CInt(Trim(s.Remove(0, 7)))
                                End If
                                s = output.ReadLine
                            End While
                            Continue While
                        End If

                        ' A blank line ends a block; at the end of the stream ReadLine returns
                        ' Nothing, which VB's string comparison treats as equal to "", so the loop
                        ' also stops there.
                        While s <> ""
                            If funcNum = 0 Then
                                ' Keeps the text after the first "{" and puts the brace back, e.g.
                                ' "identifier   {current}" splits into "identifier   " and
                                ' "current}", giving "{current}".
                                fields(3) = Trim("{" & s.Split("{"c)(1))
                            ElseIf s.StartsWith("description") Then
                                ' Remove(0, 11) drops the word "description", e.g. "description
                                ' Windows 7" becomes "Windows 7".
                                fields(0) = Trim(s.Remove(0, 11))
                            ElseIf s.StartsWith("device") Then
                                ' Drops the word "device" and the "partition=" prefix, e.g.
                                ' "device   partition=C:" becomes "C:".
                                fields(1) = Trim(s.Remove(0, 6)).Replace("partition=", "")
                            ElseIf s.StartsWith("path") Then
                                ' The path is held apart and appended after the block ends, so it
                                ' lands after the device whichever order the two lines come in.
                                value2 = Trim(s.Remove(0, 4))
                            End If
                            funcNum += 1
                            s = output.ReadLine
                        End While

                        ' E.g. "C:" and "\Windows\system32\winload.exe" join into
                        ' "C:\Windows\system32\winload.exe".
                        fields(1) += value2
                        fields(2) = ""
                        lvi = New ListViewItem(fields)
                        lst.Items.Add(lvi)
                        ' Exact text match with the {bootmgr} default line; a row read before that
                        ' block is compared while DefaultIdentifier is still empty.
                        If fields(3) = DefaultIdentifier Then
                            ' The check mark and the "default"/"notdefault" Tag let other code
                            ' find the default row without reading the status text.
                            lvi.Checked = True
                            lvi.SubItems(2).Text = "Default"
                            lvi.Tag = "default"
                        Else
                            lvi.SubItems(2).Text = "Not default"
                            lvi.Tag = "notdefault"
                        End If

                        ' Clearing every field stops a value from carrying over, e.g. an entry
                        ' without a path line would otherwise get the previous entry's path
                        ' appended.
                        funcNum = 0
                        fields(0) = ""
                        fields(1) = ""
                        fields(2) = ""
                        fields(3) = ""
                        value2 = ""
                    End If
                End While

                output.Close()
                p.Close()
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' Change BCD settings
        ''' </summary>
        Public Sub RunPairedCommand(ByVal Id As String, ByVal value2 As String)
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' Builds "/set <Id> <value2>" and appends the pooled string directly, with no
                ' space added here.
                proc.StartInfo.Arguments = "/set " & Id & " " & value2 & StringPool.ReadString(439)
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                proc.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)

            End Try
        End Sub

        ''' <summary>
        ''' Change the Windows Boot Loader default identifier
        ''' </summary>
        Public Sub RunSingleArgument(ByVal value2 As String)
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' value2 goes in unchanged, so it must already be an identifier bcdedit accepts,
                ' e.g. "{current}".
                proc.StartInfo.Arguments = "/default " & value2
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                proc.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        Public Sub RunTargetArgument(ByVal target As String)
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' target goes in unchanged, so several identifiers must already be space-separated
                ' inside it.
                proc.StartInfo.Arguments = "/displayorder " & target
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                proc.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        Public Sub RunNamedArgument(ByVal value2 As String)
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' The pooled prefix and value2 are joined with no separator added here.
                proc.StartInfo.Arguments = StringPool.ReadString(490) & value2
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                proc.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Change the Windows Boot Loader default time
        ''' </summary>
        Public Sub RunNumericArgument(ByVal value2 As Integer)
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' The Integer is concatenated as decimal text, e.g. 5 gives "/timeout 5".
                proc.StartInfo.Arguments = "/timeout " & value2
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                proc.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' This function set the driver of a boot loader entry
        ''' </summary>
        ''' <param name="Id">Boot Loader ID</param>
        ''' <param name="drivePath">New drive path (eg. "d:")</param>
        Public Sub RunCombinedArguments(ByVal Id As String, ByVal drivePath As String)
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' E.g. Id "{current}" and drivePath "d:" give "/set {current} device
                ' partition=d:".
                proc.StartInfo.Arguments = "/set " & Id & " device partition=" & drivePath
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                proc.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        Public Sub RunCommandSequence(ByVal entryName As String, ByVal desiredDriveLetter As String)
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' Four bcdedit runs share this Process; only the first two take parameters, and
                ' the object is closed only after the last wait.
                proc.StartInfo.Arguments = StringPool.ReadString(563) & entryName & StringPool.ReadString(439)
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)

                proc.StartInfo.Arguments = StringPool.ReadString(604) & desiredDriveLetter
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)

                proc.StartInfo.Arguments = StringPool.ReadString(665)
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)

                proc.StartInfo.Arguments = StringPool.ReadString(714)
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                proc.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' This function set a new bootmgr drive path
        ''' </summary>
        ''' <param name="desiredDriveLetter">drive:</param>
        Public Sub ApplyBootEntry(ByVal entryName As String, ByVal desiredDriveLetter As String)
            Dim identifier As String, s As String

            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.RedirectStandardOutput = True
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' The query's output is redirected so the loop below can scan it for the
                ' identifier of the entry.
                proc.StartInfo.Arguments = StringPool.ReadString(775) & entryName & StringPool.ReadString(800)
                proc.Start()

                Dim output As IO.StreamReader = proc.StandardOutput
                identifier = ""
                While Not output.EndOfStream
                    s = output.ReadLine

                    If s.Contains("{") AndAlso s.Contains(StringPool.ReadString(847)) Then
                        ' Takes the text between the first "{" and the next "}" and appends the
                        ' pooled marker, e.g. a line containing "{1234-ab}" yields "{1234-ab"
                        ' followed by that marker; a later matching line replaces an earlier one.
                        identifier = "{" & s.Split("{"c)(1).Split("}"c)(0) & StringPool.ReadString(847)
                    End If
                End While
                ' The output has been read to its end before this wait, and the process must end
                ' before the same object is started again.
                proc.WaitForExit()

                ' With no identifier found nothing more runs and no message is shown.
                If identifier <> "" Then
                    proc.StartInfo.Arguments = "/set " & identifier & " device partition=" & desiredDriveLetter
                    proc.Start()
                    proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                    ' The result of DetectHardwares.BIOSIsUEFI picks which of two pooled suffixes
                    ' is set on the new entry.
                    If Not DetectHardwares.BIOSIsUEFI() Then
                        proc.StartInfo.Arguments = "/set " & identifier & StringPool.ReadString(850)
                    Else
                        proc.StartInfo.Arguments = "/set " & identifier & StringPool.ReadString(921)
                    End If
                    proc.Start()
                    proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)

                    proc.StartInfo.Arguments = "/set " & identifier & " osdevice partition=" & desiredDriveLetter
                    proc.Start()
                    proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)

                    proc.StartInfo.Arguments = "/set " & identifier & StringPool.ReadString(1033)
                    proc.Start()
                    proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)

                    ' Only this identifier is passed as the display order list.
                    proc.StartInfo.Arguments = "/displayorder " & identifier & ""
                    proc.Start()
                    proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)
                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' This function returns the volume label of a drive letter
        ''' </summary>
        ''' <param name="drivePath">A drive letter</param>
        ''' <returns>A string with the name of the volume else "" if an error ocurred</returns>
        Public Function GetVolumeLabel(ByVal drivePath As String) As String
            Try
                For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives
                    ' drivePath is expected without a colon: "D" becomes "d:" and matches "D:\"
                    ' after lowercasing and trimming, while "d:" becomes "d::" and matches
                    ' nothing, so the function returns "".
                    If drivePath.ToLower & ":" = d.Name.ToLower.TrimEnd("\"c) Then
                        Return d.VolumeLabel.ToString
                    End If
                    ' Lets the UI process messages between drives.
                    Application.DoEvents()
                Next
            Catch ex As Exception

            End Try
            ' Reached when no drive matches or when an exception, such as reading the label of a
            ' drive that is not ready, ends the scan.
            Return ""
        End Function

        Public Function CheckFileExists(ByVal bootEntryID As String) As Boolean
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' Runs bcdedit /create with the given identifier followed by the pooled suffix.
                proc.StartInfo.Arguments = "/create " & bootEntryID & StringPool.ReadString(439)
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)

                ' The result comes from bcdedit's exit code; a wait that timed out counts as failure.
                Dim succeeded As Boolean = proc.HasExited AndAlso proc.ExitCode = 0
                proc.Close()
                Return succeeded
            Catch ex As Exception
            End Try
            Return False
        End Function

        Public Function RunCommandSucceeded(ByVal bootEntryID As String) As Boolean
            Try
                Dim proc As New Process
                proc.StartInfo.UseShellExecute = False
                proc.StartInfo.CreateNoWindow = True
                proc.StartInfo.FileName = cmdBCDEDIT
                ' Runs bcdedit /delete with the given identifier followed by the same pooled
                ' suffix that RunPairedCommand and CheckFileExists append.
                proc.StartInfo.Arguments = "/delete " & bootEntryID & StringPool.ReadString(439)
                proc.Start()
                proc.WaitForExit(TIMEOUT_WAIT_FOR_PROCESSES)

                ' This returns True only when bcdedit exited with code 0 within the wait.
                Dim succeeded As Boolean = proc.HasExited AndAlso proc.ExitCode = 0
                proc.Close()
                Return succeeded
            Catch ex As Exception
            End Try
            Return False
        End Function
    End Class
End Module
End Namespace
