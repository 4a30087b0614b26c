Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property R15f9eb7441434d308c2128b81fd0d025() As String
            Get
                Return ResourceManager.GetString("R15f9eb7441434d308c2128b81fd0d025", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R3d9656b47ec240d89af24f5d95905247() As String
            Get
                Return ResourceManager.GetString("R3d9656b47ec240d89af24f5d95905247", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R7b2adee493de4bd9b49986aca74e2e15() As String
            Get
                Return ResourceManager.GetString("R7b2adee493de4bd9b49986aca74e2e15", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R8c396b7085d0437c965bfdccb694bbea() As String
            Get
                Return ResourceManager.GetString("R8c396b7085d0437c965bfdccb694bbea", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property R9239511edc7b409f8b30d1f15478b4b2() As String
            Get
                Return ResourceManager.GetString("R9239511edc7b409f8b30d1f15478b4b2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Raf7a45fe7f3f461c975fce973ca747e9() As String
            Get
                Return ResourceManager.GetString("Raf7a45fe7f3f461c975fce973ca747e9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rc124f50ab71b433daa5aa565ffeaa218() As String
            Get
                Return ResourceManager.GetString("Rc124f50ab71b433daa5aa565ffeaa218", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rc50fb3fe1fc14fd8a026f26da0331b4c() As String
            Get
                Return ResourceManager.GetString("Rc50fb3fe1fc14fd8a026f26da0331b4c", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rea2e1dc86eba4d8ebc1ad2f219977b68() As String
            Get
                Return ResourceManager.GetString("Rea2e1dc86eba4d8ebc1ad2f219977b68", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rf1767ae0e50a4a3aac4c68e3a30aba79() As String
            Get
                Return ResourceManager.GetString("Rf1767ae0e50a4a3aac4c68e3a30aba79", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Rfe245d051ca34a609c7bec8a48feaa49() As String
            Get
                Return ResourceManager.GetString("Rfe245d051ca34a609c7bec8a48feaa49", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
