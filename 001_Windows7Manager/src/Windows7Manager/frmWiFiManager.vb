' Lists the saved wireless profiles of each wireless interface and lets the user reorder, delete,
' inspect or switch a profile to manual connection, all by running netsh and parsing its console
' text. A refresh first collects the interface names, then asks netsh for each interface's profile
' list, then fills every row's columns through one further netsh call per profile. The row for
' each interface's pending profile is painted with a colour, which later disables deletion for it.
' Every action handler disables the form and then calls the refresh, which re-enables it, so a
' refresh must follow any such handler. The parsing depends on fixed line offsets and on counting
' dashed separator lines in netsh output.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Windows.Forms
Imports W7MPCL.DPI

Namespace Windows7Manager
Public Class frmWiFiManager

#Region " Properties "
    ''' <summary>
    ''' Holds the most recent process built by GetProcess, which replaces it on every call, so any
    ''' method that starts netsh overwrites whatever the previous call left here.
    ''' </summary>
    Private l_process As Process
    ''' <summary>
    ''' Built from the system directory so that the netsh from the Windows system folder is started
    ''' instead of one found through the search path.
    ''' </summary>
    Private l_netsh As String = Environment.SystemDirectory & "\netsh.exe"
    ''' <summary>
    ''' Counts the dashed separator lines read so far in the current netsh output. RefreshProfiles
    ''' and GetProfilesDetails both reset and use it, and it tells which section of the output a
    ''' line belongs to.
    ''' </summary>
    Private l_itemIndex As Integer
    ''' <summary>
    ''' Set once a section has been parsed for the current profile, so later lines in the same
    ''' section do not overwrite the columns. All three flags are reset for each profile.
    ''' </summary>
    Private l_ssidFound As Boolean
    Private l_authFound As Boolean
    Private l_keyFound As Boolean
    ''' <summary>
    ''' Marks the pending profile's row. UpdateButtons compares each row's fore colour with this
    ''' value to decide whether Delete is allowed.
    ''' </summary>
    Private l_profileColor As System.Drawing.Color = System.Drawing.Color.Red
#End Region

#Region " Private subs "
    
#Region " frmWiFiManager "
    ''' <summary>
    ''' The profile list is filled on the first timer tick instead of here, so the form can appear
    ''' before netsh is run.
    ''' </summary>
    Private Sub frmWiFiManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        SetListViewColumnWidth(livWiFiProfilesManager)
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disposing the timer stops it, so the refresh runs only once from the timer.
        Timer1.Dispose()
        RefreshProfiles(Nothing, Nothing)
    End Sub
#End Region

#Region " buttons click event handlers "

    ''' <summary>
    ''' Rebuilds the view from scratch with one group per interface, headed by the interface name.
    ''' Later handlers read that header back as the interface argument for netsh.
    ''' </summary>
    Private Sub RefreshProfiles(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click

        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False

        livWiFiProfilesManager.Groups.Clear()
        livWiFiProfilesManager.Items.Clear()

        Dim _interfacesNames As ArrayList = GetWiFiInterfaces()

        For Each _name As String In _interfacesNames
            Dim _group As New ListViewGroup(_name)
            livWiFiProfilesManager.Groups.Add(_group)

            Try
                Dim l_lineRead As String
                ' A failure anywhere for one interface abandons only that interface's profiles.
                ' Its empty group stays, and the loop goes on with the next interface.
                l_process = GetProcess()
                l_process.StartInfo.Arguments = " wlan show profiles interface=""" & _name & """"

                l_process.Start()
                ' Five slots match the item text plus sub-items 1 to 4. All of them start empty
                ' and are filled later by GetProfilesDetails.
                Dim l_arrSubItems(4) As String
                Dim _profileInfo As IO.StreamReader = l_process.StandardOutput
                l_itemIndex = 0
                While _profileInfo.EndOfStream = False
                    l_lineRead = _profileInfo.ReadLine
                    ' Profile lines are taken only after two dashed lines have been seen. The
                    ' dashed line itself is tested before the counter is increased, so it never
                    ' becomes an item.
                    If l_itemIndex = 2 Then
                        If l_lineRead <> "" Then
                            If l_lineRead.Contains(" : ") Then
                                ' Only the text between the first and the second colon is kept,
                                ' trimmed. For "  All User Profile     : Home" the tag becomes
                                ' "Home".
                                Dim _profileSSID As String = l_lineRead.Split(CType(":", Char()))(1).Trim
                                l_arrSubItems(0) = ""
                                l_arrSubItems(1) = ""
                                l_arrSubItems(2) = ""
                                l_arrSubItems(3) = ""
                                l_arrSubItems(4) = ""
                                Dim l_item As New ListViewItem(l_arrSubItems, _group)
                                l_item.Tag = _profileSSID
                                livWiFiProfilesManager.Items.Add(l_item)

                            End If
                        End If
                    End If
                    If l_lineRead.Contains("---") Then
                        l_itemIndex += 1
                    End If
                End While
                _profileInfo.Close()
                l_process.Close()
            Catch ex As Exception
                Exit Try
            End Try
        Next

        ' Detail lookup is skipped when no profile was found, which leaves the buttons to be
        ' disabled by UpdateButtons.
        If livWiFiProfilesManager.Items.Count > 0 Then
            GetProfilesDetails()
        End If
        UpdateButtons()

        Me.Enabled = True
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' netsh priorities count from 1, so the item's 1-based position minus one moves it up one
    ''' place. For example, the third item (index 2) is sent priority=2. UpdateButtons keeps this
    ''' button disabled for the first item.
    ''' </summary>
    Private Sub MovePosUp(ByVal sender As Object, ByVal e As EventArgs) Handles btnUp.Click

        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False
        ' Relies on UpdateButtons having enabled this button only when an item is selected; with
        ' no selection, SelectedItems(0) would throw.
        Dim _selectedItem As ListViewItem = livWiFiProfilesManager.SelectedItems(0)
        Dim _ssidProfile As String = _selectedItem.Tag.ToString
        Dim _interfaceName As String = _selectedItem.Group.Header

        Dim _selectedItemIndex As Integer = _selectedItem.Group.Items.IndexOf(_selectedItem) + 1

        Try
            l_process = GetProcess()
            l_process.StartInfo.Arguments = " wlan set profileorder name=""" & _ssidProfile & """ interface=""" & _
                                             _interfaceName & """ priority=" & CStr(_selectedItemIndex - 1)
            l_process.Start()
            l_process.WaitForExit()
            l_process.Close()
        Catch ex As Exception

        End Try

        ' Re-enables the form and restores the cursor, in addition to reloading the order that
        ' netsh now reports.
        RefreshProfiles(Nothing, Nothing)
    End Sub

    Private Sub MovePosDown(ByVal sender As Object, ByVal e As EventArgs) Handles btnDown.Click
        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False
        Dim _selectedItem As ListViewItem = livWiFiProfilesManager.SelectedItems(0)
        Dim _ssidProfile As String = _selectedItem.Tag.ToString
        Dim _interfaceName As String = _selectedItem.Group.Header

        ' The 1-based position plus one moves the item down a place. For example, the third item
        ' (index 2) is sent priority=4. This button is disabled for the last item in its group.
        Dim _selectedItemIndex As Integer = _selectedItem.Group.Items.IndexOf(_selectedItem) + 1

        Try
            Dim p As New Process
            p = GetProcess()
            p.StartInfo.Arguments = " wlan set profileorder name=""" & _ssidProfile & """ interface=""" & _
                                    _interfaceName & """ priority=" & CStr(_selectedItemIndex + 1)
            p.Start()
            p.WaitForExit()
            p.Close()
        Catch ex As Exception

        End Try

        RefreshProfiles(Nothing, Nothing)
    End Sub

    Private Sub ShowProfileDetails(ByVal sender As Object, ByVal e As EventArgs) Handles btnDetails.Click

        ' The details form receives only the profile tag, not the interface name.
        Dim _frmDetails As New frmWiFiDetails(livWiFiProfilesManager.SelectedItems(0).Tag.ToString)
        _frmDetails.ShowDialog()

    End Sub

    ''' <summary>
    ''' Deletes the selected profile from its group's interface after confirmation. When the user
    ''' answers No, nothing is disabled and no refresh happens.
    ''' </summary>
    Private Sub DeleteProfile(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click

        Dim _ssidProfile As String = livWiFiProfilesManager.SelectedItems(0).Tag.ToString
        Dim _interfaceName As String = livWiFiProfilesManager.SelectedItems(0).Group.Header

        If MessageBox.Show("Do you really want to delete the wireless network profile """ & _
                        _ssidProfile & """?", My.Application.Info.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            Me.Cursor = Cursors.WaitCursor
            Me.Enabled = False

            Try
                l_process = GetProcess()
                l_process.StartInfo.Arguments = " wlan delete profile name=""" & _ssidProfile & """ interface=""" & _
                                                _interfaceName & """"
                l_process.Start()
                l_process.WaitForExit()
                l_process.Close()
            Catch ex As Exception

            End Try
            RefreshProfiles(Nothing, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Sets the selected profile's connection mode to manual, then refreshes so the list shows the
    ''' new mode.
    ''' </summary>
    Private Sub ConnectManually(ByVal sender As Object, ByVal e As EventArgs) Handles btnManualConnect.Click

        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False

        Dim _ssidProfile As String = livWiFiProfilesManager.SelectedItems(0).Tag.ToString
        Dim _interfaceName As String = livWiFiProfilesManager.SelectedItems(0).Group.Header

        Try
            l_process = GetProcess()
            l_process.StartInfo.Arguments = " wlan set profileparameter name=""" & _ssidProfile & """ interface=""" & _
                                            _interfaceName & """ connectionmode=manual"
            l_process.Start()
            l_process.WaitForExit()
            l_process.Close()
        Catch ex As Exception

        End Try
        RefreshProfiles(Nothing, Nothing)
    End Sub

#End Region

#Region " ShowDetailsForSelectedItem "

    Private Sub ShowDetailsForSelectedItem(ByVal sender As Object, ByVal e As EventArgs) Handles livWiFiProfilesManager.DoubleClick
        ' A double click on empty space can leave nothing selected, and ShowProfileDetails reads
        ' SelectedItems(0) without checking.
        If livWiFiProfilesManager.SelectedItems.Count > 0 Then
            ShowProfileDetails(Nothing, Nothing)
        End If
    End Sub

#End Region

#Region  " LiveWiFiProfilesManager_SelectedIndexChanged "

    Private Sub LiveWiFiProfilesManager_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles livWiFiProfilesManager.SelectedIndexChanged
        UpdateButtons()
    End Sub

    ''' <summary>
    ''' Enables each action only when it can apply to the first selected item. With no selection
    ''' every action is disabled, and that is what lets the handlers index SelectedItems(0)
    ''' directly.
    ''' </summary>
    Private Sub UpdateButtons()

        If livWiFiProfilesManager.SelectedItems.Count > 0 Then

            Dim _selectedItem As ListViewItem = livWiFiProfilesManager.SelectedItems(0)
            ' The position is counted inside the item's own group, because netsh profile order is
            ' kept per interface.
            Dim _selectedItemIndex As Integer = _selectedItem.Group.Items.IndexOf(_selectedItem)
            Dim _groupItemsCount As Integer = _selectedItem.Group.Items.Count

            ' In a group with a single profile, neither move is possible. The last item can only
            ' move up and the first can only move down.
            If _groupItemsCount = 1 Then
                btnUp.Enabled = False
                btnDown.Enabled = False
            Else
                If _selectedItemIndex = (_groupItemsCount - 1) Then
                    btnDown.Enabled = False
                    btnUp.Enabled = True
                ElseIf _selectedItemIndex = 0 Then
                    btnUp.Enabled = False
                    btnDown.Enabled = True
                Else
                    btnUp.Enabled = True
                    btnDown.Enabled = True
                End If
            End If

            ' The pending profile, recognised by its marker colour, cannot be deleted from this
            ' form.
            If _selectedItem.ForeColor <> l_profileColor Then
                btnDelete.Enabled = True
            Else
                btnDelete.Enabled = False
            End If
            btnDetails.Enabled = True
            btnManualConnect.Enabled = True

        Else
            btnUp.Enabled = False
            btnDown.Enabled = False
            btnDelete.Enabled = False
            btnDetails.Enabled = False
            btnManualConnect.Enabled = False
        End If

    End Sub

#End Region

#End Region

#Region " Private functions "

    ''' <summary>
    ''' Runs "netsh wlan show interfaces" and takes, after each blank line, the next line's value as
    ''' an interface name, provided that line contains " : ".
    ''' </summary>
    Private Function GetWiFiInterfaces() As ArrayList
        Dim _interfacesNames As New ArrayList()
        Try
            l_process = GetProcess()
            l_process.StartInfo.Arguments = " wlan show interfaces"
            l_process.Start()
            Dim _infoLine As String
            Dim _details As IO.StreamReader = l_process.StandardOutput
            ' The first output line is read and discarded before the loop starts.
            _details.ReadLine()
            While _details.EndOfStream = False
                _infoLine = _details.ReadLine
                If _infoLine = "" Then
                    _infoLine = _details.ReadLine
                    If _infoLine <> "" Then
                        If _infoLine.Contains(" : ") Then
                            Dim _interfaceName As String = _infoLine.Split(CType(":", Char()))(1).Trim
                            _interfacesNames.Add(_interfaceName)
                        End If
                    End If
                End If
            End While
            ' The last collected entry is always dropped. If nothing was collected, RemoveAt(-1)
            ' throws, and the Catch returns the empty list, so the refresh shows no groups.
            _interfacesNames.RemoveAt(_interfacesNames.Count - 1)
            _details.Close()
            l_process.Close()
        Catch ex As Exception
            Exit Try
        End Try

        Return _interfacesNames
    End Function

    ''' <summary>
    ''' Finds the line whose value after the first colon equals the interface name, then reads fixed
    ''' line offsets. It returns the value found 16 lines later, but only when the 5th and the 16th
    ''' lines after the name line are both non-empty; otherwise it returns "".
    ''' </summary>
    Private Function GetPreOrderProfile(ByVal _interfaceName As String) As String
        Dim l_lineRead As String
        Try
            l_process = GetProcess()
            l_process.StartInfo.Arguments = " wlan show interfaces"
            l_process.Start()
            Dim _profileInfo As IO.StreamReader = l_process.StandardOutput
            While _profileInfo.EndOfStream = False
                l_lineRead = _profileInfo.ReadLine
                If l_lineRead <> "" Then
                    ' A non-empty line with no colon makes the index (1) throw. The Catch then
                    ' ends the search and the function returns "".
                    If l_lineRead.Split(CType(":", Char()))(1).Trim = _interfaceName Then
                        For index As Integer = 1 To 5
                            l_lineRead = _profileInfo.ReadLine
                        Next
                        If l_lineRead <> "" Then
                            For index As Integer = 1 To 11
                                l_lineRead = _profileInfo.ReadLine
                            Next
                            If l_lineRead <> "" Then
                                Return l_lineRead.Split(CType(":", Char()))(1).Trim
                            End If
                        Else
                            Return ""
                        End If
                    End If
                End If
            End While
            _profileInfo.Close()
            l_process.Close()
        Catch ex As Exception
            Exit Try
        End Try
        Return ""

    End Function

#Region " GetProfilesDetails "

    ''' <summary>
    ''' Fills the columns of every listed profile from "netsh wlan show profiles name=...
    ''' key=clear", using the dashed-line counter to tell which section each line belongs to. Every
    ''' profile costs two netsh runs: this one and the one in GetPreOrderProfile.
    ''' </summary>
    Private Sub GetProfilesDetails()

        Dim l_SSID, l_group As String
        Dim l_lineRead, _name, _mode, _auth, _key As String

        For Each _profileItem As ListViewItem In livWiFiProfilesManager.Items

            l_SSID = _profileItem.Tag.ToString
            l_group = _profileItem.Group.Header

            l_itemIndex = 0
            l_ssidFound = False
            l_authFound = False
            l_keyFound = False

            l_process = GetProcess()
            l_process.StartInfo.Arguments = " wlan show profiles name=""" & l_SSID & """ interface=""" & l_group _
                                            & """ key=clear"
            l_process.Start()

            Dim _profileInfo As IO.StreamReader = l_process.StandardOutput


            While _profileInfo.EndOfStream = False

                ' Exceptions are caught per line, so one malformed line only skips that line and
                ' reading continues.
                Try
                    l_lineRead = _profileInfo.ReadLine

                    If l_itemIndex = 1 AndAlso l_ssidFound = False Then
                        ' In the first section the line just read is discarded and the next one is
                        ' used. Three lines after that, a value replaces sub-item 1 and closes the
                        ' section.
                        l_lineRead = _profileInfo.ReadLine

                        If l_lineRead <> "" Then
                            If l_lineRead.Contains(" : ") Then
                                _name = l_lineRead.Split(CType(":", Char()))(1).Trim
                                _profileItem.SubItems(1).Text = _name
                            End If
                        End If

                        l_lineRead = _profileInfo.ReadLine
                        l_lineRead = _profileInfo.ReadLine
                        l_lineRead = _profileInfo.ReadLine
                        If l_lineRead <> "" Then
                            If l_lineRead.Contains(" : ") Then
                                _mode = l_lineRead.Split(CType(":", Char()))(1).Trim
                                _profileItem.SubItems(1).Text = _mode
                                l_ssidFound = True
                            End If
                        End If
                    ElseIf l_itemIndex = 2 AndAlso l_authFound = False Then
                        l_lineRead = _profileInfo.ReadLine
                        If l_lineRead <> "" Then
                            If l_lineRead.Contains(" : ") Then
                                _auth = l_lineRead.Split(CType(":", Char()))(1).Trim
                                ' Removes the first and last character of the value. For example,
                                ' the value "Home" with its surrounding quotes becomes Home. A
                                ' value shorter than two characters makes Remove throw, and the
                                ' per-line Catch then skips it.
                                _auth = _auth.Remove(0, 1)
                                _auth = _auth.Remove(_auth.Length - 1, 1)
                                _profileItem.Text = _auth
                                l_authFound = True
                            End If

                        End If

                    ElseIf l_itemIndex = 3 AndAlso l_keyFound = False Then

                        ' Unlike the earlier sections, the third section uses the current line
                        ' itself for sub-item 2, and the line three reads later for sub-item 3.
                        If l_lineRead <> "" Then
                            If l_lineRead.Contains(" : ") Then
                                _key = l_lineRead.Split(CType(":", Char()))(1).Trim
                                _profileItem.SubItems(2).Text = _key
                            End If
                        End If
                        l_lineRead = _profileInfo.ReadLine
                        l_lineRead = _profileInfo.ReadLine
                        l_lineRead = _profileInfo.ReadLine
                        If l_lineRead <> "" Then
                            If l_lineRead.Contains(" : ") Then
                                Dim _konekcja As String = l_lineRead.Split(CType(":", Char()))(1).Trim
                                _profileItem.SubItems(3).Text = _konekcja
                                l_keyFound = True
                            End If
                        End If
                    End If

                    ' Tests whichever line was read last, including one consumed inside a section
                    ' branch, so a separator read there still advances the section counter.
                    If l_lineRead <> "" Then
                        If l_lineRead.Contains("---") Then
                            l_itemIndex += 1
                        End If
                    End If

                Catch ex As Exception

                End Try

            End While
            _profileInfo.Close()
            l_process.Close()
            ' The profile whose name matches the interface's pending profile is labelled and
            ' coloured. That colour is what disables Delete for it in UpdateButtons.
            If l_SSID = GetPreOrderProfile(l_group) Then
                _profileItem.SubItems(4).Text = "Next to connect"
                _profileItem.ForeColor = l_profileColor
            End If

        Next

    End Sub

#End Region

    ''' <summary>
    ''' Returns a fresh, unstarted netsh process and also stores it in l_process. Shell execute must
    ''' be off to redirect standard output, and no console window is shown.
    ''' </summary>
    Private Function GetProcess() As Process

        l_process = New Process
        l_process.StartInfo.UseShellExecute = False
        l_process.StartInfo.RedirectStandardOutput = True
        l_process.StartInfo.CreateNoWindow = True
        l_process.StartInfo.FileName = l_netsh
        Return l_process

    End Function

#End Region
    
End Class
End Namespace
