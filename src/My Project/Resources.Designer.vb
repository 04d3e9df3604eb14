'------------------------------------------------------------------------------
' The strongly typed access to My Project\Resources.resx: the layer names, the window-size
' messages and the pictures of the double-lid box.
'------------------------------------------------------------------------------
Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Drawmarker.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property 尺寸台紙() As String
            Get
                Return ResourceManager.GetString("尺寸台紙", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property 尺寸標示() As String
            Get
                Return ResourceManager.GetString("尺寸標示", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property 製稿圖層() As String
            Get
                Return ResourceManager.GetString("製稿圖層", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property 裁切線() As String
            Get
                Return ResourceManager.GetString("裁切線", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property 開窗尺寸必須() As String
            Get
                Return ResourceManager.GetString("開窗尺寸必須", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property 開窗尺寸不能為零() As String
            Get
                Return ResourceManager.GetString("開窗尺寸不能為零", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property 雙蓋盒蓋子不同邊左糊加舌扣平面圖() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("雙蓋盒蓋子不同邊左糊加舌扣平面圖", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 雙蓋盒蓋子不同邊左糊不加舌扣平面圖() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("雙蓋盒蓋子不同邊左糊不加舌扣平面圖", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 雙蓋盒蓋子同邊左糊加舌扣平面圖() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("雙蓋盒蓋子同邊左糊加舌扣平面圖", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 雙蓋盒蓋子同邊左糊不加舌扣平面圖() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("雙蓋盒蓋子同邊左糊不加舌扣平面圖", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 雙蓋盒蓋子不同邊右糊舌扣平面圖() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("雙蓋盒蓋子不同邊右糊舌扣平面圖", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 雙蓋盒蓋子不同邊右糊無舌扣平面圖() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("雙蓋盒蓋子不同邊右糊無舌扣平面圖", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 雙蓋盒蓋子同邊右糊舌扣平面圖() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("雙蓋盒蓋子同邊右糊舌扣平面圖", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 雙蓋盒蓋子同邊右糊無舌扣平面圖() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("雙蓋盒蓋子同邊右糊無舌扣平面圖", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
