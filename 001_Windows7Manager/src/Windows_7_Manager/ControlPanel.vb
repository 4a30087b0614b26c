Imports Microsoft.Win32
Imports System.Drawing
Imports System.Windows.Forms
Imports W7MPCL

Namespace Windows_7_Manager
Module ControlPanel

    Public Class ControlPanelManager
        ''' <summary>
        ''' Holds one ListView row, reused for every key. 0 is the display name, 1 is the key name
        ''' as stored (with "-" when hidden), 2 is InfoTip, 3 is LocalizedString, 4 is the
        ''' application name, 5 is the category, 6 is the tasks URL, 7 is DefaultIcon and 8 is the
        ''' open command.
        ''' </summary>
        Dim arrItem(8) As String

        Public Sub GetAllItems(ByVal ListViewName As ListView, ByVal ImageListName As ImageList)
            Dim flgHidden As Boolean = False
            Dim lviItem As ListViewItem
            Dim strRegResult As String

            For Each CPItem As String In Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace").GetSubKeyNames

                Try

                    ' AndAlso binds tighter than OrElse, so this reads as ("{" … "}") or ("-{" …
                    ' "}"). Subkeys of any other shape are skipped.
                    If CPItem.StartsWith("{") AndAlso CPItem.EndsWith("}") OrElse CPItem.StartsWith("-{") AndAlso CPItem.EndsWith("}") Then
                        arrItem(1) = CPItem

                        strRegResult = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\" & CPItem).GetValue("", "")

                        If CPItem.StartsWith("{") AndAlso CPItem.EndsWith("}") Then
                            flgHidden = False
                        ElseIf CPItem.StartsWith("-{") AndAlso CPItem.EndsWith("}") Then
                            flgHidden = True
                            ' The "-" prefix marks a hidden item. Strip it here so the CLSID
                            ' lookup uses the plain class id, while slot 1 keeps the stored name.
                            CPItem = CPItem.Remove(0, 1)
                        End If

                        ' A missing CLSID key makes this throw, and the outer Catch then drops the
                        ' whole entry.
                        GetControlPanelDetails(CPItem)
                        ' Prefer the localized resource name. Fall back to the default value of
                        ' the NameSpace key when that resolves to empty.
                        arrItem(0) = GetResourceStringFromFile.GetFriendlyTypeName(arrItem(3))
                        If arrItem(0) = "" Then arrItem(0) = strRegResult

                        lviItem = New ListViewItem(arrItem, ListViewName.Groups(GetFirstCategory(arrItem(5))))
                        lviItem.ToolTipText = GetResourceStringFromFile.GetFriendlyTypeName(arrItem(2))
                        ' Icon failures are swallowed so the item is still listed, just without an
                        ' image.
                        Try
                            Dim strParts() As String = MyClsIcon.SplitPathIndex(arrItem(7))
                            Dim icoImage As Icon = MyClsIcon.ExtractIcons(strParts(0), CInt(strParts(1)), True)
                            If icoImage IsNot Nothing Then
                                ImageListName.Images.Add(icoImage)
                                ' Points at the icon just added, which relies on the ImageList
                                ' only growing while listing.
                                lviItem.ImageIndex = ImageListName.Images.Count - 1
                            End If
                        Catch ex As Exception
                        End Try

                        If flgHidden = True Then
                            lviItem.BackColor = Color.Red
                            lviItem.ForeColor = Color.White
                        End If

                        ListViewName.Items.Add(lviItem)
                    End If
                Catch ex As Exception

                End Try

                ' Clear every slot, including after an exception part way through filling, so
                ' values from one key never show up on the next row.
                strRegResult = ""
                arrItem(0) = ""
                arrItem(1) = ""
                arrItem(2) = ""
                arrItem(3) = ""
                arrItem(4) = ""
                arrItem(5) = ""
                arrItem(6) = ""
                arrItem(7) = ""
                arrItem(8) = ""
            Next
        End Sub
        ''' <summary>
        ''' ClassID must come without the "-" prefix. DefaultIcon and the open command are optional:
        ''' if a subkey is missing, its slot keeps the empty value from the reset.
        ''' </summary>
        Private Sub GetControlPanelDetails(ByVal ClassID As String)
            Dim regKey As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\" & ClassID)
            arrItem(2) = regKey.GetValue("InfoTip", "")
            arrItem(3) = regKey.GetValue("LocalizedString", "")
            arrItem(4) = regKey.GetValue("System.ApplicationName", "")
            arrItem(5) = regKey.GetValue("System.ControlPanel.Category", "")
            arrItem(6) = regKey.GetValue("System.Software.TasksFileUrl", "")

            Try
                arrItem(7) = regKey.OpenSubKey("DefaultIcon").GetValue("", "")
            Catch ex As Exception

            End Try

            Try
                arrItem(8) = regKey.OpenSubKey("Shell\Open\Command").GetValue("", "")
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Returns the ListView group key: the first comma-separated value, made positive. For
        ''' example "4,8" gives "2", "-3" gives "3", and empty gives "0". A non-numeric or
        ''' out-of-Short-range value throws, which skips the entry in GetAllItems.
        ''' </summary>
        Private Function GetFirstCategory(ByVal Category As String) As String
            Dim strRegRead As String
            Dim tmpResult As String
            tmpResult = "0"

            If Not Category = "" Then
                strRegRead = Category.Split(","c)(0)
                If Not strRegRead = "" Then
                    tmpResult = Math.Abs(CShort(strRegRead)).ToString
                    ' Category 4 is listed under the same group as 2.
                    If tmpResult = "4" Then tmpResult = "2"
                    Return tmpResult
                Else
                    Return tmpResult
                End If
            Else
                Return tmpResult
            End If
        End Function
        ''' <summary>
        ''' Visible items with an application name open through control.exe /name. Everything else
        ''' runs its command line without waiting. Errors are shown to the user.
        ''' </summary>
        Public Sub RunCPItem(ByVal ApplicationName As String, ByVal CommandLine As String, ByVal Hidden As Boolean)
            Try
                If Not ApplicationName = "" AndAlso Not Hidden Then
                    Process.Start((Environment.SystemDirectory) & "\control.exe", "/name " & ApplicationName)
                ElseIf Not CommandLine = "" Then
                    Shell(CommandLine, AppWinStyle.MinimizedFocus, False)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub
        ''' <summary>
        ''' ClassID is the key name as stored. Hide=True expects "{...}" and renames it to "-{...}".
        ''' Hide=False expects "-{...}" and drops the first character.
        ''' </summary>
        Public Function HideItem(ByVal ClassID As String, ByVal Hide As Boolean) As Boolean
            ' The permission change is only tried when the key can't already be deleted. The
            ' method stops with False only if both fail.
            If Not RegistryPermission.CanDeleteRegistryKey(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\" & ClassID) AndAlso Not RegistryPermission.ChangeRegistrKeyPermission(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\" & ClassID, False) Then Return False

            Dim strRegPath As String
            Dim OldSubKey As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\" & ClassID

            If Hide Then
                strRegPath = "SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\-" & ClassID
            Else
                strRegPath = "SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\" & ClassID.Remove(0, 1)
            End If
            If RegistryKeyRename.RenameSubKey(Registry.LocalMachine, OldSubKey, strRegPath) Then
                Return True
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Removes only the NameSpace entry and its subtree. The CLSID registration under
        ''' ClassesRoot stays.
        ''' </summary>
        Public Function DeleteItem(ByVal ClassID As String) As Boolean
            If Not RegistryPermission.CanDeleteRegistryKey(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\" & ClassID) AndAlso Not RegistryPermission.ChangeRegistrKeyPermission(Registry.LocalMachine, "SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\" & ClassID, False) Then Return False

            Try
                Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows\CurrentVersion\explorer\ControlPanel\NameSpace" & "\" & ClassID)
                Return True
            Catch ex As Exception

            End Try
            Return False
        End Function

        ''' <summary>
        ''' Only a value of 1 counts as disabled. A missing key or value reads as False.
        ''' </summary>
        Public Property NoControlPanel() As Boolean
            Get
                Try
                    If Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer").GetValue("NoControlPanel", 0) = 1 Then
                        Return True
                    Else
                        Return False
                    End If
                Catch ex As Exception

                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value = True Then
                        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer").SetValue("NoControlPanel", 1, RegistryValueKind.DWord)
                    Else
                        ' A missing value is not an error. A missing key throws, and the Catch
                        ' ignores it.
                        Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True).DeleteValue("NoControlPanel", False)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        ''' <summary>
        ''' The CLSID data is written first and the NameSpace key last, so the item only appears
        ''' once its details exist. A failure part way leaves the earlier writes in place and
        ''' returns False.
        ''' </summary>
        Public Function AddAdvancedUserAccounts() As Boolean
            Try
                Registry.ClassesRoot.CreateSubKey("CLSID\{98641F47-8C25-4936-BEE4-C2CE1298969D}").SetValue("", "Advanced User Accounts")
                Registry.ClassesRoot.CreateSubKey("CLSID\{98641F47-8C25-4936-BEE4-C2CE1298969D}").SetValue("InfoTip", "Starts the 'Control Userpasswords2' Admin Screen")
                Registry.ClassesRoot.CreateSubKey("CLSID\{98641F47-8C25-4936-BEE4-C2CE1298969D}").SetValue("System.ControlPanel.Category", "9")
                Registry.ClassesRoot.CreateSubKey("CLSID\{98641F47-8C25-4936-BEE4-C2CE1298969D}\DefaultIcon").SetValue("", "%SystemRoot%\System32\netplwiz.exe")
                Registry.ClassesRoot.CreateSubKey("CLSID\{98641F47-8C25-4936-BEE4-C2CE1298969D}\Shell\Open\command").SetValue("", "Control Userpasswords2")
                Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace\{98641F47-8C25-4936-BEE4-C2CE1298969D}").SetValue("", "Advanced User Accounts")
                Return True
            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function AddLocalGroupPolicyEditor() As Boolean
            Try
                Registry.ClassesRoot.CreateSubKey("CLSID\{9cd0827e-0ad1-4c27-93d0-29f4c4ecd3b2}").SetValue("", "Local Group Policy Editor")
                Registry.ClassesRoot.CreateSubKey("CLSID\{9cd0827e-0ad1-4c27-93d0-29f4c4ecd3b2}").SetValue("InfoTip", "Starts the Local Group Policy Editor")
                Registry.ClassesRoot.CreateSubKey("CLSID\{9cd0827e-0ad1-4c27-93d0-29f4c4ecd3b2}\DefaultIcon").SetValue("", "%SYSTEMROOT%\System32\gpedit.dll")
                ' ExpandString lets %SystemRoot% be expanded when the command runs.
                Registry.ClassesRoot.CreateSubKey("CLSID\{9cd0827e-0ad1-4c27-93d0-29f4c4ecd3b2}\Shell\Open\command").SetValue("", "%SystemRoot%\system32\mmc.exe %SystemRoot%\system32\gpedit.msc", RegistryValueKind.ExpandString)
                Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace\{9cd0827e-0ad1-4c27-93d0-29f4c4ecd3b2}").SetValue("", "Local Group Policy Editor")
                Return True
            Catch ex As Exception

            End Try
            Return False
        End Function

        Public Function AddRegEditor() As Boolean
            Try
                Registry.ClassesRoot.CreateSubKey("CLSID\{77708248-f839-436b-8919-527c410f48b9}").SetValue("", "Registry Editor")
                Registry.ClassesRoot.CreateSubKey("CLSID\{77708248-f839-436b-8919-527c410f48b9}").SetValue("InfoTip", "Starts the Registry Editor")
                Registry.ClassesRoot.CreateSubKey("CLSID\{77708248-f839-436b-8919-527c410f48b9}\DefaultIcon").SetValue("", "%SYSTEMROOT%\regedit.exe")
                Registry.ClassesRoot.CreateSubKey("CLSID\{77708248-f839-436b-8919-527c410f48b9}\Shell\Open\command").SetValue("", "%SystemRoot%\regedit.exe", RegistryValueKind.ExpandString)
                Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace\{77708248-f839-436b-8919-527c410f48b9}").SetValue("", "Registry Editor")
                Return True
            Catch ex As Exception

            End Try
            Return False
        End Function
    End Class

End Module
End Namespace
