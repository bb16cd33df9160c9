Namespace My.Resources

    'The background images of My Project/Resources.resx, looked up by the names that the
    'Background menu saves.
    <Global.Microsoft.VisualBasic.HideModuleName()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TempConv.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property beige() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("beige"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kork() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("kork"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property leather() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("leather"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property brown_brick() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("brown_brick"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property redtile() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("redtile"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property grey_brick() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grey_brick"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property claymud() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("claymud"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
