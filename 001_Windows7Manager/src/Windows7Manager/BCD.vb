' Drives the system's bcdedit.exe through the shared Boot instance. ReadContentFromBcdEdit parses
' bcdedit's plain listing into ListView rows, and the other members pass entry IDs, descriptions,
' partitions and file names to bcdedit as command-line arguments. The braced IDs kept in the
' fourth ListView column are the form that SetDescription, SetDefault, Delete and SetPartition
' expect, so callers read first and then act on a chosen row. Timeout is filled in as a side
' effect of reading. Waits stop after ProcessWaitMS, except the first wait in CreateVistaEntry,
' and only RestoreBoot looks at bcdedit's exit code.
Namespace Windows7Manager
''' <summary>
''' Boot wraps bcdedit.exe. Every member starts a new bcdedit process. The setters pass a failure to
''' start it on to the caller, and the entry creators show it.
''' </summary>
Module BCD
    ''' <summary>
    ''' One shared instance, so the Timeout value found by ReadContentFromBcdEdit stays visible to
    ''' later callers.
    ''' </summary>
    Public objBoot As New Boot

    Public Class Boot
        ''' <summary>
        ''' The full path is built from the system directory, so finding bcdedit does not depend on
        ''' PATH.
        ''' </summary>
        Private BcdeditFile As String = Environment.SystemDirectory & "\bcdedit.exe"
        ''' <summary>
        ''' Holds 30 until ReadContentFromBcdEdit finds a timeout line in the boot manager block; it
        ''' is sent to bcdedit only if a caller passes it to SetTimeout.
        ''' </summary>
        Public Timeout As Integer = 30
        ''' <summary>
        ''' When a wait runs out, the method carries on and the bcdedit process is left running;
        ''' nothing here kills it.
        ''' </summary>
        Private Const ProcessWaitMS As Integer = 10000 '调用bcdedit的进程最多等待10秒

        ''' <summary>
        ''' Runs bcdedit with no arguments and reads its output as blocks separated by blank lines.
        ''' Both branches start at a line containing "Windows Boot Manager", and the line after it
        ''' decides which one runs. Rows are appended to the list, and existing items stay. Any
        ''' exception ends the read silently and keeps the rows added so far.
        ''' </summary>
        Public Sub ReadContentFromBcdEdit(ByVal ListViewName As ListView)
            ' Slots follow the ListView column order: 0 description, 1 device followed by locale
            ' text, 2 default marker, 3 braced ID.
            Dim bootInfo(3) As String
            Dim bootdefault As String = ""
            ' Counts the lines inside the current entry block; 0 marks the first line, which is
            ' taken as the identifier line.
            Dim line As Integer = 0
            Dim itemx As System.Windows.Forms.ListViewItem

            Dim deviceStr As String = ""
            Dim strReader As String
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.RedirectStandardOutput = True
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                p.Start()
                Dim sReader As System.IO.StreamReader = p.StandardOutput
                While Not sReader.EndOfStream
                    strReader = sReader.ReadLine
                    If strReader.Contains("Windows Boot Manager") Then
                        strReader = sReader.ReadLine
                        ' A dashed underline right after the heading marks the boot manager block;
                        ' otherwise the line just read becomes the first line of an entry block.
                        If strReader.Contains("----------") Then
                            'bootmgr,读取默认启动系统
                            While (strReader <> "")
                                ' The match includes the trailing padding, so only the padded key
                                ' column matches, not a longer key that begins with "default".
                                If strReader.StartsWith("default         ") Then
                                    ' Remove(0, 7) drops the seven-letter key and Trim removes the
                                    ' padding, leaving a value such as "{current}" to compare with
                                    ' entry IDs.
                                    bootdefault = Trim(strReader.Remove(0, 7)) 'default
                                ElseIf strReader.StartsWith("timeout         ") Then
                                    ' The trimmed text is converted to Integer on assignment; text
                                    ' that is not a number throws and ends the whole read.
                                    Timeout = Trim(strReader.Remove(0, 7)) 'timeout
                                End If
                                strReader = sReader.ReadLine
                            End While
                        Else
                            'Windows Boot Loader,操作系统加载
                            While (strReader <> "")
                                If (line = 0) Then
                                    ' Splitting at "{" and adding it back turns "identifier
                                    ' {current}" into "{current}"; a first line with no "{" throws
                                    ' and ends reading.
                                    bootInfo(3) = Trim("{" & strReader.Split("{")(1)) 'ID
                                ElseIf strReader.StartsWith("description   ") Then 'Description
                                    bootInfo(0) = Trim(strReader.Remove(0, 11))
                                ElseIf strReader.StartsWith("device        ") Then 'Device
                                    ' Drops the six-letter key, trims the padding and removes
                                    ' every comma from the value.
                                    bootInfo(1) = Trim(strReader.Remove(0, 6)).Replace(",", "")
                                ElseIf strReader.StartsWith("locale        ") Then
                                    ' Keeps the locale value after its key; it is appended to the
                                    ' device column when the row is built.
                                    deviceStr = Trim(strReader.Remove(0, 4))
                                End If
                                line += 1
                                strReader = sReader.ReadLine
                            End While
                            '添加到ListView
                            bootInfo(1) &= deviceStr
                            ' Column 2 starts empty and is always overwritten below with "default"
                            ' or "null".
                            bootInfo(2) = ""
                            itemx = New ListViewItem(bootInfo)
                            ListViewName.Items.Add(itemx)
                            ' Only works if the boot manager block, which sets bootdefault, came
                            ' before this entry block in the output.
                            If bootInfo(3) = bootdefault Then '判断是否为默认
                                itemx.Checked = True : itemx.SubItems(2).Text = "default" : itemx.Tag = "bgcolor"
                            Else
                                itemx.SubItems(2).Text = "null" : itemx.Tag = "normalcolor"
                            End If
                            ' Resets all per-block state so values from one entry do not carry
                            ' over into the next row.
                            line = 0
                            bootInfo(0) = ""
                            bootInfo(1) = ""
                            bootInfo(2) = ""
                            bootInfo(3) = ""
                            deviceStr = ""
                        End If
                    End If
                End While
                ' Reached only when reading completes; an exception skips closing the reader and
                ' the process.
                sReader.Close()
                p.Close()
            Catch ex As Exception

            End Try
        End Sub

        ''' <summary>
        ''' 设置操作系统的描述(Description)
        ''' </summary>
        ''' <param name="ID">系统的ID</param>
        ''' <param name="Description">系统的描述</param>
        ''' <remarks></remarks>
        Public Sub SetDescription(ByVal ID As String, ByVal Description As String)
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                ' Double quotes are removed from the description so it cannot close the quoted
                ' argument early. The ID is inserted without quotes, so it must be a single token
                ' such as a braced identifier.
                p.StartInfo.Arguments = "/set " & ID & " description """ & Replace(Description, """", "") & """"
                p.Start()
                p.WaitForExit(ProcessWaitMS)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub SetDefault(ByVal ID As String)
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                p.StartInfo.Arguments = "/Default " & ID
                p.Start()
                p.WaitForExit(ProcessWaitMS)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' 设置操作系统在启动菜单中的顺序
        ''' </summary>
        ''' <param name="IDOrder">操作系统的ID顺序 例：{id1} {id2}</param>
        ''' <remarks></remarks>
        Public Sub SetDisplayOrder(ByVal IDOrder As String)
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                ' IDOrder is passed whole, so several space-separated IDs set the full menu order
                ' in one call.
                p.StartInfo.Arguments = "/displayorder " & IDOrder
                p.Start()
                p.WaitForExit(ProcessWaitMS)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        Public Sub Delete(ByVal ID As String)
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                p.StartInfo.Arguments = "/delete " & ID
                p.Start()
                p.WaitForExit(ProcessWaitMS)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' 设置启动菜单的等待时间(Timeout)
        ''' </summary>
        ''' <param name="intTimeout">超时时间秒为单位</param>
        ''' <remarks></remarks>
        Public Sub SetTimeout(ByVal intTimeout As Integer)
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                ' The Integer is appended as decimal text, e.g. 5 gives "/Timeout 5"; the Timeout
                ' field is not updated here.
                p.StartInfo.Arguments = "/Timeout " & intTimeout
                p.Start()
                p.WaitForExit(ProcessWaitMS)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' 设置启动条目所在分区
        ''' </summary>
        ''' <param name="ID">ID</param>
        ''' <param name="Partition">不带":"的分区例:c</param>
        ''' <remarks></remarks>
        Public Sub SetPartition(ByVal ID As String, ByVal Partition As String)
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                ' Partition is appended straight after "partition=", so whatever form the caller
                ' passes reaches bcdedit unchanged.
                p.StartInfo.Arguments = "/set " & ID & " device partition=" & Partition
                p.Start()
                p.WaitForExit(ProcessWaitMS)
            Catch ex As Exception
                Throw
            End Try
        End Sub

        ''' <summary>
        ''' 创建Windows XP条目
        ''' </summary>
        ''' <param name="Caption">描述</param>
        ''' <param name="PartitionWithColon">分区 例：c: </param>
        ''' <remarks></remarks>
        Public Sub CreateXPEntry(ByVal Caption As String, ByVal PartitionWithColon As String)
            ' Reuses one Process object and changes only Arguments before each restart. Each run
            ' starts after the previous one has exited or its wait has run out.
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                p.StartInfo.Arguments = "/create /d """ & Replace(Caption, """", "") & """"
                p.Start()
                p.WaitForExit(ProcessWaitMS)

                p.StartInfo.Arguments = "/set device partition=" & PartitionWithColon
                p.Start()
                p.WaitForExit(ProcessWaitMS)

                p.StartInfo.Arguments = "/set detecthal on"
                p.Start()
                p.WaitForExit(ProcessWaitMS)

                p.StartInfo.Arguments = "/set osdevice partition="
                p.Start()
                p.WaitForExit(ProcessWaitMS)
            Catch ex As Exception
                ' The error is shown to the user and not rethrown, so callers cannot tell whether
                ' the entry was created.
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Creates an osloader entry and reads the braced ID that bcdedit prints for it. Device,
        ''' path, osdevice and detecthal are then set on that ID, and the entry is put first in the
        ''' display order.
        ''' </summary>
        Public Sub CreateVistaEntry(ByVal Caption As String, ByVal PartitionWithColon As String)
            Try
                Dim p As New Process
                p.StartInfo.UseShellExecute = False
                p.StartInfo.RedirectStandardOutput = True
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                p.StartInfo.Arguments = "/create /d """ & Replace(Caption, """", "") & """ /application osloader"
                p.Start()
                ' Waits without a time limit because the whole output is needed before the new ID
                ' can be parsed.
                p.WaitForExit()
                Dim sReader As System.IO.StreamReader = p.StandardOutput
                Dim bootGuid As String = ""
                Dim strReader As String
                While Not sReader.EndOfStream
                    strReader = sReader.ReadLine
                    If strReader.Contains("{") Then
                        If strReader.Contains("}") Then
                            ' Takes the text between the first "{" and the next "}", e.g. "The
                            ' entry {id1} was successfully created." gives "{id1}". If several
                            ' lines hold braces, the last one wins.
                            bootGuid = "{" & strReader.Split("{")(1).Split("}")(0) & "}"
                        End If
                    End If
                End While
                ' An empty ID means no braced text appeared, so nothing more is set and no error
                ' is shown.
                If bootGuid <> "" Then
                    p.StartInfo.Arguments = "/set " & bootGuid & " device partition=" & PartitionWithColon
                    p.Start()
                    p.WaitForExit(ProcessWaitMS)

                    If Not W7MPCL.DetectHardwares.BIOSIsUEFI Then
                        p.StartInfo.Arguments = "/set " & bootGuid & " path \ntldr"
                    Else
                        p.StartInfo.Arguments = "/set " & bootGuid & " path \Windows\System32\winload.exe"
                    End If
                    p.Start()
                    p.WaitForExit(ProcessWaitMS)

                    p.StartInfo.Arguments = "/set " & bootGuid & " osdevice partition=" & PartitionWithColon
                    p.Start()
                    p.WaitForExit(ProcessWaitMS)

                    p.StartInfo.Arguments = "/set " & bootGuid & " detecthal on"
                    p.Start()
                    p.WaitForExit(ProcessWaitMS)

                    ' /addfirst puts the new entry at the top of the boot menu and keeps the other
                    ' entries in the list.
                    p.StartInfo.Arguments = "/displayorder " & bootGuid & " /addfirst"
                    p.Start()
                    p.WaitForExit(ProcessWaitMS)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Takes a bare drive letter: "C" matches the drive named "C:\" once both are lowercased.
        ''' Returns "" when no drive matches or when reading drives or the label throws, e.g. for a
        ''' drive that is not ready.
        ''' </summary>
        Public Function GetVolumeLabel(ByVal Partition As String) As String
            Try
                Dim d As IO.DriveInfo
                For Each d In IO.DriveInfo.GetDrives
                    If Partition.ToLower & ":\" = d.Name.ToLower Then
                        Return d.VolumeLabel.ToString
                    End If
                    ' Processes pending UI messages between drives so the form keeps responding
                    ' while drive information is queried.
                    System.Windows.Forms.Application.DoEvents()
                Next
            Catch ex As Exception
                Return ""
            End Try
            Return ""
        End Function

#Region "BackupRestore"
        Public Function BackupBoot(ByVal BackupFileName As String) As Boolean
            Try
                Dim p As New Process 'bcdedit /export c:\bcdbackup
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                ' Quotes are removed and the whole path is quoted again, so a path with spaces
                ' stays one argument.
                p.StartInfo.Arguments = "/export """ & Replace(BackupFileName, """", "") & """"
                p.Start()
                p.WaitForExit(ProcessWaitMS)
                ' Success is judged by whether the file exists after the wait, not by bcdedit's
                ' exit code.
                Return IO.File.Exists(BackupFileName)
            Catch ex As Exception
            End Try
            ' Reached only after an exception, e.g. when bcdedit could not be started.
            Return False
        End Function

        Public Function RestoreBoot(ByVal BackupFileName As String) As Boolean
            Try
                Dim p As New Process 'bcdedit /import c:\bcdbackup
                p.StartInfo.UseShellExecute = False
                p.StartInfo.CreateNoWindow = True
                p.StartInfo.FileName = BcdeditFile
                p.StartInfo.Arguments = "/import """ & Replace(BackupFileName, """", "") & """"
                p.Start()
                ' Returns True only when bcdedit finished within the wait and reported success.
                Return p.WaitForExit(ProcessWaitMS) AndAlso p.ExitCode = 0
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region
    End Class
End Module
End Namespace
