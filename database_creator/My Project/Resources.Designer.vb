Namespace My.Resources
    ''' <summary>The program's pictures (My Project\Resources.resx), looked up by name.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("database_creator.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property logo_png() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo_png", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn3() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn3", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property database() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("database", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mail_14_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mail_14_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property btn_1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("btn_1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
