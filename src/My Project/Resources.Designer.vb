Namespace My.Resources

    'The bitmaps in Resources.resx, read through one ResourceManager.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("TweakPrefetch.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property No() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("No"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tile() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tile"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Yes() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Yes"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module

End Namespace
