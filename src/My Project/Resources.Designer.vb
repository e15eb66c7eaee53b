Namespace My.Resources
    ' The strongly typed access to Resources.resx that My.Resources gives.
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("GDT.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property cop() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("cop"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Pause() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Pause"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property contineu() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("contineu"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property dosya() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("dosya"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property secenekler() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("secenekler"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ayarlar() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ayarlar"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property about_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("about_icon"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property update() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("update"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property webpage() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("webpage"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logomini() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logomini"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property drarivik_yazı() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("drarivik_yazı"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GDT_ico() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("GDT_ico"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zalvovia() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zalvovia"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
