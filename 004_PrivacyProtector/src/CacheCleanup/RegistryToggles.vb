' Exposes per-user registry settings as Boolean properties and offers a confirmed way to end
' running processes that match a stored name. Six flags hand their reads and writes to
' W7MPCL.MyClsBlnREG_DWORD, with key paths and value names fetched from StringTable by index.
' PrivacyGuardEnabled works on one key directly and treats the setting as on only when four DWORD
' values all equal 1. ConfirmAndTerminate shows a Yes/No dialog and calls TerminateProcessesByName
' only on Yes.
Namespace CacheCleanup
Module RegistryToggles
    ''' <summary>
    ''' RegistryFlagOne through RegistryFlagThree share the key string 27613 and differ only in
    ''' value name, so they read and write sibling values under one key.
    ''' </summary>
    Public Property RegistryFlagOne() As Boolean
        Get
            Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, StringTable.ReadString(27613), StringTable.ReadString(27732))
        End Get
        Set(ByVal value As Boolean)
            W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, StringTable.ReadString(27613), StringTable.ReadString(27732), value)
        End Set
    End Property
    Public Property RegistryFlagTwo() As Boolean
        Get
            Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, StringTable.ReadString(27613), StringTable.ReadString(27767))
        End Get
        Set(ByVal value As Boolean)
            W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, StringTable.ReadString(27613), StringTable.ReadString(27767), value)
        End Set
    End Property


    Public Property RegistryFlagThree() As Boolean
        Get
            Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, StringTable.ReadString(27613), StringTable.ReadString(27806))
        End Get
        Set(ByVal value As Boolean)
            W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, StringTable.ReadString(27613), StringTable.ReadString(27806), value)
        End Set
    End Property

    ''' <summary>
    ''' RegistryFlagFour and RegistryFlagFive pass an extra True ahead of the key path 27849, and
    ''' they use the overloads that take it.
    ''' </summary>
    Public Property RegistryFlagFour() As Boolean
        Get
            Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, True, StringTable.ReadString(27849), StringTable.ReadString(27968))
        End Get
        Set(ByVal value As Boolean)
            W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, True, StringTable.ReadString(27849), StringTable.ReadString(27968), value)
        End Set
    End Property
    Public Property RegistryFlagFive() As Boolean
        Get
            Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, True, StringTable.ReadString(27849), StringTable.ReadString(27999))
        End Get
        Set(ByVal value As Boolean)
            W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, True, StringTable.ReadString(27849), StringTable.ReadString(27999), value)
        End Set
    End Property

    Public Property RegistryFlagSix() As Boolean
        Get
            Return W7MPCL.MyClsBlnREG_DWORD.RegIsSeted(Microsoft.Win32.Registry.CurrentUser, StringTable.ReadString(28032), StringTable.ReadString(28121))
        End Get
        Set(ByVal value As Boolean)
            W7MPCL.MyClsBlnREG_DWORD.SetRegValue(Microsoft.Win32.Registry.CurrentUser, StringTable.ReadString(28032), StringTable.ReadString(28121), value)
        End Set
    End Property

    Public Property PrivacyGuardEnabled() As Boolean
        Get
            ' Any failure is swallowed and reported as False, including a missing key, where
            ' OpenSubKey returns Nothing and key.GetValue throws.
            Try
                Using key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(StringTable.ReadString(28176))
                ' GetValue falls back to 0 for an absent value, so a missing value counts as off.
                ' With values 1, 1, 0, 1 the third check fails and the getter returns False.
                If (key.GetValue(StringTable.ReadString(28261), 0) = 1) Then
                    If (key.GetValue(StringTable.ReadString(28292), 0) = 1) Then
                        If (key.GetValue(StringTable.ReadString(28329), 0) = 1) Then
                            If (key.GetValue(StringTable.ReadString(28360), 0) = 1) Then
                                Return True
                            End If
                        End If
                    End If

                End If
                End Using
            Catch ex As Exception
            End Try
            Return False
        End Get
        Set(ByVal value As Boolean)
            Dim key As Microsoft.Win32.RegistryKey
            Try
                ' The key is opened writable. If it is absent, key is Nothing and the first
                ' SetValue throws into the empty Catch, so nothing is written and no key is
                ' created.
                key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(StringTable.ReadString(28176), True)
                If value Then
                    ' If one SetValue throws partway, the values before it keep their new setting
                    ' and the rest are left unchanged.
                    key.SetValue(StringTable.ReadString(28261), 1)
                    key.SetValue(StringTable.ReadString(28292), 1)
                    key.SetValue(StringTable.ReadString(28329), 1)
                    key.SetValue(StringTable.ReadString(28360), 1)

                Else
                    key.SetValue(StringTable.ReadString(28261), 0)
                    key.SetValue(StringTable.ReadString(28292), 0)
                    key.SetValue(StringTable.ReadString(28329), 0)
                    key.SetValue(StringTable.ReadString(28360), 0)

                End If
            Catch ex As Exception
            Finally
                ' Closes the key whether or not a write failed. key stays Nothing when opening
                ' failed, so it is checked before Close.
                If key IsNot Nothing Then key.Close()
            End Try
        End Set
    End Property
    Public Sub ConfirmAndTerminate()
        Dim r As DialogResult = MessageBox.Show(StringTable.ReadString(28399), AppInfo.AppInfo.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If (r = DialogResult.Yes) Then
            TerminateProcessesByName()
        End If
    End Sub

    Public Sub TerminateProcessesByName()
        ' GetProcessesByName matches names without the .exe extension and returns an empty array
        ' when none match, so the loop then does nothing.
        For Each pUnder As Process In Process.GetProcessesByName(StringTable.ReadString(20525))
            Try
                ' A failure to kill one process, such as denied access or a process that has
                ' already exited, is ignored so the remaining matches are still tried.
                pUnder.Kill()
            Catch

            End Try
        Next
    End Sub
End Module
End Namespace
