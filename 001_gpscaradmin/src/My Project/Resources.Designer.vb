Namespace My.Resources

    '强类型资源模块，用于查找图像资源。
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("gpscaradmin.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Contacts() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Contacts"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Getting_Started() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Getting_Started"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Home() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Home"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LAN() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LAN"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LAN_Unavailable1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("LAN_Unavailable1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Power___Shut_Down() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Power___Shut_Down"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Programs_alt() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Programs_alt"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sync_Center() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sync_Center"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Easy_Transfer() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Windows_Easy_Transfer"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Media_Center() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Windows_Media_Center"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Windows_Update() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Windows_Update"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 商标() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("商标"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
