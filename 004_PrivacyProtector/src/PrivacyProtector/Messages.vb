Namespace PrivacyProtector
    ''' <summary>Texts of the typed-URLs panel.</summary>
    Module Messages
        Public Const strRemoveYesNo As String = "Are you sure you want to remove the checked entries?"
        ''' <summary>
        ''' Progress text that names the registry key the panel clears; as a constant string it only
        ''' names the path and opens no key.
        ''' </summary>
        Public Const strTypedURLsPath As String = "Deleting from HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\TypedURLs..."
        Public Const strAllClean As String = "All clean."
    End Module
End Namespace
