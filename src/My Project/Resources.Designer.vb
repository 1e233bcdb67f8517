Namespace My.Resources

    'The pictures of the relay states, read from Resources.resx.
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property FansONSecondaryON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FansONSecondaryON"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HeatersALLON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HeatersALLON"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PrimaryHeaterON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PrimaryHeaterON"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SecondaryHeaterON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SecondaryHeaterON"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FansON() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("FansON"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property AllOFF() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("AllOFF"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
