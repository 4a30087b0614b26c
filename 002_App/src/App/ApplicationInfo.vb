Namespace App
    ''' <summary>
    ''' The program's assembly information (title, version, company), as My.Application.Info gives it.
    ''' </summary>
    Friend Module ApplicationInfo
        Friend ReadOnly Property Info() As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
            Get
                Return My.Application.Info
            End Get
        End Property
    End Module
End Namespace
