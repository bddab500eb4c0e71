Namespace My.Resources
    ''' <summary>
    ''' The images in My Project\Resources.resx, read by name.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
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

        Friend ReadOnly Property Config() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Config", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property config32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("config32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Database32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Database32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Document32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Document32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Document321() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Document321", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ei0082_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ei0082_32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gmail() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gmail", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iphone_p() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("iphone_p", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property livemail() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("livemail", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mailsend2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mailsend2", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nd0071_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nd0071_32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ni0018_16() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ni0018_16", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ni0081_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ni0081_32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ni0101_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ni0101_32", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Paste24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Paste24", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property personminus() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("personminus", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ProMailSmall1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ProMailSmall1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Symbol_Delete_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Symbol_Delete_24", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property watch1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("watch1", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property wi0001_24() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("wi0001_24", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ymail() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ymail", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
