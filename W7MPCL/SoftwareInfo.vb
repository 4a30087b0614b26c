''' <summary>
''' The product's contact details and version. The addresses are neutral example values: the real
''' ones are not in the code.
''' </summary>
Public NotInheritable Class SoftwareInfo
    Public Const CompanyURL As String = "https://www.vendor.example"
    Public Const MyBuyNowLink As String = "https://www.vendor.example/buy"
    Public Const ContactMail As String = "sales@vendor.example"
    Public Const SupportMail As String = "support@vendor.example"
    Public Const SuggestionMail As String = "suggestion@vendor.example"

    ''' <summary>Registry key (under HKEY_CURRENT_USER) where the licence, trial and password are kept.</summary>
    Friend Const LicenceKey As String = "Software\vendor.example\Licence"
    ''' <summary>Registry key (under HKEY_CURRENT_USER) of the settings the programs share.</summary>
    Friend Const SettingsKey As String = "Software\vendor.example\Settings"

    Public Shared ReadOnly Property ProductVersion As String
        Get
            Return Application.ProductVersion
        End Get
    End Property
End Class
