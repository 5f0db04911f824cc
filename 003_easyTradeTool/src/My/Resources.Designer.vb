Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property SemaforoApagado() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SemaforoApagado"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SemaforoVerde() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SemaforoVerde"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SemaforoAmarelo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SemaforoAmarelo"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SemaforoVermelho() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SemaforoVermelho"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property setaPreta() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("setaPreta"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property setaVerde() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("setaVerde"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property setaVermelha() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("setaVermelha"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Splash_v21() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Splash_v21"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
