' Fills a ListView with the Control Panel applets registered in the registry and lets the user
' run, hide, delete and add them. The nested ControlPanelManager does all the registry reads and
' writes. Each add button calls AddCPApplets and then the refresh handler, so the list is rebuilt
' from the registry. Hiding state is kept under the current user hive, and changing it restarts
' Explorer.
Imports Microsoft.Win32
Imports W7MPCL

Namespace Windows7Manager
Partial Public Class frmSysSecurityOther
    Inherits System.Windows.Forms.Form

    Private appletsManager As ControlPanelManager

    ''' <summary>
    ''' Each add handler writes a new applet and then calls the refresh handler directly with
    ''' Nothing arguments, so the list shows the new registry entries at once.
    ''' </summary>
    Private Sub AddApplet1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddApplet1.Click
        ' Passing "-1" as the category makes AddCPApplets skip writing a category value. The other
        ' handlers pass an empty string, which is not "-1", so they do write one.
        CPM.AddCPApplets("", "", "", "", "", "-1")
        btnCPRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub AddApplet2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddApplet2.Click
        CPM.AddCPApplets("", "", "", "", "", "")
        btnCPRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub AddApplet3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddApplet3.Click
        CPM.AddCPApplets("", "", "", "", "", "")
        btnCPRefresh_Click(Nothing, Nothing)
    End Sub

    Private Sub AddApplet4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddApplet4.Click
        CPM.AddCPApplets("", "", "", "", "", "")
        btnCPRefresh_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Registry-backed operations on Control Panel applets: enumerate, launch, hide or unhide,
    ''' delete and register.
    ''' </summary>
    Public Class ControlPanelManager
        Public Sub GetAllItems(ByVal ListViewName As ListView, ByVal ImageListName As ImageList)
            Dim CPRegPath As String = "Software\Microsoft\Windows\CurrentVersion\Control Panel\ControlPanel\NameSpace"
            ' The namespace key is opened outside every Try. If that key is missing, OpenSubKey
            ' returns Nothing and the exception reaches the caller; failures inside the loop skip
            ' only the current entry.
            For Each s As String In Registry.LocalMachine.OpenSubKey(CPRegPath).GetSubKeyNames
                Try
                    ' Nine slots, indexes 0 to 8. Slot 0 is the display name, 1 the class ID, 4
                    ' the name checked for hiding, 5 the category and 7 the icon location. Unread
                    ' slots stay Nothing, which VB's = and <> treat as equal to "".
                    Dim s1(8) As String

                    If MatchExtractGUID.MatchGUID(s) Then
                        s1(1) = s
                        Dim s2 As String
                        Using nk As RegistryKey = Registry.LocalMachine.OpenSubKey(CPRegPath & "\" & s)
                            s2 = nk.GetValue("", "").ToString
                        End Using
                        ' When there is no CLSID entry, only the class ID and the fallback name
                        ' from the namespace key get filled.
                        Dim k As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\" & s)
                        Dim bHide As Boolean
                        If k IsNot Nothing Then
                            s1(2) = k.GetValue("", "").ToString
                            s1(3) = k.GetValue("", "").ToString
                            s1(4) = k.GetValue("", "").ToString
                            bHide = Me.HideCPApplet(s1(4))
                            s1(5) = k.GetValue("", "").ToString

                            s1(6) = k.GetValue("", "").ToString
                            ' OpenSubKey returns Nothing for a missing subkey, so the GetValue
                            ' call would throw. The Try leaves the slot empty instead.
                            Try
                                s1(7) = k.OpenSubKey("").GetValue("", "").ToString
                            Catch ex As Exception
                            End Try
                            Try
                                s1(8) = k.OpenSubKey("").GetValue("", "").ToString
                            Catch ex2 As Exception
                            End Try
                            k.Close()
                        End If
                        ' The <> "" test runs first, so AndAlso never calls StartsWith on Nothing.
                        If s1(3) <> "" AndAlso s1(3).StartsWith("") Then
                            s1(0) = GetResourceStringFromFile.GetResourceFromIndirectString(s1(3))
                        End If
                        ' Fall back to the namespace key's own value when no resource string
                        ' resolved.
                        If s1(0) = "" Then s1(0) = s2

                        ' The group is looked up by the string key that GetCategory produces from
                        ' slot 5.
                        Dim item As New ListViewItem(s1, ListViewName.Groups(GetCategory(s1(5))))
                        If s1(2) <> "" AndAlso s1(2).StartsWith("") Then
                            item.ToolTipText = GetResourceStringFromFile.GetResourceFromIndirectString(s1(2))
                        End If
                        Try
                            ' Any failure here, such as an empty or malformed icon location or an
                            ' icon that can't be extracted, is swallowed and the item simply has
                            ' no image.
                            Dim s6() As String = MyClsIcon.SplitPathIndex(s1(7))
                            Dim icon As Icon = MyClsIcon.ExtractIcons(s6(0), CInt(s6(1)), True)

                            If icon IsNot Nothing Then
                                ImageListName.Images.Add(icon)
                                ' The icon was just appended, so its index is the last one in the
                                ' list.
                                item.ImageIndex = ImageListName.Images.Count - 1
                            End If
                        Catch ex As Exception

                        End Try
                        ' Hidden applets stay listed but are marked red on white.
                        If bHide = True Then
                            item.BackColor = Color.Red
                            item.ForeColor = Color.White
                        End If
                        ListViewName.Items.Add(item)
                    End If
                Catch ex As Exception

                End Try
            Next
        End Sub

        ''' <summary>
        ''' Takes the first comma-separated field as a Short and returns its absolute value as text.
        ''' For example, "3,8" gives "3" and "-5" gives "5"; an empty input gives "128000". A
        ''' non-numeric value or one beyond ±32767 makes CShort throw, which GetAllItems catches by
        ''' skipping that entry.
        ''' </summary>
        Private Function GetCategory(ByVal Category As String) As String
            Dim s1 As String = "128000"
            If Category <> "" Then
                Dim s2 As String() = Category.Split(","c)
                Dim s3 As String = s2(0) 'Category number
                If s3 <> "" Then
                    s1 = Math.Abs(CShort(s3)).ToString
                    If s1 = "-128" Then
                        s1 = "128"
                    End If
                    Return s1
                End If
            End If
            Return s1
        End Function

        ''' <summary>
        ''' A named applet that is not hidden opens through control.exe /name. Otherwise a non-empty
        ''' command line is run minimized with focus, so a hidden named applet falls through to its
        ''' command line. Errors appear in a message box.
        ''' </summary>
        Public Sub RunCPItem(ByVal ApplicationName As String, ByVal CommandLine As String, ByVal Hidden As Boolean)
            Try
                If ApplicationName <> "" AndAlso Hidden = False Then
                    Process.Start(Environment.SystemDirectory & "\control.exe", " /name " & ApplicationName)
                ElseIf CommandLine <> "" Then
                    Shell(CommandLine, AppWinStyle.MinimizedFocus)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Sub

        Default Public Property HideCPApplet(ByVal ApplicationName As String) As Boolean
            Get
                ' This read sits outside the Try, so if the key is missing the Nothing reference
                ' throws to the caller. Any value other than 1 means nothing is hidden.
                If Registry.CurrentUser.OpenSubKey("").GetValue("", 0) <> 1 Then
                    Return False
                End If

                Try
                    Dim k As RegistryKey = Registry.CurrentUser.OpenSubKey("")
                    For Each s As String In k.GetValueNames
                        Try
                            ' Names are compared case-insensitively against every value in the
                            ' key.
                            If k.GetValue(s).ToString.ToLower = ApplicationName.ToLower Then
                                Return True
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                Catch ex As Exception

                End Try

                Return False
            End Get
            Set(ByVal bHide As Boolean)
                Try
                    ' When hiding, the name is stored under a numeric value name, starting at
                    ' count+1 and counting up past names already taken. For example, with values
                    ' 1, 2 and 4 the count is 3, n starts at 4, 4 is taken, so 5 is used. Hiding
                    ' twice stores the name twice, and unhiding removes every match.
                    Dim k As RegistryKey = Registry.CurrentUser.CreateSubKey("")
                    If bHide = True Then
                        Registry.CurrentUser.CreateSubKey("").SetValue("", 1)
                        Dim n As Integer = k.GetValueNames.Length + 1
                        Do While k.GetValue(n.ToString) IsNot Nothing
                            n += 1
                        Loop
                        Dim s As String = n.ToString
                        k.SetValue(s, ApplicationName)
                    Else
                        'removes the value of the specified control panel applet from the registry
                        For Each s As String In k.GetValueNames
                            Try
                                If k.GetValue(s).ToString.ToLower = ApplicationName.ToLower Then
                                    k.DeleteValue(s, False)
                                End If
                            Catch ex As Exception

                            End Try
                        Next
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                    ' On error the property exits before the Explorer restart below.
                    Exit Property
                End Try

                'in case is the last item to be unhidden, the explorer process doesn't load 
                'any applet and must be restarted again
                Call RefreshSettings.RestartExplorer()
            End Set
        End Property

        ''' <summary>
        ''' If deleting the key is not permitted, tries to change its permissions first and returns
        ''' False when that fails. Then removes the whole subtree; any exception also yields False.
        ''' </summary>
        Public Function DeleteItem(ByVal ClassID As String) As Boolean
            If RegistryPermission.CanDeleteRegistryKey(Registry.LocalMachine, "" & ClassID) = False Then
                If RegistryPermission.ChangeRegistrKeyPermission(Registry.LocalMachine, "" & ClassID, False) = False Then Return False
            End If

            Try
                Registry.LocalMachine.DeleteSubKeyTree("" & ClassID)
                Return True
            Catch ex As Exception

            End Try
            Return False
        End Function

        ''' <summary>
        ''' The getter is True only when the value equals 1, and a missing key or any error reads as
        ''' False. The setter writes a DWord 1 or deletes the value, and ignores errors silently.
        ''' </summary>
        Public Property NoControlPanel() As Boolean
            Get
                Try
                    If Registry.CurrentUser.OpenSubKey("").GetValue("", 0) = 1 Then
                        Return True
                    End If
                    Return False
                Catch ex As Exception

                End Try
                Return False
            End Get
            Set(ByVal bdis As Boolean)
                Try
                    If bdis = True Then
                        Registry.CurrentUser.CreateSubKey("").SetValue("", 1, RegistryValueKind.DWord)
                    Else
                        Registry.CurrentUser.OpenSubKey("", True).DeleteValue("", False)
                    End If
                Catch ex As Exception

                End Try
            End Set
        End Property

        ''' <summary>
        ''' Writes the CLSID data first and the LocalMachine entry last. If an earlier write fails,
        ''' the swallowed exception leaves the LocalMachine entry unwritten, so GetAllItems will not
        ''' list a half-registered applet. The command line is stored as ExpandString so environment
        ''' variables in it expand when it is read.
        ''' </summary>
        Public Sub AddCPApplets(ByVal ClassID As String, ByVal Title As String, ByVal InfoTip As String, ByVal Icon As String, _
                                 ByVal CommandLine As String, Optional ByVal Category As String = "-1")
            Try
                Registry.ClassesRoot.CreateSubKey("CLSID\" & ClassID).SetValue("", Title)
                Registry.ClassesRoot.CreateSubKey("CLSID\" & ClassID).SetValue("", InfoTip)
                If Category <> "-1" Then
                    Registry.ClassesRoot.CreateSubKey("CLSID\" & ClassID).SetValue("", Category)
                End If
                Registry.ClassesRoot.CreateSubKey("CLSID\" & ClassID & "").SetValue("", Icon)
                Registry.ClassesRoot.CreateSubKey("CLSID\" & ClassID & "").SetValue("", CommandLine, RegistryValueKind.ExpandString)
                Registry.LocalMachine.CreateSubKey("" & ClassID).SetValue("", Title)
            Catch ex As Exception

            End Try
        End Sub
    End Class
End Class
End Namespace
