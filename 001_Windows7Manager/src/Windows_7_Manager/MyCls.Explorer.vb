' Exposes Windows Explorer settings as properties of MyClsPersonalSet, each reading and writing
' registry values under the current user, local machine or classes root hives. Simple on/off and
' number settings go through the W7MPCL helpers MyClsBlnREG_DWORD, MyClsBlnREG_SZ, MyClsREG_DWORD
' and MyClsREG_SZ. The navigation-pane and folder-view settings use the registry directly inside
' Try blocks that swallow exceptions, so a failed read yields the property type's default and a
' failed write changes nothing and reports nothing. The navigation-pane getters pass the raw DWORD
' through FixGetValueMoreThanINT so it can be compared with the unsigned form of the constant the
' matching setter writes. The ObjRK field, declared outside this file, is shared between
' ShellNoRoam and DisableAutoArrange.
Imports System.ServiceProcess
Imports System.Security.Cryptography
Imports System.Management
Imports Microsoft.Win32
Imports W7MPCL
Namespace Windows_7_Manager
Partial Module MyCls
	Partial Public Class MyClsPersonalSet
		''' <summary>
		''' Compares two arrays element by element with a late-bound &lt;&gt;. A Nothing on either
		''' side or a length mismatch gives False, and two empty arrays give True.
		''' </summary>
		Private Function DetectArrayEquals(ByVal Array1 As System.Array, ByVal Array2 As System.Array) As Boolean
			If Array1 Is Nothing OrElse Array2 Is Nothing Then Return False
			If Array1.Length <> Array2.Length Then Return False
			For i As Integer = 0 To Array1.Length - 1
				If Array1.GetValue(i) <> Array2.GetValue(i) Then Return False
			Next
			Return True
		End Function
		''' <summary>
		''' Turns a DWORD that was read back as a signed Integer into its unsigned value as a Long.
		''' The 4294967295 literal is a Long, so the sum cannot overflow. Example: the setter's
		''' &amp;HA9400100 comes back as -1455423232, and 4294967295 + (-1455423232) + 1 =
		''' 2839544064. Non-negative values pass through unchanged.
		''' </summary>
		Private Function FixGetValueMoreThanINT(ByVal ReturnValue As Integer) As Long
			If ReturnValue < 0 Then
				Return 4294967295 + ReturnValue + 1
			Else
				Return ReturnValue
			End If
		End Function
		'//左边栏
		'*****收藏夹****************************************************************************************************************
		Public Property NavPaneRemoveFavorites() As Boolean
			'获取
			Get
				' Any failure is swallowed, including a missing key that leaves Key as Nothing.
				' The getter then falls off the end and returns False, the Boolean default.
				Try
					Dim Key As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID\{323CA680-C24D-4099-B94D-446DD2D7249E}\ShellFolder")
					Dim Value As Integer = Key.GetValue("Attributes", 0)
					Key.Close()
					' 2839544064 is the unsigned form of &HA9400100, the value the setter's True
					' branch writes. Only that exact value reads as True; the False branch value
					' and any other value read as False.
					If FixGetValueMoreThanINT(Value) = 2839544064 Then
						Return True
					Else
						Return False
					End If
				Catch ex As Exception
				End Try
			End Get
			'设置
			Set(ByVal Value As Boolean)
				Try
					If Value Then
						' Only the True branch calls ChangeRegistrKeyPermission on the key before
						' opening it writable; the False branch opens it writable directly. An
						' exception in either branch is swallowed.
						RegistryPermission.ChangeRegistrKeyPermission(Registry.ClassesRoot, "CLSID\{323CA680-C24D-4099-B94D-446DD2D7249E}\ShellFolder", False)
						Registry.ClassesRoot.OpenSubKey("CLSID\{323CA680-C24D-4099-B94D-446DD2D7249E}\ShellFolder", True).SetValue("Attributes", CType(&HA9400100, Int32), RegistryValueKind.DWord)
					Else
						Registry.ClassesRoot.OpenSubKey("CLSID\{323CA680-C24D-4099-B94D-446DD2D7249E}\ShellFolder", True).SetValue("Attributes", CType(&HA0900100, Int32), RegistryValueKind.DWord)
					End If
				Catch ex As Exception
				End Try
			End Set
		End Property
		'*****库********************************************************************************************************************
		Public Property NavPaneRemoveLibraries() As Boolean
			'获取
			Get
				Try
					Dim Value As Integer = Registry.ClassesRoot.OpenSubKey("CLSID\{031E4825-7B94-4dc3-B131-E946B44C8DD5}\ShellFolder").GetValue("Attributes", 0)
					' 2962227469 equals &HB090010D, the setter's True value read back unsigned.
					' The False value &HB080010D differs from it and reads as False.
					If FixGetValueMoreThanINT(Value) = 2962227469 Then
						Return True
					Else
						Return False
					End If
				Catch ex As Exception
				End Try
			End Get
			'设置
			Set(ByVal Value As Boolean)
				Try
					If Value Then
						RegistryPermission.ChangeRegistrKeyPermission(Registry.ClassesRoot, "CLSID\{031E4825-7B94-4dc3-B131-E946B44C8DD5}\ShellFolder", False)
						Registry.ClassesRoot.OpenSubKey("CLSID\{031E4825-7B94-4dc3-B131-E946B44C8DD5}\ShellFolder", True).SetValue("Attributes", CType(&HB090010D, Int32), RegistryValueKind.DWord)
					Else
						Registry.ClassesRoot.OpenSubKey("CLSID\{031E4825-7B94-4dc3-B131-E946B44C8DD5}\ShellFolder", True).SetValue("Attributes", CType(&HB080010D, Int32), RegistryValueKind.DWord)
					End If
				Catch ex As Exception
				End Try
			End Set
		End Property
		'*****家庭组****************************************************************************************************************
		Public Property NavPaneRemoveHomeGroup() As Boolean
			'获取
			Get
				Try
					Dim Value As Integer = Registry.ClassesRoot.OpenSubKey("CLSID\{B4FB3F98-C1EA-428d-A78A-D1F5659CBA93}\ShellFolder").GetValue("Attributes", 0)
					' 2962489612 equals &HB094010C, the True value written below.
					' NavPaneRemoveComputer uses the same number and the same DWORD.
					If FixGetValueMoreThanINT(Value) = 2962489612 Then
						Return True
					Else
						Return False
					End If
				Catch ex As Exception
				End Try
			End Get
			'设置
			Set(ByVal Value As Boolean)
				Try
					If Value Then
						RegistryPermission.ChangeRegistrKeyPermission(Registry.ClassesRoot, "CLSID\{B4FB3F98-C1EA-428d-A78A-D1F5659CBA93}\ShellFolder", False)
						Registry.ClassesRoot.OpenSubKey("CLSID\{B4FB3F98-C1EA-428d-A78A-D1F5659CBA93}\ShellFolder", True).SetValue("Attributes", CType(&HB094010C, Int32), RegistryValueKind.DWord)
					Else
						Registry.ClassesRoot.OpenSubKey("CLSID\{B4FB3F98-C1EA-428d-A78A-D1F5659CBA93}\ShellFolder", True).SetValue("Attributes", CType(&HB084010C, Int32), RegistryValueKind.DWord)
					End If
				Catch ex As Exception
				End Try
			End Set
		End Property
		'*****计算机****************************************************************************************************************
		Public Property NavPaneRemoveComputer() As Boolean
			'获取
			Get
				Try
					Dim Value As Integer = Registry.ClassesRoot.OpenSubKey("CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}\ShellFolder").GetValue("Attributes", 0)
					' Compares against the same 2962489612 as the home group entry, matching the
					' &HB094010C written below.
					If FixGetValueMoreThanINT(Value) = 2962489612 Then
						Return True
					Else
						Return False
					End If
				Catch ex As Exception
				End Try
			End Get
			'设置
			Set(ByVal Value As Boolean)
				Try
					If Value Then
						RegistryPermission.ChangeRegistrKeyPermission(Registry.ClassesRoot, "CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}\ShellFolder", False)
						Registry.ClassesRoot.OpenSubKey("CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}\ShellFolder", True).SetValue("Attributes", CType(&HB094010C, Int32), RegistryValueKind.DWord)
					Else
						' Turning this off deletes Attributes instead of writing a second value.
						' The False argument keeps DeleteValue quiet when the value is already
						' absent, and the getter then reads the default 0 and returns False.
						Registry.ClassesRoot.OpenSubKey("CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}\ShellFolder", True).DeleteValue("Attributes", False)
					End If
				Catch ex As Exception
				End Try
			End Set
		End Property
		'*****网络******************************************************************************************************************
		Public Property NavPaneRemoveNetwork() As Boolean
			'获取
			Get
				Try
					Dim Value As Integer = Registry.ClassesRoot.OpenSubKey("CLSID\{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}\ShellFolder").GetValue("Attributes", 0)
					' 2962489444 is &HB0940064 read back unsigned. The False value &HB0040064
					' reads as False.
					If FixGetValueMoreThanINT(Value) = 2962489444 Then
						Return True
					Else
						Return False
					End If
				Catch ex As Exception
				End Try
			End Get
			'设置
			Set(ByVal Value As Boolean)
				Try
					If Value Then
						RegistryPermission.ChangeRegistrKeyPermission(Registry.ClassesRoot, "CLSID\{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}\ShellFolder", False)
						Registry.ClassesRoot.OpenSubKey("CLSID\{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}\ShellFolder", True).SetValue("Attributes", CType(&HB0940064, Int32), RegistryValueKind.DWord)
					Else
						Registry.ClassesRoot.OpenSubKey("CLSID\{F02C1A0D-BE21-4350-88B0-7367FC96EF3C}\ShellFolder", True).SetValue("Attributes", CType(&HB0040064, Int32), RegistryValueKind.DWord)
					End If
				Catch ex As Exception
				End Try
			End Set
		End Property
		
		'*****展开到当前所在文件夹**************************************************************************************************
		Public Property NavPaneExpandToCurrentFolder() As Boolean
			Get
				' Plain DWORD toggle delegated to MyClsBlnREG_DWORD. The getter and setter name
				' the same key and value, and the next property follows the same pattern.
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
								  "NavPaneExpandToCurrentFolder")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
							"NavPaneExpandToCurrentFolder", value)
			End Set
		End Property
		'*****显示所有文件夹********************************************************************************************************
		Public Property NavPaneShowAllFolders() As Boolean
			Get
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
								  "NavPaneShowAllFolders")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
							"NavPaneShowAllFolders", value)
			End Set
		End Property
		'//最大存储记录
		Public Property ShellNoRoam() As Boolean
			Get
				Try
					' ObjRK is a shared field, so any key still held in it is closed before it is
					' reassigned.
					If ObjRK IsNot Nothing Then ObjRK.Close()
					ObjRK = Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\ShellNoRoam")
					' Only 1000 counts as set. A missing value comes back as Nothing, which the
					' late-bound comparison treats as 0, giving False. A missing key throws, and
					' the swallowed exception also gives False.
					If ObjRK.GetValue("BagMRU Size") = 1000 Then
						Return True
					Else
						Return False
					End If
				Catch ex As Exception
				End Try
			End Get
			Set(ByVal Value As Boolean)
				If Value Then
					Try
						' Writes the size under both ShellNoRoam and Shell, although the getter
						' checks only ShellNoRoam. CreateSubKey makes each key if needed.
						Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\ShellNoRoam").SetValue("BagMRU Size", 1000)
						Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\Shell").SetValue("BagMRU Size", 1000)
					Catch ex As Exception
					End Try
				Else
					Try
						' Each DeleteValue ignores an absent value. If the ShellNoRoam key itself
						' is missing, OpenSubKey returns Nothing and the call throws, so the Shell
						' deletion on the next line is skipped.
						Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\ShellNoRoam", True).DeleteValue("BagMRU Size", False)
						Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\Shell", True).DeleteValue("BagMRU Size", False)
					Catch
					End Try
				End If
			End Set
		End Property
		'*****重置所有文件夹*******************************************************************************************************
		''' <summary>
		'''  获取或设置文件类型 FolderType 为全部文件夹的值
		''' </summary>
		Public Property GetSetFolderType() As String
			Get
				' Reads and writes FolderType on the AllFolders\Shell bag. DisableAutoArrange
				' creates its per-ClassID subkeys under this same key, and ResetAllFolders removes
				' it as part of the Bags tree.
				Return MyClsREG_SZ.GetRegValue( _
					Registry.CurrentUser, _
					"Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\AllFolders\Shell", _
					"FolderType", _
					"")
			End Get
			Set(ByVal Value As String)
				MyClsREG_SZ.SetRegValue( _
					Registry.CurrentUser, _
					"Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\AllFolders\Shell", _
					"FolderType", _
					value)
			End Set
		End Property

		''' <summary>
		''' Default indexed property in which ClassID picks a subkey under AllFolders\Shell. Reading
		''' gives True only when FFLAGS is 1124073473 and Mode is 4, exactly the pair the setter
		''' writes. A missing subkey throws inside the Try and yields False.
		''' </summary>
		Default Public Property DisableAutoArrange(ByVal ClassID As String) As Boolean
			Get
				Try
					ObjRK = Registry.CurrentUser.OpenSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\AllFolders\Shell\" + ClassID)
					If ObjRK.GetValue("FFLAGS") = 1124073473 AndAlso ObjRK.GetValue("Mode") = 4 Then
						Return True
					End If
				Catch ex As Exception
				End Try
				Return False
			End Get
			Set(ByVal Value As Boolean)
				Try
					If Value Then
						' The writable key is kept in the shared ObjRK field, which ShellNoRoam
						' closes before reusing it.
						ObjRK = Registry.CurrentUser.CreateSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\AllFolders\Shell\" + ClassID)
						ObjRK.SetValue("FFLAGS", 1124073473, RegistryValueKind.DWord)
						ObjRK.SetValue("Mode", 4, RegistryValueKind.DWord)
					Else
						' Turning this off removes the whole ClassID subkey, not just the two
						' values. The False argument keeps DeleteSubKey from throwing when the
						' subkey is already gone.
						Registry.CurrentUser.DeleteSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\AllFolders\Shell\" + ClassID, False)
					End If
				Catch ex As Exception
				End Try
			End Set
		End Property
		
		''' <summary>
		''' Deletes the BagMRU and Bags trees under both the Software\Microsoft\Windows\Shell path
		''' and the Local Settings path. Each deletion has its own Try because DeleteSubKeyTree
		''' throws when a tree does not exist, and one missing tree must not stop the others.
		''' </summary>
		Public Sub ResetAllFolders()
			Try
				Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\Shell\BagMRU")
			Catch ex As Exception
			End Try
			Try
				Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\Shell\Bags")
			Catch ex As Exception
			End Try
			
			Try
				Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\BagMRU")
			Catch ex As Exception
			End Try
			Try
				Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags")
			Catch ex As Exception
			End Try
		End Sub

		''' <summary>
		''' Looks up a folder type's CanonicalName under HKLM. If the ClassID key is missing,
		''' OpenSubKey returns Nothing and the call throws, so the empty string below is returned.
		''' </summary>
		Public Function GetFolderTypeName(ByVal ClassID As String) As String
			Try
				Return CType(Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderTypes\" + ClassID).GetValue("CanonicalName", ""), String)
			Catch
			End Try
			Return ""
		End Function
		Public Property DisableThumbnails() As Boolean
			Get
				' Stored as IconsOnly under Advanced, which is separate from the policy value used
				' by DisableImageThumbnails below.
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
								  "IconsOnly")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
							"IconsOnly", value)
			End Set
		End Property
		Public Property DisableImageThumbnails() As Boolean
			Get
				' Uses the Policies\Explorer key, shared with DisableThumbnailsOnNetworkFolders
				' and NoThumbnailCache.
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", _
								  "DisableThumbnails")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", _
							"DisableThumbnails", value)
			End Set
		End Property
		Public Property ThumbnailBorder() As Int32
			Get
				' Returns the raw Treatment DWORD from the image file association. The same -2 is
				' passed to the helper on both read and write.
				Return MyClsREG_DWORD.GetRegValue(Registry.ClassesRoot, _
												  "SystemFileAssociations\image", _
												  "Treatment", _
												  -2)
			End Get
			Set(ByVal Value As Int32)
				MyClsREG_DWORD.SetRegValue(Registry.ClassesRoot, _
										   "SystemFileAssociations\image", _
										   "Treatment", value, -2)
			End Set
		End Property
		Public Property DisableThumbnailsOnNetworkFolders() As Boolean
			Get
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", _
								  "DisableThumbnailsOnNetworkFolders")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", _
							"DisableThumbnailsOnNetworkFolders", value)
			End Set
		End Property
		Public Property NoThumbnailCache() As Boolean
			Get
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", _
								  "NoThumbnailCache")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", _
							"NoThumbnailCache", value)
			End Set
		End Property
		
		'*****将系统项目添加至计算机*************************************************************************************************
		Public Property AddSystemItemToComputer(ByVal ClassID As String) As Boolean
			Get
				Try
					' The presence of the ClassID subkey alone decides the result; its contents
					' are never read.
					If Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\MyComputer\NameSpace\" + ClassID) IsNot Nothing Then
						Return True
					End If
				Catch ex As Exception
				End Try
				Return False
			End Get
			Set(ByVal Value As Boolean)
				Try
					If Value Then
						' Writes under HKLM. Without rights to that hive, the exception is
						' swallowed and nothing changes.
						Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\MyComputer\NameSpace\" + ClassID)
					Else
						Registry.LocalMachine.DeleteSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\MyComputer\NameSpace\" + ClassID, False)
					End If
				Catch ex As Exception
				End Try
			End Set
		End Property

		''' <summary>
		''' 同时获取或设置显示所有可用的驱动器
		''' </summary>
		Public Property ShowDrivesWithNoMedia() As Boolean
			Get
				' Unlike most DWORD toggles in this file, these calls pass an extra True before
				' the key path while naming a Hide value. The getter and setter must pass the same
				' flag so the value read back agrees with the one written.
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, _
								  "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
								  "HideDrivesWithNoMedia")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, _
							"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
							"HideDrivesWithNoMedia", value)
			End Set
		End Property

		Public Property AppendCompletion() As Boolean
			Get
				' The setting counts as on when the string value equals Yes. The setter passes the
				' same Yes, so a value written as on reads back as on.
				Return MyClsBlnREG_SZ.RegIsSeted( _
					Registry.CurrentUser, _
					"Software\Microsoft\Windows\CurrentVersion\Explorer\AutoComplete", _
					"Append Completion", _
					"Yes")
			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_SZ.SetRegValue( _
					Registry.CurrentUser, _
					"Software\Microsoft\Windows\CurrentVersion\Explorer\AutoComplete", _
					"Append Completion", _
					"Yes", _
					value)
			End Set
		End Property
		Public Property PersistBrowsers() As Boolean
			Get
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
								  "PersistBrowsers")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
							"PersistBrowsers", value)
			End Set
		End Property
		Public Property SeparateProcess() As Boolean
			Get
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
								  "SeparateProcess")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
							"SeparateProcess", value)
			End Set
		End Property
		Public Property AlwaysShowClassicMenu() As Boolean
			Get
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", _
								  "AlwaysShowClassicMenu")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", _
							"AlwaysShowClassicMenu", value)
			End Set
		End Property
		Public Property AutoCheckSelect() As Boolean
			Get
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, _
								  "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
								  "AutoCheckSelect")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, _
							"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
							"AutoCheckSelect", value)
			End Set
		End Property
		Public Property DisableExplorerNavigationSound() As Boolean
			Get
				' Returns 0 or 1, which convert to False and True. The sound counts as enabled
				' when .Current names either of two stock wave paths, so any other path or an
				' empty value reads as disabled.
				If MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, _
							  "AppEvents\Schemes\Apps\Explorer\Navigating\.Current", "", "C:\Windows\media\Windows Navigation Start.wav") OrElse _
				   MyClsBlnREG_SZ.RegIsSeted(Registry.CurrentUser, _
							  "AppEvents\Schemes\Apps\Explorer\Navigating\.Current", "", "C:\Windows\Media\Cityscape\Windows Navigation Start.wav") Then
					Return 0
				Else
					Return 1
				End If
			End Get
			Set(ByVal Value As Boolean)
				' Passes Not Value, inverting the flag the helper receives in the same way the
				' getter inverts its result. Only the first of the two paths the getter accepts is
				' ever passed here.
				MyClsBlnREG_SZ.SetRegValue(Registry.CurrentUser, _
							"AppEvents\Schemes\Apps\Explorer\Navigating\.Current", "", "C:\Windows\media\Windows Navigation Start.wav", Not value)

			End Set
		End Property
		Public Property ShowDriveLettersFirst() As Int32
			Get
				Try
					' Returns -1 when the value is absent. If the key cannot be opened, the
					' exception is swallowed and the getter falls through to 0, the Int32 default.
					Return CType(Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer").GetValue("ShowDriveLettersFirst", -1), Int32)
				Catch
				End Try
			End Get
			Set(ByVal Value As Int32)
				Try
					' CreateSubKey opens the Explorer key writable or creates it, and the number
					' is stored unchanged as a DWORD.
					Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer").SetValue("ShowDriveLettersFirst", value, RegistryValueKind.DWord)
				Catch
				End Try
			End Set
		End Property
		Public Property ShowHidden() As Boolean
			Get
				' Only 1 means shown. The setter writes 1 or 2, so 2 and every other value the
				' helper returns read as hidden.
				If MyClsREG_DWORD.GetRegValue(Registry.CurrentUser, _
									   "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
									   "Hidden", -2) = 1 Then
					Return True
				Else
					Return False
				End If
			End Get
			Set(ByVal Value As Boolean)
				If Value Then
					MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, _
										"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
										"Hidden", 1, -2)
				Else
					MyClsREG_DWORD.SetRegValue(Registry.CurrentUser, _
										"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
										"Hidden", 2, -2)
				End If
			End Set
		End Property
		Public Property ShowFileExt() As Boolean
			Get
				' Passes the same extra True flag as ShowDrivesWithNoMedia, here for the
				' HideFileExt value.
				Return MyClsBlnREG_DWORD.RegIsSeted(Registry.CurrentUser, True, _
								  "Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
								  "HideFileExt")

			End Get
			Set(ByVal Value As Boolean)
				MyClsBlnREG_DWORD.SetRegValue(Registry.CurrentUser, True, _
							"Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", _
							"HideFileExt", value)
			End Set
		End Property
	End Class
End Module
End Namespace
