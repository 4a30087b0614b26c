' Reads and writes registry values that control Windows Explorer folder views, thumbnails and
' shell behaviour, and exposes each one as a property of a class nested in a module. Most
' properties pass a hive, key path and value name to helper classes from W7MPCL, so that the
' getter and setter of one property always name the same location. The members that use the
' registry directly catch every exception, so a missing key or denied access reads as a fallback
' value and a failed write is silently dropped. The auto-arrange setter must clear the saved view
' state through ResetAllFolders before it writes per-class keys.
Imports Microsoft.Win32
Imports W7MPCL

Namespace Windows7Manager
Partial Module Moudle_Function
    ''' <summary>
    ''' Shared by every instance and call. It holds whichever key was last opened by the
    ''' DisableAutoArrange getter or the DisableClassIDAutoArrrange setter, and each of those closes
    ''' it on its own path.
    ''' </summary>
    Private ObjRK As RegistryKey

    Partial Public Class MyClsPersonalSet
        ''' <summary>
        ''' ResetAllFolders deletes the whole BagMRU tree, and BagMRU\0 with it, so this value is
        ''' absent after a reset until something writes it again.
        ''' </summary>
        Public Property GetSetFolderType() As String
            Get
                Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, "Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\BagMRU\0", "NodeSlot", String.Empty)
            End Get
            Set(ByVal value As String)
                MyClsREG_SZ.SetRegValue(Registry.CurrentUser, "Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\BagMRU\0", "NodeSlot", value)
            End Set
        End Property

        Public Property DisableAutoArrange() As Boolean
            Get
                Try
                    ' OpenSubKey returns Nothing for a missing key. The next line then throws a
                    ' NullReferenceException, which is caught, and the getter returns False.
                    ObjRK = Registry.CurrentUser.OpenSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\AllFolders\Shell\{5C4F28B5-F869-4E84-8E60-F11DB97C5CC7}")
                    ' DWORD values come back as Integer, so ToString yields decimal text. FFlags
                    ' 1124073473 with Mode 4 returns True; Mode 1 returns False. AndAlso reads
                    ' Mode only when FFlags matches, and a missing value throws on ToString and
                    ' also ends in False.
                    If ObjRK.GetValue("FFlags").ToString = "1124073473" AndAlso ObjRK.GetValue("Mode").ToString = "4" Then
                        Return True
                    End If
                Catch ex As Exception
                Finally
                    ' Finally runs after Return True as well, so the key is closed on every path.
                    If ObjRK IsNot Nothing Then ObjRK.Close()
                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                ' Must run first: it deletes the whole Bags tree, including Bags\AllFolders\Shell.
                ' Resetting after the writes below would erase them.
                ResetAllFolders()
                ' When value is False, the reset above has already removed these keys, so each
                ' delete finds nothing. Because of the False argument to DeleteSubKey, that is not
                ' an error.
                DisableClassIDAutoArrrange("{5C4F28B5-F869-4E84-8E60-F11DB97C5CC7}") = value
                DisableClassIDAutoArrrange("{47C45A74-DBA5-483A-9488-0D1E4E1DF856}") = value
                DisableClassIDAutoArrrange("{BBC91900-E807-4175-A106-43D5C0C9DDCC}") = value
                DisableClassIDAutoArrrange("{4BE4D48C-2CEB-411B-B82C-B02E4D2D694C}") = value
                DisableClassIDAutoArrrange("{3BE1D388-94D0-4B24-BA12-2C45B66B1B5D}") = value
                DisableClassIDAutoArrrange("{01C2D086-82D9-4B6D-9588-02EEF3BC0932}") = value
                DisableClassIDAutoArrrange("{3BE4D48C-2CEB-411B-B82C-B02E4D2D694C}") = value
                DisableClassIDAutoArrrange("{BBC91949-E807-4175-A106-43D5C0C9DDCC}") = value
                DisableClassIDAutoArrrange("{5F4DAF00-0D10-438E-80A6-EA8B37EA9CCE}") = value
                DisableClassIDAutoArrrange("{54FFAF43-DC01-4798-A49E-0C08BA87C6CA}") = value
                DisableClassIDAutoArrrange("{723D3884-4F52-415E-BE8F-78C87B80BDAB}") = value
            End Set
        End Property
        ''' <summary>
        ''' True creates or opens the class key and stores the two DWORDs that the
        ''' DisableAutoArrange getter checks. False removes the class key. Any registry error is
        ''' swallowed.
        ''' </summary>
        Private WriteOnly Property DisableClassIDAutoArrrange(ByVal ClassID As String) As Boolean
            Set(ByVal value As Boolean)
                Try
                    If value Then
                        ' CreateSubKey opens the key with write access when it exists and creates
                        ' it when it does not.
                        ObjRK = Registry.CurrentUser.CreateSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\AllFolders\Shell\" & ClassID)
                        ' This number must match the text that the DisableAutoArrange getter
                        ' compares against. It is below 2147483647, so it fits the Integer that a
                        ' DWord value is written from.
                        ObjRK.SetValue("FFlags", 1124073473, RegistryValueKind.DWord)
                        ObjRK.SetValue("Mode", 4, RegistryValueKind.DWord)
                        ObjRK.Close()
                    Else
                        ' A key that still has subkeys makes DeleteSubKey throw, and the Catch
                        ' below absorbs that.
                        Registry.CurrentUser.DeleteSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\AllFolders\Shell\" & ClassID, False)
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property
        ''' <summary>
        ''' Eight trees are each deleted in their own Try. DeleteSubKeyTree throws when a tree is
        ''' absent, and the separate blocks keep one missing tree from skipping the rest.
        ''' </summary>
        Public Sub ResetAllFolders()
            Try
                Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Explorer\LogicalViewMode")
            Catch ex As Exception
            End Try
            Try
                Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Explorer\Modules\GlobalSettings\Sizer")
            Catch ex As Exception
            End Try
            Try
                Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Explorer\Streams\Defaults")
            Catch ex As Exception
            End Try
            Try
                Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\MuiCache")
            Catch ex As Exception
            End Try
            Try
                Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags")
            Catch ex As Exception
            End Try
            Try
                ' Registry key names are case-insensitive, so this lower-case path names the same
                ' BagMRU key as the other paths.
                Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\local settings\software\microsoft\windows\Shell\BagMRU")
            Catch ex As Exception
            End Try
            Try
                ' Also clears the Wow6432Node copies of Bags and BagMRU, so the view state for
                ' 32-bit processes is reset as well.
                Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Wow6432Node\Local Settings\Software\Microsoft\Windows\Shell\Bags")
            Catch ex As Exception
            End Try
            Try
                Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Wow6432Node\Local Settings\Software\Microsoft\Windows\Shell\BagMRU")
            Catch ex As Exception
            End Try
        End Sub
        ''' <summary>
        ''' Returns "" when the class is not registered under HKLM (OpenSubKey gives Nothing and the
        ''' NullReferenceException is caught) or when it has no LocalizedString value. Returning
        ''' inside Using still disposes the key.
        ''' </summary>
        Public Function GetFolderTypeName(ByVal ClassID As String) As String
            Try
                Using ClassKey As RegistryKey = Registry.LocalMachine.OpenSubKey("Software\Classes\CLSID\" & ClassID)
                    Return ClassKey.GetValue("LocalizedString", "").ToString
                End Using
            Catch ex As Exception
            End Try
            Return ""
        End Function

        ''' <summary>
        ''' A Boolean flag delegated to MyClsBlnREG_DWORD. Getter and setter pass the identical
        ''' hive, key and value name.
        ''' </summary>
        Public Property DisableThumbnails As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "DisableThumbnails")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "DisableThumbnails", value)
            End Set
        End Property
        ''' <summary>
        ''' Stored under the per-user Policies key rather than the Explorer key that
        ''' DisableThumbnails uses.
        ''' </summary>
        Public Property DisableImageThumbnails As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "DisableThumbnailsOnNTFSVolumes")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "DisableThumbnailsOnNTFSVolumes", value)
            End Set
        End Property

        ''' <summary>
        ''' Uses Registry.ClassesRoot rather than CurrentUser. The -2 is passed to both the getter
        ''' and the setter and must stay the same on both sides.
        ''' </summary>
        Public Property ThumbnailBorder As Integer
            Get
                Return MyClsREG_DWORD.GetRegValue(Registry.ClassesRoot, "Local Settings\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell", "ThumbnailBorder", -2)
            End Get
            Set(ByVal value As Integer)
                MyClsREG_DWORD.SetRegValue(Registry.ClassesRoot, "Local Settings\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell", "ThumbnailBorder", value, -2)
            End Set
        End Property
        Public Property DisableThumbnailsOnNetworkFolders As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "DisableThumbnailsOnNetworkFolders")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "DisableThumbnailsOnNetworkFolders", value)
            End Set
        End Property
        Public Property NoThumbnailCache As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoThumbnailCache")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoThumbnailCache", value)
            End Set
        End Property
        ''' <summary>
        ''' Passes an extra True argument in both getter and setter, which selects the same helper
        ''' overload for reads and writes.
        ''' </summary>
        Public Property ShowDrivesWithNoMedia As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "ShowDrivesWithNoMedia")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "ShowDrivesWithNoMedia", value)
            End Set
        End Property
        ''' <summary>
        ''' A string flag compared with and written as the text "yes", delegated to MyClsBlnREG_SZ.
        ''' </summary>
        Public Property AppendCompletion As Boolean
            Get
                Return MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\AutoComplete", "AutoAppend", "yes")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer\AutoComplete", "AutoAppend", "yes", value)
            End Set
        End Property
        Public Property PersistBrowsers As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "PersistBrowsers")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "PersistBrowsers", value)
            End Set
        End Property
        Public Property SeparateProcess As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "SeparateProcess")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "SeparateProcess", value)
            End Set
        End Property
        Public Property AlwaysShowClassicMenu As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "ClassicShell")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "ClassicShell", value)
            End Set
        End Property
        Public Property AutoCheckSelect As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "AutoCheckSelect")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Microsoft\Windows\CurrentVersion\Explorer", "AutoCheckSelect", value)
            End Set
        End Property

        ''' <summary>
        ''' The getter returns False, meaning the sound is not disabled, when the key's default
        ''' value is "." or empty. Any other text reads as True.
        ''' </summary>
        Public Property DisableExplorerNavigationSound As Boolean
            Get
                ' The empty value name "" addresses the key's default (unnamed) value.
                If MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "AppEvents\Schemes\Apps\Explorer\Navigating\.Current", "", ".") OrElse MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, "AppEvents\Schemes\Apps\Explorer\Navigating\.Current", "", "") Then
                    Return False
                End If
                Return True
            End Get
            Set(ByVal value As Boolean)
                ' Not value inverts the request, so asking for False (sound on) passes True
                ' together with ".", the same text the getter reads as not disabled.
                MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, "AppEvents\Schemes\Apps\Explorer\Navigating\.Current", "", ".", Not value)
            End Set
        End Property

        ''' <summary>
        ''' Returns three kinds of result: the stored number, -1 when the key exists but has no
        ''' ShowDriveLettersFirst value (the GetValue fallback), and 0 when opening or reading
        ''' fails.
        ''' </summary>
        Public Property ShowDriveLettersFirst As Integer
            Get
                Try
                    Return CInt(Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control").GetValue("ShowDriveLettersFirst", -1))
                Catch ex As Exception
                End Try
                Return 0
            End Get
            Set(ByVal value As Integer)
                Try
                    ' Writes to HKLM\SYSTEM, so a caller without enough rights gets an exception
                    ' that is swallowed, and the setting stays unchanged.
                    Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control").SetValue("ShowDriveLettersFirst", value, RegistryValueKind.DWord)
                Catch ex As Exception
                End Try
            End Set
        End Property

        ''' <summary>
        ''' Targets the HideFileExt value with the extra True argument on both sides. How the helper
        ''' maps that value to this property's meaning depends on the MyClsBlnREG_DWORD overload.
        ''' </summary>
        Public Property ShowFileExt As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "HideFileExt")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "HideFileExt", value)
            End Set
        End Property
        Public Property NoStrCmpLogical As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoStrCmpLogical")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoStrCmpLogical", value)
            End Set
        End Property
        ''' <summary>
        ''' Maps to the NoShareStatus value under the StatusBar policies key.
        ''' </summary>
        Public Property StatusBarOther As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\StatusBar", "NoShareStatus")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\StatusBar", "NoShareStatus", value)
            End Set
        End Property

        ''' <summary>
        ''' Uses the same extra True argument pattern as ShowFileExt, applied to the ShowCompColor
        ''' value.
        ''' </summary>
        Public Property DisableShowCompColor As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "ShowCompColor")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer", "ShowCompColor", value)
            End Set
        End Property
        Public Property NoInternetOpenWith As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoInternetOpenWith")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoInternetOpenWith", value)
            End Set
        End Property

        Public Property MultipleInvokePromptMinimum As Boolean
            Get
                Try
                    ' Only a stored value whose text is exactly "16" counts as set. A missing value
                    ' falls back to "15" and reads as False.
                    If Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer").GetValue("MultipleInvokePromptMinimum", "15").ToString = "16" Then
                        Return True
                    End If
                Catch ex As Exception
                End Try
                Return False
            End Get
            Set(ByVal value As Boolean)
                Try
                    If value Then
                        ' The Integer 16 reads back as the text "16", which is exactly what the
                        ' getter tests for.
                        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer").SetValue("MultipleInvokePromptMinimum", 16, RegistryValueKind.DWord)
                    Else
                        ' OpenSubKey with True opens for writing. A missing Explorer key yields
                        ' Nothing, and the resulting NullReferenceException is caught. The False
                        ' argument tolerates a value that is already absent.
                        Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer", True).DeleteValue("MultipleInvokePromptMinimum", False)
                    End If
                Catch ex As Exception
                End Try
            End Set
        End Property
        Public Property ExtractedZIPNotShowFiles As Boolean
            Get
                ' Uses the Advanced subkey with the extra True argument, kept identical in getter
                ' and setter.
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtractedZIPNotShowFiles")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "ExtractedZIPNotShowFiles", value)
            End Set
        End Property
        ''' <summary>
        ''' The last of the per-user Policies flags and, like the others, is handled entirely by
        ''' MyClsBlnREG_DWORD.
        ''' </summary>
        Public Property NoFolderOptions As Boolean
            Get
                Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoFolderOptions")
            End Get
            Set(ByVal value As Boolean)
                MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, "Software\Policies\Microsoft\Windows\Explorer", "NoFolderOptions", value)
            End Set
        End Property
    End Class
End Module
End Namespace
