Namespace CacheCleanup
''' <summary>
''' The debugger steps over this module, and HideModuleName lets callers write Settings without
''' naming the module.
''' </summary>
<Global.System.Diagnostics.DebuggerNonUserCode(), Global.Microsoft.VisualBasic.HideModuleName()> _
Module AppSettingsModule

    ''' <summary>
    ''' Editor help for this property resolves to My.Settings.
    ''' </summary>
    <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")> _
    Friend ReadOnly Property Settings() As My.MySettings
        Get
            ' All callers share this single default settings instance.
            Return My.MySettings.Default
        End Get
    End Property
End Module
End Namespace
