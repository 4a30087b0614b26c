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

        Friend ReadOnly Property Strings226() As String
            Get
                Return ResourceManager.GetString("Strings226", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Strings255() As String
            Get
                Return ResourceManager.GetString("Strings255", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property shell32_BLOCK_GUI_LOCK_ICON() As String
            Get
                Return ResourceManager.GetString("shell32_BLOCK_GUI_LOCK_ICON", resourceCulture)
            End Get
        End Property

        ''' <summary>The art is not part of this code: no image is kept, so this gives Nothing.</summary>
        Friend ReadOnly Property Line() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Line", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>The art is not part of this code: no image is kept, so this gives Nothing.</summary>
        Friend ReadOnly Property OpenFolder32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OpenFolder32", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
