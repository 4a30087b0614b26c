' Exposes the current user's desktop, Start menu, taskbar, window-management and search settings,
' plus a few machine-wide ones, as properties of MyClsPersonalSet. Each getter reads a registry
' value and each setter writes one, with key paths taken from A.l calls. Most properties hand the
' work to the MyClsBlnREG_DWORD, MyClsBlnREG_SZ and MyClsREG_DWORD helpers. SearchExtensions,
' NoIsShortcut and Link open keys themselves, closing the ObjRK field in Finally or relying on
' Using blocks. Errors are swallowed, so getters fall back to a default and setters silently do
' nothing; ExtendedUIHoverTime and DisableTaskbarThumbnailPreview share one stored value.
Imports Microsoft.Win32
Imports System.Security.Principal
Imports W7MPCL

Namespace Windows7Manager
Partial Module Moudle_Function
    Partial Public Class MyClsPersonalSet
        ''' <summary>
        ''' Pairs two string values under one current-user key: element 0 is SearchFileNameExtension
        ''' and element 1 is SearchContentExtension; callers must keep that order in both
        ''' directions.
        ''' </summary>
        Public Property SearchExtensions() As String()
            Get
                ' The array always has two slots. If the key is missing, OpenSubKey returns
                ' Nothing, GetValue throws, the exception is swallowed, and both slots stay
                ' Nothing rather than empty strings.
                Dim vStrArray(1) As String
                Try
                    ObjRK = Registry.CurrentUser.OpenSubKey(A.l("CSearch"))
                    ' The "" fallback only covers a missing value inside an existing key; it makes
                    ' an absent value read as an empty string.
                    vStrArray(0) = ObjRK.GetValue(A.l("SearchFileNameExtension"), "").ToString
                    vStrArray(1) = ObjRK.GetValue(A.l("SearchContentExtension"), "").ToString
                Catch ex As Exception

                Finally
                    ' Closing in Finally releases the handle whether the reads succeed or throw.
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
                Return vStrArray
            End Get
            Set(ByVal value As String())
                ' CreateSubKey makes the key if it is absent. A value array with fewer than two
                ' elements, or a Nothing element, raises an exception that is swallowed, possibly
                ' after the first value has already been written.
                Try
                    ObjRK = Registry.CurrentUser.CreateSubKey(A.l("CSearch"))
                    ObjRK.SetValue(A.l("SearchFileNameExtension"), value(0))
                    ObjRK.SetValue(A.l("SearchContentExtension"), value(1))
                Catch ex As Exception

                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
            End Set
        End Property
        ''' <summary>
        ''' Some properties pass an extra True to the helper and others don't; keep that argument
        ''' unchanged when moving or copying a property, because it selects a different helper
        ''' overload.
        ''' </summary>
        Public Property DisableStart_SortByName() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, A.l("SStartMenu"), "SortAllProgramsByName"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, A.l("SStartMenu"), "SortAllProgramsByName", value)
            End Set
        End Property
        Public Property Start_AutoCascade() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, A.l("SStartMenu"), "Start_AutoCascade"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, A.l("SStartMenu"), "Start_AutoCascade", value)
            End Set
        End Property
        Public Property NoSearchEverywhereLinkInStartMenu() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("Policies"), "NoSearchEverywhereLinkInStartMenu"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("Policies"), "NoSearchEverywhereLinkInStartMenu", value)
            End Set
        End Property
        Public Property PaintDesktopVersion() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("LADVanced"), "PaintDesktopVersion"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("LADVanced"), "PaintDesktopVersion", value)
            End Set
        End Property
        ''' <summary>
        ''' Reports True only when SupportPath under the machine key equals the application folder
        ''' joined with the A.l("SysH") suffix, compared case-insensitively through ToLower.
        ''' </summary>
        Public Property NoIsShortcut() As Boolean
            Get
                Try
                    ' A missing key yields Nothing, the GetValue call throws, and the Catch leads
                    ' to the final False.
                    Using vObjRK As RegistryKey = Registry.LocalMachine.OpenSubKey(A.l("System"))
                        If vObjRK.GetValue(A.l("SupportPath"), "").ToString.ToLower = (Application.StartupPath & A.l("SysH")).ToLower Then
                            Return True
                        Else
                            Return False
                        End If
                    End Using
                Catch ex As Exception

                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' This write runs for both True and False, always storing an empty IsShortcut
                ' string value under the classes-root key before SupportPath is handled.
                Try
                    ' Writes under ClassesRoot and LocalMachine normally need elevated rights;
                    ' without them the exceptions are swallowed and the setting stays unchanged.
                    Using vObjRK As RegistryKey = Registry.ClassesRoot.CreateSubKey(A.l("lnk"))
                        vObjRK.SetValue(A.l("IsShortcut"), "")
                    End Using
                Catch

                End Try
                If value Then
                    Try
                        Using vObjRK As RegistryKey = Registry.LocalMachine.CreateSubKey(A.l("System"))
                            vObjRK.SetValue(A.l("SupportPath"), Application.StartupPath & A.l("SysH"))
                        End Using
                    Catch ex As Exception

                    End Try
                Else
                    Try
                        ' DeleteValue with False does not throw when SupportPath is already
                        ' absent. A missing key makes vObjRK Nothing, and the resulting exception
                        ' is caught.
                        Using vObjRK As RegistryKey = Registry.LocalMachine.OpenSubKey(A.l("System"), True)
                            vObjRK.DeleteValue(A.l("SupportPath"), False)
                        End Using
                    Catch ex As Exception

                    End Try
                End If
            End Set
        End Property
        ''' <summary>
        ''' Reads True only when every byte of the binary Link value is zero; an empty byte array
        ''' also reads True because the loop never runs.
        ''' </summary>
        Public Property Link() As Boolean
            Get
                Try
                    ObjRK = Registry.CurrentUser.OpenSubKey(A.l("II"))
                    ' A missing value returns Nothing, and a non-binary value fails the
                    ' conversion; either way the Catch returns False.
                    Dim vArrBytData() As Byte = ObjRK.GetValue(A.l("Link"))
                    Dim vBytData As Byte
                    For Each vBytData In vArrBytData
                        If vBytData <> &H0 Then Return False
                    Next
                    Return True
                Catch
                    Return False
                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try

            End Get
            Set(ByVal value As Boolean)
                Try
                    ' OpenSubKey with write access does not create the key, so if it is absent
                    ' ObjRK is Nothing and nothing is written.
                    ObjRK = Registry.CurrentUser.OpenSubKey(A.l("II"), True)
                    If value Then
                        ' Four zero bytes are exactly what the getter reports as True.
                        Dim vArrBytData() As Byte = {&H0, &H0, &H0, &H0}
                        ObjRK.SetValue(A.l("Link"), vArrBytData)
                    Else
                        ' The first byte is non-zero, so after this write the getter returns
                        ' False.
                        Dim vArrBytData() As Byte = {&H1E, &H0, &H0, &H0}
                        ObjRK.SetValue(A.l("Link"), vArrBytData)
                    End If
                Catch
                Finally
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
            End Set
        End Property
        Public Property AltTabSettings() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("II"), "AltTabSettings"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("II"), "AltTabSettings", value)
            End Set
        End Property
        Public Property NoDesktop() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("CPolicies"), "NoDesktop"))

            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("CPolicies"), "NoDesktop", value)
            End Set
        End Property
        Public Property WindowArrangementActive() As Boolean
            Get
                ' Uses the string-value helper with "1" passed to both the read and the write,
                ' unlike the DWORD helpers used elsewhere; the two window-arrangement properties
                ' share the same key.
                Return (MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, A.l("DMSWowM"), "WindowArrangementActive", "1"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, A.l("DMSWowM"), "WindowArrangementActive", "1", value)
            End Set
        End Property
        Public Property DisableDragFromMaximize() As Boolean
            Get
                Return (MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, A.l("DMSWowM"), "DisableDragFromMaximize", "1"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, A.l("DMSWowM"), "DisableDragFromMaximize", "1", value)
            End Set
        End Property
        Public Property NoWindowMinimizingShortcuts() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("Policies"), "NoWindowMinimizingShortcuts"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("Policies"), "NoWindowMinimizingShortcuts", value)
            End Set
        End Property
        Public Property MaterialGlass() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, A.l("ISDWM"), "MaterialGlass"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, A.l("ISDWM"), "MaterialGlass", value)
            End Set
        End Property
        Public Property DisallowFlip3D() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("Windows3D"), "DisallowFlip3D"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("Windows3D"), "DisallowFlip3D", value)
            End Set
        End Property
        Public Property HideDesktopIcons() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("SStartMenu"), "HideIcons"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "HideIcons", value)
            End Set
        End Property
        Public Property NoTaskGrouping() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("CPolicies"), "NoTaskGrouping"))

            End Get
            Set(ByVal value As Boolean)
                ' Writes the policy to both the current-user and local-machine hives, but the
                ' getter reads only the current-user one. A machine-wide value left from an
                ' earlier write therefore does not show in the getter, and the machine write can
                ' fail silently without rights.
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("CPolicies"), "NoTaskGrouping", value)
                MyClsBlnREG_DWORD.SetRegValue(Registry.LocalMachine, A.l("CPolicies"), "NoTaskGrouping", value)
            End Set
        End Property
        Public Property TaskbarGlomLevel() As Integer
            Get
                ' -2 is the fallback returned when the value is missing; the setter passes the
                ' same -2 as the helper's last argument.
                Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "TaskbarGlomLevel", -2)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "TaskbarGlomLevel", value, -2)
            End Set
        End Property
        Public Property TaskbarSmallIcons() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("SStartMenu"), "TaskbarSmallIcons"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "TaskbarSmallIcons", value)
            End Set
        End Property
        Public Property TaskbarLockAll() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("CPolicies"), "TaskbarLockAll"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("CPolicies"), "TaskbarLockAll", value)
            End Set
        End Property
        Public Property LockTaskbar() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, A.l("SStartMenu"), "TaskbarSizeMove"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, A.l("SStartMenu"), "TaskbarSizeMove", value)
            End Set
        End Property
        Public Property DisableLockTaskbarCM() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("CPolicies"), "NoLockTaskbar"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("CPolicies"), "NoLockTaskbar", value)
            End Set
        End Property
        Public Property NoToolbarsOnTaskbar() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("CPolicies"), "NoToolbarsOnTaskbar"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("CPolicies"), "NoToolbarsOnTaskbar", value)
            End Set
        End Property
        Public Property TaskbarNoRedock() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("CPolicies"), "TaskbarNoRedock"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("CPolicies"), "TaskbarNoRedock", value)
            End Set
        End Property
        Public Property TaskbarNoResize() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("CPolicies"), "TaskbarNoResize"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("CPolicies"), "TaskbarNoResize", value)
            End Set
        End Property
        Public Property NoTrayContextMenu() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("CPolicies"), "NoTrayContextMenu"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("CPolicies"), "NoTrayContextMenu", value)
            End Set
        End Property
        Public Property Start_JumpListItems() As Integer
            Get
                ' The getter falls back to 10 when the value is absent, while the setter passes -2
                ' as the helper's last argument. The two numbers differ, so do not assume they are
                ' interchangeable.
                Return MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "Start_JumpListItems", 10)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "Start_JumpListItems", value, -2)
            End Set
        End Property
        Public Property TaskbarNoPinnedList() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("Policies"), "NoPinningToTaskbar"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("Policies"), "NoPinningToTaskbar", value)
            End Set
        End Property
        Public Property LastActiveClick() As Boolean
            Get
                Return (MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, A.l("SStartMenu"), "LastActiveClick"))
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "LastActiveClick", value)
            End Set
        End Property
        ''' <summary>
        ''' Shares ExtendedUIHoverTime with the ExtendedUIHoverTime property and treats only the
        ''' exact value 1000000 as disabled.
        ''' </summary>
        Public Property DisableTaskbarThumbnailPreview() As Boolean
            Get
                ' With the -2 fallback, a missing value reads as False, as does any stored time
                ' other than 1000000.
                If MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "ExtendedUIHoverTime", -2) = 1000000 Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal value As Boolean)
                If value Then
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "ExtendedUIHoverTime", 1000000, -2)
                Else
                    ' Clearing writes 400, which also matches the default that ExtendedUIHoverTime
                    ' reports for a missing value. For example, setting False makes
                    ' ExtendedUIHoverTime read 400.
                    MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "ExtendedUIHoverTime", 400, -2)
                End If
            End Set
        End Property
        ''' <summary>
        ''' Returns the stored hover time, capped for display, and writes it back uncapped.
        ''' </summary>
        Public Property ExtendedUIHoverTime() As Integer
            Get
                Dim vIntTime As Integer = MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "ExtendedUIHoverTime", 400)
                ' Values above 10000 are reported as 10000, so when previews are disabled (1000000
                ' stored) this reads 10000. Writing that 10000 back replaces 1000000 and makes
                ' DisableTaskbarThumbnailPreview read False. Negative stored values pass through
                ' unchanged.
                If vIntTime > 10000 Then
                    Return 10000
                Else
                    Return vIntTime
                End If
            End Get
            Set(ByVal value As Integer)
                ' No range check here: the value is written as given, with 400 passed as the
                ' helper's last argument.
                MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, A.l("SStartMenu"), "ExtendedUIHoverTime", value, 400)
            End Set
        End Property
    End Class
End Module
End Namespace
