' Lists, edits and restores data under keys in the current user's registry hive and fills WinForms
' ListViews with it. RestoreAll, GetRunExe and SaveRunExe work on a list of program file names
' stored as numbered values under one key. SaveRunExe also writes the flag value 1 under a second
' key, and RestoreAll removes that flag again. GetKnownFolders resolves a fixed set of shell known
' folders, plus two folders kept in the registry, into rows that AddItem colors by comparing each
' current path with its default. The ObjRK field is reassigned by each registry method rather than
' kept between calls.
Imports Windows7Manager.Strings.StringTable
Imports W7MPCL
Imports System.IO
Imports Microsoft.Win32

Namespace Windows7Manager
Partial Module Moudle_Function
	Partial Public Class MyClsSysSecurity

		''' <summary>
		''' Deletes the flag value and a subkey of the same name; the False arguments mean a missing
		''' value or subkey raises no error. If the parent key cannot be opened, the exception is
		''' swallowed and nothing changes.
		''' </summary>
		Public Sub RestoreAll()
			Try
				ObjRK = Registry.CurrentUser.OpenSubKey(DecodeString(108269), True)
				ObjRK.DeleteValue(DecodeString(170428), False)
				Application.DoEvents()
				ObjRK.DeleteSubKey(DecodeString(170428), False)
			Catch ex As Exception
			End Try
		End Sub

		''' <summary>
		''' Appends one row per value name without clearing the list: column 0 is the value name and
		''' column 1 its data, with "" for a missing value. The third array slot is never filled.
		''' </summary>
		Public Sub GetRunExe(ByVal ListViewName As ListView)
			Try
				ObjRK = Registry.CurrentUser.OpenSubKey((DecodeString(170451)))
				Dim StrRunExeName() As String = New String(2) {}
				Dim StrItem As String
				Dim ListViewItem As ListViewItem
				For Each StrItem In ObjRK.GetValueNames()
					StrRunExeName(0) = StrItem
					StrRunExeName(1) = ObjRK.GetValue(StrItem, "").ToString
					ListViewItem = New ListViewItem(StrRunExeName)
					ListViewName.Items.Add(ListViewItem)
					Application.DoEvents()
				Next
			Catch
			End Try
		End Sub


		''' <summary>
		''' Column 0 is a 1-based position taken from the current count; for example, with 3 rows
		''' the new row gets "4". Column 1 is the file name with its directory stripped.
		''' </summary>
		Public Sub AddCanRunLivItem(ByVal ListViewName As ListView, ByVal FileName As String)
			Try
				Dim StrTime(2) As String
				StrTime(0) = (ListViewName.Items.Count + 1).ToString
				StrTime(1) = Path.GetFileName(FileName)
				Dim LVI As New ListViewItem(StrTime)
				ListViewName.Items.Add(LVI)
			Catch ex As Exception
			End Try
		End Sub


		''' <summary>
		''' Deletes and recreates the list key so that no stale numbered values survive, then writes
		''' column 1 of every row.
		''' </summary>
		Public Sub SaveRunExe(ByVal ListViewName As ListView)
			Try
				Registry.CurrentUser.DeleteSubKey(DecodeString(170451), False)
				Application.DoEvents()
				ObjRK = Registry.CurrentUser.CreateSubKey((DecodeString(170451)))
				Dim blnItemIsExit As Boolean = False
				Dim intI As Integer
				For intI = 0 To ListViewName.Items.Count - 1
					' Case-insensitive check for this application's own executable name among the
					' rows; the loop scans every row even after a match.
					If (ListViewName.Items(intI).SubItems(1).Text.ToLower()) = (Path.GetFileName(Application.ExecutablePath).ToLower()) Then
						blnItemIsExit = True
					End If
				Next
				' If the executable is missing, it is written under a fixed decoded name and the
				' rows are numbered from 2, so two rows become values "2" and "3". If it is
				' already present, numbering starts at 1 and gives "1" and "2".
				If blnItemIsExit = False Then
					ObjRK.SetValue(DecodeString(6310), Path.GetFileName(Application.ExecutablePath))
					For intI = 0 To ListViewName.Items.Count - 1
						ObjRK.SetValue((intI + 2).ToString(), ListViewName.Items(intI).SubItems(1).Text)
						Application.DoEvents()
					Next
				Else
					For intI = 0 To ListViewName.Items.Count - 1
						ObjRK.SetValue((intI + 1).ToString(), ListViewName.Items(intI).SubItems(1).Text)
						Application.DoEvents()
					Next
				End If
				' Reopens the second key writable and stores the flag as the integer 1; this is
				' the value RestoreAll deletes.
				ObjRK = Registry.CurrentUser.OpenSubKey((DecodeString(108269)), True)
				ObjRK.SetValue((DecodeString(170428)), 1)
			Catch ex As Exception
			End Try
		End Sub

		''' <summary>
		''' Reads a string value from a fixed key, with "" as the fallback. The setter creates the
		''' key if needed and stores the value as ExpandString, so environment variables in the path
		''' stay unexpanded. Write errors are ignored.
		''' </summary>
		Private Property TempFolder(ByVal ValueName As String) As String
			Get
				Return MyClsREG_SZ.GetRegValue(Registry.CurrentUser, DecodeString(164259), ValueName, "")
			End Get
			Set(ByVal value As String)
				Try
					Dim subKey As RegistryKey = Registry.CurrentUser.CreateSubKey(DecodeString(164259))
					subKey.SetValue(ValueName, value, RegistryValueKind.ExpandString)
				Catch ex As Exception
				End Try
			End Set
		End Property


		''' <summary>
		''' Row columns are 0 display name, 1 current path, 2 folder GUID text and 3 default path.
		''' Hashtable enumeration does not follow insertion order, so rows come out in no fixed
		''' order.
		''' </summary>
		Public Sub GetKnownFolders(ByVal ListViewName As ListView, ByVal ImageListName As ImageList)
			' One array is reused for every row and overwritten before each new ListViewItem is
			' built.
			Dim LVIStrFolder() As String = New String(3) {}
			Try
				Dim DicAll As Hashtable = AddKnownFolderPaths()
				Dim DicCrrItem As DictionaryEntry
				Dim i As IDictionaryEnumerator = DicAll.GetEnumerator()
				While i.MoveNext()
					DicCrrItem = i.Current
					Try
						' A key splits on ';' into fallback name, GUID text and recommendation
						' marker. A malformed GUID throws here, and only that entry is skipped by
						' the inner Catch.
						LVIStrFolder(2) = DicCrrItem.Key.ToString().Split(";"c)(1)
						Dim pfid As New Guid(LVIStrFolder(2))
						Dim kf As KnownFolder = KnownFolderManager.GetKnownFolder(pfid)
						LVIStrFolder(1) = kf.Path

						' Known folders that resolve to an empty path get no row.
						If Not LVIStrFolder(1) = "" Then
							Dim strRes As String = ""
							' Name fallback order: localized friendly name, then the last path
							' segment, then field 0 of the key.
							strRes = kf.GetDefinition.FriendlyLocalizedName
							If Not strRes = "" Then
								LVIStrFolder(0) = strRes
							Else
								strRes = Path.GetFileName(LVIStrFolder(1))
								If Not strRes = "" Then
									LVIStrFolder(0) = strRes
								Else
									LVIStrFolder(0) = DicCrrItem.Key.ToString().Split(";"c)(0)
								End If
							End If
							LVIStrFolder(3) = DicCrrItem.Value.ToString()

							Dim LVI As New ListViewItem(LVIStrFolder)
							AddItem(ListViewName, LVI, LVIStrFolder(1), LVIStrFolder(3), DicCrrItem.Key.ToString().Split(";"c)(2), ImageListName)
						End If
					Catch ex As Exception
					End Try

				End While
			Catch ex As Exception
			End Try

			'追加temp文件夹
			Try
				' The two extra rows have an empty GUID column and share one default path and one
				' marker. Their name doubles as the registry value name read through TempFolder
				' and is passed on as the row Tag.
				LVIStrFolder(0) = DecodeString(170595)
				LVIStrFolder(1) = TempFolder(LVIStrFolder(0))
				LVIStrFolder(2) = ""
				LVIStrFolder(3) = DecodeString(170604)
				Dim LVI As New ListViewItem(LVIStrFolder)
				AddItem(ListViewName, LVI, LVIStrFolder(1), LVIStrFolder(3), DecodeString(170669), ImageListName, LVIStrFolder(0))

				LVIStrFolder(0) = DecodeString(170678)
				LVIStrFolder(1) = TempFolder(LVIStrFolder(0))
				LVIStrFolder(2) = ""
				LVIStrFolder(3) = DecodeString(170604)
				LVI = New ListViewItem(LVIStrFolder)
				AddItem(ListViewName, LVI, LVIStrFolder(1), LVIStrFolder(3), DecodeString(170669), ImageListName, LVIStrFolder(0))
			Catch ex As Exception
			End Try
		End Sub


		''' <summary>
		''' Each key joins a decoded prefix, the enum member's name and a decoded suffix, and its
		''' value is the default path. A duplicate key would make Hashtable.Add throw, so the single
		''' Catch would keep the earlier entries and drop all the later ones.
		''' </summary>
		Private Function AddKnownFolderPaths() As Hashtable
			Dim KFs As New Hashtable
			With KFs
				Try
					.Add(DecodeString(170685) + KnownFolderIdentifier.Libraries.ToString() + DecodeString(170706), DecodeString(170719))
					.Add(DecodeString(170794) + KnownFolderIdentifier.AdminTools.ToString() + DecodeString(170837), DecodeString(170850))
					.Add(DecodeString(170988) + KnownFolderIdentifier.NetHood.ToString() + DecodeString(170706), DecodeString(171025))
					.Add(DecodeString(171116) + KnownFolderIdentifier.Recent.ToString() + DecodeString(170706), DecodeString(171143))
					.Add(DecodeString(171212) + KnownFolderIdentifier.SendTo.ToString() + DecodeString(170706), DecodeString(171227))
					.Add(DecodeString(171296) + KnownFolderIdentifier.StartMenu.ToString() + DecodeString(170706), DecodeString(171319))
					.Add(DecodeString(171396) + KnownFolderIdentifier.Startup.ToString() + DecodeString(170706), DecodeString(171413))
					.Add(DecodeString(171524) + KnownFolderIdentifier.Templates.ToString() + DecodeString(170706), DecodeString(171545))
					.Add(DecodeString(171620) + KnownFolderIdentifier.UserPinned.ToString() + DecodeString(170706), DecodeString(171645))
					.Add(DecodeString(171770) + KnownFolderIdentifier.PrintHood.ToString() + DecodeString(170706), DecodeString(171807))
					.Add(DecodeString(171898) + KnownFolderIdentifier.LocalAppData.ToString() + DecodeString(170706), DecodeString(171925))
					.Add(DecodeString(171954) + KnownFolderIdentifier.Ringtones.ToString() + DecodeString(170706), DecodeString(171975))
					.Add(DecodeString(172060) + KnownFolderIdentifier.History.ToString() + DecodeString(170706), DecodeString(172077))
					.Add(DecodeString(172158) + KnownFolderIdentifier.CDBurning.ToString() + DecodeString(170837), DecodeString(172203))
					.Add(DecodeString(172290) + KnownFolderIdentifier.Documents.ToString() + DecodeString(172311), DecodeString(172322))
					.Add(DecodeString(172369) + KnownFolderIdentifier.Videos.ToString() + DecodeString(172311), DecodeString(172384))
					.Add(DecodeString(172425) + KnownFolderIdentifier.Music.ToString() + DecodeString(172311), DecodeString(172438))
					.Add(DecodeString(172477) + KnownFolderIdentifier.Pictures.ToString() + DecodeString(172311), DecodeString(172496))
					.Add(DecodeString(172541) + KnownFolderIdentifier.SavedSearches.ToString() + DecodeString(170706), DecodeString(172560))
					.Add(DecodeString(172605) + KnownFolderIdentifier.Downloads.ToString() + DecodeString(172311), DecodeString(172626))
					.Add(DecodeString(172673) + KnownFolderIdentifier.Favorites.ToString() + DecodeString(172311), DecodeString(172694))
					.Add(DecodeString(172741) + KnownFolderIdentifier.Links.ToString() + DecodeString(170706), DecodeString(172754))
					.Add(DecodeString(172793) + KnownFolderIdentifier.Contacts.ToString() + DecodeString(172311), DecodeString(172812))
					.Add(DecodeString(172857) + KnownFolderIdentifier.SavedGames.ToString() + DecodeString(170706), DecodeString(172882))
					.Add(DecodeString(172933) + KnownFolderIdentifier.Desktop.ToString() + DecodeString(170837), DecodeString(172950))
					.Add(DecodeString(172993) + KnownFolderIdentifier.InternetCache.ToString() + DecodeString(172311), DecodeString(173044))
					.Add(DecodeString(173159) + KnownFolderIdentifier.Cookies.ToString() + DecodeString(170837), DecodeString(173176))
					.Add(DecodeString(173247) + KnownFolderIdentifier.Fonts.ToString() + DecodeString(170706), DecodeString(173260))
					.Add(DecodeString(173289) + KnownFolderIdentifier.ProgramFiles.ToString() + DecodeString(170706), DecodeString(173318))
				Catch ex As Exception
				End Try
			End With
			Return KFs
		End Function



		''' <summary>
		''' Adds the row with an icon and a color that shows how its path compares with the default.
		''' </summary>
		Private Sub AddItem(ByVal ListViewName As ListView, ByVal ObjLVI As ListViewItem, ByVal FolderPath As String, ByVal DefaultFolderPath As String, ByVal RecommendChanged As String, ByVal ImageListName As ImageList, Optional ByVal TagValue As String = "")

			' The Tag is set only for non-empty values, so known-folder rows keep a Nothing Tag.
			If TagValue <> "" Then ObjLVI.Tag = TagValue

			' When an icon is found it is appended, and its index is the last slot in the image
			' list.
			Dim ico As Icon = MyClsIcon.GetFolderIconByDPI(FolderPath)
			If ico IsNot Nothing Then
				ImageListName.Images.Add(ico)
				ObjLVI.ImageIndex = ImageListName.Images.Count - 1
			End If

			' Green means the current path differs from the expanded default, compared
			' case-insensitively; for example, "D:\Docs" against an expanded "C:\Docs". A path
			' matching its default turns red only when its marker equals the decoded marker, and
			' otherwise keeps the default color.
			If Not FolderPath.ToLower = Environment.ExpandEnvironmentVariables(DefaultFolderPath).ToLower Then
				ObjLVI.ForeColor = System.Drawing.Color.Green
			ElseIf RecommendChanged = DecodeString(170669) Then
				ObjLVI.ForeColor = System.Drawing.Color.Red
			End If

			ListViewName.Items.Add(ObjLVI)

		End Sub
	End Class


End Module
End Namespace
