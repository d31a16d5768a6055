Namespace My.Resources

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("VallaRia.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Connect_Color() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Connect_Color"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Disconnect_Color() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Disconnect_Color"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property JalvoNix_Scale() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("JalvoNix_Scale"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property Magnifier2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Magnifier2"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
