Namespace My.Resources
    ''' <summary>
    ''' The typed members of My Project/Resources.resx that the forms use.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("galdanor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property redImg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("redImg"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property greenImg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("greenImg"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lightgreenImg() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lightgreenImg"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property upodated_PIC() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("upodated_PIC"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ti_hz_2c_pos_rgb_png_small() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ti_hz_2c_pos_rgb_png_small"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TI_platform_bar_red() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("TI_platform_bar_red"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Config_Template() As String
            Get
                Return ResourceManager.GetString("Config_Template")
            End Get
        End Property
    End Module
End Namespace
