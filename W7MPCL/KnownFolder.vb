Imports Microsoft.Win32

''' <summary>The folders that Windows knows by an identifier (the user's documents, pictures and so on).</summary>
Public Enum KnownFolderIdentifier
    AdminTools
    CDBurning
    Contacts
    Cookies
    Desktop
    Documents
    Downloads
    Favorites
    Fonts
    History
    InternetCache
    Libraries
    Links
    LocalAppData
    Music
    NetHood
    Pictures
    PrintHood
    ProgramFiles
    Recent
    Ringtones
    SavedGames
    SavedSearches
    SendTo
    StartMenu
    Startup
    Templates
    UserPinned
    Videos
End Enum

Public Enum KnownFolderRetrievalOptions
    None = 0
    DontUnexpand = &H2000
End Enum

Public Class KnownFolderDefinition
    Public Property FriendlyLocalizedName As String = ""
End Class

''' <summary>
''' A known folder. Its path is the one Windows keeps for it under the user's shell folders
''' (HKEY_CURRENT_USER\...\Explorer\User Shell Folders, the value named by its identifier).
''' </summary>
Public Class KnownFolder
    Private Const UserShellFolders As String = "Software\Microsoft\Windows\CurrentVersion\Explorer\User Shell Folders"
    Private Const FolderDescriptions As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\FolderDescriptions"
    Private ReadOnly id As Guid

    Friend Sub New(ByVal id As Guid)
        Me.id = id
    End Sub

    ''' <summary>The folder's path, its variables expanded; "" when Windows keeps none.</summary>
    Public ReadOnly Property Path As String
        Get
            Return Environment.ExpandEnvironmentVariables(MyClsREG_SZ.GetRegValue(Registry.CurrentUser, UserShellFolders, ValueName, ""))
        End Get
    End Property

    ''' <summary>What Windows keeps of the folder: its localized name, "" where it keeps none that can be read.</summary>
    Public Function GetDefinition() As KnownFolderDefinition
        Dim name As String = GetResourceStringFromFile.GetResourceFromIndirectString(MyClsREG_SZ.GetRegValue(Registry.LocalMachine, FolderDescriptions & "\" & ValueName, "LocalizedName", ""))
        Return New KnownFolderDefinition With {.FriendlyLocalizedName = If(name.StartsWith("@"), "", name)}
    End Function

    ''' <summary>Moves the folder to the path (kept as written, with its variables, when DontUnexpand).</summary>
    Public Sub SetPath(ByVal newPath As String, ByVal options As KnownFolderRetrievalOptions)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(UserShellFolders)
            key.SetValue(ValueName, newPath, If(options = KnownFolderRetrievalOptions.DontUnexpand, RegistryValueKind.ExpandString, RegistryValueKind.String))
        End Using
    End Sub

    Private ReadOnly Property ValueName As String
        Get
            Return id.ToString("B").ToUpperInvariant()
        End Get
    End Property

    Public Shared Function GetKnownFolderPath(ByVal id As String) As String
        Return New KnownFolder(New Guid(id)).Path
    End Function

    ''' <summary>Moves the folder with this identifier; False when the identifier is no GUID.</summary>
    Public Shared Function SetKnownFolderPath(ByVal id As String, ByVal newPath As String) As Boolean
        Dim parsed As Guid
        If Not Guid.TryParse(id, parsed) Then Return False
        Call New KnownFolder(parsed).SetPath(newPath, KnownFolderRetrievalOptions.DontUnexpand)
        Return True
    End Function
End Class

Public Class KnownFolderManager
    Public Shared Function GetKnownFolder(ByVal id As Guid) As KnownFolder
        Return New KnownFolder(id)
    End Function
End Class
