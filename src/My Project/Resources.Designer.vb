Namespace My.Resources
    ' The project's resources: blank placeholder images and the help window's command list.
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("EliteAMP.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property back() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("back"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property test1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("test1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Settings_256x256() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Settings_256x256"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property loading() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("loading"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property nope() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("nope"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lol() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lol"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property cmds() As String
            Get
                Return ResourceManager.GetString("cmds")
            End Get
        End Property
    End Module
End Namespace
