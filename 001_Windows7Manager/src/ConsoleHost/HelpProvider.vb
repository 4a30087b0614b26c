Namespace ConsoleHost
    ''' <summary>
    ''' What the main window asks about the licence, the colour scheme and the user's preferences,
    ''' as Moudle_Other holds them, and the help topics it opens.
    ''' </summary>
    Friend Module HelpProvider
        ''' <summary>The trial state DetermineRegistered gave at the start: days used, or "EXPLOSION".</summary>
        Friend ReadOnly Property TimeUsed As String
            Get
                Return Moudle_Other.RemainDays
            End Get
        End Property

        Friend ReadOnly Property IsRegistered As Boolean
            Get
                Return Moudle_Other.IsRegistered
            End Get
        End Property

        Friend ReadOnly Property RegisterState As Boolean
            Get
                Return Moudle_Other.IsRegistered
            End Get
        End Property

        Friend ReadOnly Property Style As DevComponents.DotNetBar.StyleManager
            Get
                Return Moudle_Other.objStyleManager
            End Get
        End Property

        Friend ReadOnly Property Preferences As New PreferenceSettings

        ''' <summary>Opens a help topic: the program of that name beside this one.</summary>
        Friend Sub ShowHelpTopic(ByVal owner As Form, ByVal topic As String)
            Moudle_Other.RunSeparateProgram(owner, topic)
        End Sub
    End Module

    ''' <summary>The preferences the main window reads at its start, kept in MyClsRegConfig.</summary>
    Friend Class PreferenceSettings
        ''' <summary>Whether the one-time question about a restore point has been asked.</summary>
        Public Property haveCheckUpdate As Boolean
            Get
                Return Moudle_Other.MyClsRegConfig.CreateRestorePoint
            End Get
            Set(ByVal value As Boolean)
                Moudle_Other.MyClsRegConfig.CreateRestorePoint = value
            End Set
        End Property

        ''' <summary>Whether the update helper is kept from running at the start.</summary>
        Public Property bShieldUpdateMgmt As Boolean
            Get
                Return Moudle_Other.MyClsRegConfig.DisableStartupLiveUpdate
            End Get
            Set(ByVal value As Boolean)
                Moudle_Other.MyClsRegConfig.DisableStartupLiveUpdate = value
            End Set
        End Property
    End Class
End Namespace
