Namespace My.Resources

    ' Resources.resx の画像 (ボタン用 24x24)
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("galravel.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property alerm() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("alerm"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PlusMinus() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PlusMinus"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property zzz() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("zzz"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
