Namespace ConsoleHost
    ''' <summary>The program's application object, as My.Application gives it.</summary>
    Friend Module AppInfoHolder
        Friend ReadOnly Property AppInfo() As My.MyApplication
            Get
                Return My.Application
            End Get
        End Property
    End Module
End Namespace
